''' <summary>
''' What the email page asks of the main window: the files it hands on, its notices, the account,
''' the chosen phone's contacts, and pages pushed over the current one.
''' </summary>
Partial Public Interface IApplication
    ReadOnly Property PhoneFileMgr As FileItemManager
    ReadOnly Property FileMgr As FileItemManager
    ReadOnly Property MessageManager As MessageManager
    ReadOnly Property SyncClient As AccountManager
    ReadOnly Property ContactMgr As AirDevice
    Sub RemoveSendMailGuideMsgs()
    Sub PushFrm(sender As Form, frmType As Type, intType As Integer, blnModal As Boolean, ParamArray args() As Object)
End Interface
