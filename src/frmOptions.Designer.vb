Partial Class frmOptions
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents InputPanel1 As Microsoft.WindowsCE.Forms.InputPanel
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents cbx6Kind As System.Windows.Forms.ComboBox
    Friend WithEvents cbx3Ones As System.Windows.Forms.ComboBox
    Friend WithEvents cbxStraight As System.Windows.Forms.ComboBox
    Friend WithEvents cbx2Trip As System.Windows.Forms.ComboBox
    Friend WithEvents cbx3Pr As System.Windows.Forms.ComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents chkComp4 As System.Windows.Forms.CheckBox
    Friend WithEvents txtP4 As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents chkComp3 As System.Windows.Forms.CheckBox
    Friend WithEvents txtP3 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents chkComp2 As System.Windows.Forms.CheckBox
    Friend WithEvents txtP2 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents txtP1 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cbxPlayers As System.Windows.Forms.ComboBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents cbxStartGame As System.Windows.Forms.ComboBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents cbxEndGame As System.Windows.Forms.ComboBox
    Friend WithEvents chk3Farkle As System.Windows.Forms.CheckBox
    Friend WithEvents btnDefaults As System.Windows.Forms.Button
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents cbx5Kind As System.Windows.Forms.ComboBox
    Friend WithEvents cbx4Kind As System.Windows.Forms.ComboBox
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnSIP As System.Windows.Forms.Button
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents chkNoResetCount As System.Windows.Forms.CheckBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents cbxAIDelay As System.Windows.Forms.ComboBox
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmOptions))
        Me.MainMenu1 = New System.Windows.Forms.MainMenu
        Me.InputPanel1 = New Microsoft.WindowsCE.Forms.InputPanel
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.Label16 = New System.Windows.Forms.Label
        Me.cbxAIDelay = New System.Windows.Forms.ComboBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.chkComp4 = New System.Windows.Forms.CheckBox
        Me.txtP4 = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.chkComp3 = New System.Windows.Forms.CheckBox
        Me.txtP3 = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.chkComp2 = New System.Windows.Forms.CheckBox
        Me.txtP2 = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.txtP1 = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.cbxPlayers = New System.Windows.Forms.ComboBox
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.chkNoResetCount = New System.Windows.Forms.CheckBox
        Me.chk3Farkle = New System.Windows.Forms.CheckBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.cbxEndGame = New System.Windows.Forms.ComboBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.cbxStartGame = New System.Windows.Forms.ComboBox
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.cbx4Kind = New System.Windows.Forms.ComboBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.cbx5Kind = New System.Windows.Forms.ComboBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.btnDefaults = New System.Windows.Forms.Button
        Me.cbx6Kind = New System.Windows.Forms.ComboBox
        Me.cbx3Ones = New System.Windows.Forms.ComboBox
        Me.cbxStraight = New System.Windows.Forms.ComboBox
        Me.cbx2Trip = New System.Windows.Forms.ComboBox
        Me.cbx3Pr = New System.Windows.Forms.ComboBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.btnClose = New System.Windows.Forms.Button
        Me.btnSIP = New System.Windows.Forms.Button
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(240, 280)
        Me.TabPage1.Controls.Add(Me.Label16)
        Me.TabPage1.Controls.Add(Me.cbxAIDelay)
        Me.TabPage1.Controls.Add(Me.Label11)
        Me.TabPage1.Controls.Add(Me.Panel4)
        Me.TabPage1.Controls.Add(Me.Panel3)
        Me.TabPage1.Controls.Add(Me.Panel2)
        Me.TabPage1.Controls.Add(Me.Panel1)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.cbxPlayers)
        Me.TabPage1.Location = New System.Drawing.Point(4, 4)
        Me.TabPage1.Size = New System.Drawing.Size(232, 254)
        Me.TabPage1.Text = "Names"
        Me.Label16.Location = New System.Drawing.Point(40, 188)
        Me.Label16.Text = "AI Delay (secs):"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.cbxAIDelay.Enabled = False
        Me.cbxAIDelay.Items.Add("1.0")
        Me.cbxAIDelay.Items.Add("1.5")
        Me.cbxAIDelay.Items.Add("2.0")
        Me.cbxAIDelay.Location = New System.Drawing.Point(144, 184)
        Me.cbxAIDelay.Size = New System.Drawing.Size(80, 22)
        Me.Label11.Location = New System.Drawing.Point(189, 40)
        Me.Label11.Size = New System.Drawing.Size(40, 16)
        Me.Label11.Text = "COMP"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Panel4.Controls.Add(Me.chkComp4)
        Me.Panel4.Controls.Add(Me.txtP4)
        Me.Panel4.Controls.Add(Me.Label5)
        Me.Panel4.Location = New System.Drawing.Point(3, 128)
        Me.Panel4.Size = New System.Drawing.Size(224, 24)
        Me.Panel4.Visible = False
        Me.chkComp4.Location = New System.Drawing.Point(200, 0)
        Me.chkComp4.Size = New System.Drawing.Size(16, 20)
        Me.txtP4.Location = New System.Drawing.Point(104, 0)
        Me.txtP4.Size = New System.Drawing.Size(88, 22)
        Me.txtP4.Text = "Robin"
        Me.Label5.Location = New System.Drawing.Point(8, 0)
        Me.Label5.Size = New System.Drawing.Size(88, 20)
        Me.Label5.Text = "Player 4 Name:"
        Me.Panel3.Controls.Add(Me.chkComp3)
        Me.Panel3.Controls.Add(Me.txtP3)
        Me.Panel3.Controls.Add(Me.Label4)
        Me.Panel3.Location = New System.Drawing.Point(3, 104)
        Me.Panel3.Size = New System.Drawing.Size(224, 24)
        Me.Panel3.Visible = False
        Me.chkComp3.Location = New System.Drawing.Point(200, 0)
        Me.chkComp3.Size = New System.Drawing.Size(16, 20)
        Me.txtP3.Location = New System.Drawing.Point(104, 0)
        Me.txtP3.Size = New System.Drawing.Size(88, 22)
        Me.txtP3.Text = "Robin"
        Me.Label4.Location = New System.Drawing.Point(8, 0)
        Me.Label4.Size = New System.Drawing.Size(88, 20)
        Me.Label4.Text = "Player 3 Name:"
        Me.Panel2.Controls.Add(Me.chkComp2)
        Me.Panel2.Controls.Add(Me.txtP2)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Location = New System.Drawing.Point(3, 80)
        Me.Panel2.Size = New System.Drawing.Size(224, 24)
        Me.chkComp2.Location = New System.Drawing.Point(200, 0)
        Me.chkComp2.Size = New System.Drawing.Size(16, 20)
        Me.txtP2.Location = New System.Drawing.Point(104, 0)
        Me.txtP2.Size = New System.Drawing.Size(88, 22)
        Me.txtP2.Text = "Robin"
        Me.Label3.Location = New System.Drawing.Point(8, 0)
        Me.Label3.Size = New System.Drawing.Size(88, 20)
        Me.Label3.Text = "Player 2 Name:"
        Me.Panel1.Controls.Add(Me.txtP1)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Location = New System.Drawing.Point(3, 56)
        Me.Panel1.Size = New System.Drawing.Size(224, 24)
        Me.txtP1.Location = New System.Drawing.Point(104, 0)
        Me.txtP1.Size = New System.Drawing.Size(88, 22)
        Me.txtP1.Text = "Robin"
        Me.Label2.Location = New System.Drawing.Point(8, 0)
        Me.Label2.Size = New System.Drawing.Size(88, 20)
        Me.Label2.Text = "Player 1 Name:"
        Me.Label1.Location = New System.Drawing.Point(16, 16)
        Me.Label1.Size = New System.Drawing.Size(120, 20)
        Me.Label1.Text = "Number of Players:"
        Me.cbxPlayers.Items.Add("2")
        Me.cbxPlayers.Items.Add("3")
        Me.cbxPlayers.Items.Add("4")
        Me.cbxPlayers.Location = New System.Drawing.Point(136, 16)
        Me.cbxPlayers.Size = New System.Drawing.Size(40, 22)
        Me.TabPage2.Controls.Add(Me.chkNoResetCount)
        Me.TabPage2.Controls.Add(Me.chk3Farkle)
        Me.TabPage2.Controls.Add(Me.Label13)
        Me.TabPage2.Controls.Add(Me.cbxEndGame)
        Me.TabPage2.Controls.Add(Me.Label12)
        Me.TabPage2.Controls.Add(Me.cbxStartGame)
        Me.TabPage2.Location = New System.Drawing.Point(4, 4)
        Me.TabPage2.Size = New System.Drawing.Size(232, 254)
        Me.TabPage2.Text = "Game"
        Me.chkNoResetCount.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.chkNoResetCount.Location = New System.Drawing.Point(24, 24)
        Me.chkNoResetCount.Size = New System.Drawing.Size(200, 20)
        Me.chkNoResetCount.Text = "DO NOT Reset Count to 0 with PASS"
        Me.chk3Farkle.Location = New System.Drawing.Point(8, 8)
        Me.chk3Farkle.Size = New System.Drawing.Size(160, 20)
        Me.chk3Farkle.Text = "3 Farkle in a Row Penalty"
        Me.Label13.Location = New System.Drawing.Point(20, 122)
        Me.Label13.Size = New System.Drawing.Size(104, 16)
        Me.Label13.Text = "Play To:"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.cbxEndGame.Items.Add("5000")
        Me.cbxEndGame.Items.Add("10000")
        Me.cbxEndGame.Items.Add("15000")
        Me.cbxEndGame.Items.Add("20000")
        Me.cbxEndGame.Location = New System.Drawing.Point(132, 120)
        Me.cbxEndGame.Size = New System.Drawing.Size(80, 22)
        Me.Label12.Location = New System.Drawing.Point(20, 90)
        Me.Label12.Size = New System.Drawing.Size(104, 16)
        Me.Label12.Text = "Start Game Min:"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.cbxStartGame.Items.Add("0")
        Me.cbxStartGame.Items.Add("500")
        Me.cbxStartGame.Items.Add("1000")
        Me.cbxStartGame.Location = New System.Drawing.Point(132, 88)
        Me.cbxStartGame.Size = New System.Drawing.Size(80, 22)
        Me.TabPage3.Controls.Add(Me.Panel5)
        Me.TabPage3.Location = New System.Drawing.Point(4, 4)
        Me.TabPage3.Size = New System.Drawing.Size(232, 254)
        Me.TabPage3.Text = "Scores"
        Me.Panel5.Controls.Add(Me.cbx4Kind)
        Me.Panel5.Controls.Add(Me.Label15)
        Me.Panel5.Controls.Add(Me.cbx5Kind)
        Me.Panel5.Controls.Add(Me.Label14)
        Me.Panel5.Controls.Add(Me.btnDefaults)
        Me.Panel5.Controls.Add(Me.cbx6Kind)
        Me.Panel5.Controls.Add(Me.cbx3Ones)
        Me.Panel5.Controls.Add(Me.cbxStraight)
        Me.Panel5.Controls.Add(Me.cbx2Trip)
        Me.Panel5.Controls.Add(Me.cbx3Pr)
        Me.Panel5.Controls.Add(Me.Label10)
        Me.Panel5.Controls.Add(Me.Label9)
        Me.Panel5.Controls.Add(Me.Label8)
        Me.Panel5.Controls.Add(Me.Label7)
        Me.Panel5.Controls.Add(Me.Label6)
        Me.Panel5.Location = New System.Drawing.Point(4, 8)
        Me.Panel5.Size = New System.Drawing.Size(224, 224)
        Me.cbx4Kind.Items.Add("None")
        Me.cbx4Kind.Items.Add("2x 3 of a kind")
        Me.cbx4Kind.Location = New System.Drawing.Point(120, 112)
        Me.cbx4Kind.Size = New System.Drawing.Size(80, 22)
        Me.Label15.Location = New System.Drawing.Point(16, 116)
        Me.Label15.Size = New System.Drawing.Size(100, 16)
        Me.Label15.Text = "Four of a Kind:"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.cbx5Kind.Items.Add("None")
        Me.cbx5Kind.Items.Add("4x 3 of a kind")
        Me.cbx5Kind.Location = New System.Drawing.Point(120, 136)
        Me.cbx5Kind.Size = New System.Drawing.Size(80, 22)
        Me.Label14.Location = New System.Drawing.Point(16, 140)
        Me.Label14.Size = New System.Drawing.Size(100, 16)
        Me.Label14.Text = "Five of a Kind:"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.btnDefaults.Location = New System.Drawing.Point(64, 192)
        Me.btnDefaults.Size = New System.Drawing.Size(88, 22)
        Me.btnDefaults.Text = "Set Defaults"
        Me.cbx6Kind.Items.Add("1000")
        Me.cbx6Kind.Items.Add("2000")
        Me.cbx6Kind.Items.Add("8x 3 of a kind")
        Me.cbx6Kind.Location = New System.Drawing.Point(120, 160)
        Me.cbx6Kind.Size = New System.Drawing.Size(80, 22)
        Me.cbx3Ones.Items.Add("300")
        Me.cbx3Ones.Items.Add("700")
        Me.cbx3Ones.Items.Add("1000")
        Me.cbx3Ones.Location = New System.Drawing.Point(120, 88)
        Me.cbx3Ones.Size = New System.Drawing.Size(80, 22)
        Me.cbxStraight.Items.Add("1000")
        Me.cbxStraight.Items.Add("1500")
        Me.cbxStraight.Items.Add("2000")
        Me.cbxStraight.Location = New System.Drawing.Point(120, 64)
        Me.cbxStraight.Size = New System.Drawing.Size(80, 22)
        Me.cbx2Trip.Items.Add("1000")
        Me.cbx2Trip.Items.Add("2000")
        Me.cbx2Trip.Location = New System.Drawing.Point(120, 40)
        Me.cbx2Trip.Size = New System.Drawing.Size(80, 22)
        Me.cbx3Pr.Items.Add("500")
        Me.cbx3Pr.Items.Add("1000")
        Me.cbx3Pr.Items.Add("1500")
        Me.cbx3Pr.Location = New System.Drawing.Point(120, 16)
        Me.cbx3Pr.Size = New System.Drawing.Size(80, 22)
        Me.Label10.Location = New System.Drawing.Point(16, 164)
        Me.Label10.Size = New System.Drawing.Size(100, 16)
        Me.Label10.Text = "Six of a Kind:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Label9.Location = New System.Drawing.Point(16, 92)
        Me.Label9.Size = New System.Drawing.Size(100, 16)
        Me.Label9.Text = "Three 'Ones':"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Label8.Location = New System.Drawing.Point(16, 68)
        Me.Label8.Size = New System.Drawing.Size(100, 16)
        Me.Label8.Text = "Straight:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Label7.Location = New System.Drawing.Point(16, 44)
        Me.Label7.Size = New System.Drawing.Size(100, 16)
        Me.Label7.Text = "Two Triples:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Label6.Location = New System.Drawing.Point(16, 20)
        Me.Label6.Size = New System.Drawing.Size(100, 16)
        Me.Label6.Text = "Three Pair:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.btnClose.Location = New System.Drawing.Point(200, 0)
        Me.btnClose.Size = New System.Drawing.Size(40, 26)
        Me.btnClose.Text = "Exit"
        Me.btnSIP.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.btnSIP.Size = New System.Drawing.Size(96, 26)
        Me.btnSIP.Text = "Show KeyBoard"
        Me.Panel6.BackColor = System.Drawing.Color.Black
        Me.Panel6.ForeColor = System.Drawing.Color.White
        Me.Panel6.Controls.Add(Me.btnSIP)
        Me.Panel6.Controls.Add(Me.btnClose)
        Me.Panel6.Location = New System.Drawing.Point(0, 294)
        Me.Panel6.Size = New System.Drawing.Size(240, 32)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.ClientSize = New System.Drawing.Size(240, 320)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel6)
        Me.Controls.Add(Me.TabControl1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Menu = Me.MainMenu1
        Me.MinimizeBox = False
        Me.Text = "Options"

    End Sub

End Class
