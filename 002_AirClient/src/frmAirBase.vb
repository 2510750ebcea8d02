Imports quameVik.Android
Imports quameVik.Components

''' <summary>
''' Base for pages. It holds the host application and a selection flag. The hooks below do nothing
''' here and are meant for subclasses to override.
''' </summary>
Public Class frmAirBase
    Inherits tbBaseGuiForm

    Public mApplication As IApplication
    Private mSelected As Boolean
    Public Sub New(app As IApplication)
        MyBase.New()
        mApplication = app
    End Sub

    ''' <summary>
    ''' mApplication stays Nothing with this constructor.
    ''' </summary>
    Public Sub New()

    End Sub


    ''' <summary>
    ''' Setting this does not call OnSelectedChanged.
    ''' </summary>
    Public Property tbSelected() As Boolean
        Get
            Return mSelected
        End Get
        Set(value As Boolean)
            mSelected = value
        End Set
    End Property


    Public Overridable Sub OnSelectedChanged()

    End Sub
    ''' <summary>
    ''' 恢复页面状态
    ''' </summary>
    Public Overridable Sub OnRecorver()

    End Sub

    Public Overridable Sub SelecteDevice(device As AirDevice)

    End Sub
End Class
