''' <summary>Form1's scoring rules (DiceScore through CalcDice): the score and the dice used.</summary>
Public Class RuleTests
    Inherits BoardTest

    ReadOnly f As Form1 = Start()

    Public Overrides Sub Dispose()
        f.Close()
        MyBase.Dispose()
    End Sub

    ''' <summary>
    ''' Puts the digit string on the dice as faces 1 to 6; Invoke writes CalcDice's by-reference
    ''' count back into args(0), giving the number of dice used.
    ''' </summary>
    Private Sub Check(ByVal faces As String, ByVal score As Integer, ByVal used As Integer)
        SetDice(f, faces.Select(Function(c) CInt(CStr(c))).ToArray())
        Dim args() As Object = {0}
        Assert.Equal(score, CallPrivate(f, "CalcDice", args))
        Assert.Equal(used, args(0))
    End Sub

    <Theory>
    <InlineData("123466", 100, 1)>
    <InlineData("523466", 50, 1)>
    <InlineData("115234", 250, 3)>
    <InlineData("223466", 0, 0)>
    Public Sub SingleOnesAndFives(ByVal faces As String, ByVal score As Integer, ByVal used As Integer)
        ' '115234' scores 100 + 100 + 50 = 250 using three dice; '223466' has no 1 or 5 and scores
        ' 0.
        Check(faces, score, used)
    End Sub

    <Theory>
    <InlineData("222346", 200, 3)>
    <InlineData("555234", 500, 3)>
    <InlineData("666153", 750, 5)>
    <InlineData("111234", 1000, 3)>
    <InlineData("111523", 1050, 4)>
    Public Sub ThreeOfAKind(ByVal faces As String, ByVal score As Integer, ByVal used As Integer)
        ' '666153' is 600 for the triple plus 100 and 50, using five dice.
        Check(faces, score, used)
    End Sub

    <Theory>
    <InlineData("333326", 600, 4)>
    <InlineData("111123", 2000, 4)>
    <InlineData("555512", 1100, 5)>
    <InlineData("444442", 1600, 5)>
    <InlineData("111112", 4000, 5)>
    <InlineData("666666", 4800, 6)>
    <InlineData("111111", 8000, 6)>
    <InlineData("222233", 400, 4)>
    Public Sub FourFiveAndSixOfAKindMultiplyThreeOfAKind(ByVal faces As String, ByVal score As Integer, ByVal used As Integer)
        ' The default multipliers apply to the three-of-a-kind value: four 3s give 300 × 2 = 600,
        ' five 4s 400 × 4 = 1600, six 6s 600 × 8 = 4800, and '555512' 500 × 2 + 100 = 1100.
        Check(faces, score, used)
    End Sub

    <Theory>
    <InlineData("223344", 1000, 6)>
    <InlineData("115533", 1000, 6)>
    <InlineData("222333", 2000, 6)>
    <InlineData("111444", 2000, 6)>
    <InlineData("426135", 1500, 6)>
    Public Sub ThreePairsTwoTriplesAndTheStraightUseAllSixDice(ByVal faces As String, ByVal score As Integer, ByVal used As Integer)
        Check(faces, score, used)
    End Sub

    <Fact>
    Public Sub WithFourAndFiveOfAKindNoneTheyScoreAsThreeOfAKindAndSingles()
        ' A zero multiplier drops the rule: '111123' falls back to 1000 for the triple plus 100
        ' for the fourth 1, and five 4s score only the triple, 400, using three dice.
        SetValue(f, "sc4ofaKind", 0)
        SetValue(f, "sc5ofaKind", 0)
        Check("111123", 1100, 4)
        Check("111112", 1200, 5)
        Check("555532", 550, 4)
        Check("555552", 600, 5)
        Check("444446", 400, 3)
        ' For a computer player CalcDice also holds the dice it scores, which leaves four of them
        ' not free.
        SetValue(f, "bolCompPlayer", New Boolean() {False, True, False, False, False})
        Check("222213", 300, 4)
        Assert.Equal(4, CType(GetValue(f, "bolRollD"), Boolean()).Skip(1).Count(Function(b) Not b))
    End Sub

    <Fact>
    Public Sub AValueOfTenOrMoreIsAFlatScore()
        ' As a multiplier, 2000 would give 300 × 2000 for six 3s; the test expects it to be taken
        ' as the score itself.
        SetValue(f, "scSixOfAKind", 2000)
        Check("333333", 2000, 6)
    End Sub
End Class
