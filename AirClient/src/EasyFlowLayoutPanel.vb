''' <summary>
''' Lays out child controls left to right and wraps them into rows. A newly added control is hidden
''' first, then placed after the last visible control before it, and shown again. On removal, each
''' index is placed again in turn. Wrapping happens at the client width minus mRightOffset, and the
''' next row starts below the tallest control of the last row.
''' </summary>
Public Class EasyFlowLayoutPanel
    Inherits Panel

    Private mIsLayouting As Boolean
    Private mListControls As List(Of Control)
    Private mRightOffset As Integer

    Public Sub New()
        mIsLayouting = False
        mListControls = New List(Of Control)()
        mRightOffset = 0
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Overloads hide the base methods and only suspend or resume the parent form's layout, and
    ''' only when the parent is a Form.
    ''' </summary>
    Public Overloads Sub SuspendLayout()
        If TypeOf Me.Parent Is Form Then
            Dim parentForm As Form = Me.Parent
            parentForm.SuspendLayout()
        End If

    End Sub

    Public Overloads Sub ResumeLayout()
        If TypeOf Me.Parent Is Form Then
            Dim parentForm As Form = Me.Parent
            parentForm.ResumeLayout()
        End If
    End Sub

    Private Sub tbFlowLayoutPanel_ControlAdded(sender As Object, e As ControlEventArgs)
        ' Hiding the control first keeps it invisible until PlaceControl has set its position.
        e.Control.Visible = False
        AdjustSinceControl(e.Control)
    End Sub

    Private Sub AdjustSinceControl(ctrl As Control)
        Dim indexOfCtrl = Me.Controls.IndexOf(ctrl)

        AdjustSinceIndex(indexOfCtrl)
    End Sub

    Public Sub AdjustSinceIndex(ByVal index As Integer)
        mListControls.Clear()

        ' Only visible controls before the index count as the previous flow that the control is
        ' placed after.
        For i = 0 To index - 1
            If Me.Controls(i).Visible Then mListControls.Add(Me.Controls(i))
        Next
        PlaceControl(Me.Controls(index))
    End Sub

    Private Sub PlaceControl(ctrl As Control)
        ' The guard makes the nested PlaceControl calls for the listed controls return at once, so
        ' only ctrl is moved.
        If mIsLayouting Then Return
        mIsLayouting = True

        SuspendLayout()

        For Each ctrlInList In mListControls
            PlaceControl(ctrlInList)
        Next

        ' Place the control
        Dim x As Integer, y As Integer
        If mListControls.Count = 0 Then
            x = Me.Padding.Left
            y = Me.Padding.Top
            ctrl.Left = x
            ctrl.Top = y
        Else
            Dim lastCtrl As Control = mListControls(mListControls.Count() - 1)
            x = lastCtrl.Right
            y = lastCtrl.Top

            ' Next row
            If x + ctrl.Width > Me.ClientSize.Width - mRightOffset Then
                x = Me.Padding.Left
                y += GetMaxHeightOfLastRow(ctrl)
            End If

            ctrl.Left = x
            ctrl.Top = y
        End If


        ctrl.Visible = True

        ResumeLayout()
        mIsLayouting = False
    End Sub

    Private Function GetMaxHeightOfLastRow(ctrl As Control) As Integer
        ' This scans back over the controls sharing the last control's top and uses the tallest
        ' height as the row step. It returns 0 when the list is empty.
        Dim maxHeight As Integer = 0
        For i = mListControls.Count() - 1 To 0 Step -1
            Dim c = mListControls(i)
            If c.Top <> mListControls(mListControls.Count() - 1).Top Then Exit For
            maxHeight = Math.Max(maxHeight, c.Height)
        Next
        Return maxHeight
    End Function

    Private Sub EasyFlowLayoutPanel_ControlRemoved(sender As Object, e As ControlEventArgs)
        ' Each pass rebuilds mListControls for index i, so controls after a removed one move up to
        ' fill the gap.
        For i = 0 To Me.Controls.Count - 1
            AdjustSinceIndex(i)
        Next
    End Sub
End Class
