Imports quameVik.Android

''' <summary>
''' The conversation list of a phone's messages: its SMS groups, newest first; choosing one
''' raises GroupSelectedEvent.
''' </summary>
Public Class SMSGroupControl

    Public Event GroupSelectedEvent(ByVal dev As AirDevice, ByVal smsGroup As AirSMSGroup)
    Public Event GetSMSGroupFailureEvent(ByVal args As AirEventArgs)

    Public ReadOnly Property Device As AirDevice

    Public Sub New(ByVal dev As AirDevice)
        InitializeComponent()
        Me.Device = dev
    End Sub

    ''' <summary>
    ''' The groups of the phone's answer (a JSON array), the one with the latest message first.
    ''' </summary>
    Public Shared Function ParseSMSGroups(ByVal strJson As String) As List(Of AirSMSGroup)
        Return Newtonsoft.Json.Linq.JArray.Parse(strJson).Select(Function(jo) AirSMSGroup.ParseSMSGroup(jo.ToString())).
            OrderByDescending(Function(g) g.MaxTimestamp).ToList()
    End Function

    ''' <summary>
    ''' Asks the phone for its conversations and lists them; a failed request raises
    ''' GetSMSGroupFailureEvent and leaves the list as it was.
    ''' </summary>
    Public Sub LoadSMSGroups()
        Dim groups As List(Of AirSMSGroup)
        Try
            groups = ParseSMSGroups(Me.Device.GetSMSGroups())
        Catch ex As Exception
            Logger.WriteLine(ex)
            RaiseEvent GetSMSGroupFailureEvent(New AirEventArgs(ex))
            Return
        End Try
        lstGroups.BeginUpdate()
        lstGroups.Items.Clear()
        lstGroups.Items.AddRange(groups.ToArray())
        lstGroups.EndUpdate()
    End Sub

    Private Sub lstGroups_Format(sender As Object, e As ListControlConvertEventArgs) Handles lstGroups.Format
        Dim group = DirectCast(e.ListItem, AirSMSGroup)
        e.Value = String.Format("{0}  {1}", If(String.IsNullOrEmpty(group.ContactName), group.ContactPhoneNumber, group.ContactName), group.Summary)
    End Sub

    Private Sub lstGroups_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstGroups.SelectedIndexChanged
        If lstGroups.SelectedItem IsNot Nothing Then
            RaiseEvent GroupSelectedEvent(Me.Device, DirectCast(lstGroups.SelectedItem, AirSMSGroup))
        End If
    End Sub

End Class
