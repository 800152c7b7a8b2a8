''' <summary>
''' Runs a number game on one form: a target number and six working numbers are drawn through
''' Getnumber.Getalbepaling, and the player combines two numbers at a time with an operator to reach
''' the target. Clicking a number label fills one of two operand slots and marks that label used by
''' colouring it IndianRed. Bereken Som evaluates the pair through Calculate.Calculation and stores
''' the result in the Berekengetal label or in one of two Tussen labels, which can then be picked
''' again as operands. A round ends when Berekengetal equals the target, when Best Result is
''' pressed, or when the Timer1 countdown runs out; blBrekeningcompleet then blocks further
''' calculating until a new deal. Points and games are loaded and saved through
''' LeesSchrijf.Lezenschrijven, and the Settings dialog switches between Adult and Kids rules.
''' </summary>
Public Class Form1
    ''' <summary>
    ''' Starting value of the countdown, copied into intTijd at every deal. A value of 0 or less
    ''' means the round is untimed and Timer1 is never started.
    ''' </summary>
    Dim werktijd As Integer = 75
    ''' <summary>
    ''' Points for reaching the target exactly. A missed round scores this value minus the distance
    ''' to the target, clamped at 0.
    ''' </summary>
    Dim maxpunt As Integer = 25
    ''' <summary>
    ''' Multiplier that turns average points per game into a percentage. The pairs 25×4 and 10×10
    ''' both give 100, so the percentage is measured against the best possible score.
    ''' </summary>
    Dim percentfactor As Integer = 4
    ''' <summary>
    ''' Either "Adult" or "Kids". It is passed to Getnumber for the six working numbers and to
    ''' LeesSchrijf for storage, and it is compared literally with "Kids" to choose the rules.
    ''' </summary>
    Dim moeilijkheidfactor As String = "Adult"
    ''' <summary>
    ''' Mode string used only for drawing the target number: "Keuze" in Adult mode and "KidsKeuze"
    ''' in Kids mode.
    ''' </summary>
    Dim Keusmoeilijkheidsfactor As String = "Keuze"
    ''' <summary>
    ''' Passed with every Getalbepaling call and to the Settings dialog, which can change it through
    ''' tbxMaxkidsnr.
    ''' </summary>
    Dim KidsMaxVal As Integer = 30
    ''' <summary>
    ''' True once the round is over, whether by hitting the target, by Best Result or by timeout.
    ''' </summary>
    Dim blBrekeningcompleet As Boolean = False
    ''' <summary>
    ''' Set when the Berekengetal label is picked as an operand. Bereken Som uses it to decide
    ''' whether a new result may overwrite intBerekengetal, and it is cleared after every
    ''' calculation.
    ''' </summary>
    Dim blBerekengetalUsed As Boolean = False
    ''' <summary>
    ''' The target and the six working numbers. These initial values are replaced by freshly drawn
    ''' numbers in New before the form is shown.
    ''' </summary>
    Dim intKeusGetal As Integer = 728
    Dim intGetal1 As Integer = 6
    Dim intGetal2 As Integer = 10
    Dim intGetal3 As Integer = 2
    Dim intGetal4 As Integer = 75
    Dim intGetal5 As Integer = 5
    Dim intGetal6 As Integer = 2
    ''' <summary>
    ''' Intermediate results. A value of 0 means the slot is free to receive the next result.
    ''' </summary>
    Dim intTussen1 As Integer = 0
    Dim intTussen2 As Integer = 0
    ''' <summary>
    ''' The main result. Only this value is compared with the target to decide that a round is won.
    ''' </summary>
    Dim intBerekengetal As Long = 0
    ''' <summary>
    ''' strOperator holds the operator name passed to Calculate.Calculation ("Plus", "Min", "Maal",
    ''' "Deel", "Macht", or "Done" after a win). strOp holds only the symbol shown in lblSom and
    ''' lblBerekening.
    ''' </summary>
    Dim strOperator As String = ""
    Dim strOp As String = ""
    ''' <summary>
    ''' The two operands of the pending calculation. A value of 0 means the slot has not been
    ''' filled, so the next picked label goes to int1rst while it is 0, and otherwise to int2nd.
    ''' </summary>
    Dim int1rst As Integer = 0
    Dim int2nd As Integer = 0
    ''' <summary>
    ''' Running totals shown in lblPunten and lblGames and passed to LeesSchrijf when saving or
    ''' wiping.
    ''' </summary>
    Dim intTotalpoint As Long = 0
    Dim intTotalgames As Integer = 0

    ''' <summary>
    ''' strbijhouden receives the string returned by LeesSchrijf. On load it is split on ';' into
    ''' the fields points, games, difficulty and time.
    ''' </summary>
    Dim strbijhouden, strscorefields() As String
    ''' <summary>
    ''' Seconds remaining in the current round. Field initializers run in order, so this first takes
    ''' werktijd's initial 75; New and every deal then reset it from the stored werktijd.
    ''' </summary>
    Dim intTijd As Integer = werktijd
    ''' <summary>
    ''' Made in New once the archive is read, so the dialog receives the stored difficulty and time.
    ''' </summary>
    Dim frmSet As Settings

    ''' <summary>
    ''' Loads the saved totals and settings, applies the difficulty rules, deals the first round and
    ''' starts the countdown. The archive must be read before frmSet is built, so that the dialog
    ''' starts with the stored difficulty and time.
    ''' </summary>
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

        'Lezen moet eerst het archief worden gevonden
        strbijhouden = LeesSchrijf.Lezenschrijven("Lezen", 0, 0, moeilijkheidfactor, werktijd)
        ' Expects at least four fields. Integer.Parse and CInt throw if the stored text is missing
        ' or not numeric.
        strscorefields = strbijhouden.Split(";"c)
        intTotalpoint = Integer.Parse(strscorefields(0))
        intTotalgames = Integer.Parse(strscorefields(1))

        moeilijkheidfactor = strscorefields(2)
        werktijd = CInt(strscorefields(3))
        frmSet = New Settings(moeilijkheidfactor, KidsMaxVal, werktijd)
        ' Kids mode lowers the maximum score to 10 and the factor to 10, and hides the sixth
        ' number and the power and division operators. Adult mode restores 25, 4 and full
        ' visibility.
        If moeilijkheidfactor = "Kids" Then
            Keusmoeilijkheidsfactor = "KidsKeuze"
            maxpunt = 10
            percentfactor = 10
            lblGetal6.Visible = False
            lblMacht.Visible = False
            lblDeel.Visible = False
        Else
            Keusmoeilijkheidsfactor = "Keuze"
            maxpunt = 25
            percentfactor = 4
            lblGetal6.Visible = True
            lblMacht.Visible = True
            lblDeel.Visible = True
        End If


        lblPunten.Text = "Punten:" & vbCrLf & intTotalpoint.ToString
        ' Percentage example in Adult mode: 40 points over 2 games gives 40/2 × 4 = 80%. The games
        ' check guards against dividing by zero.
        If intTotalgames > 0 Then
            lblGames.Text = "Games:" & vbCrLf & intTotalgames.ToString & vbCrLf & Math.Round((intTotalpoint / intTotalgames) * percentfactor) & "% "
        Else
            lblGames.Text = "Games:" & vbCrLf & intTotalgames.ToString
        End If
        If moeilijkheidfactor = "Kids" Then
            lblGetal6.Visible = False
            lblMacht.Visible = False
            lblDeel.Visible = False
        End If
        'Eerst filebewerkingen dus
        intTijd = werktijd
        ' The target is drawn with the Keus mode string; each working number is drawn separately
        ' with the plain mode string.
        intKeusGetal = Getnumber.Getalbepaling(Keusmoeilijkheidsfactor, KidsMaxVal)
        intGetal1 = Getnumber.Getalbepaling(moeilijkheidfactor, KidsMaxVal)
        intGetal2 = Getnumber.Getalbepaling(moeilijkheidfactor, KidsMaxVal)
        intGetal3 = Getnumber.Getalbepaling(moeilijkheidfactor, KidsMaxVal)
        intGetal4 = Getnumber.Getalbepaling(moeilijkheidfactor, KidsMaxVal)
        intGetal5 = Getnumber.Getalbepaling(moeilijkheidfactor, KidsMaxVal)
        intGetal6 = Getnumber.Getalbepaling(moeilijkheidfactor, KidsMaxVal)

        lblKeusgetal.Text = intKeusGetal.ToString
        lblGetal1.Text = intGetal1.ToString
        lblGetal2.Text = intGetal2.ToString
        lblGetal3.Text = intGetal3.ToString
        lblGetal4.Text = intGetal4.ToString
        lblGetal5.Text = intGetal5.ToString
        lblGetal6.Text = intGetal6.ToString
        lblTussen1.Text = intTussen1.ToString
        lblTussen2.Text = intTussen2.ToString

        ' A game is counted as soon as it is dealt, so the percentage includes the round still in
        ' play. Reset Scores can bring the count back to 0 in the middle of a round, so the
        ' percentage is only shown while the count is above zero.
        intTotalgames = intTotalgames + 1
        ' The countdown runs only in timed mode. Untimed mode blanks the time label instead.
        If werktijd > 0 Then
            Timer1.Start()
        Else
            lblTijd.Text = ""
        End If

    End Sub

    ''' <summary>
    ''' Clears all work done in the current round while keeping the dealt numbers, the target and
    ''' the running countdown. Restoring the MintCream, Transparent and LightCyan backgrounds makes
    ''' every label pickable again, because the pick handlers refuse only IndianRed labels. It is
    ''' refused once the round is complete.
    ''' </summary>
    Private Sub btnResetberekening_Click(sender As Object, e As EventArgs) Handles btnResetberekening.Click
        If blBrekeningcompleet Then
            MsgBox("Berekening is compleet!")
            Exit Sub
        End If
        intTussen1 = 0
        intTussen2 = 0
        intBerekengetal = 0
        strOperator = ""
        strOp = ""
        int1rst = 0
        int2nd = 0

        lblBerekengetal.BackColor = Color.LightCyan
        lblBerekengetal.ForeColor = Color.Black
        lblTussen1.BackColor = Color.Transparent
        lblTussen1.ForeColor = Color.Black
        lblTussen2.BackColor = Color.Transparent
        lblTussen2.ForeColor = Color.Black
        lblGetal1.BackColor = Color.MintCream
        lblGetal1.ForeColor = Color.Black
        lblGetal2.BackColor = Color.MintCream
        lblGetal2.ForeColor = Color.Black
        lblGetal3.BackColor = Color.MintCream
        lblGetal3.ForeColor = Color.Black
        lblGetal4.BackColor = Color.MintCream
        lblGetal4.ForeColor = Color.Black
        lblGetal5.BackColor = Color.MintCream
        lblGetal5.ForeColor = Color.Black
        lblGetal6.BackColor = Color.MintCream
        lblGetal6.ForeColor = Color.Black
        lblBerekening.Text = "Berekening:"

        lblKeusgetal.BackColor = Color.OldLace
        lblBerekengetal.Text = intBerekengetal.ToString
        lblTussen1.Text = intTussen1.ToString
        lblTussen2.Text = intTussen2.ToString
        lblSom.Text = int1rst.ToString & " " & strOp & " " & int2nd.ToString & " ="

    End Sub

    ''' <summary>
    ''' Deals a new round at any time, even in the middle of one. No points are added for an
    ''' abandoned round, but the new round is still counted as a game, so abandoning lowers the
    ''' percentage. The countdown restarts from werktijd, and blBrekeningcompleet is cleared to
    ''' unlock the calculating buttons.
    ''' </summary>
    Private Sub btnNewgame_Click(sender As Object, e As EventArgs) Handles btnNewgame.Click
        intKeusGetal = Getnumber.Getalbepaling(Keusmoeilijkheidsfactor, KidsMaxVal)
        intGetal1 = Getnumber.Getalbepaling(moeilijkheidfactor, KidsMaxVal)
        intGetal2 = Getnumber.Getalbepaling(moeilijkheidfactor, KidsMaxVal)
        intGetal3 = Getnumber.Getalbepaling(moeilijkheidfactor, KidsMaxVal)
        intGetal4 = Getnumber.Getalbepaling(moeilijkheidfactor, KidsMaxVal)
        intGetal5 = Getnumber.Getalbepaling(moeilijkheidfactor, KidsMaxVal)
        intGetal6 = Getnumber.Getalbepaling(moeilijkheidfactor, KidsMaxVal)

        lblKeusgetal.Text = intKeusGetal.ToString
        lblGetal1.Text = intGetal1.ToString
        lblGetal2.Text = intGetal2.ToString
        lblGetal3.Text = intGetal3.ToString
        lblGetal4.Text = intGetal4.ToString
        lblGetal5.Text = intGetal5.ToString
        lblGetal6.Text = intGetal6.ToString

        intTussen1 = 0
        intTussen2 = 0
        intBerekengetal = 0
        strOperator = ""
        strOp = ""
        int1rst = 0
        int2nd = 0

        lblBerekengetal.BackColor = Color.LightCyan
        lblBerekengetal.ForeColor = Color.Black
        lblTussen1.BackColor = Color.Transparent
        lblTussen1.ForeColor = Color.Black
        lblTussen2.BackColor = Color.Transparent
        lblTussen2.ForeColor = Color.Black
        lblGetal1.BackColor = Color.MintCream
        lblGetal1.ForeColor = Color.Black
        lblGetal2.BackColor = Color.MintCream
        lblGetal2.ForeColor = Color.Black
        lblGetal3.BackColor = Color.MintCream
        lblGetal3.ForeColor = Color.Black
        lblGetal4.BackColor = Color.MintCream
        lblGetal4.ForeColor = Color.Black
        lblGetal5.BackColor = Color.MintCream
        lblGetal5.ForeColor = Color.Black
        lblGetal6.BackColor = Color.MintCream
        lblGetal6.ForeColor = Color.Black
        lblBerekening.Text = "Berekening:"

        lblKeusgetal.BackColor = Color.OldLace
        lblBerekengetal.Text = intBerekengetal.ToString
        lblTussen1.Text = intTussen1.ToString
        lblTussen2.Text = intTussen2.ToString

        ' The new round is counted as soon as it is dealt, matching the counting done in New.
        intTotalgames = intTotalgames + 1

        lblSom.Text = ""
        intTijd = werktijd
        blBrekeningcompleet = False
        If werktijd > 0 Then
            Timer1.Start()
        Else
            lblTijd.Text = ""
        End If

    End Sub

    ''' <summary>
    ''' Evaluates the two picked operands with the chosen operator. Nothing happens until an
    ''' operator is chosen, and both operands are cleared afterwards whether the step succeeded or
    ''' was rejected.
    ''' </summary>
    Private Sub btnBerekensom_Click(sender As Object, e As EventArgs) Handles btnBerekensom.Click
        If blBrekeningcompleet Then
            MsgBox("Berekening is compleet!")
            Exit Sub
        End If
        If strOperator = "" Then Exit Sub
        ' If the first operand already equals the target, the round is won without calculating,
        ' and blBrekeningcompleet marks the round as ended.
        If int1rst = intKeusGetal Then 'getal is al gevonden
            lblKeusgetal.BackColor = Color.PaleGreen
            lblBerekengetal.BackColor = Color.PaleGreen
            strOperator = "Done"
            blBrekeningcompleet = True
            If werktijd > 0 Then Timer1.Stop()
            MsgBox("Het getal is gemaakt!" & vbCrLf & "Je krijgt " & maxpunt & " punten")
            intTotalpoint = intTotalpoint + maxpunt
            lblPunten.Text = "Punten:" & vbCrLf & intTotalpoint.ToString
            If intTotalgames > 0 Then
                lblGames.Text = "Games:" & vbCrLf & intTotalgames.ToString & vbCrLf & Math.Round((intTotalpoint / intTotalgames) * percentfactor) & "% "
            Else
                lblGames.Text = "Games:" & vbCrLf & intTotalgames.ToString
            End If
        ElseIf strOperator = "Deel" AndAlso (int2nd = 0 OrElse int1rst Mod int2nd > 0) Then 'Deel geeft geen geheel getal op
            MsgBox("Dit levert geen geheel getal op")
        ElseIf Math.Abs(If(strOperator = "Macht", int1rst ^ int2nd, Calculate.Calculation(int1rst, int2nd, strOperator))) > Integer.MaxValue Then 'past niet in een Integer
            MsgBox("Dit getal is te groot")
        Else
            ' Chooses where to store the result. Berekengetal receives it when it is still 0, or
            ' when it was itself an operand (blBerekengetalUsed) and matches one side. Otherwise
            ' Tussen1 receives it when free or when one side equals it, and Tussen2 receives it in
            ' all other cases. Example: 6*10=60 fills Berekengetal, 75-5=70 then goes to Tussen1,
            ' and 60+70 with Berekengetal picked stores 130 in Berekengetal.
            If intBerekengetal = 0 OrElse (int1rst = intBerekengetal AndAlso blBerekengetalUsed) OrElse (int2nd = intBerekengetal AndAlso blBerekengetalUsed) Then 'Weet geen verschil met Tussengetal
                intBerekengetal = Calculate.Calculation(int1rst, int2nd, strOperator)
                If Not strOperator = "Done" Then
                    ' The step is appended to the history in lblBerekening, and the target label
                    ' is recoloured LightCyan so it can be picked again.
                    lblBerekening.Text &= vbCrLf & int1rst.ToString & " " & strOp & " " & int2nd.ToString & " = " & intBerekengetal.ToString
                    lblBerekengetal.Text = intBerekengetal.ToString
                    lblBerekengetal.BackColor = Color.LightCyan
                    lblBerekengetal.ForeColor = Color.Black
                End If
            ElseIf intTussen1 = 0 OrElse (int1rst = intTussen1 OrElse int2nd = intTussen1) Then 'Eerste tussengetal
                intTussen1 = Calculate.Calculation(int1rst, int2nd, strOperator)
                lblBerekening.Text &= vbCrLf & int1rst.ToString & " " & strOp & " " & int2nd.ToString & " = " & intTussen1.ToString
                lblTussen1.Text = intTussen1.ToString
                lblTussen1.BackColor = Color.LightCyan
                lblTussen1.ForeColor = Color.Black
            Else 'dus Tweede tussengetal
                intTussen2 = Calculate.Calculation(int1rst, int2nd, strOperator)
                lblBerekening.Text &= vbCrLf & int1rst.ToString & " " & strOp & " " & int2nd.ToString & " = " & intTussen2.ToString
                lblTussen2.Text = intTussen2.ToString
                lblTussen2.BackColor = Color.LightCyan
                lblTussen2.ForeColor = Color.Black
            End If
        End If
        ' Clearing the operands also clears the operand display. Labels picked for a rejected step
        ' stay IndianRed until Reset Berekening or a new deal.
        blBerekengetalUsed = False
        strOperator = ""
        strOp = ""
        int1rst = 0
        int2nd = 0
        lblSom.Text = int1rst.ToString & " " & strOp & " " & int2nd.ToString & " ="

        ' Only Berekengetal can end the round here. A target value that lands in Tussen1 or
        ' Tussen2 counts only after it is picked as the first operand, which the check at the top
        ' then catches.
        If intKeusGetal = intBerekengetal Then
            lblKeusgetal.BackColor = Color.PaleGreen
            lblBerekengetal.BackColor = Color.PaleGreen
            strOperator = "Done"
            If werktijd > 0 Then Timer1.Stop()
            MsgBox("Het getal is gemaakt!" & vbCrLf & "Je krijgt " & maxpunt & " punten")
            intTotalpoint = intTotalpoint + maxpunt
            lblPunten.Text = "Punten:" & vbCrLf & intTotalpoint.ToString
            If intTotalgames > 0 Then
                lblGames.Text = "Games:" & vbCrLf & intTotalgames.ToString & vbCrLf & Math.Round((intTotalpoint / intTotalgames) * percentfactor) & "% "
            Else
                lblGames.Text = "Games:" & vbCrLf & intTotalgames.ToString
            End If
            ' This flag blocks Bereken Som, Reset Berekening and Best Result until the next deal.
            blBrekeningcompleet = True
        End If
    End Sub

    ''' <summary>
    ''' Wipes the totals in memory and in storage through "Wissen". If the round had already ended,
    ''' a fresh round is dealt and counted as game 1. Otherwise the current round continues with the
    ''' games count at 0.
    ''' </summary>
    Private Sub btnResetscore_Click(sender As Object, e As EventArgs) Handles btnResetscore.Click
        intTotalpoint = 0
        intTotalgames = 0
        lblPunten.Text = "Punten:" & vbCrLf & intTotalpoint.ToString
        lblGames.Text = "Games:" & vbCrLf & intTotalgames.ToString
        strbijhouden = LeesSchrijf.Lezenschrijven("Wissen", intTotalpoint, intTotalgames, moeilijkheidfactor, werktijd)
        If blBrekeningcompleet Then
            intKeusGetal = Getnumber.Getalbepaling(Keusmoeilijkheidsfactor, KidsMaxVal)
            intGetal1 = Getnumber.Getalbepaling(moeilijkheidfactor, KidsMaxVal)
            intGetal2 = Getnumber.Getalbepaling(moeilijkheidfactor, KidsMaxVal)
            intGetal3 = Getnumber.Getalbepaling(moeilijkheidfactor, KidsMaxVal)
            intGetal4 = Getnumber.Getalbepaling(moeilijkheidfactor, KidsMaxVal)
            intGetal5 = Getnumber.Getalbepaling(moeilijkheidfactor, KidsMaxVal)
            intGetal6 = Getnumber.Getalbepaling(moeilijkheidfactor, KidsMaxVal)

            lblKeusgetal.Text = intKeusGetal.ToString
            lblGetal1.Text = intGetal1.ToString
            lblGetal2.Text = intGetal2.ToString
            lblGetal3.Text = intGetal3.ToString
            lblGetal4.Text = intGetal4.ToString
            lblGetal5.Text = intGetal5.ToString
            lblGetal6.Text = intGetal6.ToString

            intTussen1 = 0
            intTussen2 = 0
            intBerekengetal = 0
            strOperator = ""
            strOp = ""
            int1rst = 0
            int2nd = 0

            lblBerekengetal.BackColor = Color.LightCyan
            lblBerekengetal.ForeColor = Color.Black
            lblTussen1.BackColor = Color.Transparent
            lblTussen1.ForeColor = Color.Black
            lblTussen2.BackColor = Color.Transparent
            lblTussen2.ForeColor = Color.Black
            lblGetal1.BackColor = Color.MintCream
            lblGetal1.ForeColor = Color.Black
            lblGetal2.BackColor = Color.MintCream
            lblGetal2.ForeColor = Color.Black
            lblGetal3.BackColor = Color.MintCream
            lblGetal3.ForeColor = Color.Black
            lblGetal4.BackColor = Color.MintCream
            lblGetal4.ForeColor = Color.Black
            lblGetal5.BackColor = Color.MintCream
            lblGetal5.ForeColor = Color.Black
            lblGetal6.BackColor = Color.MintCream
            lblGetal6.ForeColor = Color.Black
            lblBerekening.Text = "Berekening:"

            lblKeusgetal.BackColor = Color.OldLace
            lblBerekengetal.Text = intBerekengetal.ToString
            lblTussen1.Text = intTussen1.ToString
            lblTussen2.Text = intTussen2.ToString

            intTotalgames = intTotalgames + 1

            lblSom.Text = ""
            intTijd = werktijd
            blBrekeningcompleet = False
            If werktijd > 0 Then
                Timer1.Start()
            Else
                lblTijd.Text = ""
            End If
        End If
    End Sub

    ''' <summary>
    ''' Saves totals and settings through "Schrijven" and closes the form. When no points were
    ''' earned, both totals are stored as 0, so a games count without points is not kept.
    ''' </summary>
    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        If intTotalpoint > 0 Then
            'Schrijven van Score
            strbijhouden = LeesSchrijf.Lezenschrijven("Schrijven", intTotalpoint, intTotalgames, moeilijkheidfactor, werktijd)
        Else
            strbijhouden = LeesSchrijf.Lezenschrijven("Schrijven", 0, 0, moeilijkheidfactor, werktijd)
        End If
        Me.Close()
    End Sub

    ''' <summary>
    ''' Fills the first free operand slot with this number and marks the label used. Every number
    ''' and result label follows the same pattern: IndianRed means already used in this round, and a
    ''' filled int2nd means both slots are taken. Because 0 marks an empty slot, picking a label
    ''' whose value is 0 leaves that slot looking empty.
    ''' </summary>
    Private Sub lblGetal1_Click(sender As Object, e As EventArgs) Handles lblGetal1.Click
        If lblGetal1.BackColor <> Color.IndianRed Then
            If int2nd = 0 Then
                If int1rst = 0 Then
                    int1rst = intGetal1
                Else
                    int2nd = intGetal1
                End If
                lblGetal1.BackColor = Color.IndianRed
                lblGetal1.ForeColor = Color.AntiqueWhite
                lblSom.Text = int1rst.ToString & " " & strOp & " " & int2nd.ToString & " ="
            Else
                MsgBox("Beide getallen al ingevuld")
            End If
        Else
            MsgBox("Dit getal is al eens gebruikt.")
        End If
    End Sub

    ''' <summary>
    ''' Same picking rules as lblGetal1, using intGetal2.
    ''' </summary>
    Private Sub lblGetal2_Click(sender As Object, e As EventArgs) Handles lblGetal2.Click
        If lblGetal2.BackColor <> Color.IndianRed Then
            If int2nd = 0 Then
                If int1rst = 0 Then
                    int1rst = intGetal2
                Else
                    int2nd = intGetal2
                End If
                lblGetal2.BackColor = Color.IndianRed
                lblGetal2.ForeColor = Color.AntiqueWhite
                lblSom.Text = int1rst.ToString & " " & strOp & " " & int2nd.ToString & " ="
            Else
                MsgBox("Beide getallen al ingevuld")
            End If
        Else
            MsgBox("Dit getal is al eens gebruikt.")
        End If
    End Sub

    ''' <summary>
    ''' Same picking rules as lblGetal1, using intGetal3.
    ''' </summary>
    Private Sub lblGetal3_Click(sender As Object, e As EventArgs) Handles lblGetal3.Click
        If lblGetal3.BackColor <> Color.IndianRed Then
            If int2nd = 0 Then
                If int1rst = 0 Then
                    int1rst = intGetal3
                Else
                    int2nd = intGetal3
                End If
                lblGetal3.BackColor = Color.IndianRed
                lblGetal3.ForeColor = Color.AntiqueWhite
                lblSom.Text = int1rst.ToString & " " & strOp & " " & int2nd.ToString & " ="
            Else
                MsgBox("Beide getallen al ingevuld")
            End If
        Else
            MsgBox("Dit getal is al eens gebruikt.")
        End If
    End Sub

    ''' <summary>
    ''' Same picking rules as lblGetal1, using intGetal4.
    ''' </summary>
    Private Sub lblGetal4_Click(sender As Object, e As EventArgs) Handles lblGetal4.Click
        If lblGetal4.BackColor <> Color.IndianRed Then
            If int2nd = 0 Then
                If int1rst = 0 Then
                    int1rst = intGetal4
                Else
                    int2nd = intGetal4
                End If
                lblGetal4.BackColor = Color.IndianRed
                lblGetal4.ForeColor = Color.AntiqueWhite
                lblSom.Text = int1rst.ToString & " " & strOp & " " & int2nd.ToString & " ="
            Else
                MsgBox("Beide getallen al ingevuld")
            End If
        Else
            MsgBox("Dit getal is al eens gebruikt.")
        End If
    End Sub

    ''' <summary>
    ''' Same picking rules as lblGetal1, using intGetal5.
    ''' </summary>
    Private Sub lblGetal5_Click(sender As Object, e As EventArgs) Handles lblGetal5.Click
        If lblGetal5.BackColor <> Color.IndianRed Then
            If int2nd = 0 Then
                If int1rst = 0 Then
                    int1rst = intGetal5
                Else
                    int2nd = intGetal5
                End If
                lblGetal5.BackColor = Color.IndianRed
                lblGetal5.ForeColor = Color.AntiqueWhite
                lblSom.Text = int1rst.ToString & " " & strOp & " " & int2nd.ToString & " ="
            Else
                MsgBox("Beide getallen al ingevuld")
            End If
        Else
            MsgBox("Dit getal is al eens gebruikt.")
        End If
    End Sub

    ''' <summary>
    ''' Same picking rules as lblGetal1. The label is hidden in Kids mode, so it can only be picked
    ''' in Adult mode.
    ''' </summary>
    Private Sub lblGetal6_Click(sender As Object, e As EventArgs) Handles lblGetal6.Click
        If lblGetal6.BackColor <> Color.IndianRed Then
            If int2nd = 0 Then
                If int1rst = 0 Then
                    int1rst = intGetal6
                Else
                    int2nd = intGetal6
                End If
                lblGetal6.BackColor = Color.IndianRed
                lblGetal6.ForeColor = Color.AntiqueWhite
                lblSom.Text = int1rst.ToString & " " & strOp & " " & int2nd.ToString & " ="
            Else
                MsgBox("Beide getallen al ingevuld")
            End If
        Else
            MsgBox("Dit getal is al eens gebruikt.")
        End If
    End Sub

    ''' <summary>
    ''' Picks the current main result as an operand and sets blBerekengetalUsed, which lets Bereken
    ''' Som write the next result back into Berekengetal. Unlike the other pick handlers, it does
    ''' not refresh lblSom.
    ''' </summary>
    Private Sub lblBerekengetal_Click(sender As Object, e As EventArgs) Handles lblBerekengetal.Click
        If lblBerekengetal.BackColor <> Color.IndianRed Then
            If int2nd = 0 Then
                If int1rst = 0 Then
                    int1rst = intBerekengetal
                Else
                    int2nd = intBerekengetal
                End If
                lblBerekengetal.BackColor = Color.IndianRed
                lblBerekengetal.ForeColor = Color.AntiqueWhite
                blBerekengetalUsed = True
            Else
                MsgBox("Beide getallen al ingevuld")
            End If
        Else
            ' Clicking an already used Berekengetal clears the flag, so a following calculation
            ' will not store into Berekengetal through the operand rule.
            blBerekengetalUsed = False
            MsgBox("Dit getal is al eens gebruikt.")
        End If
    End Sub

    ''' <summary>
    ''' Picks the first intermediate result. Bereken Som recolours this label LightCyan when it
    ''' stores a new value here, which makes it pickable again.
    ''' </summary>
    Private Sub lblTussen1_Click(sender As Object, e As EventArgs) Handles lblTussen1.Click
        If lblTussen1.BackColor <> Color.IndianRed Then
            If int2nd = 0 Then
                If int1rst = 0 Then
                    int1rst = intTussen1
                Else
                    int2nd = intTussen1
                End If
                lblTussen1.BackColor = Color.IndianRed
                lblTussen1.ForeColor = Color.AntiqueWhite
                lblSom.Text = int1rst.ToString & " " & strOp & " " & int2nd.ToString & " ="
            Else
                MsgBox("Beide getallen al ingevuld")
            End If
        Else
            MsgBox("Dit getal is al eens gebruikt.")
        End If
    End Sub

    ''' <summary>
    ''' Picks the second intermediate result under the same rules as Tussen1.
    ''' </summary>
    Private Sub lblTussen2_Click(sender As Object, e As EventArgs) Handles lblTussen2.Click
        If lblTussen2.BackColor <> Color.IndianRed Then
            If int2nd = 0 Then
                If int1rst = 0 Then
                    int1rst = intTussen2
                Else
                    int2nd = intTussen2
                End If
                lblTussen2.BackColor = Color.IndianRed
                lblTussen2.ForeColor = Color.AntiqueWhite
                lblSom.Text = int1rst.ToString & " " & strOp & " " & int2nd.ToString & " ="
            Else
                MsgBox("Beide getallen al ingevuld")
            End If
        Else
            MsgBox("Dit getal is al eens gebruikt.")
        End If

    End Sub

    ''' <summary>
    ''' Choosing an operator only records it and refreshes the display. A later click replaces the
    ''' earlier choice, and the operand slots are left untouched.
    ''' </summary>
    Private Sub lblMacht_Click(sender As Object, e As EventArgs) Handles lblMacht.Click
        strOperator = "Macht"
        strOp = " ^^ "
        lblSom.Text = int1rst.ToString & " " & strOp & " " & int2nd.ToString & " ="
    End Sub

    ''' <summary>
    ''' Multiplication; the "Maal" name is what Calculate.Calculation receives.
    ''' </summary>
    Private Sub lblMaal_Click(sender As Object, e As EventArgs) Handles lblMaal.Click
        strOperator = "Maal"
        strOp = " * "
        lblSom.Text = int1rst.ToString & " " & strOp & " " & int2nd.ToString & " ="
    End Sub

    ''' <summary>
    ''' Division; Bereken Som accepts it only when the division leaves no remainder. Hidden in Kids
    ''' mode.
    ''' </summary>
    Private Sub lblDeel_Click(sender As Object, e As EventArgs) Handles lblDeel.Click
        strOperator = "Deel"
        strOp = " / "
        lblSom.Text = int1rst.ToString & " " & strOp & " " & int2nd.ToString & " ="

    End Sub

    ''' <summary>
    ''' Addition, passed to Calculate.Calculation as "Plus".
    ''' </summary>
    Private Sub lblPlus_Click(sender As Object, e As EventArgs) Handles lblPlus.Click
        strOperator = "Plus"
        strOp = " + "
        lblSom.Text = int1rst.ToString & " " & strOp & " " & int2nd.ToString & " ="

    End Sub

    ''' <summary>
    ''' Subtraction, passed to Calculate.Calculation as "Min".
    ''' </summary>
    Private Sub lblMin_Click(sender As Object, e As EventArgs) Handles lblMin.Click
        strOperator = "Min"
        strOp = " - "
        lblSom.Text = int1rst.ToString & " " & strOp & " " & int2nd.ToString & " ="

    End Sub

    ''' <summary>
    ''' Ends the round with the current Berekengetal as the answer and scores it by its distance
    ''' from the target. Example in Adult mode: target 728 and result 720 give 25 - 8 = 17 points; a
    ''' distance of 25 or more gives 0. The games count is not changed, because the round was
    ''' counted when it was dealt.
    ''' </summary>
    Private Sub btnBestresult_Click(sender As Object, e As EventArgs) Handles btnBestresult.Click
        Dim intResult As Integer
        If blBrekeningcompleet Then
            MsgBox("Berekening is compleet!")
            Exit Sub
        End If
        If intKeusGetal > intBerekengetal Then
            intResult = maxpunt - (intKeusGetal - intBerekengetal)
            If intResult < 0 Then intResult = 0
        Else
            intResult = maxpunt - (intBerekengetal - intKeusGetal)
            If intResult < 0 Then intResult = 0
        End If
        If werktijd > 0 Then Timer1.Stop()
        MsgBox("Het getal is niet gemaakt" & vbCrLf & "Je krijgt " & intResult.ToString & " punten")
        intTotalpoint = intTotalpoint + intResult
        lblPunten.Text = "Punten:" & vbCrLf & intTotalpoint.ToString
        If intTotalgames > 0 Then
            lblGames.Text = "Games:" & vbCrLf & intTotalgames.ToString & vbCrLf & Math.Round((intTotalpoint / intTotalgames) * percentfactor) & "% "
        Else
            lblGames.Text = "Games:" & vbCrLf & intTotalgames.ToString
        End If
        blBrekeningcompleet = True
    End Sub

    ''' <summary>
    ''' Counts intTijd down by one per tick and shows the remainder. The tick that finds it already
    ''' at 0 ends the round, so a round lasts werktijd + 1 ticks. Scoring matches Best Result.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Dim intResult As Integer
        If intTijd > 0 Then
            intTijd = intTijd - 1
            lblTijd.Text = intTijd & " sec"
        Else
            Timer1.Stop()
            lblTijd.Text = "Tijd om!"
            If intKeusGetal > intBerekengetal Then
                intResult = maxpunt - (intKeusGetal - intBerekengetal)
                If intResult < 0 Then intResult = 0
            Else
                intResult = maxpunt - (intBerekengetal - intKeusGetal)
                If intResult < 0 Then intResult = 0
            End If
            MsgBox("Het getal is niet gemaakt, de rekentijd is om." & vbCrLf & "Je krijgt " & intResult.ToString & " punten")
            intTotalpoint = intTotalpoint + intResult
            blBrekeningcompleet = True
            lblPunten.Text = "Punten:" & vbCrLf & intTotalpoint.ToString
            If intTotalgames > 0 Then
                lblGames.Text = "Games:" & vbCrLf & intTotalgames.ToString & vbCrLf & Math.Round((intTotalpoint / intTotalgames) * percentfactor) & "% "
            Else
                lblGames.Text = "Games:" & vbCrLf & intTotalgames.ToString
            End If
        End If
    End Sub


    ''' <summary>
    ''' Stops the countdown and shows the dialog modally, then reads the new difficulty, time and
    ''' Kids maximum from its controls. CInt throws if either text box holds non-numeric text.
    ''' </summary>
    Private Sub btnSettings_Click(sender As Object, e As EventArgs) Handles btnSettings.Click
        If werktijd > 0 Then Timer1.Stop()
        frmSet.ShowDialog()
        moeilijkheidfactor = frmSet.lblDiff.Text
        werktijd = CInt(frmSet.tbxTimerval.Text)
        KidsMaxVal = CInt(frmSet.tbxMaxkidsnr.Text)
        If moeilijkheidfactor = "Kids" Then
            Keusmoeilijkheidsfactor = "KidsKeuze"
            maxpunt = 10
            percentfactor = 10
            lblGetal6.Visible = False
            lblMacht.Visible = False
            lblDeel.Visible = False
        Else
            Keusmoeilijkheidsfactor = "Keuze"
            maxpunt = 25
            percentfactor = 4
            lblGetal6.Visible = True
            lblMacht.Visible = True
            lblDeel.Visible = True
        End If
        intTijd = werktijd
        ' In timed mode, or when the round was already over, the scores are wiped and a fresh
        ' round is dealt. An untimed change in mid-round keeps the scores and numbers but marks
        ' the round complete, so calculating stays blocked until New Game.
        If werktijd > 0 OrElse blBrekeningcompleet Then
            'Reset scores
            intTotalpoint = 0
            intTotalgames = 0
            lblPunten.Text = "Punten:" & vbCrLf & intTotalpoint.ToString
            lblGames.Text = "Games:" & vbCrLf & intTotalgames.ToString
            strbijhouden = LeesSchrijf.Lezenschrijven("Wissen", intTotalpoint, intTotalgames, moeilijkheidfactor, werktijd)
            intKeusGetal = Getnumber.Getalbepaling(Keusmoeilijkheidsfactor, KidsMaxVal)
            intGetal1 = Getnumber.Getalbepaling(moeilijkheidfactor, KidsMaxVal)
            intGetal2 = Getnumber.Getalbepaling(moeilijkheidfactor, KidsMaxVal)
            intGetal3 = Getnumber.Getalbepaling(moeilijkheidfactor, KidsMaxVal)
            intGetal4 = Getnumber.Getalbepaling(moeilijkheidfactor, KidsMaxVal)
            intGetal5 = Getnumber.Getalbepaling(moeilijkheidfactor, KidsMaxVal)
            intGetal6 = Getnumber.Getalbepaling(moeilijkheidfactor, KidsMaxVal)

            lblKeusgetal.Text = intKeusGetal.ToString
            lblGetal1.Text = intGetal1.ToString
            lblGetal2.Text = intGetal2.ToString
            lblGetal3.Text = intGetal3.ToString
            lblGetal4.Text = intGetal4.ToString
            lblGetal5.Text = intGetal5.ToString
            lblGetal6.Text = intGetal6.ToString

            blBrekeningcompleet = False
            intTotalgames = intTotalgames + 1
        Else
            blBrekeningcompleet = True
        End If

        ' Every path then clears the calculation state and restarts the countdown from the new
        ' werktijd.
        intTussen1 = 0
        intTussen2 = 0
        intBerekengetal = 0
        strOperator = ""
        strOp = ""
        int1rst = 0
        int2nd = 0

        lblBerekengetal.BackColor = Color.LightCyan
        lblBerekengetal.ForeColor = Color.Black
        lblTussen1.BackColor = Color.Transparent
        lblTussen1.ForeColor = Color.Black
        lblTussen2.BackColor = Color.Transparent
        lblTussen2.ForeColor = Color.Black
        lblGetal1.BackColor = Color.MintCream
        lblGetal1.ForeColor = Color.Black
        lblGetal2.BackColor = Color.MintCream
        lblGetal2.ForeColor = Color.Black
        lblGetal3.BackColor = Color.MintCream
        lblGetal3.ForeColor = Color.Black
        lblGetal4.BackColor = Color.MintCream
        lblGetal4.ForeColor = Color.Black
        lblGetal5.BackColor = Color.MintCream
        lblGetal5.ForeColor = Color.Black
        lblGetal6.BackColor = Color.MintCream
        lblGetal6.ForeColor = Color.Black
        lblBerekening.Text = "Berekening:"

        lblKeusgetal.BackColor = Color.OldLace
        lblBerekengetal.Text = intBerekengetal.ToString
        lblTussen1.Text = intTussen1.ToString
        lblTussen2.Text = intTussen2.ToString

        lblSom.Text = ""
        intTijd = werktijd
        If werktijd > 0 Then
            Timer1.Start()
        Else
            lblTijd.Text = ""
        End If

    End Sub

End Class
