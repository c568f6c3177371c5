' Reads an embedded JPEG resource from the executing assembly into a bitmap when the form loads,
' then on every Paint stretches that bitmap over the client area and draws a violet frame and
' lines of text over it. Paint relies on Load having filled the bitmap first. The close button
' only closes the form.
Imports System.Reflection

Partial Public Class frmAbout

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub frmAbout_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call DrawBackground()
    End Sub

    ''' <summary>
    ''' Nothing until DrawBackground runs; Paint reads its Width and Height, so it must be set
    ''' before the first paint.
    ''' </summary>
    Dim backgroundBitmap As Bitmap

    Private Sub DrawBackground()
        Dim myAssembly As Assembly = Assembly.GetExecutingAssembly()
        Me.backgroundBitmap = New Bitmap(myAssembly.GetManifestResourceStream("Farkle.Image1.jpg"))
    End Sub

    Private Sub frmAbout_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        ' Frame and text are drawn through this separate Graphics, while the background uses the
        ' one supplied by the event.
        Dim g As Graphics = Me.CreateGraphics()
        e.Graphics.DrawImage( _
            backgroundBitmap, _
            Me.ClientRectangle, _
            New Rectangle(0, 0, backgroundBitmap.Width, backgroundBitmap.Height), _
            GraphicsUnit.Pixel)

        Dim p As Pen = New Pen(Color.DarkViolet)
        Dim font As Font = New Font("Arial", 9, FontStyle.Regular)
        Dim font2 As Font = New Font("Arial", 8, FontStyle.Italic)
        Dim font3 As Font = New Font("Arial", 9, FontStyle.Regular)
        Dim font4 As Font = New Font("Arial", 18, FontStyle.Bold)
        Dim myBrush As New SolidBrush(Color.Purple)
        Dim myBrush2 As New SolidBrush(Color.Blue)
        ' Four rectangles, each inset one pixel more, form a 4-pixel frame; at i = 3 the
        ' rectangle runs from (3, 3) to 3 pixels inside the right and bottom edges.
        For i As Integer = 0 To 3
            ' Sizes come from Me.Width and Me.Height, the whole form, not the client rectangle
            ' used for the background.
            g.DrawRectangle(p, i, i, Me.Width - (2 * i) - 1, Me.Height - (2 * i) - 1)
        Next
        g.DrawString("arkle!", font4, myBrush, 40, 16)
        g.DrawString("Created by: Sam P.", font3, myBrush2, 16, 48)
        g.DrawString("www.game-author.example/index.html", font2, myBrush2, 5, 72)
        g.DrawString("Version: 2.0 - 01/26/2006", font3, myBrush2, 16, 96)
        g.DrawString("FREEWARE", font, myBrush2, 77, 120)
        g.DrawString("A Sample Games Product", font2, myBrush2, 77, 132)
        g.Dispose() : p.Dispose() : font.Dispose() : font2.Dispose() : font3.Dispose() : font4.Dispose() : myBrush.Dispose() : myBrush2.Dispose()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
