<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Main1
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Main1))
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
        Me.cbAutoStart = New System.Windows.Forms.CheckBox
        Me.btnGraph = New System.Windows.Forms.Button
        Me.btnAbout = New System.Windows.Forms.Button
        Me.btnTimerInterface = New System.Windows.Forms.Button
        Me.btnMoistureBalance = New System.Windows.Forms.Button
        Me.btnTimerSetup = New System.Windows.Forms.Button
        Me.btnSystemSetup = New System.Windows.Forms.Button
        Me.TaskBarIcon = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.TaskBarMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuOpen = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuClose = New System.Windows.Forms.ToolStripMenuItem
        Me.MidNightTimer = New System.Windows.Forms.Timer(Me.components)
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.TaskBarMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'SplitContainer1
        '
        Me.SplitContainer1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.cbAutoStart)
        Me.SplitContainer1.Panel1.Controls.Add(Me.btnGraph)
        Me.SplitContainer1.Panel1.Controls.Add(Me.btnAbout)
        Me.SplitContainer1.Panel1.Controls.Add(Me.btnTimerInterface)
        Me.SplitContainer1.Panel1.Controls.Add(Me.btnMoistureBalance)
        Me.SplitContainer1.Panel1.Controls.Add(Me.btnTimerSetup)
        Me.SplitContainer1.Panel1.Controls.Add(Me.btnSystemSetup)
        Me.SplitContainer1.Size = New System.Drawing.Size(993, 564)
        Me.SplitContainer1.SplitterDistance = 191
        Me.SplitContainer1.TabIndex = 0
        '
        'cbAutoStart
        '
        Me.cbAutoStart.AutoSize = True
        Me.cbAutoStart.Checked = My.MySettings.Default.AutoRun
        Me.cbAutoStart.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "AutoRun", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.cbAutoStart.Location = New System.Drawing.Point(44, 19)
        Me.cbAutoStart.Name = "cbAutoStart"
        Me.cbAutoStart.Size = New System.Drawing.Size(81, 17)
        Me.cbAutoStart.TabIndex = 6
        Me.cbAutoStart.Text = "CheckBox1"
        Me.cbAutoStart.UseVisualStyleBackColor = True
        Me.cbAutoStart.Visible = False
        '
        'btnGraph
        '
        Me.btnGraph.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnGraph.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGraph.Location = New System.Drawing.Point(45, 298)
        Me.btnGraph.Name = "btnGraph"
        Me.btnGraph.Size = New System.Drawing.Size(100, 50)
        Me.btnGraph.TabIndex = 5
        Me.btnGraph.Text = "Graphs"
        Me.btnGraph.UseVisualStyleBackColor = False
        '
        'btnAbout
        '
        Me.btnAbout.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnAbout.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAbout.Location = New System.Drawing.Point(45, 468)
        Me.btnAbout.Name = "btnAbout"
        Me.btnAbout.Size = New System.Drawing.Size(100, 50)
        Me.btnAbout.TabIndex = 4
        Me.btnAbout.Text = "About"
        Me.btnAbout.UseVisualStyleBackColor = False
        '
        'btnTimerInterface
        '
        Me.btnTimerInterface.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnTimerInterface.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnTimerInterface.Location = New System.Drawing.Point(45, 383)
        Me.btnTimerInterface.Name = "btnTimerInterface"
        Me.btnTimerInterface.Size = New System.Drawing.Size(100, 50)
        Me.btnTimerInterface.TabIndex = 3
        Me.btnTimerInterface.Text = "Timer Interface"
        Me.btnTimerInterface.UseVisualStyleBackColor = False
        '
        'btnMoistureBalance
        '
        Me.btnMoistureBalance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnMoistureBalance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMoistureBalance.Location = New System.Drawing.Point(45, 213)
        Me.btnMoistureBalance.Name = "btnMoistureBalance"
        Me.btnMoistureBalance.Size = New System.Drawing.Size(100, 50)
        Me.btnMoistureBalance.TabIndex = 2
        Me.btnMoistureBalance.Text = "Moisture Balance"
        Me.btnMoistureBalance.UseVisualStyleBackColor = False
        '
        'btnTimerSetup
        '
        Me.btnTimerSetup.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnTimerSetup.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnTimerSetup.Location = New System.Drawing.Point(45, 128)
        Me.btnTimerSetup.Name = "btnTimerSetup"
        Me.btnTimerSetup.Size = New System.Drawing.Size(100, 50)
        Me.btnTimerSetup.TabIndex = 1
        Me.btnTimerSetup.Text = "Timer Setup"
        Me.btnTimerSetup.UseVisualStyleBackColor = False
        '
        'btnSystemSetup
        '
        Me.btnSystemSetup.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnSystemSetup.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSystemSetup.Location = New System.Drawing.Point(45, 43)
        Me.btnSystemSetup.Name = "btnSystemSetup"
        Me.btnSystemSetup.Size = New System.Drawing.Size(100, 50)
        Me.btnSystemSetup.TabIndex = 0
        Me.btnSystemSetup.Text = "System Setup"
        Me.btnSystemSetup.UseVisualStyleBackColor = False
        '
        'TaskBarIcon
        '
        Me.TaskBarIcon.ContextMenuStrip = Me.TaskBarMenu
        Me.TaskBarIcon.Icon = CType(resources.GetObject("TaskBarIcon.Icon"), System.Drawing.Icon)
        Me.TaskBarIcon.Text = "Alnenia ET Basic"
        Me.TaskBarIcon.Visible = True
        '
        'TaskBarMenu
        '
        Me.TaskBarMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuOpen, Me.mnuClose})
        Me.TaskBarMenu.Name = "ContextMenuStrip1"
        Me.TaskBarMenu.Size = New System.Drawing.Size(153, 70)
        '
        'mnuOpen
        '
        Me.mnuOpen.Name = "mnuOpen"
        Me.mnuOpen.Size = New System.Drawing.Size(152, 22)
        Me.mnuOpen.Text = "Open ET Basic"
        '
        'mnuClose
        '
        Me.mnuClose.Name = "mnuClose"
        Me.mnuClose.Size = New System.Drawing.Size(152, 22)
        Me.mnuClose.Text = "Close ET Basic"
        '
        'MidNightTimer
        '
        Me.MidNightTimer.Interval = 1000
        '
        'Main1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(993, 564)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Main1"
        Me.Text = "ET Basic"
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.PerformLayout()
        Me.SplitContainer1.ResumeLayout(False)
        Me.TaskBarMenu.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents btnTimerInterface As System.Windows.Forms.Button
    Friend WithEvents btnMoistureBalance As System.Windows.Forms.Button
    Friend WithEvents btnTimerSetup As System.Windows.Forms.Button
    Friend WithEvents btnSystemSetup As System.Windows.Forms.Button
    Friend WithEvents btnAbout As System.Windows.Forms.Button
    Friend WithEvents TaskBarIcon As System.Windows.Forms.NotifyIcon
    Friend WithEvents TaskBarMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuOpen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuClose As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MidNightTimer As System.Windows.Forms.Timer
    Friend WithEvents btnGraph As System.Windows.Forms.Button
    Friend WithEvents cbAutoStart As System.Windows.Forms.CheckBox

End Class
