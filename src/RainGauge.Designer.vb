<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RainGauge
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
        Me.btnSave = New System.Windows.Forms.Button
        Me.Label_EFRUnits = New System.Windows.Forms.Label
        Me.TextBox_EffectiveRain = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label_RFUnits = New System.Windows.Forms.Label
        Me.TextBox_Rainfall = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.TextBox_Tips = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'btnSave
        '
        Me.btnSave.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave.Location = New System.Drawing.Point(150, 170)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(85, 40)
        Me.btnSave.TabIndex = 89
        Me.btnSave.Text = "OK"
        Me.btnSave.UseVisualStyleBackColor = False
        '
        'Label_EFRUnits
        '
        Me.Label_EFRUnits.AutoSize = True
        Me.Label_EFRUnits.Location = New System.Drawing.Point(249, 126)
        Me.Label_EFRUnits.Name = "Label_EFRUnits"
        Me.Label_EFRUnits.Size = New System.Drawing.Size(39, 13)
        Me.Label_EFRUnits.TabIndex = 88
        Me.Label_EFRUnits.Text = "inches"
        '
        'TextBox_EffectiveRain
        '
        Me.TextBox_EffectiveRain.Location = New System.Drawing.Point(167, 122)
        Me.TextBox_EffectiveRain.Name = "TextBox_EffectiveRain"
        Me.TextBox_EffectiveRain.ReadOnly = True
        Me.TextBox_EffectiveRain.Size = New System.Drawing.Size(80, 20)
        Me.TextBox_EffectiveRain.TabIndex = 87
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(89, 126)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(77, 13)
        Me.Label5.TabIndex = 86
        Me.Label5.Text = "Effective Rain:"
        '
        'Label_RFUnits
        '
        Me.Label_RFUnits.AutoSize = True
        Me.Label_RFUnits.Location = New System.Drawing.Point(249, 80)
        Me.Label_RFUnits.Name = "Label_RFUnits"
        Me.Label_RFUnits.Size = New System.Drawing.Size(39, 13)
        Me.Label_RFUnits.TabIndex = 85
        Me.Label_RFUnits.Text = "inches"
        '
        'TextBox_Rainfall
        '
        Me.TextBox_Rainfall.Location = New System.Drawing.Point(167, 76)
        Me.TextBox_Rainfall.Name = "TextBox_Rainfall"
        Me.TextBox_Rainfall.ReadOnly = True
        Me.TextBox_Rainfall.Size = New System.Drawing.Size(80, 20)
        Me.TextBox_Rainfall.TabIndex = 84
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(89, 80)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(72, 13)
        Me.Label3.TabIndex = 83
        Me.Label3.Text = "Total Rainfall:"
        '
        'TextBox_Tips
        '
        Me.TextBox_Tips.Location = New System.Drawing.Point(257, 43)
        Me.TextBox_Tips.Name = "TextBox_Tips"
        Me.TextBox_Tips.ReadOnly = True
        Me.TextBox_Tips.Size = New System.Drawing.Size(80, 20)
        Me.TextBox_Tips.TabIndex = 82
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(68, 47)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(186, 13)
        Me.Label2.TabIndex = 81
        Me.Label2.Text = "Number of tips reported from the timer:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(98, 6)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(239, 13)
        Me.Label1.TabIndex = 80
        Me.Label1.Text = "Tipping Bucket Rain Gauge Test Results"
        '
        'RainGauge
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(419, 229)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.Label_EFRUnits)
        Me.Controls.Add(Me.TextBox_EffectiveRain)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label_RFUnits)
        Me.Controls.Add(Me.TextBox_Rainfall)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.TextBox_Tips)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Name = "RainGauge"
        Me.Text = "Rain Gauge"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents Label_EFRUnits As System.Windows.Forms.Label
    Friend WithEvents TextBox_EffectiveRain As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label_RFUnits As System.Windows.Forms.Label
    Friend WithEvents TextBox_Rainfall As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TextBox_Tips As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
