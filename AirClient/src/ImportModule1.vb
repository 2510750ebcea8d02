' Declares two classes whose members are all Shared, so one copy of each field exists for the
' whole process and neither class has to be instantiated. DataFlowInsuffcient keeps two
' process-wide flags, and its shared constructor sets both to False before any other member of the
' class is used. ImageHelper keeps shared caches. Its image caches are keyed by source Image, by
' integer size or by string, and its avatar getters come in two forms: one takes the size as an
' argument, and the fixed-size ones carry the size in their names.
Imports System.Threading
Imports quameVik.Android
Imports quameVik.CoreFoundation

Public Class DataFlowInsuffcient
    ''' <summary>
    ''' Because this field is typed Object, the False assigned in the shared constructor is stored
    ''' as a boxed Boolean rather than as a plain Boolean.
    ''' </summary>
    Private Shared mHasShowDataFlowInsufficient As Object
    Private Shared mHasClose As Boolean
    ''' <summary>
    ''' A shared constructor runs at most once and runs before the first access to any shared member
    ''' of the class. For mHasClose, assigning False matches the Boolean default. For the
    ''' Object-typed flag, the assignment replaces Nothing with a boxed False.
    ''' </summary>
    Shared Sub New()
        mHasShowDataFlowInsufficient = False
        mHasClose = False
    End Sub

    Public Shared Sub ShowDataFlowInsufficient(parent As Form)

    End Sub
    ''' <summary>
    ''' This method has the standard EventHandler signature (sender, EventArgs), so it can be
    ''' attached to any ordinary .NET event, such as a form's Closed event.
    ''' </summary>
    Private Shared Sub OnBuyDataFlowClose(sender As Object, e As EventArgs)

    End Sub
    ''' <summary>
    ''' The LinkLabelLinkClickedEventArgs parameter matches the signature of the
    ''' LinkLabel.LinkClicked event.
    ''' </summary>
    Private Shared Sub lnkRemoteControlPay_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs)

    End Sub

    ''' <summary>
    ''' ParameterizedThreadStart is a delegate that takes a single Object argument.
    ''' AutoLoginManageAccount and AutoLoginExchanged both take exactly one Object, so either one
    ''' matches this delegate type.
    ''' </summary>
    Private Shared Sub AutoLogin(handler As ParameterizedThreadStart)

    End Sub
    Private Shared Sub AutoLoginManageAccount(objObject As Object)

    End Sub
    Private Shared Sub AutoLoginExchanged(objObject As Object)

    End Sub
End Class

