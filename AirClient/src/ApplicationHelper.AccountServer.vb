Partial Public Module ApplicationHelper
    ''' <summary>The account's server (friends, answers to notices).</summary>
    Public ReadOnly gManager As New AirServerManager()
End Module
