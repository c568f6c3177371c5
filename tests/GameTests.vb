''' <summary>The board's turn jobs, each driven through Form1's own controls and code.</summary>
Public Class GameTests
    Inherits BoardTest

    ''' <summary>
    ''' xUnit builds a new instance per test, and VB runs this initializer after BoardTest's
    ''' constructor, so opt.txt and sav0.txt are already gone when Form1_Load runs; seed 3 is
    ''' applied after loading.
    ''' </summary>
    ReadOnly f As Form1 = Start(seed:=3)

    Public Overrides Sub Dispose()
        f.Close()
        MyBase.Dispose()
    End Sub

    ''' <summary>
    ''' Index 0 is unused and the faces sit at 1 to 6, hence the Skip(1) in the assertions.
    ''' </summary>
    Private Function Dice() As Integer()
        Return CType(GetValue(f, "intRollVals"), Integer())
    End Function

    ''' <summary>
    ''' True while die n is free to hold, False once it is held.
    ''' </summary>
    Private Function Free() As Boolean()
        Return CType(GetValue(f, "bolRollD"), Boolean())
    End Function

    ''' <summary>True when the die's picture has the held background (red), False for ready (green).</summary>
    Private Function ShowsHeld(ByVal n As Integer) As Boolean
        ' Only the top-left pixel is sampled, so the check relies on that corner showing the die's
        ' background.
        Dim px As Color = CType(CType(Ctl(f, "pbxD" & n), PictureBox).Image, Bitmap).GetPixel(0, 0)
        Return px.R > px.G
    End Function

    <Fact>
    Public Sub RollShowsSixDiceAndTheirValue()
        Roll(f)
        Assert.All(Dice().Skip(1), Sub(v) Assert.InRange(v, 1, 6))
        ' With seed 3 the first throw scores, so the value is non-zero and both labels must show
        ' it.
        Dim value As Integer = CInt(CallPrivate(f, "CalcDice", 0))
        Assert.NotEqual(0, value)
        Assert.Equal(CStr(value), Ctl(f, "lblRollValue").Text)
        Assert.Equal(CStr(value), Ctl(f, "lblPassValue").Text)
        Assert.False(ShowsHeld(1))
    End Sub

    <Fact>
    Public Sub ClickedDiceAreHeldAndScoredIntoTheTurnTotal()
        Roll(f)
        SetDice(f, 1, 5, 2, 2, 3, 4)
        ClickOn(Ctl(f, "pbxD1"))
        Assert.False(Free()(1))
        Assert.True(ShowsHeld(1))
        ' A second click releases the die, restoring both the flag and the green picture.
        ClickOn(Ctl(f, "pbxD1"))
        Assert.True(Free()(1))
        Assert.False(ShowsHeld(1))
        ClickOn(Ctl(f, "pbxD1"))
        ClickOn(Ctl(f, "pbxD2"))
        ' Rolling banks the held 1 and 5 (100 + 50 = 150), sets those two dice to 0 and throws
        ' only the other four.
        Roll(f)
        Assert.Equal(150, GetValue(f, "intTurnTotal"))
        Assert.Equal("150", Ctl(f, "lblTurnTotal").Text)
        Assert.Equal(0, Dice()(1))
        Assert.Equal(0, Dice()(2))
        Assert.All(Dice().Skip(3), Sub(v) Assert.InRange(v, 1, 6))
    End Sub

    <Fact>
    Public Sub HoldingDiceThatDoNotScoreIsRefused()
        Roll(f)
        SetDice(f, 1, 5, 2, 2, 3, 4)
        ClickOn(Ctl(f, "pbxD1"))
        ' Die 3 is a 2, which scores nothing on its own, so this hold is refused and the faces and
        ' turn total stay as they were.
        ClickOn(Ctl(f, "pbxD3"))
        Roll(f)
        Assert.Equal("You can only hold scorable dice", d.Shown.Single())
        Assert.Equal(New Integer() {0, 1, 5, 2, 2, 3, 4}, Dice())
        Assert.Equal(0, GetValue(f, "intTurnTotal"))

        ' Fresh faces with nothing held: ROLL asks for a scoring hold instead.
        SetDice(f, 1, 5, 2, 2, 3, 4)
        Roll(f)
        Assert.Equal("You must select scoreable dice!", d.Shown(1))
        Assert.Equal(New Integer() {0, 1, 5, 2, 2, 3, 4}, Dice())
    End Sub

    <Fact>
    Public Sub SixHeldDiceRollAgainAndKeepTheTurnTotal()
        Roll(f)
        ' Three 1s and three 5s score as two triples, 2000, and holding all six frees the whole
        ' set for a new throw with no dialog.
        SetDice(f, 1, 1, 1, 5, 5, 5)
        For n As Integer = 1 To 6
            ClickOn(Ctl(f, "pbxD" & n))
        Next
        Roll(f)
        Assert.Equal(2000, GetValue(f, "intTurnTotal"))
        Assert.All(Free().Skip(1), Sub(b) Assert.True(b))
        Assert.All(Dice().Skip(1), Sub(v) Assert.InRange(v, 1, 6))
        Assert.Empty(d.Shown)
    End Sub

    ''' <summary>Holds five scoring dice (1100) so that ROLL throws the sixth alone.</summary>
    Private Sub RollTheLastDie(ByVal seed As Integer)
        Roll(f)
        SetDice(f, 1, 1, 1, 5, 5, 2)
        For n As Integer = 1 To 5
            ClickOn(Ctl(f, "pbxD" & n))
        Next
        ' Rnd(-1) before Randomize makes the same seed repeat the same sequence, which fixes the
        ' lone die thrown.
        Rnd(-1)
        Randomize(seed)
        Roll(f)
    End Sub

    <Fact>
    Public Sub AFarkleLosesTheTurnAndTheThirdCostsThePenalty()
        ' Seed 1 must throw neither a 1 nor a 5 here; the farkle wipes out the 1100 and passes
        ' play to player 2.
        RollTheLastDie(seed:=1)
        Assert.Equal("Player 1 FARKLED!", d.Shown.Single())
        Assert.Equal(0, GetValue(f, "intTurnTotal"))
        Assert.Equal("0", Ctl(f, "lblTurnTotal").Text)
        Assert.Equal(1, CType(GetValue(f, "intPlayerFarkles"), Integer())(1))
        Assert.Equal(2, GetValue(f, "intPlayerTurn"))

        ' Player 2's third farkle charges the default -1000 against a score of 0 and resets the
        ' count.
        SetValue(f, "intPlayerFarkles", New Integer() {0, 0, 2, 0, 0})
        RollTheLastDie(seed:=2)
        Assert.Equal("Player 2 FARKLED!", d.Shown(1))
        Assert.Equal(-1000, CType(GetValue(f, "intPlayerScores"), Integer())(2))
        Assert.Equal(0, CType(GetValue(f, "intPlayerFarkles"), Integer())(2))
        Assert.Equal(1, GetValue(f, "intPlayerTurn"))
    End Sub

    <Fact>
    Public Sub PassBelowTheEntryMinimumIsRefusedThenBanksTheTurn()
        Roll(f)
        SetDice(f, 1, 5, 2, 2, 3, 4)
        ' The showing 1 and 5 add only 150 to a total of 0, below the default 500 entry minimum,
        ' so player 1 keeps the turn.
        ClickOn(PictureButtonOf(f, "PASS"))
        Assert.Equal("You must have " & vbCrLf & "500 points to Enter Game." & vbCrLf & "Keep Rolling!", d.Shown.Single())
        Assert.Equal(1, GetValue(f, "intPlayerTurn"))

        ' 400 + 150 = 550 enters player 1; the pass also clears their two farkles and moves the
        ' marker to player 2.
        SetValue(f, "intTurnTotal", 400)
        SetValue(f, "intPlayerFarkles", New Integer() {0, 2, 0, 0, 0})
        ClickOn(PictureButtonOf(f, "PASS"))
        Assert.Equal(550, CType(GetValue(f, "intPlayerScores"), Integer())(1))
        Assert.True(CType(GetValue(f, "bolPlayerEntry"), Boolean())(1))
        Assert.Equal(0, CType(GetValue(f, "intPlayerFarkles"), Integer())(1))
        Assert.Equal(2, GetValue(f, "intPlayerTurn"))
        Assert.True(Ctl(f, "pbxP2").Visible)
        Assert.Single(d.Shown)
    End Sub

    <Fact>
    Public Sub TheComputerPlaysItsOwnTurn()
        SetValue(f, "bolCompPlayer", New Boolean() {False, False, True, False, False})
        ' A zero delay lets player 2's computer turn run to its end inside the PASS click below.
        SetValue(f, "decAIDelay", 0D)
        Roll(f)
        SetDice(f, 1, 1, 1, 2, 3, 4)
        Rnd(-1)
        Randomize(1)
        ClickOn(PictureButtonOf(f, "PASS"))
        Assert.Equal(1, GetValue(f, "intPlayerTurn"))
        Dim scores() As Integer = CType(GetValue(f, "intPlayerScores"), Integer())
        Assert.Equal(1000, scores(1))
        ' Player 1 passes the three 1s for 1000; the computer's score is only bounded by the entry
        ' minimum and the target.
        Assert.InRange(scores(2), 500, 10000)
        Assert.True(CType(GetValue(f, "bolPlayerEntry"), Boolean())(2))
        Assert.Equal("Player 2 will pass.", Ctl(f, "lblAIText").Text)
        Assert.False(Ctl(f, "pnlAIText").Visible)
        Assert.Empty(d.Shown)
    End Sub

    <Fact>
    Public Sub InTheLastRoundTheComputerRollsOnWhileALaterPlayerLeads()
        ' In the last round computer player 2 holds 9000 + 1500 = 10500, short of player 3's
        ' 11000, so AILogic must choose ROLL; dice 1 to 3 are still free.
        SetValue(f, "intPlayers", 3)
        SetValue(f, "intPlayerTurn", 2)
        SetValue(f, "bolCompPlayer", New Boolean() {False, False, True, False, False})
        SetValue(f, "intPlayerScores", New Integer() {0, 0, 9000, 11000, 0})
        SetValue(f, "bolPlayerEntry", New Boolean() {False, True, True, True, False})
        SetValue(f, "bolLastTurn", True)
        SetValue(f, "intTurnTotal", 1500)
        SetValue(f, "intRollVals", New Integer() {0, 1, 5, 2, 0, 0, 0})
        SetValue(f, "bolRollD", New Boolean() {False, True, True, True, False, False, False})
        Assert.Equal("ROLL", CallPrivate(f, "AILogic"))
    End Sub

    <Fact>
    Public Sub ReachingTheTargetStartsTheLastRoundAndNamesTheWinner()
        ' 9900 + 150 from the showing 1 and 5 reaches the default 10000 target and opens player
        ' 2's last turn.
        SetValue(f, "intPlayerScores", New Integer() {0, 9900, 0, 0, 0})
        SetValue(f, "bolPlayerEntry", New Boolean() {False, True, True, False, False})
        Roll(f)
        SetDice(f, 1, 5, 2, 2, 3, 4)
        ClickOn(PictureButtonOf(f, "PASS"))
        Assert.Equal("Last turn Player 2!" & vbCrLf & "Make this one count!", d.Shown.Single())

        Roll(f)
        ' Player 2's lone 5 gives 50, too little to catch 10050, so player 1 wins.
        SetDice(f, 5, 2, 2, 3, 4, 6)
        ClickOn(PictureButtonOf(f, "PASS"))
        Assert.Equal("Player 1 is the WINNER!", d.Shown(1))
        Assert.True(CBool(GetValue(f, "bolGameOver")))
        ' Once the game is over, ROLL throws nothing and opens no dialog.
        Roll(f)
        Assert.Equal(New Integer() {0, 0, 0, 0, 0, 0, 0}, Dice())
        Assert.Equal(2, d.Shown.Count)
    End Sub

    <Fact>
    Public Sub MenuNewClearsTheGame()
        SetValue(f, "intPlayerScores", New Integer() {0, 700, 900, 0, 0})
        SetValue(f, "intPlayerFarkles", New Integer() {0, 1, 2, 0, 0})
        SetValue(f, "bolPlayerEntry", New Boolean() {False, True, True, False, False})
        SetValue(f, "intPlayerTurn", 2)
        CType(GetValue(f, "mnuNew"), MenuItem).PerformClick()
        Assert.Equal(New Integer() {0, 0, 0, 0, 0}, GetValue(f, "intPlayerScores"))
        Assert.Equal(New Integer() {0, 0, 0, 0, 0}, GetValue(f, "intPlayerFarkles"))
        Assert.Equal(New Boolean() {False, False, False, False, False}, GetValue(f, "bolPlayerEntry"))
        Roll(f)
        Assert.Equal(1, GetValue(f, "intPlayerTurn"))
        Assert.NotEqual(0, Dice()(1))
    End Sub

    <Fact>
    Public Sub RollChartShowsTheScoreValuesAndHides()
        Dim item As MenuItem = CType(GetValue(f, "mnuShowRC"), MenuItem)
        item.PerformClick()
        Assert.True(Ctl(f, "pnlScoreValues").Visible)
        Assert.Equal("Hide Roll Chart", item.Text)
        Dim values As String() = (From n In {"lblV1", "lbl4x", "lbl5x", "lbl6x", "lblStr", "lbl3pr", "lbl2trip"} Select Ctl(f, n).Text).ToArray()
        Assert.Equal(New String() {"1000", "2*3X's", "4*3X's", "8*3X's", "1500", "1000", "2000"}, values)
        item.PerformClick()
        Assert.False(Ctl(f, "pnlScoreValues").Visible)
        Assert.Equal("Show Roll Chart", item.Text)
    End Sub

    <Fact>
    Public Sub HelpAndAboutOpenAndClose()
        Dim items As Integer
        Dim background As Bitmap = Nothing
        ' Runs while each dialog is open, before its btnClose is clicked, which is the only time
        ' its state can be read.
        d.OnOpen = Sub(frm)
                       If TypeOf frm Is frmHowTP Then items = CType(Ctl(frm, "ListBox1"), ListBox).Items.Count
                       If TypeOf frm Is frmAbout Then
                           ' Refresh forces an immediate paint before backgroundBitmap is read.
                           frm.Refresh()
                           background = CType(GetValue(frm, "backgroundBitmap"), Bitmap)
                       End If
                   End Sub
        CType(GetValue(f, "mnuHelp"), MenuItem).PerformClick()
        CType(GetValue(f, "mnuAbout"), MenuItem).PerformClick()
        Assert.Equal(New String() {"How To Play", "About"}, d.Shown)
        Assert.Equal(53, items)
        Assert.Equal(New Size(210, 202), background.Size)
        Assert.Empty(Application.OpenForms.OfType(Of frmAbout))
    End Sub
End Class
