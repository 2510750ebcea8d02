''' <summary>
''' The account members of IApplication that the call page reads.
''' </summary>
Partial Class FrmMain

    ''' <summary>
    ''' The same Hashtable is handed out on every read of Cache, so entries one page stores stay
    ''' there for the other pages for as long as the window lives.
    ''' </summary>
    Private ReadOnly mCache As New Hashtable()
    Private ReadOnly mWeb As New AirWebReport()

    Public ReadOnly Property AccountManager As AccountManager Implements IApplication.AccountManager
        Get
            ' A new AccountManager is built on every read, each time on the shared socket, so
            ' nothing set on one instance is seen through the next read.
            Return New AccountManager(Me.Socket)
        End Get
    End Property

    Public ReadOnly Property Cache As Hashtable Implements IApplication.Cache
        Get
            Return mCache
        End Get
    End Property

    Public ReadOnly Property LoginedAccount As AccountManageResult Implements IApplication.LoginedAccount
        Get
            ' Read once so that FindLoginAccount and GetAccountInfo run on the same manager, not
            ' on two new ones.
            Dim mgr As AccountManager = Me.AccountManager
            Return mgr.GetAccountInfo(mgr.FindLoginAccount(), Nothing, Nothing)
        End Get
    End Property

    Public ReadOnly Property Web As AirWebReport Implements IApplication.Web
        Get
            Return mWeb
        End Get
    End Property

    ''' <summary>Signs in again with the account; refused when the server refuses it.</summary>
    Public Function AuthorizeAccount(account As String, password As String) As AuthResult Implements IApplication.AuthorizeAccount
        ' Login returning Nothing is read as a refusal; any other user means success.
        Dim user As AirUser = Me.Socket.Login(account, password)
        Return New AuthResult() With {.MyAirStatus = If(user Is Nothing, AuthStatus.AuthFailed, AuthStatus.AuthSuccess)}
    End Function

End Class
