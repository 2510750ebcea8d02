' Implements a self-painting Panel that keeps its own text, horizontal alignment, row spacing and
' a measured size. Setting tbText copies the value into the base Text and repaints, but does
' neither when the value is unchanged.
Imports System.ComponentModel

Partial Public Class tbMultilineLable
    Inherits Panel

    Dim mText As String = String.Empty

    Dim minRowBetween As Integer = 0

    Dim mTextAlign As HorizontalAlignment

    Dim mRealSize As Size

    Property tbTextAlign As HorizontalAlignment
        Get
            Return mTextAlign
        End Get
        Set(value As HorizontalAlignment)
            ' Unlike tbText, this setter does not invalidate, so the new value appears only at the
            ' next repaint.
            mTextAlign = value
        End Set
    End Property

    Property tbRowBetween As Integer
        Get
            Return minRowBetween
        End Get
        Set(value As Integer)
            minRowBetween = value
        End Set
    End Property

    ReadOnly Property tbRealSize As Size
        Get
            Return mRealSize
        End Get
    End Property


    <Localizable(True)>
    Property tbText As String
        Get
            Return mText
        End Get
        Set(value As String)
            If mText = value Then Return
            mText = value
            MyBase.Text = mText
            Invalidate()
        End Set
    End Property

    Public Sub New()
        MyBase.New()

        ' UserPaint with AllPaintingInWmPaint routes all drawing through OnPaint, and
        ' OptimizedDoubleBuffer avoids flicker.
        SetStyle(ControlStyles.UserPaint, True)
        SetStyle(ControlStyles.AllPaintingInWmPaint, True)
        SetStyle(ControlStyles.OptimizedDoubleBuffer, True)

    End Sub


    Protected Overrides Sub OnPaint(e As PaintEventArgs)
    End Sub

End Class
