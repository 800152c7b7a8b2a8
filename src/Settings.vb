''' <summary>
''' Shows the difficulty and timer choices as two radio-button pairs and two text boxes, filled from
''' the constructor's arguments. Each radio handler shows or hides the matching label and box and
''' writes a default timer value into tbxTimerval. For the timed choice that default depends on the
''' difficulty pair: 75 for adults and 150 for kids. Untimed always writes 0. The confirm button
''' only closes the form, so the chosen values stay in the controls.
''' </summary>
Public Class Settings

    Public Sub New(ByVal Diffactor As String, ByVal Kidsnr As Integer, ByVal timing As Integer)
        InitializeComponent()
        tbxMaxkidsnr.Text = Kidsnr.ToString
        tbxTimerval.Text = timing.ToString
        ' Any Diffactor other than exactly "Adult" selects the kids settings.
        If Diffactor = "Adult" Then
            rbtnAdults.Checked = True
            rbtnKids.Checked = False
            lblMaxnr.Visible = False
            tbxMaxkidsnr.Visible = False
            lblDiff.Text = Diffactor
        Else
            rbtnAdults.Checked = False
            rbtnKids.Checked = True
            lblMaxnr.Visible = True
            tbxMaxkidsnr.Visible = True
            tbxMaxkidsnr.Text = Kidsnr
        End If

        ' Checking a radio button here raises its CheckedChanged handler, which writes its
        ' default (0, 75 or 150) into the timer box, so timing is written again after it.
        If timing > 0 Then
            rbtnNotime.Checked = False
            rbtnTimed.Checked = True
            tbxTimerval.Text = timing.ToString
            lblMaxtime.Visible = True
            tbxTimerval.Visible = True

        Else
            rbtnNotime.Checked = True
            rbtnTimed.Checked = False
            lblMaxtime.Visible = False
            tbxTimerval.Visible = False
        End If
        If rbtnNotime.Checked Then
            timing = 0
        End If
    End Sub

    Private Sub rbtnAdults_CheckedChanged(sender As Object, e As EventArgs) Handles rbtnAdults.CheckedChanged
        lblMaxnr.Visible = False
        tbxMaxkidsnr.Visible = False
        lblDiff.Text = "Adult"
        If rbtnTimed.Checked Then
            ' A timed adult game defaults to 75, and an untimed one keeps its 0.
            tbxTimerval.Text = 75
        End If
    End Sub
    Private Sub rbtnKids_CheckedChanged(sender As Object, e As EventArgs) Handles rbtnKids.CheckedChanged
        lblMaxnr.Visible = True
        tbxMaxkidsnr.Visible = True
        lblDiff.Text = "Kids"
        ' For kids, the box gets 0 when untimed and 150 otherwise, overwriting any value typed
        ' before.
        If rbtnNotime.Checked Then
            tbxTimerval.Text = 0
        Else
            tbxTimerval.Text = 150
        End If
    End Sub
    Private Sub rbtnNotime_CheckedChanged(sender As Object, e As EventArgs) Handles rbtnNotime.CheckedChanged
        ' Choosing untimed stores 0 before hiding the box, so a hidden timer box always reads 0.
        tbxTimerval.Text = 0
        lblMaxtime.Visible = False
        tbxTimerval.Visible = False
    End Sub
    ''' <summary>
    ''' Only closes the form; nothing here reads or checks the text boxes.
    ''' </summary>
    Private Sub btnConfirmSet_Click(sender As Object, e As EventArgs) Handles btnConfirmSet.Click
        Me.Close()
    End Sub
    Private Sub rbtnTimed_CheckedChanged(sender As Object, e As EventArgs) Handles rbtnTimed.CheckedChanged
        lblMaxtime.Visible = True
        tbxTimerval.Visible = True
        ' Switching back to timed replaces the box with the difficulty's default: kids 150, adults
        ' 75.
        If rbtnKids.Checked Then
            tbxTimerval.Text = 150
        Else
            tbxTimerval.Text = 75
        End If
    End Sub
End Class
