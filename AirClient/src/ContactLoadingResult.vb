''' <summary>
''' Values are explicit, so result codes stay fixed if members are reordered.
''' </summary>
Public Enum ContactLoadingResult
    'success
    Success = 0
    'on pc and no server
    ConnectFailed = 1

    'http response
    'http code 200 and  state=isContactPermitted
    PemissionDenied = -4

End Enum
