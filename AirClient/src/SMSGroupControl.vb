Imports quameVik.Android

''' <summary>
''' The conversation list of a phone's messages: its SMS groups, newest first, the unread count beside
''' a conversation with unread messages; choosing one raises GroupSelectedEvent.
''' </summary>
Public Class SMSGroupControl

    Public Event GroupSelectedEvent(ByVal dev As AirDevice, ByVal smsGroup As AirSMSGroup)
    Public Event GetSMSGroupFailureEvent(ByVal args As AirEventArgs)

    Public ReadOnly Property Device As AirDevice

    Private mShowing As Boolean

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
    Public Sub LoadSMSGroups(Optional ByVal inSelectGroupId As Integer = -1)
        Dim groups As List(Of AirSMSGroup)
        Try
            groups = ParseSMSGroups(Me.Device.GetSMSGroups())
        Catch ex As Exception
            Logger.WriteLine(ex)
            RaiseEvent GetSMSGroupFailureEvent(New AirEventArgs(ex))
            Return
        End Try
        ShowGroups(groups, inSelectGroupId)
    End Sub

    ''' <summary>
    ''' Lists the groups; the chosen one (the given id, else the one chosen before) stays chosen without
    ''' being chosen again, and shows no unread count (it is open, so read).
    ''' </summary>
    Public Sub ShowGroups(ByVal groups As IEnumerable(Of AirSMSGroup), Optional ByVal inSelectGroupId As Integer = -1)
        If inSelectGroupId = -1 AndAlso lstGroups.SelectedItem IsNot Nothing Then inSelectGroupId = DirectCast(lstGroups.SelectedItem, AirSMSGroup).GroupId
        groups = groups.ToList()
        groups.Where(Function(g) g.GroupId = inSelectGroupId).ToList().ForEach(Sub(g) g.UnReadMessageCount = 0)
        Dim intTop As Integer = lstGroups.TopIndex
        mShowing = True
        lstGroups.BeginUpdate()
        lstGroups.Items.Clear()
        lstGroups.Items.AddRange(groups.ToArray())
        lstGroups.SelectedItem = groups.FirstOrDefault(Function(g) g.GroupId = inSelectGroupId)
        lstGroups.EndUpdate()
        lstGroups.TopIndex = intTop
        mShowing = False
    End Sub

    Private Sub lstGroups_Format(sender As Object, e As ListControlConvertEventArgs) Handles lstGroups.Format
        Dim group = DirectCast(e.ListItem, AirSMSGroup)
        e.Value = String.Format("{0}{2}  {1}", If(String.IsNullOrEmpty(group.ContactName), group.ContactPhoneNumber, group.ContactName), group.Summary,
                                If(group.UnReadMessageCount > 0, String.Format(" ({0})", group.UnReadMessageCount), ""))
    End Sub

    Private Sub lstGroups_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstGroups.SelectedIndexChanged
        If lstGroups.SelectedItem IsNot Nothing AndAlso Not mShowing Then
            RaiseEvent GroupSelectedEvent(Me.Device, DirectCast(lstGroups.SelectedItem, AirSMSGroup))
            ShowGroups(lstGroups.Items.Cast(Of AirSMSGroup)())
        End If
    End Sub

End Class
