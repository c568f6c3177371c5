''' <summary>
''' A full-screen options form that keeps its controls consistent with each other. The player count
''' shows or hides the third and fourth player panels. The three-farkle box enables the no-reset
''' box, and any checked computer-player box enables the AI delay list. A button fills in fixed
''' default scores, and a toggle button shows or hides the on-screen keyboard through coredll,
''' tracking its state in one field.
''' </summary>
Public Class frmOptions

	Private Declare Function SipShowIM Lib "coredll.dll" (ByVal dwFlag As Integer) As Integer
	Private Const SIPF_OFF As Integer = &H0
	Private Const SIPF_ON As Integer = &H1
	''' <summary>
	''' Starts false, so the first press shows the keyboard; only btnSIP_Click changes it.
	''' </summary>
	Private bolSIPOn As Boolean = False

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub frmOptions_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Display Menu Bar or not
        Call FullForm()

        chkNoResetCount.Enabled = chk3Farkle.Checked
        ShowPlayerPanels()
    End Sub

    Private Sub FullForm()
        WindowState = FormWindowState.Maximized 'fill whole screen
        FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        ControlBox = False
        Me.Menu = Nothing
    End Sub

    Private Sub ShowPlayerPanels()
        ' The combo text must convert to an integer or CInt throws; 3 shows Panel3 only, 4 shows
        ' both, and any other count such as 2 hides both.
        If CInt(cbxPlayers.Text) = 3 Then
            Panel3.Visible = True
            Panel4.Visible = False
        ElseIf CInt(cbxPlayers.Text) = 4 Then
            Panel3.Visible = True
            Panel4.Visible = True
        Else
            Panel3.Visible = False
            Panel4.Visible = False
        End If
    End Sub

    Private Sub btnDefaults_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDefaults.Click
        Call SetDefaults()
    End Sub

    Private Sub SetDefaults()
        chk3Farkle.Checked = True
        chkNoResetCount.Checked = False
        ' Numbers are assigned to Text by implicit conversion, so 1000 becomes "1000".
        cbx3Pr.Text = 1000
        cbx2Trip.Text = 2000
        cbxStraight.Text = 1500
        cbx3Ones.Text = 1000
        cbxStartGame.Text = 500
        cbxEndGame.Text = 10000
        cbx4Kind.Text = "2x 3 of a kind"
        cbx5Kind.Text = "4x 3 of a kind"
        cbx6Kind.Text = "8x 3 of a kind"
    End Sub

    Private Sub cbxPlayers_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbxPlayers.SelectedIndexChanged
        Call ShowPlayerPanels()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnSIP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSIP.Click
		Dim strOpenClose As String = " Keyboard"
		If bolSIPOn = False Then
			SipShowIM(SIPF_ON)
			strOpenClose = "Hide" & strOpenClose
		Else
			SipShowIM(SIPF_OFF)
			strOpenClose = "Show" & strOpenClose
		End If
		btnSIP.Text = strOpenClose
		' Flipped after the call, so the branch above acted on the state from before this press.
		bolSIPOn = Not (bolSIPOn)
	End Sub

	Private Sub chk3Farkle_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk3Farkle.CheckedChanged
		chkNoResetCount.Enabled = chk3Farkle.Checked
	End Sub

	Private Sub chkCompX_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkComp2.CheckedChanged, chkComp3.CheckedChanged, chkComp4.CheckedChanged
		' Any one checked computer player enables the delay list, and it is disabled only when all
		' three are clear.
		If chkComp2.Checked Or chkComp3.Checked Or chkComp4.Checked Then
			cbxAIDelay.Enabled = True
		Else
			cbxAIDelay.Enabled = False
		End If
	End Sub

End Class
