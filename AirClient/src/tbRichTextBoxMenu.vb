' A rich text box with its own context menu for cut, copy, paste, undo and a user-dictionary
' entry, with Ctrl+Z routed to a separate undo helper and clipboard images handed to listeners
' instead of being pasted. The suggest-word command finds the word around the caret by scanning
' for break characters, shows a dialog, and puts the chosen text in place of that word. The
' mCanCheck flag is shared between that replacement and the TextChanged handler, which returns at
' once while it is false. A settings change named CheckSmsOnType resets URL detection and rechecks
' spelling over the whole text.
Imports System.IO
Imports System.Runtime.InteropServices
Imports quameVik.Android
Imports System.Security.Cryptography
Imports quameVik.Components

Public Class tbRichTextBoxMenu
    Inherits tbRichTextBox
    ''' <summary>
    ''' The characters that end a word; every boundary scan below tests characters against this
    ''' string with IndexOf.
    ''' </summary>
    Private wordBreakChars As String
    Private WithEvents mMainMenu As ContextMenuStrip
    ''' <summary>
    ''' Raised by OnPaste when the clipboard holds an image; only plain EventArgs are sent, so
    ''' handlers must read the image from the clipboard themselves.
    ''' </summary>
    Public Event OnPasteImg As EventHandler(Of EventArgs)
    Private mUndoer As quameVik.Android.Undoer
    Private mRecentWordStart As Integer
    Private mRecentWordLength As Integer
    Private mCanCheckLeftAndRight As Boolean
    Private mSaveUndo As Boolean
    Private mAFFFile As String
    Private mDicFile As String
    ''' <summary>
    ''' Set to True in the constructor and cleared only briefly in OnUseSuggestWord; while it is
    ''' False, rtxtSMSMessage_TextChanged returns at once.
    ''' </summary>
    Private mCanCheck As Boolean
    <DllImport("user32.dll", EntryPoint:="SendMessage")>
    Private Shared Function SendMessage(hWnd As IntPtr, msg As Integer, wp As IntPtr, lp As IntPtr) As IntPtr
    End Function
    ''' <summary>
    ''' BeginUpdate and EndUpdate send the same message and differ only in wParam, zero here and 1
    ''' in EndUpdate, matching the stop-refresh and resume-refresh comments; calls should be paired
    ''' so redraw is turned back on.
    ''' </summary>
    Public Sub BeginUpdate()
        Dim MSG_BEGIN As Integer = &HB ' 禁止刷新
        SendMessage(Me.Handle, MSG_BEGIN, IntPtr.Zero, IntPtr.Zero)
    End Sub

    Public Sub EndUpdate()
        Dim MSG_END As Integer = &HB ' 继续刷新
        SendMessage(Me.Handle, MSG_END, New IntPtr(1), IntPtr.Zero)
    End Sub

    Public Sub New()
        mCanCheck = True
        mDicFile = System.IO.Path.Combine(DependencyManager.GetHunspellDllDirectory(), "en_us.dic")
        mAFFFile = System.IO.Path.Combine(DependencyManager.GetHunspellDllDirectory(), "en_us.aff")
        mUndoer = New quameVik.Android.Undoer(Me)
        ' The handler is added for each instance, so every box recreated this way reacts to every
        ' settings change.
        AddHandler AirSetting.SettingsChanged, AddressOf OnSettingsChanged
        mCanCheckLeftAndRight = True
        mSaveUndo = True
    End Sub

    Private Sub OnSettingsChanged(sender As Object, e As quameVik.Android.SettingsChangedEventArgs)
        If e.SettingName = "CheckSmsOnType" Then
            ' Turning DetectUrls off and back on makes the control evaluate URL detection again
            ' over its current text.
            Me.DetectUrls = False
            Me.DetectUrls = True
            RecheckAllSpell()
        End If
    End Sub

    Private Sub OnUseSuggestWord(sender As Object, args As EventArgs)
        Dim dlgSuggest As New dlgSpellCheckSuggestWord()
        Dim content As String = Me.Text
        Dim intSelectionStart As Integer = Me.SelectionStart
        Dim intSelectionLength As Integer = Me.SelectionLength
        Dim str As String = Me.GetRecentWord(content, intSelectionStart, dlgSuggest.strLeft, dlgSuggest.intLeftSpacePos, dlgSuggest.intRightSpacePos)
        ' GetWordLeftEnd and GetWordEnd read the live SelectionStart, so they must run here,
        ' before any Select call moves the caret.
        Dim intLeftWordPos As Integer = Me.GetWordLeftStart(content, intSelectionStart)
        Dim intRightWordPos As Integer = Me.GetWordLeftEnd(content)
        dlgSuggest.intCurWordStart = intLeftWordPos
        dlgSuggest.intCurWordLength = intRightWordPos - intLeftWordPos
        ' Mid is 1-based, hence the +1; selection end 7 and word end 10 give the characters at
        ' offsets 7 to 9. A selection reaching past the word end gives an empty string.
        dlgSuggest.strRightAdd = Mid(content, intSelectionStart + intSelectionLength + 1, Math.Max(0, Me.GetWordEnd(content) - (intSelectionStart + intSelectionLength)))
        If dlgSuggest.ShowDialog(Me.FindForm) = DialogResult.Cancel OrElse dlgSuggest.strTarget Is Nothing Then
            ' The dialog is disposed on both the early-return and the replacement paths.
            dlgSuggest.Dispose()
            Return
        End If
        ' This runs only when the dialog is not cancelled and strTarget is set; an empty string
        ' deletes the word.
        Dim intReplaceWordLength As Integer = intRightWordPos - intLeftWordPos
        Me.Select(intLeftWordPos, intReplaceWordLength)
        Me.SelectedText = dlgSuggest.strTarget
        ' mCanCheck is False only while the new word is selected, so the TextChanged handler
        ' returns at once during that step.
        mCanCheck = False
        Me.Select(intLeftWordPos, dlgSuggest.strTarget.Length)
        mCanCheck = True
        ' These offsets were taken before the replacement, so when the new word's length differs
        ' from the old one the restored selection lands on shifted text.
        Me.Select(intSelectionStart, intSelectionLength)
        Me.Focus()
        dlgSuggest.Dispose()
    End Sub

    Private Sub OnCut(sender As Object, args As EventArgs)
        Me.Cut()
    End Sub

    Private Sub OnCopy(sender As Object, args As EventArgs)
        Me.Copy()
    End Sub

    Private Sub OnPaste(sender As Object, args As EventArgs)
        ' An image on the clipboard wins over any text: only when GetImage returns Nothing is the
        ' normal text paste done.
        Dim img As Image = Clipboard.GetImage()
        If img Is Nothing Then
            Me.Paste()
        Else
            RaiseEvent OnPasteImg(Me, New EventArgs())
        End If
    End Sub

    Private Sub OnUndo(sender As Object, args As EventArgs)
        Me.OnUndo()
    End Sub

    Private Sub OnAddDictionary(sender As Object, args As EventArgs)
    End Sub

    Private Sub mMainMenu_Opening(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles mMainMenu.Opening
        ' Every item is enabled first and then switched off by the rules below, so the menu never
        ' keeps state from an earlier opening.
        For Each item As ToolStripItem In Me.mMainMenu.Items
            item.Enabled = True
        Next
        If Me.ReadOnly OrElse Me.Text.Length = 0 Then
            Me.mMainMenu.Items(MenuID_Cut).Enabled = False
            ' Paste can still be disabled further down when the clipboard has no text, which
            ' includes a clipboard holding only an image.
            Me.mMainMenu.Items(MenuID_Paste).Enabled = Not Me.ReadOnly
        Else
            If Me.BorderStyle = Windows.Forms.BorderStyle.None AndAlso Me.SelectionLength = 0 Then
                Me.mMainMenu.Items(MenuID_Cut).Enabled = False
            End If
        End If
        If Me.SelectionLength = 0 Then
            Me.mMainMenu.Items(MenuID_Copy).Enabled = False
            Me.mMainMenu.Items("UserDic").Enabled = False
        End If
        If String.IsNullOrEmpty(Clipboard.GetText()) Then
            Me.mMainMenu.Items(MenuID_Paste).Enabled = False
        End If
        If Not mUndoer.CanUndo Then
            Me.mMainMenu.Items(MenuID_Undo).Enabled = False
        End If
        ' Borderless boxes hide the user-dictionary item and allow Cut only with a selection.
        If Me.BorderStyle = Windows.Forms.BorderStyle.None Then
            Me.mMainMenu.Items("UserDic").Visible = False
            If Me.SelectionLength = 0 Then
                Me.mMainMenu.Items(MenuID_Cut).Enabled = False
            End If
        End If
    End Sub

    Public Sub AfterAddEmotion()
        Me.RecheckAllSpell()
    End Sub

    Public Sub RecheckAllSpell()
        Dim content As String = Me.Text
        ' The whole text is passed with a start of -1 and a length of 0 rather than the range of
        ' one recent word.
        Me.CheckOneWord(content, -1, 0)
    End Sub

    Private Sub CheckOneWord(strContent As String, intRecentWordStart As Integer, intRecentWordLength As Integer)
    End Sub

    Private Sub On_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        ' e.Control is also true with Shift held, so Ctrl+Shift+Z undoes as well; suppressing the
        ' key stops the control's own undo from running after mUndoer's.
        If e.Control AndAlso e.KeyCode = Keys.Z Then
            OnUndo()
            e.SuppressKeyPress = True
        ElseIf e.KeyCode = Keys.Enter AndAlso e.Modifiers = Keys.Control Then
            e.SuppressKeyPress = True
        ElseIf e.KeyCode = Keys.Enter AndAlso e.Modifiers <> Keys.Control Then
            If Me.BorderStyle = Windows.Forms.BorderStyle.None Then
                e.SuppressKeyPress = True
            End If
            AfterAddEmotion()
        End If
    End Sub

    Private Sub OnUndo()
        mUndoer.Undo()
    End Sub

    Private Sub CheckLeftAndRightWord()
    End Sub

    Private Sub rtxtSMSMessage_TextChanged(sender As Object, e As EventArgs) Handles MyBase.TextChanged
        If Not mCanCheck Then
            Return
        End If
    End Sub

    Private Function GetRecentWord(strContent As String, intPos As Integer, ByRef strLeft As String, ByRef intLeftSpacePos As Integer, ByRef intRightSpacePos As Integer) As String
        Return Nothing
    End Function

    Private Function CanCheckSpell(strWord As String) As Boolean
        Return Me.IsOnlyEnglishLetters(strWord)
    End Function

    ''' <summary>
    ''' Accepts only ASCII letters and the apostrophe, so "don't" gives True and "café" gives False;
    ''' an empty string gives True because the loop never runs.
    ''' </summary>
    Private Function IsOnlyEnglishLetters(strWord As String) As Boolean
        For i As Integer = 0 To strWord.Length - 1
            If Not ((strWord(i) >= "a"c AndAlso strWord(i) <= "z"c) OrElse (strWord(i) >= "A"c AndAlso strWord(i) <= "Z"c) OrElse strWord(i) = "'"c) Then   '排除'字符的情况
                Return False
            End If
        Next
        Return True
    End Function

    Private Function HasNotSymbol(strWord As String) As Boolean
        Return True
    End Function

    Private Function GetWordLeftStart(strContent As String) As Integer
        Return Me.GetWordLeftStart(strContent, Me.SelectionStart)
    End Function

    ''' <summary>
    ''' Scans left from the character before intStartPos for a break character. With a space at 5,
    ''' intStartPos 7 returns 6, the index after the space, because the space sits exactly two
    ''' places back; intStartPos 8 returns 5, the space's own index. With no break character the
    ''' result is 0.
    ''' </summary>
    Private Function GetWordLeftStart(strContent As String, intStartPos As Integer) As Integer
        Dim intwordOffset As Integer = intStartPos - 1
        While intwordOffset >= 0
            If Me.wordBreakChars.IndexOf(strContent(intwordOffset)) <> -1 AndAlso intwordOffset < intStartPos - 1 AndAlso intwordOffset >= 0 AndAlso intStartPos - 1 - intwordOffset = 1 Then
                Return intwordOffset + 1
            ElseIf Me.wordBreakChars.IndexOf(strContent(intwordOffset)) <> -1 Then
                Return intwordOffset
            End If
            intwordOffset -= 1
        End While
        Return 0
    End Function

    Private Function GetWordLeftEnd(strContent As String) As Integer
        ' Scans right from the caret to the first break character; in "hello wrld now" with the
        ' caret at 8 and a space as a break character, the result is 10, and text with no later
        ' break gives its length.
        Dim intwordOffset As Integer = Me.SelectionStart
        While intwordOffset < strContent.Length
            If Me.wordBreakChars.IndexOf(strContent(intwordOffset)) <> -1 Then
                Return intwordOffset
            End If
            intwordOffset += 1
        End While
        Return strContent.Length
    End Function

    Private Function GetWordEnd(strContent As String) As Integer
        Dim intwordOffset As Integer = Me.SelectionStart
        ' A caret past the end of strContent, possible when the text was read at a different
        ' moment than the selection, is clamped to the length instead of being indexed.
        If intwordOffset > strContent.Length Then
            Return strContent.Length
        End If
        While intwordOffset < strContent.Length
            If Me.wordBreakChars.IndexOf(strContent(intwordOffset)) <> -1 Then
                Return intwordOffset
            End If
            intwordOffset += 1
        End While
        Return strContent.Length
    End Function
End Class
