''' <summary>MENU > Options on the board, and the rules inside frmOptions.</summary>
Public Class OptionsTests
    Inherits BoardTest

    ''' <summary>
    ''' IndexOf gives -1 for text that is not in the list, which clears the selection instead of
    ''' failing.
    ''' </summary>
    Private Shared Sub Choose(ByVal frm As Form, ByVal combo As String, ByVal text As String)
        Dim cbx As ComboBox = CType(Ctl(frm, combo), ComboBox)
        cbx.SelectedIndex = cbx.Items.IndexOf(text)
    End Sub

    <Fact>
    Public Sub OptionsAreAppliedSavedAndStartANewGame()
        Dim f As Form1 = Start()
        SetValue(f, "intPlayerScores", New Integer() {0, 700, 900, 0, 0})
        ' Edits the open options form: a name, three players, player 2 as a computer, and 1500 for
        ' three pairs.
        d.OnOpen = Sub(frm)
                       Ctl(frm, "txtP1").Text = "Ann"
                       Choose(frm, "cbxPlayers", "3")
                       ClickOn(Ctl(frm, "chkComp2"))
                       Choose(frm, "cbx3Pr", "1500")
                   End Sub
        CType(GetValue(f, "mnuOptions"), MenuItem).PerformClick()
        ' The warning MsgBox comes first and is answered OK; only then does the Options form
        ' itself open.
        Assert.Equal(New String() {"Changing options will start a new game.", "Options"}, d.Shown)
        Assert.Equal("Ann", CType(GetValue(f, "PlayerName"), String())(1))
        Assert.Equal(3, GetValue(f, "intPlayers"))
        Assert.True(CType(GetValue(f, "bolCompPlayer"), Boolean())(2))
        Assert.Equal("1500", Ctl(f, "lbl3pr").Text)
        Assert.Equal(New Integer() {0, 0, 0, 0, 0}, GetValue(f, "intPlayerScores"))
        ' opt.txt holds five lines: names, computer flags, player count with the three-farkle
        ' flag, the ten rule values, then the reset flag and AI delay.
        Assert.Equal(New String() {"Ann,Player 2,Player 3,Player 4,", "False,True,False,False,", "3,True",
                                   "1500,2000,1500,1000,500,-1000,10000,8,2,4", "True,1.0"}, File.ReadAllLines(OptPath))

        d.Shown.Clear()
        ' Cancelling the warning leaves the game untouched and keeps the Options form from
        ' opening.
        d.Answer = DialogResult.Cancel
        SetValue(f, "intPlayerScores", New Integer() {0, 700, 900, 0, 0})
        CType(GetValue(f, "mnuOptions"), MenuItem).PerformClick()
        Assert.Equal(New String() {"Changing options will start a new game."}, d.Shown)
        Assert.Equal(New Integer() {0, 700, 900, 0, 0}, GetValue(f, "intPlayerScores"))
        f.Close()
    End Sub

    <Fact>
    Public Sub TheOptionsFormFollowsItsBoxesAndPutsBackDefaults()
        Dim frm As New frmOptions
        Ctl(frm, "cbxPlayers").Text = "2"
        frm.Show()
        Choose(frm, "cbxPlayers", "3")
        ' The panels for players 3 and 4 follow the chosen count.
        Assert.True(Ctl(frm, "Panel3").Visible)
        Assert.False(Ctl(frm, "Panel4").Visible)
        Choose(frm, "cbxPlayers", "4")
        Assert.True(Ctl(frm, "Panel4").Visible)

        ' The AI delay box is enabled only while a computer box is ticked, and chkNoResetCount
        ' only while the three-farkle penalty is.
        Assert.False(Ctl(frm, "cbxAIDelay").Enabled)
        ClickOn(Ctl(frm, "chkComp4"))
        Assert.True(Ctl(frm, "cbxAIDelay").Enabled)
        ClickOn(Ctl(frm, "chkComp4"))
        Assert.False(Ctl(frm, "cbxAIDelay").Enabled)

        ClickOn(Ctl(frm, "chk3Farkle"))
        Assert.True(Ctl(frm, "chkNoResetCount").Enabled)
        ClickOn(Ctl(frm, "chk3Farkle"))
        Assert.False(Ctl(frm, "chkNoResetCount").Enabled)

        Choose(frm, "cbx3Pr", "500")
        Choose(frm, "cbx4Kind", "None")
        ' Defaults is pressed from the third tab; it restores every rule box and rechecks the
        ' three-farkle penalty, which enables chkNoResetCount again.
        CType(Ctl(frm, "TabControl1"), TabControl).SelectedIndex = 2
        CType(Ctl(frm, "btnDefaults"), Button).PerformClick()
        Assert.True(CType(Ctl(frm, "chk3Farkle"), CheckBox).Checked)
        Assert.True(Ctl(frm, "chkNoResetCount").Enabled)
        Dim values As String() = (From n In {"cbx3Pr", "cbx2Trip", "cbxStraight", "cbx3Ones", "cbxStartGame", "cbxEndGame", "cbx4Kind", "cbx5Kind", "cbx6Kind"} Select Ctl(frm, n).Text).ToArray()
        Assert.Equal(New String() {"1000", "2000", "1500", "1000", "500", "10000", "2x 3 of a kind", "4x 3 of a kind", "8x 3 of a kind"}, values)
        frm.Close()
    End Sub

    <Fact>
    Public Sub ShowKeyboardReturns()
        Dim frm As New frmOptions
        Ctl(frm, "cbxPlayers").Text = "2"
        frm.Show()
        ' The keyboard button swaps its caption on each click and stays visible.
        Dim btn As Button = CType(Ctl(frm, "btnSIP"), Button)
        btn.PerformClick()
        Assert.Equal("Hide Keyboard", btn.Text)
        Assert.True(btn.Visible)
        btn.PerformClick()
        Assert.Equal("Show Keyboard", btn.Text)
        frm.Close()
    End Sub
End Class
