''' <summary>
''' Checks the board's first state when neither opt.txt nor sav0.txt exists: two players with
''' default names, zero scores, player 1's marker shown, blank dice that still carry images, PASS
''' hidden, the 500-point entry note, and no dialog. It deletes files and closes dialogs itself
''' rather than through BoardTest.
''' </summary>
Public Class StartTests
    <Fact>
    Public Sub BoardOpensOnANewGame()
        DeleteFiles()
        Using d As New Dialogs
            Dim f As Form1 = Start()
            Dim names() As String = CType(GetValue(f, "PlayerName"), String())
            Assert.Equal(2, GetValue(f, "intPlayers"))
            Assert.Equal("Player 1", names(1))
            Assert.Equal("Player 2", names(2))
            Assert.Equal(New Integer() {0, 0, 0, 0, 0}, GetValue(f, "intPlayerScores"))
            Assert.Equal(1, GetValue(f, "intPlayerTurn"))
            Assert.True(Ctl(f, "pbxP1").Visible)
            Assert.False(Ctl(f, "pbxP2").Visible)
            Assert.Equal(New Integer() {0, 0, 0, 0, 0, 0, 0}, GetValue(f, "intRollVals"))
            Assert.NotNull(CType(Ctl(f, "pbxD1"), PictureBox).Image)
            Assert.False(PictureButtonOf(f, "PASS").Visible)
            Assert.Equal("500 points needed to enter game.", Ctl(f, "lblEntryNote").Text)
            Assert.Empty(d.Shown)
            f.Close()
        End Using
    End Sub
End Class
