''' <summary>The rules that the jobs rest on.</summary>
Public Class RuleTests
    Inherits GameTest

    ''' <summary>
    ''' Each row pairs an operator name with its expected Long. "Deel" divides 75 by 5 exactly, and
    ''' "Min" may go below zero.
    ''' </summary>
    <Theory>
    <InlineData("Macht", 2, 10, 1024)>
    <InlineData("Maal", 75, 6, 450)>
    <InlineData("Deel", 75, 5, 15)>
    <InlineData("Plus", 100, 7, 107)>
    <InlineData("Min", 3, 5, -2)>
    Public Sub Calculation_AppliesEachOperator(operatorName As String, first As Integer, second As Integer, expected As Long)
        Assert.Equal(expected, Calculate.Calculation(first, second, operatorName))
    End Sub

    ''' <summary>
    ''' Each kind is drawn twelve times. The array gives a range for most kinds, and for Adult the
    ''' small numbers 1..10 plus 25, 50, 75 and 100. KidsKeuze with a maximum of 5 is expected to
    ''' stay within 1..4.
    ''' </summary>
    <Theory>
    <InlineData("Keuze", 0, New Integer() {1, 999})>
    <InlineData("KidsKeuze", 5, New Integer() {1, 4})>
    <InlineData("Kids", 0, New Integer() {1, 10})>
    <InlineData("Adult", 0, New Integer() {1, 10, 25, 50, 75, 100})>
    Public Sub Getalbepaling_DrawsWithinTheRangeOfEachKind(kind As String, maxVal As Integer, allowed As Integer())
        For i = 1 To 12
            Dim number = Getnumber.Getalbepaling(kind, maxVal)
            ' A number up to the second entry must be at least the first. A larger number must
            ' appear in the array, so for two-entry arrays anything above the range fails.
            Assert.True(If(number <= allowed(1), number >= allowed(0), allowed.Contains(number)), kind & " drew " & number)
        Next
    End Sub

    <Fact>
    Public Sub LeesSchrijf_WritesTheArchiveLineThatLezenReads()
        ' Writing returns "Done" and stores points;games;difficulty;time, while reading returns
        ' the stored line and ignores the values passed in.
        Assert.Equal("Done", LeesSchrijf.Lezenschrijven("Schrijven", 12, 3, "Kids", 0))
        Assert.Equal("12;3;Kids;0", Archive())
        Assert.Equal("12;3;Kids;0", LeesSchrijf.Lezenschrijven("Lezen", 0, 0, "Adult", 75))
    End Sub

    ''' <summary>
    ''' lblGetal1 holds 6, so a second click on it is refused. With 6 and 10 filled in, a third
    ''' number is refused and int2nd stays 10.
    ''' </summary>
    <Fact>
    Public Sub Calculate_RefusesAUsedNumberAThirdNumberNoOperatorARemainderAndATooLargeResult()
        Dim game = StartGame("0;0;Adult;0")
        Deal(game, 100, 6, 10, 2, 75, 5, 2)
        Click(game.lblGetal1, game.lblGetal1)
        Assert.Equal({"Dit getal is al eens gebruikt."}, Messages)
        Click(game.lblGetal2, game.lblGetal3, game.btnBerekensom)
        Assert.Equal("Beide getallen al ingevuld", Messages.Last())
        Assert.Equal(0L, Field(game, "intBerekengetal"))
        Assert.Equal(10, Field(game, "int2nd"))

        ' 6 divided by 10 leaves a remainder, so no result is made.
        Click(game.lblDeel, game.btnBerekensom)
        Assert.Equal("Dit levert geen geheel getal op", Messages.Last())
        Assert.Equal(0L, Field(game, "intBerekengetal"))

        ' A power on these dealt numbers is expected to be refused as too large, leaving the
        ' result at 0.
        Click(game.lblGetal4, game.lblMacht, game.lblGetal5, game.btnBerekensom)
        Assert.Equal("Dit getal is te groot", Messages.Last())
        Assert.Equal(0L, Field(game, "intBerekengetal"))
    End Sub

    <Fact>
    Public Sub Calculate_PutsLaterResultsInTussen1ThenTussen2()
        Dim game = StartGame("0;0;Adult;0")
        ' 6 + 10 = 16 lands in Berekengetal, 75 × 2 = 150 in Tussen1, and 5 − 3 = 2 in Tussen2.
        Deal(game, 999, 6, 10, 2, 75, 5, 3)
        Click(game.lblGetal1, game.lblPlus, game.lblGetal2, game.btnBerekensom)
        Click(game.lblGetal4, game.lblMaal, game.lblGetal3, game.btnBerekensom)
        Click(game.lblGetal5, game.lblMin, game.lblGetal6, game.btnBerekensom)
        Assert.Equal({"16", "150", "2"}, {game.lblBerekengetal.Text, game.lblTussen1.Text, game.lblTussen2.Text})

        ' 150 ÷ 2 = 75 divides evenly, and its result replaces Tussen1.
        Click(game.lblTussen1, game.lblDeel, game.lblTussen2, game.btnBerekensom)
        Assert.Equal("75", game.lblTussen1.Text)
        Assert.Empty(Messages)
    End Sub

    <Fact>
    Public Sub BestResult_ScoresAResultAboveTheTargetAndNeverBelowZero()
        Dim game = StartGame("0;0;Adult;0")
        Deal(game, 10, 6, 10, 2, 75, 5, 2)
        Click(game.lblGetal1, game.lblPlus, game.lblGetal2, game.btnBerekensom, game.btnBestresult)
        Assert.Equal("Je krijgt 19 punten", Messages.Last().Split(ChrW(10)).Last())

        Click(game.btnNewgame)
        Deal(game, 900, 6, 10, 2, 75, 5, 2)
        Click(game.btnBestresult)
        Assert.Equal("Je krijgt 0 punten", Messages.Last().Split(ChrW(10)).Last())
        Assert.Equal("Punten:" & vbCrLf & "19", game.lblPunten.Text)
    End Sub

    <Fact>
    Public Sub Calculate_AWinThroughTheFirstOperandCompletesTheRound()
        Dim game = StartGame("0;0;Adult;0")
        ' With a target of 150, the second sum puts 150 in Tussen1. Choosing that as the first
        ' operand is expected to win 25 points, so Best result then finds the round complete.
        Deal(game, 150, 6, 10, 2, 75, 5, 2)
        Click(game.lblGetal1, game.lblPlus, game.lblGetal2, game.btnBerekensom)
        Click(game.lblGetal4, game.lblMaal, game.lblGetal3, game.btnBerekensom)
        Click(game.lblTussen1, game.lblPlus, game.lblGetal5, game.btnBerekensom, game.btnBestresult)
        Assert.Equal({"Het getal is gemaakt!" & vbCrLf & "Je krijgt 25 punten", "Berekening is compleet!"}, Messages)
        Assert.Equal("Punten:" & vbCrLf & "25", game.lblPunten.Text)
    End Sub

    <Fact>
    Public Sub Calculate_AfterAWinScoresNoMore()
        Dim game = StartGame("0;0;Kids;0")
        ' Kids target 9: 3 + 6 wins 10 points, and a further calculation only reports that the
        ' round is complete.
        Deal(game, 9, 3, 6, 1, 2, 4, 5)
        Click(game.lblGetal1, game.lblPlus, game.lblGetal2, game.btnBerekensom, game.lblPlus, game.btnBerekensom)
        Assert.Equal({"Het getal is gemaakt!" & vbCrLf & "Je krijgt 10 punten", "Berekening is compleet!"}, Messages)
        Assert.Equal("Punten:" & vbCrLf & "10", game.lblPunten.Text)
    End Sub

    <Fact>
    Public Sub ResetBerekening_ClearsTheOperatorSign()
        Dim game = StartGame("0;0;Adult;0")
        ' After the reset, the sign between the two zeroes is expected to be empty.
        Click(game.lblGetal1, game.lblPlus, game.btnResetberekening)
        Assert.Equal("0  0 =", game.lblSom.Text)
    End Sub

    <Fact>
    Public Sub Scoring_AfterResetScoresShowsNoPercentage()
        ' With zero games after a reset, no percentage is shown, whether the round then ends by
        ' Best result or, in the one-second timed game, by two ticks.
        Dim game = StartGame("10;2;Adult;0")
        Click(game.btnResetscore, game.btnBestresult)
        Assert.Equal("Games:" & vbCrLf & "0", game.lblGames.Text)

        Dim timed = StartGame("10;2;Adult;1")
        Click(timed.btnResetscore)
        Tick(timed.Timer1)
        Tick(timed.Timer1)
        Assert.Equal("Games:" & vbCrLf & "0", timed.lblGames.Text)
    End Sub
End Class
