<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.lblKeusgetal = New System.Windows.Forms.Label()
        Me.lblSom = New System.Windows.Forms.Label()
        Me.btnResetberekening = New System.Windows.Forms.Button()
        Me.btnNewgame = New System.Windows.Forms.Button()
        Me.btnBerekensom = New System.Windows.Forms.Button()
        Me.lblTussen1 = New System.Windows.Forms.Label()
        Me.lblTussen2 = New System.Windows.Forms.Label()
        Me.lblBerekengetal = New System.Windows.Forms.Label()
        Me.lblGetal1 = New System.Windows.Forms.Label()
        Me.lblGetal2 = New System.Windows.Forms.Label()
        Me.lblGetal3 = New System.Windows.Forms.Label()
        Me.lblGetal4 = New System.Windows.Forms.Label()
        Me.lblGetal5 = New System.Windows.Forms.Label()
        Me.lblGetal6 = New System.Windows.Forms.Label()
        Me.lblMacht = New System.Windows.Forms.Label()
        Me.lblMaal = New System.Windows.Forms.Label()
        Me.lblDeel = New System.Windows.Forms.Label()
        Me.lblPlus = New System.Windows.Forms.Label()
        Me.lblMin = New System.Windows.Forms.Label()
        Me.lblBerekening = New System.Windows.Forms.Label()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.btnResetscore = New System.Windows.Forms.Button()
        Me.lblPunten = New System.Windows.Forms.Label()
        Me.lblGames = New System.Windows.Forms.Label()
        Me.btnBestresult = New System.Windows.Forms.Button()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.lblTijd = New System.Windows.Forms.Label()
        Me.btnSettings = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblKeusgetal
        '
        Me.lblKeusgetal.AutoSize = True
        Me.lblKeusgetal.BackColor = System.Drawing.Color.OldLace
        Me.lblKeusgetal.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblKeusgetal.Font = New System.Drawing.Font("Courier New", 72.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblKeusgetal.ForeColor = System.Drawing.Color.DarkSeaGreen
        Me.lblKeusgetal.Location = New System.Drawing.Point(12, 7)
        Me.lblKeusgetal.Name = "lblKeusgetal"
        Me.lblKeusgetal.Size = New System.Drawing.Size(276, 139)
        Me.lblKeusgetal.TabIndex = 0
        Me.lblKeusgetal.Text = "000"
        '
        'lblSom
        '
        Me.lblSom.AutoSize = True
        Me.lblSom.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSom.Location = New System.Drawing.Point(12, 159)
        Me.lblSom.Name = "lblSom"
        Me.lblSom.Size = New System.Drawing.Size(0, 46)
        Me.lblSom.TabIndex = 1
        '
        'btnResetberekening
        '
        Me.btnResetberekening.Location = New System.Drawing.Point(294, 7)
        Me.btnResetberekening.Name = "btnResetberekening"
        Me.btnResetberekening.Size = New System.Drawing.Size(270, 50)
        Me.btnResetberekening.TabIndex = 2
        Me.btnResetberekening.Text = "Reset Berekening"
        Me.btnResetberekening.UseVisualStyleBackColor = True
        '
        'btnNewgame
        '
        Me.btnNewgame.Location = New System.Drawing.Point(294, 63)
        Me.btnNewgame.Name = "btnNewgame"
        Me.btnNewgame.Size = New System.Drawing.Size(270, 50)
        Me.btnNewgame.TabIndex = 3
        Me.btnNewgame.Text = "New Game"
        Me.btnNewgame.UseVisualStyleBackColor = True
        '
        'btnBerekensom
        '
        Me.btnBerekensom.Location = New System.Drawing.Point(323, 263)
        Me.btnBerekensom.Name = "btnBerekensom"
        Me.btnBerekensom.Size = New System.Drawing.Size(140, 120)
        Me.btnBerekensom.TabIndex = 4
        Me.btnBerekensom.Text = "Bereken Som"
        Me.btnBerekensom.UseVisualStyleBackColor = True
        '
        'lblTussen1
        '
        Me.lblTussen1.AutoSize = True
        Me.lblTussen1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTussen1.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTussen1.Location = New System.Drawing.Point(12, 216)
        Me.lblTussen1.Name = "lblTussen1"
        Me.lblTussen1.Size = New System.Drawing.Size(44, 48)
        Me.lblTussen1.TabIndex = 5
        Me.lblTussen1.Text = "0"
        '
        'lblTussen2
        '
        Me.lblTussen2.AutoSize = True
        Me.lblTussen2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTussen2.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTussen2.Location = New System.Drawing.Point(106, 216)
        Me.lblTussen2.Name = "lblTussen2"
        Me.lblTussen2.Size = New System.Drawing.Size(44, 48)
        Me.lblTussen2.TabIndex = 6
        Me.lblTussen2.Text = "0"
        '
        'lblBerekengetal
        '
        Me.lblBerekengetal.AutoSize = True
        Me.lblBerekengetal.BackColor = System.Drawing.Color.LightCyan
        Me.lblBerekengetal.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblBerekengetal.Font = New System.Drawing.Font("Microsoft Sans Serif", 28.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBerekengetal.Location = New System.Drawing.Point(200, 216)
        Me.lblBerekengetal.Name = "lblBerekengetal"
        Me.lblBerekengetal.Size = New System.Drawing.Size(107, 57)
        Me.lblBerekengetal.TabIndex = 7
        Me.lblBerekengetal.Text = "000"
        '
        'lblGetal1
        '
        Me.lblGetal1.AutoSize = True
        Me.lblGetal1.BackColor = System.Drawing.Color.MintCream
        Me.lblGetal1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblGetal1.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGetal1.Location = New System.Drawing.Point(12, 281)
        Me.lblGetal1.Name = "lblGetal1"
        Me.lblGetal1.Size = New System.Drawing.Size(88, 48)
        Me.lblGetal1.TabIndex = 8
        Me.lblGetal1.Text = "000"
        '
        'lblGetal2
        '
        Me.lblGetal2.AutoSize = True
        Me.lblGetal2.BackColor = System.Drawing.Color.MintCream
        Me.lblGetal2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblGetal2.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGetal2.Location = New System.Drawing.Point(106, 281)
        Me.lblGetal2.Name = "lblGetal2"
        Me.lblGetal2.Size = New System.Drawing.Size(88, 48)
        Me.lblGetal2.TabIndex = 9
        Me.lblGetal2.Text = "000"
        '
        'lblGetal3
        '
        Me.lblGetal3.AutoSize = True
        Me.lblGetal3.BackColor = System.Drawing.Color.MintCream
        Me.lblGetal3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblGetal3.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGetal3.Location = New System.Drawing.Point(200, 281)
        Me.lblGetal3.Name = "lblGetal3"
        Me.lblGetal3.Size = New System.Drawing.Size(88, 48)
        Me.lblGetal3.TabIndex = 10
        Me.lblGetal3.Text = "000"
        '
        'lblGetal4
        '
        Me.lblGetal4.AutoSize = True
        Me.lblGetal4.BackColor = System.Drawing.Color.MintCream
        Me.lblGetal4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblGetal4.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGetal4.Location = New System.Drawing.Point(12, 335)
        Me.lblGetal4.Name = "lblGetal4"
        Me.lblGetal4.Size = New System.Drawing.Size(88, 48)
        Me.lblGetal4.TabIndex = 11
        Me.lblGetal4.Text = "000"
        '
        'lblGetal5
        '
        Me.lblGetal5.AutoSize = True
        Me.lblGetal5.BackColor = System.Drawing.Color.MintCream
        Me.lblGetal5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblGetal5.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGetal5.Location = New System.Drawing.Point(106, 335)
        Me.lblGetal5.Name = "lblGetal5"
        Me.lblGetal5.Size = New System.Drawing.Size(88, 48)
        Me.lblGetal5.TabIndex = 12
        Me.lblGetal5.Text = "000"
        '
        'lblGetal6
        '
        Me.lblGetal6.AutoSize = True
        Me.lblGetal6.BackColor = System.Drawing.Color.MintCream
        Me.lblGetal6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblGetal6.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGetal6.Location = New System.Drawing.Point(200, 335)
        Me.lblGetal6.Name = "lblGetal6"
        Me.lblGetal6.Size = New System.Drawing.Size(88, 48)
        Me.lblGetal6.TabIndex = 13
        Me.lblGetal6.Text = "000"
        '
        'lblMacht
        '
        Me.lblMacht.AutoSize = True
        Me.lblMacht.BackColor = System.Drawing.Color.LightYellow
        Me.lblMacht.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblMacht.Font = New System.Drawing.Font("Courier New", 31.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMacht.ForeColor = System.Drawing.Color.SteelBlue
        Me.lblMacht.Location = New System.Drawing.Point(272, 394)
        Me.lblMacht.Name = "lblMacht"
        Me.lblMacht.Size = New System.Drawing.Size(59, 62)
        Me.lblMacht.TabIndex = 14
        Me.lblMacht.Text = "M"
        '
        'lblMaal
        '
        Me.lblMaal.AutoSize = True
        Me.lblMaal.BackColor = System.Drawing.Color.LightYellow
        Me.lblMaal.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblMaal.Font = New System.Drawing.Font("Courier New", 31.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMaal.ForeColor = System.Drawing.Color.SteelBlue
        Me.lblMaal.Location = New System.Drawing.Point(142, 394)
        Me.lblMaal.Name = "lblMaal"
        Me.lblMaal.Size = New System.Drawing.Size(59, 62)
        Me.lblMaal.TabIndex = 15
        Me.lblMaal.Text = "*"
        '
        'lblDeel
        '
        Me.lblDeel.AutoSize = True
        Me.lblDeel.BackColor = System.Drawing.Color.LightYellow
        Me.lblDeel.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblDeel.Font = New System.Drawing.Font("Courier New", 31.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDeel.ForeColor = System.Drawing.Color.SteelBlue
        Me.lblDeel.Location = New System.Drawing.Point(207, 394)
        Me.lblDeel.Name = "lblDeel"
        Me.lblDeel.Size = New System.Drawing.Size(59, 62)
        Me.lblDeel.TabIndex = 16
        Me.lblDeel.Text = "/"
        '
        'lblPlus
        '
        Me.lblPlus.AutoSize = True
        Me.lblPlus.BackColor = System.Drawing.Color.LightYellow
        Me.lblPlus.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPlus.Font = New System.Drawing.Font("Courier New", 31.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPlus.ForeColor = System.Drawing.Color.SteelBlue
        Me.lblPlus.Location = New System.Drawing.Point(77, 394)
        Me.lblPlus.Name = "lblPlus"
        Me.lblPlus.Size = New System.Drawing.Size(59, 62)
        Me.lblPlus.TabIndex = 17
        Me.lblPlus.Text = "+"
        '
        'lblMin
        '
        Me.lblMin.AutoSize = True
        Me.lblMin.BackColor = System.Drawing.Color.LightYellow
        Me.lblMin.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblMin.Font = New System.Drawing.Font("Courier New", 31.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMin.ForeColor = System.Drawing.Color.SteelBlue
        Me.lblMin.Location = New System.Drawing.Point(12, 394)
        Me.lblMin.Name = "lblMin"
        Me.lblMin.Size = New System.Drawing.Size(59, 62)
        Me.lblMin.TabIndex = 18
        Me.lblMin.Text = "-"
        '
        'lblBerekening
        '
        Me.lblBerekening.AutoSize = True
        Me.lblBerekening.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBerekening.Location = New System.Drawing.Point(471, 227)
        Me.lblBerekening.Name = "lblBerekening"
        Me.lblBerekening.Size = New System.Drawing.Size(168, 32)
        Me.lblBerekening.TabIndex = 19
        Me.lblBerekening.Text = "Berekening:"
        '
        'btnExit
        '
        Me.btnExit.Location = New System.Drawing.Point(12, 473)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(100, 70)
        Me.btnExit.TabIndex = 20
        Me.btnExit.Text = "Exit"
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'btnResetscore
        '
        Me.btnResetscore.Location = New System.Drawing.Point(118, 473)
        Me.btnResetscore.Name = "btnResetscore"
        Me.btnResetscore.Size = New System.Drawing.Size(213, 70)
        Me.btnResetscore.TabIndex = 21
        Me.btnResetscore.Text = "Reset Scores"
        Me.btnResetscore.UseVisualStyleBackColor = True
        '
        'lblPunten
        '
        Me.lblPunten.AutoSize = True
        Me.lblPunten.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPunten.Location = New System.Drawing.Point(572, 9)
        Me.lblPunten.Name = "lblPunten"
        Me.lblPunten.Size = New System.Drawing.Size(114, 32)
        Me.lblPunten.TabIndex = 22
        Me.lblPunten.Text = "Punten:"
        '
        'lblGames
        '
        Me.lblGames.AutoSize = True
        Me.lblGames.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGames.Location = New System.Drawing.Point(575, 119)
        Me.lblGames.Name = "lblGames"
        Me.lblGames.Size = New System.Drawing.Size(114, 32)
        Me.lblGames.TabIndex = 23
        Me.lblGames.Text = "Games:"
        '
        'btnBestresult
        '
        Me.btnBestresult.Location = New System.Drawing.Point(294, 119)
        Me.btnBestresult.Name = "btnBestresult"
        Me.btnBestresult.Size = New System.Drawing.Size(270, 50)
        Me.btnBestresult.TabIndex = 24
        Me.btnBestresult.Text = "Best Result"
        Me.btnBestresult.UseVisualStyleBackColor = True
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'lblTijd
        '
        Me.lblTijd.AutoSize = True
        Me.lblTijd.Font = New System.Drawing.Font("Microsoft Sans Serif", 25.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTijd.Location = New System.Drawing.Point(325, 183)
        Me.lblTijd.Name = "lblTijd"
        Me.lblTijd.Size = New System.Drawing.Size(125, 51)
        Me.lblTijd.TabIndex = 25
        Me.lblTijd.Text = "TIME"
        '
        'btnSettings
        '
        Me.btnSettings.Location = New System.Drawing.Point(337, 473)
        Me.btnSettings.Name = "btnSettings"
        Me.btnSettings.Size = New System.Drawing.Size(112, 70)
        Me.btnSettings.TabIndex = 26
        Me.btnSettings.Text = "Settings"
        Me.btnSettings.UseVisualStyleBackColor = True
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(732, 562)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnSettings)
        Me.Controls.Add(Me.lblTijd)
        Me.Controls.Add(Me.btnBestresult)
        Me.Controls.Add(Me.lblGames)
        Me.Controls.Add(Me.lblPunten)
        Me.Controls.Add(Me.btnResetscore)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.lblBerekening)
        Me.Controls.Add(Me.lblMin)
        Me.Controls.Add(Me.lblPlus)
        Me.Controls.Add(Me.lblDeel)
        Me.Controls.Add(Me.lblMaal)
        Me.Controls.Add(Me.lblMacht)
        Me.Controls.Add(Me.lblGetal6)
        Me.Controls.Add(Me.lblGetal5)
        Me.Controls.Add(Me.lblGetal4)
        Me.Controls.Add(Me.lblGetal3)
        Me.Controls.Add(Me.lblGetal2)
        Me.Controls.Add(Me.lblGetal1)
        Me.Controls.Add(Me.lblBerekengetal)
        Me.Controls.Add(Me.lblTussen2)
        Me.Controls.Add(Me.lblTussen1)
        Me.Controls.Add(Me.btnBerekensom)
        Me.Controls.Add(Me.btnNewgame)
        Me.Controls.Add(Me.btnResetberekening)
        Me.Controls.Add(Me.lblSom)
        Me.Controls.Add(Me.lblKeusgetal)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Form1"
        Me.Text = "NumbersGame 2.5"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblKeusgetal As System.Windows.Forms.Label
    Friend WithEvents lblSom As System.Windows.Forms.Label
    Friend WithEvents btnResetberekening As System.Windows.Forms.Button
    Friend WithEvents btnNewgame As System.Windows.Forms.Button
    Friend WithEvents btnBerekensom As System.Windows.Forms.Button
    Friend WithEvents lblTussen1 As System.Windows.Forms.Label
    Friend WithEvents lblTussen2 As System.Windows.Forms.Label
    Friend WithEvents lblBerekengetal As System.Windows.Forms.Label
    Friend WithEvents lblGetal1 As System.Windows.Forms.Label
    Friend WithEvents lblGetal2 As System.Windows.Forms.Label
    Friend WithEvents lblGetal3 As System.Windows.Forms.Label
    Friend WithEvents lblGetal4 As System.Windows.Forms.Label
    Friend WithEvents lblGetal5 As System.Windows.Forms.Label
    Friend WithEvents lblGetal6 As System.Windows.Forms.Label
    Friend WithEvents lblMacht As System.Windows.Forms.Label
    Friend WithEvents lblMaal As System.Windows.Forms.Label
    Friend WithEvents lblDeel As System.Windows.Forms.Label
    Friend WithEvents lblPlus As System.Windows.Forms.Label
    Friend WithEvents lblMin As System.Windows.Forms.Label
    Friend WithEvents lblBerekening As System.Windows.Forms.Label
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents btnResetscore As System.Windows.Forms.Button
    Friend WithEvents lblPunten As System.Windows.Forms.Label
    Friend WithEvents lblGames As System.Windows.Forms.Label
    Friend WithEvents btnBestresult As System.Windows.Forms.Button
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents lblTijd As System.Windows.Forms.Label
    Friend WithEvents btnSettings As System.Windows.Forms.Button

End Class
