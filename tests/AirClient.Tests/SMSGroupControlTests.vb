''' <summary>
''' ParseSMSGroups must order groups newest first: timestamps 100, 300 and 200 for groups 1, 2 and 3
''' give the order 2, 3, 1.
''' </summary>
Public Class SMSGroupControlTests
    <Fact>
    Public Sub ListsTheConversationWithTheLatestMessageFirst()
        Dim groups = AirClient.SMSGroupControl.ParseSMSGroups(
            "[{""groupID"":1,""maxDateTimestamp"":100},{""groupID"":2,""maxDateTimestamp"":300},{""groupID"":3,""maxDateTimestamp"":200}]")
        Assert.Equal(New Integer() {2, 3, 1}, groups.Select(Function(g) g.GroupId))
    End Sub
End Class
