''' <summary>
''' Names the client's own programs go by.
''' </summary>
Public Module ClientHelper
    ''' <summary>The helper program beside the client (HelperExeManager).</summary>
    Public Const c_HelperName As String = "AirClientHelper.exe"
End Module
