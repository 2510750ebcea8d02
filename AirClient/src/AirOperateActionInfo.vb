''' <summary>
''' Carries the details of one operation as string properties. Every property but version is
''' settable; version is read from AirOperateActionCommon.appVersion().Version as each instance is
''' constructed, and callers cannot assign it.
''' </summary>
Public Class AirOperateActionInfo
	Public Property fromtype As String
	Public Property deviceid As String
	Public Property sourceModel As String
	Public Property model As String
	Public Property dataType As String
	Public Property operateTime As String
	Public Property PhoneNumber As String
	Public Property SerialNumber As String
	Public Property modelIndex As String
	Public Property searchKey As String
	Public Property businessId As String
	Public Property userId As String
	Public ReadOnly Property version As String = AirOperateActionCommon.appVersion().Version
	Public Property succeed As String
	Public Property errormessage As String
	Public Property pcDeviceId As String

	Public Property value As String
End Class
