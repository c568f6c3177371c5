''' <summary>MENU > Exit writes sav0.txt and the next start resumes it; opt.txt is read at start.</summary>
Public Class SaveTests
    Inherits BoardTest

    ''' <summary>
    ''' Flattens scores, farkles, entry flags, dice state, the three score labels, and the turn,
    ''' turn total and PASS visibility into one string, so a single equality compares the whole
    ''' saved game.
    ''' </summary>
    Private Shared Function Game(ByVal f As Form1) As String
        Dim parts As New List(Of String)
        For Each n As String In {"intPlayerScores", "intPlayerFarkles", "bolPlayerEntry", "bolRollD", "intRollVals"}
            parts.Add(String.Join(",", CType(GetValue(f, n), IEnumerable).Cast(Of Object)))
        Next
        For Each n As String In {"lblTurnTotal", "lblRollValue", "lblPassValue"}
            parts.Add(Ctl(f, n).Text)
        Next
        parts.Add(GetValue(f, "intPlayerTurn") & "," & GetValue(f, "intTurnTotal") & "," & PictureButtonOf(f, "PASS").Visible)
        Return String.Join(" / ", parts)
    End Function

    <Fact>
    Public Sub ExitSavesTheGameAndTheNextStartResumesIt()
        Dim f As Form1 = Start(seed:=3)
        ' Player 2 is to act with both players entered; holding the showing 1 and rolling banks
        ' 100 for player 2.
        SetValue(f, "intPlayerScores", New Integer() {0, 1200, 650, 0, 0})
        SetValue(f, "intPlayerFarkles", New Integer() {0, 1, 2, 0, 0})
        SetValue(f, "bolPlayerEntry", New Boolean() {False, True, True, False, False})
        SetValue(f, "intPlayerTurn", 2)
        Roll(f)
        SetDice(f, 1, 5, 2, 2, 3, 4)
        ClickOn(Ctl(f, "pbxD1"))
        Roll(f)
        Dim before As String = Game(f)
        ' '2,100,True' means player 2's turn, a turn total of 100 and a visible PASS button.
        Assert.Contains("2,100,True", before)
        ' Exit writes sav0.txt and disposes the form; the next Start must rebuild the same
        ' snapshot from it, show player 2's marker and open no dialog.
        CType(GetValue(f, "mnuExit"), MenuItem).PerformClick()
        Assert.True(f.IsDisposed)
        Assert.True(File.Exists(SavePath))

        Dim resumed As Form1 = Start()
        Assert.Equal(before, Game(resumed))
        Assert.True(Ctl(resumed, "pbxP2").Visible)
        resumed.Close()
        Assert.Empty(d.Shown)
    End Sub

    <Fact>
    Public Sub OptionsFileIsReadAtStart()
        ' With the three-farkle flag False, sc3Farkles is 0 although the file gives -500; the
        ' entry note reports the start value of 1000.
        File.WriteAllLines(OptPath, {"Ann,Bob,Cy,Di,", "False,True,False,True,", "4,False",
                                     "1500,1000,2000,700,1000,-500,15000,1000,0,4", "False,2"})
        Dim f As Form1 = Start()
        Assert.Equal(New String() {Nothing, "Ann", "Bob", "Cy", "Di"}, GetValue(f, "PlayerName"))
        Assert.Equal(New Boolean() {False, False, True, False, True}, GetValue(f, "bolCompPlayer"))
        Assert.Equal(4, GetValue(f, "intPlayers"))
        Assert.False(CBool(GetValue(f, "bol3FarklePenalty")))
        Assert.Equal(0, GetValue(f, "sc3Farkles"))
        Assert.Equal(New Object() {1500, 1000, 2000, 700, 1000, 15000, 1000, 0, 4},
                     (From n In {"scThreePair", "scTwoTriples", "scStraight", "scThreeOnes", "scStartGame", "scGameOver", "scSixOfAKind", "sc4ofaKind", "sc5ofaKind"} Select GetValue(f, n)).ToArray())
        Assert.False(CBool(GetValue(f, "bolResetFarkleCount")))
        Assert.Equal(2D, GetValue(f, "decAIDelay"))
        Assert.Equal("1000 points needed to enter game.", Ctl(f, "lblEntryNote").Text)
        Assert.Equal("1500", Ctl(f, "lbl3pr").Text)
        f.Close()
    End Sub

    <Fact>
    Public Sub AnUnreadableOptionsFileGivesTheDefaultsAndAMissingFifthLineItsOwn()
        ' A non-numeric rule value makes the whole file fall back to the defaults, names and
        ' player count included.
        File.WriteAllLines(OptPath, {"Ann,Bob,Cy,Di,", "False,True,False,True,", "4,True", "1500,x"})
        Dim f As Form1 = Start()
        Assert.Equal("Player 1", CType(GetValue(f, "PlayerName"), String())(1))
        Assert.Equal(2, GetValue(f, "intPlayers"))
        Assert.Equal(1000, GetValue(f, "scThreePair"))
        f.Close()

        ' A file with only four lines keeps its values, while the reset flag and AI delay become
        ' True and 1.
        File.WriteAllLines(OptPath, {"Ann,Bob,Cy,Di,", "False,False,False,False,", "3,True",
                                     "1500,1000,2000,700,1000,-1000,15000,1000,0,4"})
        f = Start()
        Assert.Equal(3, GetValue(f, "intPlayers"))
        Assert.Equal(1500, GetValue(f, "scThreePair"))
        Assert.True(CBool(GetValue(f, "bolResetFarkleCount")))
        Assert.Equal(1D, GetValue(f, "decAIDelay"))
        f.Close()
    End Sub
End Class
