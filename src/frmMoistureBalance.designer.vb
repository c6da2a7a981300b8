<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMoistureBalance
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
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.LabelStn8 = New System.Windows.Forms.Label
        Me.LabelStn7 = New System.Windows.Forms.Label
        Me.LabelStn6 = New System.Windows.Forms.Label
        Me.LabelStn5 = New System.Windows.Forms.Label
        Me.LabelStn4 = New System.Windows.Forms.Label
        Me.LabelStn3 = New System.Windows.Forms.Label
        Me.LabelStn2 = New System.Windows.Forms.Label
        Me.gbMoistureBalance8 = New System.Windows.Forms.GroupBox
        Me.txtAD8 = New System.Windows.Forms.Label
        Me.TrackBar8 = New System.Windows.Forms.TrackBar
        Me.Label30 = New System.Windows.Forms.Label
        Me.txtPAW8 = New System.Windows.Forms.Label
        Me.txtCSWS8 = New System.Windows.Forms.Label
        Me.gbMoistureBalance7 = New System.Windows.Forms.GroupBox
        Me.txtAD7 = New System.Windows.Forms.Label
        Me.TrackBar7 = New System.Windows.Forms.TrackBar
        Me.Label26 = New System.Windows.Forms.Label
        Me.txtPAW7 = New System.Windows.Forms.Label
        Me.txtCSWS7 = New System.Windows.Forms.Label
        Me.gbMoistureBalance6 = New System.Windows.Forms.GroupBox
        Me.txtAD6 = New System.Windows.Forms.Label
        Me.TrackBar6 = New System.Windows.Forms.TrackBar
        Me.Label22 = New System.Windows.Forms.Label
        Me.txtPAW6 = New System.Windows.Forms.Label
        Me.txtCSWS6 = New System.Windows.Forms.Label
        Me.gbMoistureBalance5 = New System.Windows.Forms.GroupBox
        Me.txtAD5 = New System.Windows.Forms.Label
        Me.TrackBar5 = New System.Windows.Forms.TrackBar
        Me.Label18 = New System.Windows.Forms.Label
        Me.txtPAW5 = New System.Windows.Forms.Label
        Me.txtCSWS5 = New System.Windows.Forms.Label
        Me.gbMoistureBalance4 = New System.Windows.Forms.GroupBox
        Me.txtAD4 = New System.Windows.Forms.Label
        Me.TrackBar4 = New System.Windows.Forms.TrackBar
        Me.Label14 = New System.Windows.Forms.Label
        Me.txtPAW4 = New System.Windows.Forms.Label
        Me.txtCSWS4 = New System.Windows.Forms.Label
        Me.gbMoistureBalance3 = New System.Windows.Forms.GroupBox
        Me.txtAD3 = New System.Windows.Forms.Label
        Me.TrackBar3 = New System.Windows.Forms.TrackBar
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtPAW3 = New System.Windows.Forms.Label
        Me.txtCSWS3 = New System.Windows.Forms.Label
        Me.gbMoistureBalance2 = New System.Windows.Forms.GroupBox
        Me.txtAD2 = New System.Windows.Forms.Label
        Me.TrackBar2 = New System.Windows.Forms.TrackBar
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtPAW2 = New System.Windows.Forms.Label
        Me.txtCSWS2 = New System.Windows.Forms.Label
        Me.LabelStn1 = New System.Windows.Forms.Label
        Me.gbMoistureBalance1 = New System.Windows.Forms.GroupBox
        Me.txtAD1 = New System.Windows.Forms.Label
        Me.TrackBar1 = New System.Windows.Forms.TrackBar
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtPAW1 = New System.Windows.Forms.Label
        Me.txtCSWS1 = New System.Windows.Forms.Label
        Me.btnFormLoad = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Panel1.SuspendLayout()
        Me.gbMoistureBalance8.SuspendLayout()
        CType(Me.TrackBar8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbMoistureBalance7.SuspendLayout()
        CType(Me.TrackBar7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbMoistureBalance6.SuspendLayout()
        CType(Me.TrackBar6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbMoistureBalance5.SuspendLayout()
        CType(Me.TrackBar5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbMoistureBalance4.SuspendLayout()
        CType(Me.TrackBar4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbMoistureBalance3.SuspendLayout()
        CType(Me.TrackBar3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbMoistureBalance2.SuspendLayout()
        CType(Me.TrackBar2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbMoistureBalance1.SuspendLayout()
        CType(Me.TrackBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.AutoScroll = True
        Me.Panel1.Controls.Add(Me.LabelStn8)
        Me.Panel1.Controls.Add(Me.LabelStn7)
        Me.Panel1.Controls.Add(Me.LabelStn6)
        Me.Panel1.Controls.Add(Me.LabelStn5)
        Me.Panel1.Controls.Add(Me.LabelStn4)
        Me.Panel1.Controls.Add(Me.LabelStn3)
        Me.Panel1.Controls.Add(Me.LabelStn2)
        Me.Panel1.Controls.Add(Me.gbMoistureBalance8)
        Me.Panel1.Controls.Add(Me.gbMoistureBalance7)
        Me.Panel1.Controls.Add(Me.gbMoistureBalance6)
        Me.Panel1.Controls.Add(Me.gbMoistureBalance5)
        Me.Panel1.Controls.Add(Me.gbMoistureBalance4)
        Me.Panel1.Controls.Add(Me.gbMoistureBalance3)
        Me.Panel1.Controls.Add(Me.gbMoistureBalance2)
        Me.Panel1.Controls.Add(Me.LabelStn1)
        Me.Panel1.Controls.Add(Me.gbMoistureBalance1)
        Me.Panel1.Controls.Add(Me.btnFormLoad)
        Me.Panel1.Controls.Add(Me.Button1)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1204, 556)
        Me.Panel1.TabIndex = 0
        '
        'LabelStn8
        '
        Me.LabelStn8.AutoEllipsis = True
        Me.LabelStn8.Location = New System.Drawing.Point(1015, 67)
        Me.LabelStn8.Name = "LabelStn8"
        Me.LabelStn8.Size = New System.Drawing.Size(80, 13)
        Me.LabelStn8.TabIndex = 35
        Me.LabelStn8.Text = "Station 8"
        '
        'LabelStn7
        '
        Me.LabelStn7.AutoEllipsis = True
        Me.LabelStn7.Location = New System.Drawing.Point(876, 67)
        Me.LabelStn7.Name = "LabelStn7"
        Me.LabelStn7.Size = New System.Drawing.Size(80, 13)
        Me.LabelStn7.TabIndex = 34
        Me.LabelStn7.Text = "Station 7"
        '
        'LabelStn6
        '
        Me.LabelStn6.AutoEllipsis = True
        Me.LabelStn6.Location = New System.Drawing.Point(737, 67)
        Me.LabelStn6.Name = "LabelStn6"
        Me.LabelStn6.Size = New System.Drawing.Size(80, 13)
        Me.LabelStn6.TabIndex = 33
        Me.LabelStn6.Text = "Station 6"
        '
        'LabelStn5
        '
        Me.LabelStn5.AutoEllipsis = True
        Me.LabelStn5.Location = New System.Drawing.Point(598, 67)
        Me.LabelStn5.Name = "LabelStn5"
        Me.LabelStn5.Size = New System.Drawing.Size(80, 13)
        Me.LabelStn5.TabIndex = 32
        Me.LabelStn5.Text = "Station 5"
        '
        'LabelStn4
        '
        Me.LabelStn4.AutoEllipsis = True
        Me.LabelStn4.Location = New System.Drawing.Point(459, 67)
        Me.LabelStn4.Name = "LabelStn4"
        Me.LabelStn4.Size = New System.Drawing.Size(80, 13)
        Me.LabelStn4.TabIndex = 31
        Me.LabelStn4.Text = "Station 4"
        '
        'LabelStn3
        '
        Me.LabelStn3.AutoEllipsis = True
        Me.LabelStn3.Location = New System.Drawing.Point(320, 67)
        Me.LabelStn3.Name = "LabelStn3"
        Me.LabelStn3.Size = New System.Drawing.Size(80, 13)
        Me.LabelStn3.TabIndex = 30
        Me.LabelStn3.Text = "Station 3"
        '
        'LabelStn2
        '
        Me.LabelStn2.AutoEllipsis = True
        Me.LabelStn2.Location = New System.Drawing.Point(181, 67)
        Me.LabelStn2.Name = "LabelStn2"
        Me.LabelStn2.Size = New System.Drawing.Size(80, 13)
        Me.LabelStn2.TabIndex = 29
        Me.LabelStn2.Text = "Station 2"
        '
        'gbMoistureBalance8
        '
        Me.gbMoistureBalance8.Controls.Add(Me.txtAD8)
        Me.gbMoistureBalance8.Controls.Add(Me.TrackBar8)
        Me.gbMoistureBalance8.Controls.Add(Me.Label30)
        Me.gbMoistureBalance8.Controls.Add(Me.txtPAW8)
        Me.gbMoistureBalance8.Controls.Add(Me.txtCSWS8)
        Me.gbMoistureBalance8.Location = New System.Drawing.Point(1007, 99)
        Me.gbMoistureBalance8.Name = "gbMoistureBalance8"
        Me.gbMoistureBalance8.Size = New System.Drawing.Size(105, 312)
        Me.gbMoistureBalance8.TabIndex = 28
        Me.gbMoistureBalance8.TabStop = False
        Me.gbMoistureBalance8.Text = "Moisture Balance"
        '
        'txtAD8
        '
        Me.txtAD8.AutoSize = True
        Me.txtAD8.Location = New System.Drawing.Point(75, 186)
        Me.txtAD8.Name = "txtAD8"
        Me.txtAD8.Size = New System.Drawing.Size(27, 13)
        Me.txtAD8.TabIndex = 18
        Me.txtAD8.Text = "Min."
        '
        'TrackBar8
        '
        Me.TrackBar8.Location = New System.Drawing.Point(30, 36)
        Me.TrackBar8.Maximum = 1000
        Me.TrackBar8.Name = "TrackBar8"
        Me.TrackBar8.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.TrackBar8.Size = New System.Drawing.Size(45, 250)
        Me.TrackBar8.TabIndex = 8
        Me.TrackBar8.Value = 500
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(22, 289)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(51, 13)
        Me.Label30.TabIndex = 10
        Me.Label30.Text = "0.00 inch"
        '
        'txtPAW8
        '
        Me.txtPAW8.AutoSize = True
        Me.txtPAW8.Location = New System.Drawing.Point(27, 20)
        Me.txtPAW8.Name = "txtPAW8"
        Me.txtPAW8.Size = New System.Drawing.Size(30, 13)
        Me.txtPAW8.TabIndex = 17
        Me.txtPAW8.Text = "Max."
        '
        'txtCSWS8
        '
        Me.txtCSWS8.AutoSize = True
        Me.txtCSWS8.Location = New System.Drawing.Point(1, 155)
        Me.txtCSWS8.Name = "txtCSWS8"
        Me.txtCSWS8.Size = New System.Drawing.Size(28, 13)
        Me.txtCSWS8.TabIndex = 16
        Me.txtCSWS8.Text = "5.00"
        '
        'gbMoistureBalance7
        '
        Me.gbMoistureBalance7.Controls.Add(Me.txtAD7)
        Me.gbMoistureBalance7.Controls.Add(Me.TrackBar7)
        Me.gbMoistureBalance7.Controls.Add(Me.Label26)
        Me.gbMoistureBalance7.Controls.Add(Me.txtPAW7)
        Me.gbMoistureBalance7.Controls.Add(Me.txtCSWS7)
        Me.gbMoistureBalance7.Location = New System.Drawing.Point(868, 99)
        Me.gbMoistureBalance7.Name = "gbMoistureBalance7"
        Me.gbMoistureBalance7.Size = New System.Drawing.Size(105, 312)
        Me.gbMoistureBalance7.TabIndex = 27
        Me.gbMoistureBalance7.TabStop = False
        Me.gbMoistureBalance7.Text = "Moisture Balance"
        '
        'txtAD7
        '
        Me.txtAD7.AutoSize = True
        Me.txtAD7.Location = New System.Drawing.Point(75, 186)
        Me.txtAD7.Name = "txtAD7"
        Me.txtAD7.Size = New System.Drawing.Size(27, 13)
        Me.txtAD7.TabIndex = 18
        Me.txtAD7.Text = "Min."
        '
        'TrackBar7
        '
        Me.TrackBar7.Location = New System.Drawing.Point(30, 36)
        Me.TrackBar7.Maximum = 1000
        Me.TrackBar7.Name = "TrackBar7"
        Me.TrackBar7.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.TrackBar7.Size = New System.Drawing.Size(45, 250)
        Me.TrackBar7.TabIndex = 8
        Me.TrackBar7.Value = 500
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(22, 289)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(51, 13)
        Me.Label26.TabIndex = 10
        Me.Label26.Text = "0.00 inch"
        '
        'txtPAW7
        '
        Me.txtPAW7.AutoSize = True
        Me.txtPAW7.Location = New System.Drawing.Point(27, 20)
        Me.txtPAW7.Name = "txtPAW7"
        Me.txtPAW7.Size = New System.Drawing.Size(30, 13)
        Me.txtPAW7.TabIndex = 17
        Me.txtPAW7.Text = "Max."
        '
        'txtCSWS7
        '
        Me.txtCSWS7.AutoSize = True
        Me.txtCSWS7.Location = New System.Drawing.Point(1, 155)
        Me.txtCSWS7.Name = "txtCSWS7"
        Me.txtCSWS7.Size = New System.Drawing.Size(28, 13)
        Me.txtCSWS7.TabIndex = 16
        Me.txtCSWS7.Text = "5.00"
        '
        'gbMoistureBalance6
        '
        Me.gbMoistureBalance6.Controls.Add(Me.txtAD6)
        Me.gbMoistureBalance6.Controls.Add(Me.TrackBar6)
        Me.gbMoistureBalance6.Controls.Add(Me.Label22)
        Me.gbMoistureBalance6.Controls.Add(Me.txtPAW6)
        Me.gbMoistureBalance6.Controls.Add(Me.txtCSWS6)
        Me.gbMoistureBalance6.Location = New System.Drawing.Point(729, 99)
        Me.gbMoistureBalance6.Name = "gbMoistureBalance6"
        Me.gbMoistureBalance6.Size = New System.Drawing.Size(105, 312)
        Me.gbMoistureBalance6.TabIndex = 26
        Me.gbMoistureBalance6.TabStop = False
        Me.gbMoistureBalance6.Text = "Moisture Balance"
        '
        'txtAD6
        '
        Me.txtAD6.AutoSize = True
        Me.txtAD6.Location = New System.Drawing.Point(75, 186)
        Me.txtAD6.Name = "txtAD6"
        Me.txtAD6.Size = New System.Drawing.Size(27, 13)
        Me.txtAD6.TabIndex = 18
        Me.txtAD6.Text = "Min."
        '
        'TrackBar6
        '
        Me.TrackBar6.Location = New System.Drawing.Point(30, 36)
        Me.TrackBar6.Maximum = 1000
        Me.TrackBar6.Name = "TrackBar6"
        Me.TrackBar6.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.TrackBar6.Size = New System.Drawing.Size(45, 250)
        Me.TrackBar6.TabIndex = 8
        Me.TrackBar6.Value = 500
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(22, 289)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(51, 13)
        Me.Label22.TabIndex = 10
        Me.Label22.Text = "0.00 inch"
        '
        'txtPAW6
        '
        Me.txtPAW6.AutoSize = True
        Me.txtPAW6.Location = New System.Drawing.Point(27, 20)
        Me.txtPAW6.Name = "txtPAW6"
        Me.txtPAW6.Size = New System.Drawing.Size(30, 13)
        Me.txtPAW6.TabIndex = 17
        Me.txtPAW6.Text = "Max."
        '
        'txtCSWS6
        '
        Me.txtCSWS6.AutoSize = True
        Me.txtCSWS6.Location = New System.Drawing.Point(1, 155)
        Me.txtCSWS6.Name = "txtCSWS6"
        Me.txtCSWS6.Size = New System.Drawing.Size(28, 13)
        Me.txtCSWS6.TabIndex = 16
        Me.txtCSWS6.Text = "5.00"
        '
        'gbMoistureBalance5
        '
        Me.gbMoistureBalance5.Controls.Add(Me.txtAD5)
        Me.gbMoistureBalance5.Controls.Add(Me.TrackBar5)
        Me.gbMoistureBalance5.Controls.Add(Me.Label18)
        Me.gbMoistureBalance5.Controls.Add(Me.txtPAW5)
        Me.gbMoistureBalance5.Controls.Add(Me.txtCSWS5)
        Me.gbMoistureBalance5.Location = New System.Drawing.Point(590, 99)
        Me.gbMoistureBalance5.Name = "gbMoistureBalance5"
        Me.gbMoistureBalance5.Size = New System.Drawing.Size(105, 312)
        Me.gbMoistureBalance5.TabIndex = 25
        Me.gbMoistureBalance5.TabStop = False
        Me.gbMoistureBalance5.Text = "Moisture Balance"
        '
        'txtAD5
        '
        Me.txtAD5.AutoSize = True
        Me.txtAD5.Location = New System.Drawing.Point(75, 186)
        Me.txtAD5.Name = "txtAD5"
        Me.txtAD5.Size = New System.Drawing.Size(27, 13)
        Me.txtAD5.TabIndex = 18
        Me.txtAD5.Text = "Min."
        '
        'TrackBar5
        '
        Me.TrackBar5.Location = New System.Drawing.Point(30, 36)
        Me.TrackBar5.Maximum = 1000
        Me.TrackBar5.Name = "TrackBar5"
        Me.TrackBar5.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.TrackBar5.Size = New System.Drawing.Size(45, 250)
        Me.TrackBar5.TabIndex = 8
        Me.TrackBar5.Value = 500
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(22, 289)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(51, 13)
        Me.Label18.TabIndex = 10
        Me.Label18.Text = "0.00 inch"
        '
        'txtPAW5
        '
        Me.txtPAW5.AutoSize = True
        Me.txtPAW5.Location = New System.Drawing.Point(27, 20)
        Me.txtPAW5.Name = "txtPAW5"
        Me.txtPAW5.Size = New System.Drawing.Size(30, 13)
        Me.txtPAW5.TabIndex = 17
        Me.txtPAW5.Text = "Max."
        '
        'txtCSWS5
        '
        Me.txtCSWS5.AutoSize = True
        Me.txtCSWS5.Location = New System.Drawing.Point(1, 155)
        Me.txtCSWS5.Name = "txtCSWS5"
        Me.txtCSWS5.Size = New System.Drawing.Size(28, 13)
        Me.txtCSWS5.TabIndex = 16
        Me.txtCSWS5.Text = "5.00"
        '
        'gbMoistureBalance4
        '
        Me.gbMoistureBalance4.Controls.Add(Me.txtAD4)
        Me.gbMoistureBalance4.Controls.Add(Me.TrackBar4)
        Me.gbMoistureBalance4.Controls.Add(Me.Label14)
        Me.gbMoistureBalance4.Controls.Add(Me.txtPAW4)
        Me.gbMoistureBalance4.Controls.Add(Me.txtCSWS4)
        Me.gbMoistureBalance4.Location = New System.Drawing.Point(451, 99)
        Me.gbMoistureBalance4.Name = "gbMoistureBalance4"
        Me.gbMoistureBalance4.Size = New System.Drawing.Size(105, 312)
        Me.gbMoistureBalance4.TabIndex = 24
        Me.gbMoistureBalance4.TabStop = False
        Me.gbMoistureBalance4.Text = "Moisture Balance"
        '
        'txtAD4
        '
        Me.txtAD4.AutoSize = True
        Me.txtAD4.Location = New System.Drawing.Point(75, 186)
        Me.txtAD4.Name = "txtAD4"
        Me.txtAD4.Size = New System.Drawing.Size(27, 13)
        Me.txtAD4.TabIndex = 18
        Me.txtAD4.Text = "Min."
        '
        'TrackBar4
        '
        Me.TrackBar4.Location = New System.Drawing.Point(30, 36)
        Me.TrackBar4.Maximum = 1000
        Me.TrackBar4.Name = "TrackBar4"
        Me.TrackBar4.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.TrackBar4.Size = New System.Drawing.Size(45, 250)
        Me.TrackBar4.TabIndex = 8
        Me.TrackBar4.Value = 500
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(22, 289)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(51, 13)
        Me.Label14.TabIndex = 10
        Me.Label14.Text = "0.00 inch"
        '
        'txtPAW4
        '
        Me.txtPAW4.AutoSize = True
        Me.txtPAW4.Location = New System.Drawing.Point(27, 20)
        Me.txtPAW4.Name = "txtPAW4"
        Me.txtPAW4.Size = New System.Drawing.Size(30, 13)
        Me.txtPAW4.TabIndex = 17
        Me.txtPAW4.Text = "Max."
        '
        'txtCSWS4
        '
        Me.txtCSWS4.AutoSize = True
        Me.txtCSWS4.Location = New System.Drawing.Point(1, 155)
        Me.txtCSWS4.Name = "txtCSWS4"
        Me.txtCSWS4.Size = New System.Drawing.Size(28, 13)
        Me.txtCSWS4.TabIndex = 16
        Me.txtCSWS4.Text = "5.00"
        '
        'gbMoistureBalance3
        '
        Me.gbMoistureBalance3.Controls.Add(Me.txtAD3)
        Me.gbMoistureBalance3.Controls.Add(Me.TrackBar3)
        Me.gbMoistureBalance3.Controls.Add(Me.Label10)
        Me.gbMoistureBalance3.Controls.Add(Me.txtPAW3)
        Me.gbMoistureBalance3.Controls.Add(Me.txtCSWS3)
        Me.gbMoistureBalance3.Location = New System.Drawing.Point(312, 99)
        Me.gbMoistureBalance3.Name = "gbMoistureBalance3"
        Me.gbMoistureBalance3.Size = New System.Drawing.Size(105, 312)
        Me.gbMoistureBalance3.TabIndex = 23
        Me.gbMoistureBalance3.TabStop = False
        Me.gbMoistureBalance3.Text = "Moisture Balance"
        '
        'txtAD3
        '
        Me.txtAD3.AutoSize = True
        Me.txtAD3.Location = New System.Drawing.Point(75, 186)
        Me.txtAD3.Name = "txtAD3"
        Me.txtAD3.Size = New System.Drawing.Size(27, 13)
        Me.txtAD3.TabIndex = 18
        Me.txtAD3.Text = "Min."
        '
        'TrackBar3
        '
        Me.TrackBar3.Location = New System.Drawing.Point(30, 36)
        Me.TrackBar3.Maximum = 1000
        Me.TrackBar3.Name = "TrackBar3"
        Me.TrackBar3.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.TrackBar3.Size = New System.Drawing.Size(45, 250)
        Me.TrackBar3.TabIndex = 8
        Me.TrackBar3.Value = 500
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(22, 289)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(51, 13)
        Me.Label10.TabIndex = 10
        Me.Label10.Text = "0.00 inch"
        '
        'txtPAW3
        '
        Me.txtPAW3.AutoSize = True
        Me.txtPAW3.Location = New System.Drawing.Point(27, 20)
        Me.txtPAW3.Name = "txtPAW3"
        Me.txtPAW3.Size = New System.Drawing.Size(30, 13)
        Me.txtPAW3.TabIndex = 17
        Me.txtPAW3.Text = "Max."
        '
        'txtCSWS3
        '
        Me.txtCSWS3.AutoSize = True
        Me.txtCSWS3.Location = New System.Drawing.Point(1, 155)
        Me.txtCSWS3.Name = "txtCSWS3"
        Me.txtCSWS3.Size = New System.Drawing.Size(28, 13)
        Me.txtCSWS3.TabIndex = 16
        Me.txtCSWS3.Text = "5.00"
        '
        'gbMoistureBalance2
        '
        Me.gbMoistureBalance2.Controls.Add(Me.txtAD2)
        Me.gbMoistureBalance2.Controls.Add(Me.TrackBar2)
        Me.gbMoistureBalance2.Controls.Add(Me.Label6)
        Me.gbMoistureBalance2.Controls.Add(Me.txtPAW2)
        Me.gbMoistureBalance2.Controls.Add(Me.txtCSWS2)
        Me.gbMoistureBalance2.Location = New System.Drawing.Point(173, 99)
        Me.gbMoistureBalance2.Name = "gbMoistureBalance2"
        Me.gbMoistureBalance2.Size = New System.Drawing.Size(105, 312)
        Me.gbMoistureBalance2.TabIndex = 22
        Me.gbMoistureBalance2.TabStop = False
        Me.gbMoistureBalance2.Text = "Moisture Balance"
        '
        'txtAD2
        '
        Me.txtAD2.AutoSize = True
        Me.txtAD2.Location = New System.Drawing.Point(72, 186)
        Me.txtAD2.Name = "txtAD2"
        Me.txtAD2.Size = New System.Drawing.Size(27, 13)
        Me.txtAD2.TabIndex = 18
        Me.txtAD2.Text = "Min."
        '
        'TrackBar2
        '
        Me.TrackBar2.Location = New System.Drawing.Point(30, 36)
        Me.TrackBar2.Maximum = 1000
        Me.TrackBar2.Name = "TrackBar2"
        Me.TrackBar2.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.TrackBar2.Size = New System.Drawing.Size(45, 250)
        Me.TrackBar2.TabIndex = 8
        Me.TrackBar2.Value = 500
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(22, 289)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(51, 13)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "0.00 inch"
        '
        'txtPAW2
        '
        Me.txtPAW2.AutoSize = True
        Me.txtPAW2.Location = New System.Drawing.Point(27, 20)
        Me.txtPAW2.Name = "txtPAW2"
        Me.txtPAW2.Size = New System.Drawing.Size(30, 13)
        Me.txtPAW2.TabIndex = 17
        Me.txtPAW2.Text = "Max."
        '
        'txtCSWS2
        '
        Me.txtCSWS2.AutoSize = True
        Me.txtCSWS2.Location = New System.Drawing.Point(1, 155)
        Me.txtCSWS2.Name = "txtCSWS2"
        Me.txtCSWS2.Size = New System.Drawing.Size(28, 13)
        Me.txtCSWS2.TabIndex = 16
        Me.txtCSWS2.Text = "5.00"
        '
        'LabelStn1
        '
        Me.LabelStn1.AutoEllipsis = True
        Me.LabelStn1.Location = New System.Drawing.Point(42, 67)
        Me.LabelStn1.Name = "LabelStn1"
        Me.LabelStn1.Size = New System.Drawing.Size(80, 13)
        Me.LabelStn1.TabIndex = 21
        Me.LabelStn1.Text = "Station 1"
        '
        'gbMoistureBalance1
        '
        Me.gbMoistureBalance1.Controls.Add(Me.txtAD1)
        Me.gbMoistureBalance1.Controls.Add(Me.TrackBar1)
        Me.gbMoistureBalance1.Controls.Add(Me.Label3)
        Me.gbMoistureBalance1.Controls.Add(Me.txtPAW1)
        Me.gbMoistureBalance1.Controls.Add(Me.txtCSWS1)
        Me.gbMoistureBalance1.Location = New System.Drawing.Point(34, 99)
        Me.gbMoistureBalance1.Name = "gbMoistureBalance1"
        Me.gbMoistureBalance1.Size = New System.Drawing.Size(105, 312)
        Me.gbMoistureBalance1.TabIndex = 19
        Me.gbMoistureBalance1.TabStop = False
        Me.gbMoistureBalance1.Text = "Moisture Balance"
        '
        'txtAD1
        '
        Me.txtAD1.AutoSize = True
        Me.txtAD1.Location = New System.Drawing.Point(72, 186)
        Me.txtAD1.Name = "txtAD1"
        Me.txtAD1.Size = New System.Drawing.Size(27, 13)
        Me.txtAD1.TabIndex = 18
        Me.txtAD1.Text = "Min."
        '
        'TrackBar1
        '
        Me.TrackBar1.Location = New System.Drawing.Point(30, 36)
        Me.TrackBar1.Maximum = 1000
        Me.TrackBar1.Name = "TrackBar1"
        Me.TrackBar1.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.TrackBar1.Size = New System.Drawing.Size(45, 250)
        Me.TrackBar1.TabIndex = 8
        Me.TrackBar1.Value = 500
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(22, 289)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(51, 13)
        Me.Label3.TabIndex = 10
        Me.Label3.Text = "0.00 inch"
        '
        'txtPAW1
        '
        Me.txtPAW1.AutoSize = True
        Me.txtPAW1.Location = New System.Drawing.Point(27, 20)
        Me.txtPAW1.Name = "txtPAW1"
        Me.txtPAW1.Size = New System.Drawing.Size(30, 13)
        Me.txtPAW1.TabIndex = 17
        Me.txtPAW1.Text = "Max."
        '
        'txtCSWS1
        '
        Me.txtCSWS1.AutoSize = True
        Me.txtCSWS1.Location = New System.Drawing.Point(1, 155)
        Me.txtCSWS1.Name = "txtCSWS1"
        Me.txtCSWS1.Size = New System.Drawing.Size(28, 13)
        Me.txtCSWS1.TabIndex = 16
        Me.txtCSWS1.Text = "5.00"
        '
        'btnFormLoad
        '
        Me.btnFormLoad.Enabled = False
        Me.btnFormLoad.Location = New System.Drawing.Point(681, 464)
        Me.btnFormLoad.Name = "btnFormLoad"
        Me.btnFormLoad.Size = New System.Drawing.Size(75, 23)
        Me.btnFormLoad.TabIndex = 20
        Me.btnFormLoad.Text = "Form Load"
        Me.btnFormLoad.UseVisualStyleBackColor = True
        Me.btnFormLoad.Visible = False
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(380, 450)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(90, 45)
        Me.Button1.TabIndex = 7
        Me.Button1.Text = "Update"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(286, 523)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(290, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Copyright © 2011 Alnenia Systems Inc. All rights reserved. "
        '
        'frmMoistureBalance
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1204, 555)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "frmMoistureBalance"
        Me.Text = "frmMoistureBalance"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.gbMoistureBalance8.ResumeLayout(False)
        Me.gbMoistureBalance8.PerformLayout()
        CType(Me.TrackBar8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbMoistureBalance7.ResumeLayout(False)
        Me.gbMoistureBalance7.PerformLayout()
        CType(Me.TrackBar7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbMoistureBalance6.ResumeLayout(False)
        Me.gbMoistureBalance6.PerformLayout()
        CType(Me.TrackBar6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbMoistureBalance5.ResumeLayout(False)
        Me.gbMoistureBalance5.PerformLayout()
        CType(Me.TrackBar5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbMoistureBalance4.ResumeLayout(False)
        Me.gbMoistureBalance4.PerformLayout()
        CType(Me.TrackBar4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbMoistureBalance3.ResumeLayout(False)
        Me.gbMoistureBalance3.PerformLayout()
        CType(Me.TrackBar3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbMoistureBalance2.ResumeLayout(False)
        Me.gbMoistureBalance2.PerformLayout()
        CType(Me.TrackBar2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbMoistureBalance1.ResumeLayout(False)
        Me.gbMoistureBalance1.PerformLayout()
        CType(Me.TrackBar1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents TrackBar1 As System.Windows.Forms.TrackBar
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtCSWS1 As System.Windows.Forms.Label
    Friend WithEvents gbMoistureBalance1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtAD1 As System.Windows.Forms.Label
    Friend WithEvents txtPAW1 As System.Windows.Forms.Label
    Friend WithEvents btnFormLoad As System.Windows.Forms.Button
    Friend WithEvents LabelStn1 As System.Windows.Forms.Label
    Friend WithEvents gbMoistureBalance8 As System.Windows.Forms.GroupBox
    Friend WithEvents txtAD8 As System.Windows.Forms.Label
    Friend WithEvents TrackBar8 As System.Windows.Forms.TrackBar
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents txtPAW8 As System.Windows.Forms.Label
    Friend WithEvents txtCSWS8 As System.Windows.Forms.Label
    Friend WithEvents gbMoistureBalance7 As System.Windows.Forms.GroupBox
    Friend WithEvents txtAD7 As System.Windows.Forms.Label
    Friend WithEvents TrackBar7 As System.Windows.Forms.TrackBar
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents txtPAW7 As System.Windows.Forms.Label
    Friend WithEvents txtCSWS7 As System.Windows.Forms.Label
    Friend WithEvents gbMoistureBalance6 As System.Windows.Forms.GroupBox
    Friend WithEvents txtAD6 As System.Windows.Forms.Label
    Friend WithEvents TrackBar6 As System.Windows.Forms.TrackBar
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents txtPAW6 As System.Windows.Forms.Label
    Friend WithEvents txtCSWS6 As System.Windows.Forms.Label
    Friend WithEvents gbMoistureBalance5 As System.Windows.Forms.GroupBox
    Friend WithEvents txtAD5 As System.Windows.Forms.Label
    Friend WithEvents TrackBar5 As System.Windows.Forms.TrackBar
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txtPAW5 As System.Windows.Forms.Label
    Friend WithEvents txtCSWS5 As System.Windows.Forms.Label
    Friend WithEvents gbMoistureBalance4 As System.Windows.Forms.GroupBox
    Friend WithEvents txtAD4 As System.Windows.Forms.Label
    Friend WithEvents TrackBar4 As System.Windows.Forms.TrackBar
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtPAW4 As System.Windows.Forms.Label
    Friend WithEvents txtCSWS4 As System.Windows.Forms.Label
    Friend WithEvents gbMoistureBalance3 As System.Windows.Forms.GroupBox
    Friend WithEvents txtAD3 As System.Windows.Forms.Label
    Friend WithEvents TrackBar3 As System.Windows.Forms.TrackBar
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtPAW3 As System.Windows.Forms.Label
    Friend WithEvents txtCSWS3 As System.Windows.Forms.Label
    Friend WithEvents gbMoistureBalance2 As System.Windows.Forms.GroupBox
    Friend WithEvents txtAD2 As System.Windows.Forms.Label
    Friend WithEvents TrackBar2 As System.Windows.Forms.TrackBar
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtPAW2 As System.Windows.Forms.Label
    Friend WithEvents txtCSWS2 As System.Windows.Forms.Label
    Friend WithEvents LabelStn8 As System.Windows.Forms.Label
    Friend WithEvents LabelStn7 As System.Windows.Forms.Label
    Friend WithEvents LabelStn6 As System.Windows.Forms.Label
    Friend WithEvents LabelStn5 As System.Windows.Forms.Label
    Friend WithEvents LabelStn4 As System.Windows.Forms.Label
    Friend WithEvents LabelStn3 As System.Windows.Forms.Label
    Friend WithEvents LabelStn2 As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class
