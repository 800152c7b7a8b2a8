<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Settings
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.gbxDifficulty = New System.Windows.Forms.GroupBox()
        Me.rbtnKids = New System.Windows.Forms.RadioButton()
        Me.rbtnAdults = New System.Windows.Forms.RadioButton()
        Me.gbxPlaytime = New System.Windows.Forms.GroupBox()
        Me.lblMaxtime = New System.Windows.Forms.Label()
        Me.tbxTimerval = New System.Windows.Forms.TextBox()
        Me.rbtnTimed = New System.Windows.Forms.RadioButton()
        Me.rbtnNotime = New System.Windows.Forms.RadioButton()
        Me.tbxMaxkidsnr = New System.Windows.Forms.TextBox()
        Me.lblMaxnr = New System.Windows.Forms.Label()
        Me.lblDiff = New System.Windows.Forms.Label()
        Me.btnConfirmSet = New System.Windows.Forms.Button()
        Me.gbxDifficulty.SuspendLayout()
        Me.gbxPlaytime.SuspendLayout()
        Me.SuspendLayout()
        '
        'gbxDifficulty
        '
        Me.gbxDifficulty.Controls.Add(Me.lblDiff)
        Me.gbxDifficulty.Controls.Add(Me.rbtnKids)
        Me.gbxDifficulty.Controls.Add(Me.rbtnAdults)
        Me.gbxDifficulty.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbxDifficulty.Location = New System.Drawing.Point(3, 3)
        Me.gbxDifficulty.Name = "gbxDifficulty"
        Me.gbxDifficulty.Size = New System.Drawing.Size(160, 160)
        Me.gbxDifficulty.TabIndex = 0
        Me.gbxDifficulty.TabStop = False
        Me.gbxDifficulty.Text = "Difficulty"
        '
        'rbtnKids
        '
        Me.rbtnKids.AutoSize = True
        Me.rbtnKids.Location = New System.Drawing.Point(9, 79)
        Me.rbtnKids.Name = "rbtnKids"
        Me.rbtnKids.Size = New System.Drawing.Size(92, 36)
        Me.rbtnKids.TabIndex = 1
        Me.rbtnKids.TabStop = True
        Me.rbtnKids.Text = "Kids"
        Me.rbtnKids.UseVisualStyleBackColor = True
        '
        'rbtnAdults
        '
        Me.rbtnAdults.AutoSize = True
        Me.rbtnAdults.Location = New System.Drawing.Point(9, 37)
        Me.rbtnAdults.Name = "rbtnAdults"
        Me.rbtnAdults.Size = New System.Drawing.Size(116, 36)
        Me.rbtnAdults.TabIndex = 0
        Me.rbtnAdults.TabStop = True
        Me.rbtnAdults.Text = "Adults"
        Me.rbtnAdults.UseVisualStyleBackColor = True
        '
        'gbxPlaytime
        '
        Me.gbxPlaytime.Controls.Add(Me.lblMaxtime)
        Me.gbxPlaytime.Controls.Add(Me.tbxTimerval)
        Me.gbxPlaytime.Controls.Add(Me.rbtnTimed)
        Me.gbxPlaytime.Controls.Add(Me.rbtnNotime)
        Me.gbxPlaytime.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbxPlaytime.Location = New System.Drawing.Point(187, 12)
        Me.gbxPlaytime.Name = "gbxPlaytime"
        Me.gbxPlaytime.Size = New System.Drawing.Size(180, 201)
        Me.gbxPlaytime.TabIndex = 1
        Me.gbxPlaytime.TabStop = False
        Me.gbxPlaytime.Text = "Playtime"
        '
        'lblMaxtime
        '
        Me.lblMaxtime.AutoSize = True
        Me.lblMaxtime.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMaxtime.Location = New System.Drawing.Point(6, 118)
        Me.lblMaxtime.Name = "lblMaxtime"
        Me.lblMaxtime.Size = New System.Drawing.Size(138, 32)
        Me.lblMaxtime.TabIndex = 4
        Me.lblMaxtime.Text = "Max Time"
        Me.lblMaxtime.Visible = False
        '
        'tbxTimerval
        '
        Me.tbxTimerval.Location = New System.Drawing.Point(10, 154)
        Me.tbxTimerval.Name = "tbxTimerval"
        Me.tbxTimerval.Size = New System.Drawing.Size(115, 38)
        Me.tbxTimerval.TabIndex = 2
        Me.tbxTimerval.Visible = False
        '
        'rbtnTimed
        '
        Me.rbtnTimed.AutoSize = True
        Me.rbtnTimed.Location = New System.Drawing.Point(10, 79)
        Me.rbtnTimed.Name = "rbtnTimed"
        Me.rbtnTimed.Size = New System.Drawing.Size(115, 36)
        Me.rbtnTimed.TabIndex = 1
        Me.rbtnTimed.TabStop = True
        Me.rbtnTimed.Text = "Timed"
        Me.rbtnTimed.UseVisualStyleBackColor = True
        '
        'rbtnNotime
        '
        Me.rbtnNotime.AutoSize = True
        Me.rbtnNotime.Location = New System.Drawing.Point(10, 37)
        Me.rbtnNotime.Name = "rbtnNotime"
        Me.rbtnNotime.Size = New System.Drawing.Size(133, 36)
        Me.rbtnNotime.TabIndex = 0
        Me.rbtnNotime.TabStop = True
        Me.rbtnNotime.Text = "No time"
        Me.rbtnNotime.UseVisualStyleBackColor = True
        '
        'tbxMaxkidsnr
        '
        Me.tbxMaxkidsnr.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbxMaxkidsnr.Location = New System.Drawing.Point(3, 222)
        Me.tbxMaxkidsnr.Name = "tbxMaxkidsnr"
        Me.tbxMaxkidsnr.Size = New System.Drawing.Size(160, 38)
        Me.tbxMaxkidsnr.TabIndex = 2
        Me.tbxMaxkidsnr.Visible = False
        '
        'lblMaxnr
        '
        Me.lblMaxnr.AutoSize = True
        Me.lblMaxnr.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMaxnr.Location = New System.Drawing.Point(6, 181)
        Me.lblMaxnr.Name = "lblMaxnr"
        Me.lblMaxnr.Size = New System.Drawing.Size(175, 32)
        Me.lblMaxnr.TabIndex = 3
        Me.lblMaxnr.Text = "Max Number"
        Me.lblMaxnr.Visible = False
        '
        'lblDiff
        '
        Me.lblDiff.AutoSize = True
        Me.lblDiff.Location = New System.Drawing.Point(6, 118)
        Me.lblDiff.Name = "lblDiff"
        Me.lblDiff.Size = New System.Drawing.Size(81, 32)
        Me.lblDiff.TabIndex = 2
        Me.lblDiff.Text = "Adult"
        '
        'btnConfirmSet
        '
        Me.btnConfirmSet.Location = New System.Drawing.Point(187, 220)
        Me.btnConfirmSet.Name = "btnConfirmSet"
        Me.btnConfirmSet.Size = New System.Drawing.Size(180, 40)
        Me.btnConfirmSet.TabIndex = 4
        Me.btnConfirmSet.Text = "Confirm Settings"
        Me.btnConfirmSet.UseVisualStyleBackColor = True
        '
        'Settings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(375, 272)
        Me.Controls.Add(Me.btnConfirmSet)
        Me.Controls.Add(Me.lblMaxnr)
        Me.Controls.Add(Me.tbxMaxkidsnr)
        Me.Controls.Add(Me.gbxPlaytime)
        Me.Controls.Add(Me.gbxDifficulty)
        Me.Name = "Settings"
        Me.Text = "Settings"
        Me.gbxDifficulty.ResumeLayout(False)
        Me.gbxDifficulty.PerformLayout()
        Me.gbxPlaytime.ResumeLayout(False)
        Me.gbxPlaytime.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents gbxDifficulty As System.Windows.Forms.GroupBox
    Friend WithEvents rbtnKids As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnAdults As System.Windows.Forms.RadioButton
    Friend WithEvents gbxPlaytime As System.Windows.Forms.GroupBox
    Friend WithEvents tbxTimerval As System.Windows.Forms.TextBox
    Friend WithEvents rbtnTimed As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnNotime As System.Windows.Forms.RadioButton
    Friend WithEvents tbxMaxkidsnr As System.Windows.Forms.TextBox
    Friend WithEvents lblMaxnr As System.Windows.Forms.Label
    Friend WithEvents lblMaxtime As System.Windows.Forms.Label
    Friend WithEvents lblDiff As System.Windows.Forms.Label
    Friend WithEvents btnConfirmSet As System.Windows.Forms.Button
End Class
