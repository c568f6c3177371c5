''' <summary>
''' A button drawn from images: BackgroundImage, stretched to the button's size, and PressedImage
''' while the button is held down. Its Text is drawn centred over the image in ForeColor.
''' </summary>
Public Class PictureButton
    Inherits Control

    Dim pPressedImage As Image
    Dim bolPressed As Boolean = False

    Public Sub New()
        MyBase.New()
        Me.BackgroundImageLayout = ImageLayout.Stretch
    End Sub

    Public Property PressedImage() As Image
        Get
            Return pPressedImage
        End Get
        Set(ByVal Value As Image)
            pPressedImage = Value
        End Set
    End Property

    Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
        bolPressed = True
        Me.Invalidate()
        MyBase.OnMouseDown(e)
    End Sub

    Protected Overrides Sub OnMouseUp(ByVal e As MouseEventArgs)
        bolPressed = False
        Me.Invalidate()
        MyBase.OnMouseUp(e)
    End Sub

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        If bolPressed And Not (pPressedImage Is Nothing) Then
            e.Graphics.DrawImage(pPressedImage, 0, 0, Me.Width, Me.Height)
        End If
        Dim sf As New StringFormat
        sf.Alignment = StringAlignment.Center
        sf.LineAlignment = StringAlignment.Center
        e.Graphics.DrawString(Me.Text, Me.Font, New SolidBrush(Me.ForeColor), New RectangleF(0, 0, Me.Width, Me.Height), sf)
        MyBase.OnPaint(e)
    End Sub
End Class
