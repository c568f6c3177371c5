' Shows a themed message box: when the form loads, the designer's OK button is swapped for a
' PictureButton drawn from embedded GIF resources, then the text box and form background are
' colored by BoxStyle. BoxStyle is read only during Load, so callers must set it before showing
' the form. Clicking the picture button closes the form through the same handler as the hidden
' button.
Partial Public Class cMsgBox

    Public Enum MsgStyle
        Exclamation = 1
        Information = 2
        OkCancel = 3
        Farkle = 4
        Winner = 5
    End Enum

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

    ''' <summary>
    ''' Backing field for BoxStyle; it starts at 0, which matches no MsgStyle member.
    ''' </summary>
    Dim pBoxStyle As MsgStyle
    Public Property BoxStyle() As MsgStyle
        Get
            Return pBoxStyle
        End Get
        Set(ByVal Value As MsgStyle)
            pBoxStyle = Value
        End Set
    End Property

    Private Sub cMsgBox_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
    End Sub

    Private Sub cMsgBox_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Builds the picture button from btnOK's position and text, with the images btnLUp.gif and
        ' btnLDn.gif.
        Call MakeButton(btnOK, "btnL", True, AddressOf btnOK_Click)
        Call CreateForm()
    End Sub

    Private Sub CreateForm()
        Dim BoxColor As Color
        Dim FrameColor As Color
        Dim TxtColor As Color
        ' A style of 0 matches no case, so all three colors keep the Color default; Exclamation
        ' likewise sets no FrameColor.
        Select Case BoxStyle
            Case MsgStyle.Exclamation
                BoxColor = Color.Blue
                TxtColor = Color.White
            Case MsgStyle.Farkle
                BoxColor = Color.Khaki
                TxtColor = Color.Black
                FrameColor = Color.Red
            Case MsgStyle.Information
                BoxColor = Color.MediumSlateBlue
                TxtColor = Color.Black
                FrameColor = Color.DarkViolet

            Case MsgStyle.OkCancel
                BoxColor = Color.Blue
                TxtColor = Color.White
                FrameColor = Color.DarkViolet
            Case MsgStyle.Winner
                BoxColor = Color.RoyalBlue
                TxtColor = Color.White
                FrameColor = Color.Purple
        End Select
        Me.TextBox1.BackColor = BoxColor
        Me.TextBox1.ForeColor = TxtColor
        Me.BackColor = FrameColor
    End Sub
    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOK.Click
        Me.Close()
    End Sub

    Private Sub MakeButton(ByVal btn As Button, ByVal ButtonName As String, ByVal ShowBtnTxt As Boolean, ByVal btnClick As EventHandler)


        Dim p As PictureButton = New PictureButton
        p.Parent = Me
        ' Copies the placeholder's bounds so the picture button sits where the designer placed the
        ' button.
        p.Bounds = New System.Drawing.Rectangle(btn.Left, btn.Top, btn.Width, btn.Height)
        p.ForeColor = System.Drawing.Color.Black
        p.BackColor = System.Drawing.Color.Blue
        Dim dnname As String = ButtonName & "Dn.gif"
        Dim upname As String = ButtonName & "Up.gif"
        p.BackgroundImage = LoadResourceImage(upname)
        p.PressedImage = LoadResourceImage(dnname)
        If ShowBtnTxt Then
            p.Text = btn.Text
        Else
            p.Text = ""
        End If
        AddHandler p.Click, btnClick
        p.BringToFront()
        ' With the placeholder hidden, only the picture button stays visible and clickable.
        btn.Hide()
    End Sub
    Private Function LoadResourceImage(ByVal FileName As String) As Image
        ' Names get the fixed "Farkle." prefix, so "btnLUp.gif" becomes "Farkle.btnLUp.gif".
        Dim sFullResName As String = "Farkle." & FileName

        Dim str As System.IO.Stream = Nothing
        Dim img As System.Drawing.Bitmap = Nothing
        Try
            str = Me.GetType().Assembly.GetManifestResourceStream(sFullResName)
            ' If the resource is absent the stream is Nothing and the Bitmap constructor throws,
            ' so the error is shown and Nothing is returned.
            img = New System.Drawing.Bitmap(str)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            ' The bitmap reads from the stream while it lives, so the stream is closed only
            ' when no bitmap was created.
            If Not str Is Nothing And img Is Nothing Then
                str.Close()
            End If
        End Try

        Return img
    End Function
End Class
