Imports quameVik.Android
Imports quameVik.Components

''' <summary>
''' Base for pages. It holds the host application, the device the page works on and a selection
''' flag. SelecteDevice keeps the device; the other hooks below do nothing here and are meant for
''' subclasses to override.
''' </summary>
Partial Public Class frmAirBase
    Inherits tbBaseGuiForm

    Public mApplication As IApplication
    Protected mSocket As AirSocket
    Protected mDev As AirDevice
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

    Public Sub New(socket As AirSocket)
        mSocket = socket
    End Sub

    Public ReadOnly Property Application As IApplication
        Get
            Return mApplication
        End Get
    End Property

    ''' <summary>
    ''' The device the page works on: the one last given to SelecteDevice.
    ''' </summary>
    Public ReadOnly Property CurrentDevice As AirDevice
        Get
            Return mDev
        End Get
    End Property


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
        mDev = device
    End Sub

    ''' <summary>
    ''' Shows or hides the page's quick help on how to start; pages that have one override this.
    ''' </summary>
    Public Overridable Sub ShowQuickHelp(blnShow As Boolean)

    End Sub
End Class
