' Extends tbPanel with lazily loaded middleground, background and floor bitmaps and a short
' timer-driven animation. Each tick advances a counter and repaints. Once the counter passes 3, it
' is reset and the animation is stopped.
Imports System
Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms


Imports quameVik.Components
Imports quameVik.Android

Public Class tbMoveCloudPanelEx
    Inherits quameVik.Components.tbPanel

    Private mBotton As Image
    Private mCloudFront As Image
    Private mCloudBehind As Image
    Private mShadow As Image

    Public Sub New()


    End Sub

    ''' <summary>
    ''' The resource is loaded on first access and cached in mCloudFront, so later reads reuse the
    ''' same image; the other two properties work the same way.
    ''' </summary>
    Private ReadOnly Property CloudFrontImage() As Image
        Get
            If mCloudFront Is Nothing Then
                mCloudFront = ResHelper.GetBitmap("Pic.b_middleground")
            End If

            Return mCloudFront
        End Get
    End Property

    Private ReadOnly Property CloudBehindImage() As Image
        Get
            If mCloudBehind Is Nothing Then
                mCloudBehind = ResHelper.GetBitmap("Pic.b_background")
            End If

            Return mCloudBehind
        End Get
    End Property

    Private ReadOnly Property ShadowImage() As Image
        Get
            If mShadow Is Nothing Then
                mShadow = ResHelper.GetBitmap("Pic.b_floor")
            End If

            Return mShadow
        End Get
    End Property

    Private inCount As Integer
    Private trmMoveCloud As Timer

    Sub StartMoveCloud()
    End Sub

    Sub StopMoveCloud()
    End Sub

    Private Sub tmrMoveCloud_Tick(sender As Object, e As EventArgs)
        inCount += 1


        ' Repainting comes before the stop check, so the last step is drawn too.
        Invalidate()

        ' A first run starts from 0, counts 1, 2, 3, 4 and stops on the fourth tick. The reset to
        ' -1 makes each later run take five ticks, from 0 through 4.
        If inCount > 3 Then
            inCount = -1
            StopMoveCloud()
        End If


    End Sub

    '画BackImage
    Protected Overrides Sub OnPaintBackground(e As PaintEventArgs)
        MyBase.OnPaintBackground(e)
    End Sub


End Class