Public Class ImageHelper
    ''' <summary>
    ''' There is one cache per circle variant, and each is keyed by the source Image. The White,
    ''' Greed and Black suffixes match GetCircleAvaterWhite, GetCircleAvaterGreed and
    ''' GetCircleAvaterBlack.
    ''' </summary>
    Private Shared DicCircleAvaterWhite As Dictionary(Of Image, Image)
    Private Shared DicCircleAvaterGreed As Dictionary(Of Image, Image)
    Private Shared DicCircleAvaterBlack As Dictionary(Of Image, Image)

    ''' <summary>
    ''' Both of these dictionaries are keyed by an integer size. This mirrors
    ''' GetDefaultAvater(inSize) and GetDefaultAvaterPath(inSize), so a size such as 36 would appear
    ''' as the same key in both.
    ''' </summary>
    Private Shared DicDefaultAvater As Dictionary(Of Integer, Image)
    Private Shared DicDefaultAvaterPath As Dictionary(Of Integer, String)

    ''' <summary>
    ''' These caches use string keys, which suits the string-based user and contact lookups below,
    ''' unlike the size-keyed default caches above.
    ''' </summary>
    Private Shared DicUserAvater As Dictionary(Of String, Image)
    Private Shared DicUserAvaterPath As Dictionary(Of String, String)
    Private Shared DicContactAvater As Dictionary(Of String, Image)
    ''' <summary>
    ''' Unlike the other caches, this is a List of path strings and not a dictionary. Membership
    ''' checks on a List scan it item by item, and the List keeps duplicates unless callers check
    ''' for them first.
    ''' </summary>
    Private Shared ListContactAvaterPath As List(Of String)

    ''' <summary>
    ''' This method takes the source image and a target Size, for example 36×36, which corresponds
    ''' to the numbered size variants below.
    ''' </summary>
    Public Shared Function ChangeSize(imOld As Image, szNew As Size) As Image
        Return Nothing
    End Function

    Public Shared Sub SaveImageToPath(im As Image, strPicPath As String)

    End Sub

    Public Shared Function GetCircleAvaterWhite(imIcon As Image) As Image
        Return Nothing
    End Function

    Public Shared Function GetCircleAvaterGreed(imIcon As Image) As Image
        Return Nothing
    End Function

    Public Shared Function GetCircleAvaterBlack(imIcon As Image) As Image
        Return Nothing
    End Function

    Public Shared Function GetDefaultAvater(inSize As Integer) As Image
        Return Nothing
    End Function

    Public Shared Function GetDefaultAvater24() As Image
        Return Nothing
    End Function

    Public Shared Function GetDefaultAvater30() As Image
        Return Nothing
    End Function

    Public Shared Function GetDefaultAvater36() As Image
        Return Nothing
    End Function

    Public Shared Function GetDefaultAvater40() As Image
        Return Nothing
    End Function

    Public Shared Function GetDefaultAvater50() As Image
        Return Nothing
    End Function

    Public Shared Function GetDefaultAvater80() As Image
        Return Nothing
    End Function

    Public Shared Function GetDefaultAvaterPath(inSize As Integer) As String
        Return Nothing
    End Function

    Public Shared Function GetDefaultAvaterPath30() As String
        Return Nothing
    End Function

    Public Shared Function GetDefaultAvaterPath36() As String
        Return Nothing
    End Function

    Public Shared Function GetDefaultAvaterPath40() As String
        Return Nothing
    End Function

    Public Shared Function GetDefaultAvaterPath80() As String
        Return Nothing
    End Function

    Public Shared Sub ClearUserAvater()

    End Sub

    Public Shared Function GetUserAvater(inSize As Integer) As Image
        Return Nothing
    End Function

    Public Shared Function GetUserAvater24() As Image
        Return Nothing
    End Function

    Public Shared Function GetUserAvater30() As Image
        Return Nothing
    End Function

    Public Shared Function GetUserAvater36() As Image
        Return Nothing
    End Function

    Public Shared Function GetUserAvater40() As Image
        Return Nothing
    End Function

    Public Shared Function GetUserAvater50() As Image
        Return Nothing
    End Function

    Public Shared Function GetUserAvater80() As Image
        Return Nothing
    End Function

    Public Shared Function GetUserAvaterPath(inSize As Integer) As String
        Return Nothing
    End Function

    Public Shared Function GetUserAvaterPath30() As String
        Return Nothing
    End Function

    Public Shared Function GetUserAvaterPath36() As String
        Return Nothing
    End Function

    Public Shared Function GetUserAvaterPath40() As String
        Return Nothing
    End Function

    Public Shared Function GetUserAvaterPath80() As String
        Return Nothing
    End Function

    Public Shared Function GetUserAvaterPath90() As String
        Return Nothing
    End Function

    Public Shared Sub ClearContactAvaterCache()

    End Sub

    Private Shared Function GetContactAvaterFromGroupIdOrNull(dev As AirDevice, strGroup As String, inSize As Integer) As Image
        Return Nothing
    End Function

    Private Shared Function GetContactAvaterFromPhoneNumberOrNull(dev As AirDevice, strPhoneNumber As String, inSize As Integer) As Image
        Return Nothing
    End Function

    ''' <summary>
    ''' Overload resolution picks among these three methods by the type of the second argument: a
    ''' group string plus a phone number, a Contact, or an AirSMSGroup. The path getters further
    ''' down follow the same three-way split.
    ''' </summary>
    Public Shared Function GetContactAvater(dev As AirDevice, strGroup As String, strPhoneNumber As String, inSize As Integer) As Image
        Return Nothing
    End Function

    Public Shared Function GetContactAvater(dev As AirDevice, con As Contact, inSize As Integer) As Image
        Return Nothing
    End Function

    Public Shared Function GetContactAvater(dev As AirDevice, smsGroup As AirSMSGroup, inSize As Integer) As Image
        Return Nothing
    End Function

    Public Shared Function GetContactAvaterFromGroupId(dev As AirDevice, strGroupId As String, inSize As Integer) As Image
        Return Nothing
    End Function

    Public Shared Function GetContactAvaterIconFromPhoneNumber(dev As AirDevice, strPhoneNumber As String, inSize As Integer) As Image
        Return Nothing
    End Function

    Public Shared Function GetContactAvaterPath(dev As AirDevice, strGroup As String, strPhoneNumber As String, inSize As Integer) As String
        Return Nothing
    End Function

    Public Shared Function GetContactAvaterPath(dev As AirDevice, con As Contact, inSize As Integer) As String
        Return Nothing
    End Function

    Public Shared Function GetContactAvaterPath(dev As AirDevice, smsGroup As AirSMSGroup, inSize As Integer) As String
        Return Nothing
    End Function

    Public Shared Function GetContactAvaterPathFromPhoneNumber(dev As AirDevice, strPhoneNumber As String, inSize As Integer) As String
        Return Nothing
    End Function

    Public Shared Function GetDeviceIcon(dev As AirDevice) As Image
        Return Nothing
    End Function

    ''' <summary>
    ''' This getter is declared As Object, unlike the other path getters, which return String.
    ''' Callers therefore need a cast, or late binding, to use the result as a string.
    ''' </summary>
    Public Shared Function GetDeviceIconPath(dev As AirDevice) As Object
        Return Nothing
    End Function

    Public Shared Function ReplaceSlash(strPath As String) As String
        Return Nothing
    End Function

End Class
