''' <summary>One test for each job of the game, through Form1 and Settings as the program makes them.</summary>
Public Class JobTests
    Inherits GameTest

    ''' <summary>
    ''' Starts the real program under mono from the test output folder and expects it still to be
    ''' running after five seconds, which shows that it opened instead of stopping. It then starts a
    ''' game in-process against the same archive line.
    ''' </summary>
    <Fact>
    Public Sub Start_TheProgramOpensAndTheGameReadsTheArchive()
        File.WriteAllText("scores", "7;2;Kids;0")
        ' The executable path is quoted so that spaces in the output folder stay in one argument,
        ' and with UseShellExecute off, mono is started directly as a process.
        Dim start As New ProcessStartInfo("mono", """" & Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Cijfers2.exe") & """") With {.UseShellExecute = False}
        Using program = Process.Start(start)
            Dim stopped = program.WaitForExit(5000)
            ' Killing the program keeps it from outliving the test. The assertion still fails if
            ' the program stopped on its own.
            If Not stopped Then program.Kill()
            Assert.False(stopped, "the program stopped on its own")
        End Using

        Dim game = StartGame()
        Assert.Equal("NumbersGame 2.5", game.Text)
        Assert.Equal("Punten:" & vbCrLf & "7", game.lblPunten.Text)
        ' The archive line gives 7 points over 2 games, and 35% equals 7 out of 2 × 10, ten being
        ' the Kids win score expected in Calculate_AfterAWinScoresNoMore.
        Assert.Equal("Games:" & vbCrLf & "2" & vbCrLf & "35% ", game.lblGames.Text)
        Assert.InRange(CInt(game.lblKeusgetal.Text), 1, 29)
        Assert.False(game.lblGetal6.Visible)
        ' A stored time of 0 is expected to leave the countdown off and its label empty.
        Assert.False(game.Timer1.Enabled)
        Assert.Equal("", game.lblTijd.Text)
    End Sub

    ''' <summary>
    ''' No archive exists in the fresh folder, so the first start is expected to write the defaults
    ''' (0 points, 0 games, Adult, 75 seconds) and to run the countdown.
    ''' </summary>
    <Fact>
    Public Sub Start_TheFirstStartCreatesTheArchive()
        Dim game = StartGame()
        Assert.Equal("0;0;Adult;75", Archive())
        Assert.Equal("Punten:" & vbCrLf & "0", game.lblPunten.Text)
        Assert.True(game.Timer1.Enabled)
    End Sub

    <Fact>
    Public Sub Calculate_FillsBerekengetalAndWinsAtTheTarget()
        Dim game = StartGame("0;0;Adult;0")
        ' With a target of 32, 6 + 10 = 16 fills Berekengetal, then 16 × 2 = 32 hits the target
        ' and earns the full 25 Adult points.
        Deal(game, 32, 6, 10, 2, 75, 5, 2)
        Click(game.lblGetal1, game.lblPlus, game.lblGetal2, game.btnBerekensom)
        Assert.Equal("16", game.lblBerekengetal.Text)
        Assert.EndsWith("6  +  10 = 16", game.lblBerekening.Text)
        Assert.Empty(Messages)

        Click(game.lblBerekengetal, game.lblMaal, game.lblGetal3, game.btnBerekensom)
        Assert.Equal({"Het getal is gemaakt!" & vbCrLf & "Je krijgt 25 punten"}, Messages)
        Assert.Equal("Punten:" & vbCrLf & "25", game.lblPunten.Text)
        Assert.Equal(Color.PaleGreen, game.lblKeusgetal.BackColor)
    End Sub

    <Fact>
    Public Sub ResetBerekening_ClearsTheWorkUntilTheRoundIsComplete()
        Dim game = StartGame("0;0;Adult;0")
        Deal(game, 100, 6, 10, 2, 75, 5, 2)
        ' A target of 100 is not reached by 16, so the round stays open and the reset clears the
        ' result, the working line and the used-number colour.
        Click(game.lblGetal1, game.lblPlus, game.lblGetal2, game.btnBerekensom, game.btnResetberekening)
        Assert.Equal("0", game.lblBerekengetal.Text)
        Assert.Equal("Berekening:", game.lblBerekening.Text)
        Assert.Equal(Color.MintCream, game.lblGetal1.BackColor)

        ' With the target set to 16, the same sum wins and completes the round, after which the
        ' reset is refused and the result stays.
        SetField(game, "intKeusGetal", 16)
        Click(game.lblGetal1, game.lblPlus, game.lblGetal2, game.btnBerekensom, game.btnResetberekening)
        Assert.Equal("Berekening is compleet!", Messages.Last())
        Assert.Equal("16", game.lblBerekengetal.Text)
    End Sub

    <Fact>
    Public Sub NewGame_DealsANewRoundAndCountsAGame()
        Dim game = StartGame("0;3;Adult;0")
        ' Three stored games, plus the scored round and the new deal, are expected to make five,
        ' with the round open again and the labels showing the new deal.
        Click(game.btnBestresult, game.btnNewgame)
        Assert.Equal(5, Field(game, "intTotalgames"))
        Assert.False(CBool(Field(game, "blBrekeningcompleet")))
        Assert.Equal(Field(game, "intKeusGetal").ToString, game.lblKeusgetal.Text)
        Assert.Equal(Field(game, "intGetal1").ToString, game.lblGetal1.Text)
    End Sub

    <Fact>
    Public Sub BestResult_ScoresTheDistanceToTheTargetOnce()
        Dim game = StartGame("0;0;Adult;0")
        ' Target 30 and result 16 are 14 apart, and 25 − 14 gives the 11 points. The second press
        ' only answers that the round is complete, so nothing is scored twice.
        Deal(game, 30, 6, 10, 2, 75, 5, 2)
        Click(game.lblGetal1, game.lblPlus, game.lblGetal2, game.btnBerekensom, game.btnBestresult, game.btnBestresult)
        Assert.Equal({"Het getal is niet gemaakt" & vbCrLf & "Je krijgt 11 punten", "Berekening is compleet!"}, Messages)
        Assert.Equal("Punten:" & vbCrLf & "11", game.lblPunten.Text)
    End Sub

    <Fact>
    Public Sub Countdown_TicksEachSecondAndScoresTheRoundAtTheEnd()
        ' Kids with a stored time of 2 seconds: two ticks count down to 0 and the third ends the
        ' round. Target 4 with no result scores 10 − 4 = 6, and one game at 6 of 10 shows 60%.
        Dim game = StartGame("0;0;Kids;2")
        Deal(game, 4, 1, 2, 3, 4, 5, 6)
        Assert.True(game.Timer1.Enabled)
        Assert.Equal(1000, game.Timer1.Interval)
        Tick(game.Timer1)
        Assert.Equal("1 sec", game.lblTijd.Text)
        Tick(game.Timer1)
        Assert.Equal("0 sec", game.lblTijd.Text)
        Assert.Empty(Messages)
        Tick(game.Timer1)
        Assert.Equal({"Het getal is niet gemaakt, de rekentijd is om." & vbCrLf & "Je krijgt 6 punten"}, Messages)
        Assert.Equal("Tijd om!", game.lblTijd.Text)
        Assert.False(game.Timer1.Enabled)
        Assert.Equal("Games:" & vbCrLf & "1" & vbCrLf & "60% ", game.lblGames.Text)
    End Sub

    <Fact>
    Public Sub ResetScores_ZeroesTheScoresAndDealsAnewOnlyAfterTheRound()
        ' Resetting during an open round zeroes the scores and the archive but keeps the dealt
        ' target.
        Dim game = StartGame("40;4;Adult;0")
        Dim target = game.lblKeusgetal.Text
        Click(game.btnResetscore)
        Assert.Equal("Punten:" & vbCrLf & "0", game.lblPunten.Text)
        Assert.Equal("Games:" & vbCrLf & "0", game.lblGames.Text)
        Assert.Equal("0;0;Adult;0", Archive())
        Assert.Equal(target, game.lblKeusgetal.Text)

        ' After a completed round, the reset also deals anew, which is expected to count one game
        ' and reopen the round.
        Click(game.btnBestresult, game.btnResetscore)
        Assert.Equal(1, Field(game, "intTotalgames"))
        Assert.False(CBool(Field(game, "blBrekeningcompleet")))
    End Sub

    <Fact>
    Public Sub Settings_HandsDifficultyAndTimeToTheGame()
        ' Confirming new settings is expected to zero the scores and store difficulty and time.
        ' For Kids it hides the sixth number and the power and division operators, and it starts
        ' the countdown.
        Dim game = StartGame("9;3;Adult;0")
        ClickThrough(Sub(dialog)
                         Dim settings = DirectCast(dialog, Settings)
                         settings.rbtnKids.Checked = True
                         settings.tbxMaxkidsnr.Text = "20"
                         settings.rbtnTimed.Checked = True
                         settings.tbxTimerval.Text = "30"
                         Press(settings.btnConfirmSet)
                     End Sub, game.btnSettings)
        Assert.False(game.lblGetal6.Visible)
        Assert.False(game.lblMacht.Visible)
        Assert.False(game.lblDeel.Visible)
        Assert.True(game.Timer1.Enabled)
        ' A Kids maximum of 20 is expected to bound the target to 1..19.
        Assert.InRange(CInt(game.lblKeusgetal.Text), 1, 19)
        Assert.Equal("0;0;Kids;30", Archive())

        ' Switching back to Adult with no time shows the sixth number again, stops the countdown
        ' and leaves the round complete.
        ClickThrough(Sub(dialog)
                         Dim settings = DirectCast(dialog, Settings)
                         settings.rbtnAdults.Checked = True
                         settings.rbtnNotime.Checked = True
                         Press(settings.btnConfirmSet)
                     End Sub, game.btnSettings)
        Assert.True(game.lblGetal6.Visible)
        Assert.False(game.Timer1.Enabled)
        Assert.Equal("", game.lblTijd.Text)
        Assert.True(CBool(Field(game, "blBrekeningcompleet")))
    End Sub

    ''' <summary>
    ''' The dialog is expected to show the stored Kids difficulty with no time checked, and
    ''' confirming unchanged settings keeps the points and games.
    ''' </summary>
    <Fact>
    Public Sub Settings_OpensWithTheStoredSettingsAndKeepsThem()
        Dim game = StartGame("3;2;Kids;0")
        Dim shown As String = Nothing
        ClickThrough(Sub(dialog)
                         Dim settings = DirectCast(dialog, Settings)
                         shown = settings.lblDiff.Text & " " & settings.rbtnNotime.Checked
                         Press(settings.btnConfirmSet)
                     End Sub, game.btnSettings)
        Assert.Equal("Kids True", shown)
        Assert.False(game.Timer1.Enabled)
        Assert.Equal("Punten:" & vbCrLf & "3", game.lblPunten.Text)
        Assert.Equal("3;2;Kids;0", Archive())
    End Sub

    ''' <summary>
    ''' Confirming without a change keeps a stored time of 120 instead of the first-start 75.
    ''' </summary>
    <Fact>
    Public Sub Settings_KeepsTheStoredTime()
        Dim game = StartGame("0;0;Kids;120")
        ClickThrough(Sub(dialog) Press(DirectCast(dialog, Settings).btnConfirmSet), game.btnSettings)
        Assert.Equal("0;0;Kids;120", Archive())
    End Sub

    ''' <summary>
    ''' The time label and box follow the radio buttons while the dialog stays open.
    ''' </summary>
    <Fact>
    Public Sub Settings_ShowsTheTimeBoxOnlyWhenTimed()
        Dim game = StartGame("0;0;Adult;0")
        Dim shown As String = Nothing
        ClickThrough(Sub(dialog)
                         Dim settings = DirectCast(dialog, Settings)
                         settings.rbtnTimed.Checked = True
                         shown = settings.lblMaxtime.Visible & " " & settings.tbxTimerval.Visible
                         settings.rbtnNotime.Checked = True
                         shown &= " " & settings.lblMaxtime.Visible & " " & settings.tbxTimerval.Visible
                         Press(settings.btnConfirmSet)
                     End Sub, game.btnSettings)
        Assert.Equal("True True False False", shown)
    End Sub

    <Fact>
    Public Sub Exit_StoresTheScoresForTheNextStart()
        Dim game = StartGame("0;0;Adult;75")
        ' Target 20 with no result scores 25 − 20 = 5 in one game. Exit closes the form and writes
        ' these values, and the next start reads the 5 back.
        Deal(game, 20, 1, 2, 3, 4, 5, 6)
        Click(game.btnBestresult, game.btnExit)
        Assert.True(game.IsDisposed)
        Assert.Equal("5;1;Adult;75", Archive())
        Assert.Equal("Punten:" & vbCrLf & "5", StartGame().lblPunten.Text)

        ' A Kids archive with 3 games and no points is expected to be written back with 0 games on
        ' exit.
        Click(StartGame("0;3;Kids;0").btnExit)
        Assert.Equal("0;0;Kids;0", Archive())
    End Sub
End Class
