' Dialog that turns pasted free text into a list of digit-only phone numbers. The user types into
' pnlCode; OK parses that text and stores the result in _Numbers, sets DialogResult to OK and
' closes. Callers read Numbers after that. Cancel closes without touching the list.
Imports quameVik.Android
Imports System.Web
Imports System.Drawing.Drawing2D
Imports quameVik.Core
Imports quameVik.Components
Imports System.Text
Imports ScintillaNET
Imports System.Runtime.InteropServices
Imports System.Text.RegularExpressions

Public Class frmImportPhoneNumbers
    Inherits AirClient.frmPngBase

    ''' <summary>
    ''' Holds Nothing until OK succeeds. After that it holds the list built by the last successful
    ''' parse.
    ''' </summary>
    Public _Numbers As List(Of String)
    Private TitlebarVisibility As Boolean

    Public ReadOnly Property Numbers() As List(Of String)
        Get
            ' Returns the same list instance held in _Numbers, not a copy.
            Return _Numbers
        End Get
    End Property

    Sub New(app As IApplication, dev As AirDevice)
        MyBase.New(app, dev)
        InitializeComponent()
        Me.TitlebarVisibility = False
        lblErr.Text = ""
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        lblErr.Text = ""
        ' Empty input shows the error and returns, so the dialog stays open and _Numbers keeps its
        ' previous value.
        If (pnlCode.TextValue = "") Then
            lblErr.Text = "Please enter numbers"
            Return
        Else
            Dim numberStr As String = pnlCode.TextValue

            Dim strRegex = New System.Text.RegularExpressions.Regex("[^0-9]?")
            Dim tmp As String = ""
            Dim num As String = ""
            Dim tmp2 As String = ""
            Dim count As Integer = 0
            For Each c As Char In numberStr
                tmp = c.ToString()
                If (strRegex.IsMatch(tmp)) Then
                    If (num = "") Then
                        count = 0
                    Else
                        count = count + 1
                    End If
                Else
                    count = 0
                End If

                If (count >= 2) Then
                    num = ""
                    tmp2 = ""
                Else
                    tmp2 += tmp
                    If (strRegex.IsMatch(tmp)) Then
                    Else
                        num += tmp
                    End If
                End If
            Next

            numberStr = tmp2

            ' Splits on line breaks, hyphens, commas and hash signs, and drops empty pieces. For
            ' example, "555123,777888" gives "555123" and "777888".
            Dim default_numbers As List(Of String) = numberStr.Split(New String() {System.Environment.NewLine, "-", ",", "#", ""}, StringSplitOptions.RemoveEmptyEntries).ToList()

            Dim numberList As New List(Of String)
            For Each n In default_numbers
                If (String.IsNullOrEmpty(n)) Then
                    Continue For
                End If

                Dim num_str = ""
                ' Keeps only digit characters, so "(555) 123" becomes "555123".
                For Each c In n
                    If Char.IsDigit(c) = True Then
                        num_str += c
                    End If
                Next

                ' Pieces with no digits, such as " abc", are skipped rather than added as empty
                ' numbers.
                If num_str <> "" Then
                    numberList.Add(num_str)
                End If
            Next

            _Numbers = numberList
            ' DialogResult OK tells the caller that Numbers has been filled by this dialog.
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Me.Close()
        End If
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub MainForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub


    ' INITIAL VIEW SETTINGS

    Private Sub InitSyntaxColoring()

    End Sub

    Private Sub StyleNeeded(sender As Object, e As StyleNeededEventArgs)

    End Sub

    Public Sub SetStyle(editor As Scintilla, startPos As Integer, endPos As Integer)

    End Sub

    Private Sub InitNumberMargin()


    End Sub

End Class
