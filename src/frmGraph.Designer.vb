<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGraph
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.lblGraphs = New System.Windows.Forms.Label
        Me.btnWeatherGraph = New System.Windows.Forms.Button
        Me.btnMoistureGraph = New System.Windows.Forms.Button
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.lblGraphs)
        Me.Panel1.Controls.Add(Me.btnWeatherGraph)
        Me.Panel1.Controls.Add(Me.btnMoistureGraph)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(862, 560)
        Me.Panel1.TabIndex = 0
        '
        'lblGraphs
        '
        Me.lblGraphs.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGraphs.Location = New System.Drawing.Point(20, 20)
        Me.lblGraphs.Name = "lblGraphs"
        Me.lblGraphs.Size = New System.Drawing.Size(400, 25)
        Me.lblGraphs.TabIndex = 1
        Me.lblGraphs.Text = "Graphs"
        '
        'btnWeatherGraph
        '
        Me.btnWeatherGraph.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnWeatherGraph.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnWeatherGraph.UseVisualStyleBackColor = False
        Me.btnWeatherGraph.Location = New System.Drawing.Point(40, 70)
        Me.btnWeatherGraph.Name = "btnWeatherGraph"
        Me.btnWeatherGraph.Size = New System.Drawing.Size(150, 50)
        Me.btnWeatherGraph.TabIndex = 2
        Me.btnWeatherGraph.Text = "Weather Graph"
        '
        'btnMoistureGraph
        '
        Me.btnMoistureGraph.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnMoistureGraph.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMoistureGraph.UseVisualStyleBackColor = False
        Me.btnMoistureGraph.Location = New System.Drawing.Point(220, 70)
        Me.btnMoistureGraph.Name = "btnMoistureGraph"
        Me.btnMoistureGraph.Size = New System.Drawing.Size(150, 50)
        Me.btnMoistureGraph.TabIndex = 3
        Me.btnMoistureGraph.Text = "Moisture Graph"
        '
        'frmGraph
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(862, 587)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "frmGraph"
        Me.Text = "Graphs"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblGraphs As System.Windows.Forms.Label
    Friend WithEvents btnWeatherGraph As System.Windows.Forms.Button
    Friend WithEvents btnMoistureGraph As System.Windows.Forms.Button

End Class
