<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmManualTime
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
        Me.btnSave = New System.Windows.Forms.Button
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.Label31 = New System.Windows.Forms.Label
        Me.txtSeasonalAdjustment = New System.Windows.Forms.NumericUpDown
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.Min8 = New System.Windows.Forms.NumericUpDown
        Me.Hour8 = New System.Windows.Forms.NumericUpDown
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.Min7 = New System.Windows.Forms.NumericUpDown
        Me.Hour7 = New System.Windows.Forms.NumericUpDown
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.Min6 = New System.Windows.Forms.NumericUpDown
        Me.Hour6 = New System.Windows.Forms.NumericUpDown
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.Min5 = New System.Windows.Forms.NumericUpDown
        Me.Hour5 = New System.Windows.Forms.NumericUpDown
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Min4 = New System.Windows.Forms.NumericUpDown
        Me.Hour4 = New System.Windows.Forms.NumericUpDown
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Min3 = New System.Windows.Forms.NumericUpDown
        Me.Hour3 = New System.Windows.Forms.NumericUpDown
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Min2 = New System.Windows.Forms.NumericUpDown
        Me.Hour2 = New System.Windows.Forms.NumericUpDown
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Min1 = New System.Windows.Forms.NumericUpDown
        Me.Hour1 = New System.Windows.Forms.NumericUpDown
        Me.lblETEnabled8 = New System.Windows.Forms.Label
        Me.lblETEnabled7 = New System.Windows.Forms.Label
        Me.lblETEnabled6 = New System.Windows.Forms.Label
        Me.lblETEnabled5 = New System.Windows.Forms.Label
        Me.lblETEnabled4 = New System.Windows.Forms.Label
        Me.lblETEnabled3 = New System.Windows.Forms.Label
        Me.lblETEnabled2 = New System.Windows.Forms.Label
        Me.lblETEnabled1 = New System.Windows.Forms.Label
        Me.lblStationName8 = New System.Windows.Forms.Label
        Me.lblStationName7 = New System.Windows.Forms.Label
        Me.lblStationName6 = New System.Windows.Forms.Label
        Me.lblStationName5 = New System.Windows.Forms.Label
        Me.lblStationName4 = New System.Windows.Forms.Label
        Me.lblStationName3 = New System.Windows.Forms.Label
        Me.lblStationName2 = New System.Windows.Forms.Label
        Me.lblStationName1 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.TimersBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.Panel1.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        CType(Me.txtSeasonalAdjustment, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Min8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Hour8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Min7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Hour7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Min6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Hour6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Min5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Hour5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Min4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Hour4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Min3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Hour3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Min2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Hour2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Min1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Hour1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TimersBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.btnSave)
        Me.Panel1.Controls.Add(Me.GroupBox5)
        Me.Panel1.Controls.Add(Me.Label29)
        Me.Panel1.Controls.Add(Me.Label30)
        Me.Panel1.Controls.Add(Me.Min8)
        Me.Panel1.Controls.Add(Me.Hour8)
        Me.Panel1.Controls.Add(Me.Label27)
        Me.Panel1.Controls.Add(Me.Label28)
        Me.Panel1.Controls.Add(Me.Min7)
        Me.Panel1.Controls.Add(Me.Hour7)
        Me.Panel1.Controls.Add(Me.Label25)
        Me.Panel1.Controls.Add(Me.Label26)
        Me.Panel1.Controls.Add(Me.Min6)
        Me.Panel1.Controls.Add(Me.Hour6)
        Me.Panel1.Controls.Add(Me.Label23)
        Me.Panel1.Controls.Add(Me.Label24)
        Me.Panel1.Controls.Add(Me.Min5)
        Me.Panel1.Controls.Add(Me.Hour5)
        Me.Panel1.Controls.Add(Me.Label21)
        Me.Panel1.Controls.Add(Me.Label22)
        Me.Panel1.Controls.Add(Me.Min4)
        Me.Panel1.Controls.Add(Me.Hour4)
        Me.Panel1.Controls.Add(Me.Label19)
        Me.Panel1.Controls.Add(Me.Label20)
        Me.Panel1.Controls.Add(Me.Min3)
        Me.Panel1.Controls.Add(Me.Hour3)
        Me.Panel1.Controls.Add(Me.Label17)
        Me.Panel1.Controls.Add(Me.Label18)
        Me.Panel1.Controls.Add(Me.Min2)
        Me.Panel1.Controls.Add(Me.Hour2)
        Me.Panel1.Controls.Add(Me.Label15)
        Me.Panel1.Controls.Add(Me.Label16)
        Me.Panel1.Controls.Add(Me.Min1)
        Me.Panel1.Controls.Add(Me.Hour1)
        Me.Panel1.Controls.Add(Me.lblETEnabled8)
        Me.Panel1.Controls.Add(Me.lblETEnabled7)
        Me.Panel1.Controls.Add(Me.lblETEnabled6)
        Me.Panel1.Controls.Add(Me.lblETEnabled5)
        Me.Panel1.Controls.Add(Me.lblETEnabled4)
        Me.Panel1.Controls.Add(Me.lblETEnabled3)
        Me.Panel1.Controls.Add(Me.lblETEnabled2)
        Me.Panel1.Controls.Add(Me.lblETEnabled1)
        Me.Panel1.Controls.Add(Me.lblStationName8)
        Me.Panel1.Controls.Add(Me.lblStationName7)
        Me.Panel1.Controls.Add(Me.lblStationName6)
        Me.Panel1.Controls.Add(Me.lblStationName5)
        Me.Panel1.Controls.Add(Me.lblStationName4)
        Me.Panel1.Controls.Add(Me.lblStationName3)
        Me.Panel1.Controls.Add(Me.lblStationName2)
        Me.Panel1.Controls.Add(Me.lblStationName1)
        Me.Panel1.Controls.Add(Me.Label14)
        Me.Panel1.Controls.Add(Me.Label13)
        Me.Panel1.Controls.Add(Me.Label12)
        Me.Panel1.Controls.Add(Me.Label11)
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(862, 560)
        Me.Panel1.TabIndex = 0
        '
        'btnSave
        '
        Me.btnSave.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave.Location = New System.Drawing.Point(363, 503)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(90, 40)
        Me.btnSave.TabIndex = 129
        Me.btnSave.Text = "Save"
        Me.btnSave.UseVisualStyleBackColor = False
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Label31)
        Me.GroupBox5.Controls.Add(Me.txtSeasonalAdjustment)
        Me.GroupBox5.Location = New System.Drawing.Point(337, 418)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(200, 67)
        Me.GroupBox5.TabIndex = 128
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Timer Seasonal Adjustment"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(122, 34)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(18, 15)
        Me.Label31.TabIndex = 6
        Me.Label31.Text = "%"
        '
        'txtSeasonalAdjustment
        '
        Me.txtSeasonalAdjustment.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSeasonalAdjustment.Location = New System.Drawing.Point(66, 30)
        Me.txtSeasonalAdjustment.Maximum = New Decimal(New Integer() {200, 0, 0, 0})
        Me.txtSeasonalAdjustment.Minimum = New Decimal(New Integer() {25, 0, 0, 0})
        Me.txtSeasonalAdjustment.Name = "txtSeasonalAdjustment"
        Me.txtSeasonalAdjustment.Size = New System.Drawing.Size(53, 21)
        Me.txtSeasonalAdjustment.TabIndex = 4
        Me.txtSeasonalAdjustment.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(696, 360)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(24, 13)
        Me.Label29.TabIndex = 127
        Me.Label29.Text = "Min"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(637, 360)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(18, 13)
        Me.Label30.TabIndex = 126
        Me.Label30.Text = "Hr"
        '
        'Min8
        '
        Me.Min8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Min8.Location = New System.Drawing.Point(689, 376)
        Me.Min8.Maximum = New Decimal(New Integer() {59, 0, 0, 0})
        Me.Min8.Name = "Min8"
        Me.Min8.Size = New System.Drawing.Size(44, 20)
        Me.Min8.TabIndex = 125
        '
        'Hour8
        '
        Me.Hour8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Hour8.Location = New System.Drawing.Point(626, 376)
        Me.Hour8.Maximum = New Decimal(New Integer() {9, 0, 0, 0})
        Me.Hour8.Name = "Hour8"
        Me.Hour8.Size = New System.Drawing.Size(44, 20)
        Me.Hour8.TabIndex = 124
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(696, 323)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(24, 13)
        Me.Label27.TabIndex = 123
        Me.Label27.Text = "Min"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(637, 323)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(18, 13)
        Me.Label28.TabIndex = 122
        Me.Label28.Text = "Hr"
        '
        'Min7
        '
        Me.Min7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Min7.Location = New System.Drawing.Point(689, 339)
        Me.Min7.Maximum = New Decimal(New Integer() {59, 0, 0, 0})
        Me.Min7.Name = "Min7"
        Me.Min7.Size = New System.Drawing.Size(44, 20)
        Me.Min7.TabIndex = 121
        '
        'Hour7
        '
        Me.Hour7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Hour7.Location = New System.Drawing.Point(626, 339)
        Me.Hour7.Maximum = New Decimal(New Integer() {9, 0, 0, 0})
        Me.Hour7.Name = "Hour7"
        Me.Hour7.Size = New System.Drawing.Size(44, 20)
        Me.Hour7.TabIndex = 120
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(696, 286)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(24, 13)
        Me.Label25.TabIndex = 119
        Me.Label25.Text = "Min"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(637, 286)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(18, 13)
        Me.Label26.TabIndex = 118
        Me.Label26.Text = "Hr"
        '
        'Min6
        '
        Me.Min6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Min6.Location = New System.Drawing.Point(689, 302)
        Me.Min6.Maximum = New Decimal(New Integer() {59, 0, 0, 0})
        Me.Min6.Name = "Min6"
        Me.Min6.Size = New System.Drawing.Size(44, 20)
        Me.Min6.TabIndex = 117
        '
        'Hour6
        '
        Me.Hour6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Hour6.Location = New System.Drawing.Point(626, 302)
        Me.Hour6.Maximum = New Decimal(New Integer() {9, 0, 0, 0})
        Me.Hour6.Name = "Hour6"
        Me.Hour6.Size = New System.Drawing.Size(44, 20)
        Me.Hour6.TabIndex = 116
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(696, 247)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(24, 13)
        Me.Label23.TabIndex = 115
        Me.Label23.Text = "Min"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(637, 247)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(18, 13)
        Me.Label24.TabIndex = 114
        Me.Label24.Text = "Hr"
        '
        'Min5
        '
        Me.Min5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Min5.Location = New System.Drawing.Point(689, 263)
        Me.Min5.Maximum = New Decimal(New Integer() {59, 0, 0, 0})
        Me.Min5.Name = "Min5"
        Me.Min5.Size = New System.Drawing.Size(44, 20)
        Me.Min5.TabIndex = 113
        '
        'Hour5
        '
        Me.Hour5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Hour5.Location = New System.Drawing.Point(626, 263)
        Me.Hour5.Maximum = New Decimal(New Integer() {9, 0, 0, 0})
        Me.Hour5.Name = "Hour5"
        Me.Hour5.Size = New System.Drawing.Size(44, 20)
        Me.Hour5.TabIndex = 112
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(696, 210)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(24, 13)
        Me.Label21.TabIndex = 111
        Me.Label21.Text = "Min"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(637, 210)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(18, 13)
        Me.Label22.TabIndex = 110
        Me.Label22.Text = "Hr"
        '
        'Min4
        '
        Me.Min4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Min4.Location = New System.Drawing.Point(689, 226)
        Me.Min4.Maximum = New Decimal(New Integer() {59, 0, 0, 0})
        Me.Min4.Name = "Min4"
        Me.Min4.Size = New System.Drawing.Size(44, 20)
        Me.Min4.TabIndex = 109
        '
        'Hour4
        '
        Me.Hour4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Hour4.Location = New System.Drawing.Point(626, 226)
        Me.Hour4.Maximum = New Decimal(New Integer() {9, 0, 0, 0})
        Me.Hour4.Name = "Hour4"
        Me.Hour4.Size = New System.Drawing.Size(44, 20)
        Me.Hour4.TabIndex = 108
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(696, 173)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(24, 13)
        Me.Label19.TabIndex = 107
        Me.Label19.Text = "Min"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(637, 173)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(18, 13)
        Me.Label20.TabIndex = 106
        Me.Label20.Text = "Hr"
        '
        'Min3
        '
        Me.Min3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Min3.Location = New System.Drawing.Point(689, 189)
        Me.Min3.Maximum = New Decimal(New Integer() {59, 0, 0, 0})
        Me.Min3.Name = "Min3"
        Me.Min3.Size = New System.Drawing.Size(44, 20)
        Me.Min3.TabIndex = 105
        '
        'Hour3
        '
        Me.Hour3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Hour3.Location = New System.Drawing.Point(626, 189)
        Me.Hour3.Maximum = New Decimal(New Integer() {9, 0, 0, 0})
        Me.Hour3.Name = "Hour3"
        Me.Hour3.Size = New System.Drawing.Size(44, 20)
        Me.Hour3.TabIndex = 104
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(696, 136)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(24, 13)
        Me.Label17.TabIndex = 103
        Me.Label17.Text = "Min"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(637, 136)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(18, 13)
        Me.Label18.TabIndex = 102
        Me.Label18.Text = "Hr"
        '
        'Min2
        '
        Me.Min2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Min2.Location = New System.Drawing.Point(689, 152)
        Me.Min2.Maximum = New Decimal(New Integer() {59, 0, 0, 0})
        Me.Min2.Name = "Min2"
        Me.Min2.Size = New System.Drawing.Size(44, 20)
        Me.Min2.TabIndex = 101
        '
        'Hour2
        '
        Me.Hour2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Hour2.Location = New System.Drawing.Point(626, 152)
        Me.Hour2.Maximum = New Decimal(New Integer() {9, 0, 0, 0})
        Me.Hour2.Name = "Hour2"
        Me.Hour2.Size = New System.Drawing.Size(44, 20)
        Me.Hour2.TabIndex = 100
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(696, 97)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(24, 13)
        Me.Label15.TabIndex = 99
        Me.Label15.Text = "Min"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(637, 97)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(18, 13)
        Me.Label16.TabIndex = 98
        Me.Label16.Text = "Hr"
        '
        'Min1
        '
        Me.Min1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Min1.Location = New System.Drawing.Point(689, 113)
        Me.Min1.Maximum = New Decimal(New Integer() {59, 0, 0, 0})
        Me.Min1.Name = "Min1"
        Me.Min1.Size = New System.Drawing.Size(44, 20)
        Me.Min1.TabIndex = 97
        '
        'Hour1
        '
        Me.Hour1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Hour1.Location = New System.Drawing.Point(626, 113)
        Me.Hour1.Maximum = New Decimal(New Integer() {9, 0, 0, 0})
        Me.Hour1.Name = "Hour1"
        Me.Hour1.Size = New System.Drawing.Size(44, 20)
        Me.Hour1.TabIndex = 96
        '
        'lblETEnabled8
        '
        Me.lblETEnabled8.AutoSize = True
        Me.lblETEnabled8.Location = New System.Drawing.Point(508, 376)
        Me.lblETEnabled8.Name = "lblETEnabled8"
        Me.lblETEnabled8.Size = New System.Drawing.Size(29, 13)
        Me.lblETEnabled8.TabIndex = 95
        Me.lblETEnabled8.Text = "True"
        '
        'lblETEnabled7
        '
        Me.lblETEnabled7.AutoSize = True
        Me.lblETEnabled7.Location = New System.Drawing.Point(508, 339)
        Me.lblETEnabled7.Name = "lblETEnabled7"
        Me.lblETEnabled7.Size = New System.Drawing.Size(29, 13)
        Me.lblETEnabled7.TabIndex = 94
        Me.lblETEnabled7.Text = "True"
        '
        'lblETEnabled6
        '
        Me.lblETEnabled6.AutoSize = True
        Me.lblETEnabled6.Location = New System.Drawing.Point(508, 302)
        Me.lblETEnabled6.Name = "lblETEnabled6"
        Me.lblETEnabled6.Size = New System.Drawing.Size(29, 13)
        Me.lblETEnabled6.TabIndex = 93
        Me.lblETEnabled6.Text = "True"
        '
        'lblETEnabled5
        '
        Me.lblETEnabled5.AutoSize = True
        Me.lblETEnabled5.Location = New System.Drawing.Point(508, 265)
        Me.lblETEnabled5.Name = "lblETEnabled5"
        Me.lblETEnabled5.Size = New System.Drawing.Size(29, 13)
        Me.lblETEnabled5.TabIndex = 92
        Me.lblETEnabled5.Text = "True"
        '
        'lblETEnabled4
        '
        Me.lblETEnabled4.AutoSize = True
        Me.lblETEnabled4.Location = New System.Drawing.Point(508, 228)
        Me.lblETEnabled4.Name = "lblETEnabled4"
        Me.lblETEnabled4.Size = New System.Drawing.Size(29, 13)
        Me.lblETEnabled4.TabIndex = 91
        Me.lblETEnabled4.Text = "True"
        '
        'lblETEnabled3
        '
        Me.lblETEnabled3.AutoSize = True
        Me.lblETEnabled3.Location = New System.Drawing.Point(508, 191)
        Me.lblETEnabled3.Name = "lblETEnabled3"
        Me.lblETEnabled3.Size = New System.Drawing.Size(29, 13)
        Me.lblETEnabled3.TabIndex = 90
        Me.lblETEnabled3.Text = "True"
        '
        'lblETEnabled2
        '
        Me.lblETEnabled2.AutoSize = True
        Me.lblETEnabled2.Location = New System.Drawing.Point(508, 154)
        Me.lblETEnabled2.Name = "lblETEnabled2"
        Me.lblETEnabled2.Size = New System.Drawing.Size(29, 13)
        Me.lblETEnabled2.TabIndex = 89
        Me.lblETEnabled2.Text = "True"
        '
        'lblETEnabled1
        '
        Me.lblETEnabled1.AutoSize = True
        Me.lblETEnabled1.Location = New System.Drawing.Point(508, 117)
        Me.lblETEnabled1.Name = "lblETEnabled1"
        Me.lblETEnabled1.Size = New System.Drawing.Size(29, 13)
        Me.lblETEnabled1.TabIndex = 88
        Me.lblETEnabled1.Text = "True"
        '
        'lblStationName8
        '
        Me.lblStationName8.AutoSize = True
        Me.lblStationName8.Location = New System.Drawing.Point(251, 376)
        Me.lblStationName8.Name = "lblStationName8"
        Me.lblStationName8.Size = New System.Drawing.Size(78, 13)
        Me.lblStationName8.TabIndex = 87
        Me.lblStationName8.Text = "Station 8 name"
        '
        'lblStationName7
        '
        Me.lblStationName7.AutoSize = True
        Me.lblStationName7.Location = New System.Drawing.Point(251, 339)
        Me.lblStationName7.Name = "lblStationName7"
        Me.lblStationName7.Size = New System.Drawing.Size(78, 13)
        Me.lblStationName7.TabIndex = 86
        Me.lblStationName7.Text = "Station 7 name"
        '
        'lblStationName6
        '
        Me.lblStationName6.AutoSize = True
        Me.lblStationName6.Location = New System.Drawing.Point(251, 302)
        Me.lblStationName6.Name = "lblStationName6"
        Me.lblStationName6.Size = New System.Drawing.Size(78, 13)
        Me.lblStationName6.TabIndex = 85
        Me.lblStationName6.Text = "Station 6 name"
        '
        'lblStationName5
        '
        Me.lblStationName5.AutoSize = True
        Me.lblStationName5.Location = New System.Drawing.Point(251, 265)
        Me.lblStationName5.Name = "lblStationName5"
        Me.lblStationName5.Size = New System.Drawing.Size(78, 13)
        Me.lblStationName5.TabIndex = 84
        Me.lblStationName5.Text = "Station 5 name"
        '
        'lblStationName4
        '
        Me.lblStationName4.AutoSize = True
        Me.lblStationName4.Location = New System.Drawing.Point(251, 228)
        Me.lblStationName4.Name = "lblStationName4"
        Me.lblStationName4.Size = New System.Drawing.Size(78, 13)
        Me.lblStationName4.TabIndex = 83
        Me.lblStationName4.Text = "Station 4 name"
        '
        'lblStationName3
        '
        Me.lblStationName3.AutoSize = True
        Me.lblStationName3.Location = New System.Drawing.Point(251, 191)
        Me.lblStationName3.Name = "lblStationName3"
        Me.lblStationName3.Size = New System.Drawing.Size(78, 13)
        Me.lblStationName3.TabIndex = 82
        Me.lblStationName3.Text = "Station 3 name"
        '
        'lblStationName2
        '
        Me.lblStationName2.AutoSize = True
        Me.lblStationName2.Location = New System.Drawing.Point(251, 154)
        Me.lblStationName2.Name = "lblStationName2"
        Me.lblStationName2.Size = New System.Drawing.Size(78, 13)
        Me.lblStationName2.TabIndex = 81
        Me.lblStationName2.Text = "Station 2 name"
        '
        'lblStationName1
        '
        Me.lblStationName1.AutoSize = True
        Me.lblStationName1.Location = New System.Drawing.Point(251, 117)
        Me.lblStationName1.Name = "lblStationName1"
        Me.lblStationName1.Size = New System.Drawing.Size(78, 13)
        Me.lblStationName1.TabIndex = 80
        Me.lblStationName1.Text = "Station 1 name"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(146, 376)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(13, 13)
        Me.Label14.TabIndex = 79
        Me.Label14.Text = "8"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(146, 339)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(13, 13)
        Me.Label13.TabIndex = 78
        Me.Label13.Text = "7"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(146, 302)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(13, 13)
        Me.Label12.TabIndex = 77
        Me.Label12.Text = "6"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(146, 265)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(13, 13)
        Me.Label11.TabIndex = 76
        Me.Label11.Text = "5"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(146, 228)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(13, 13)
        Me.Label10.TabIndex = 75
        Me.Label10.Text = "4"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(146, 191)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(13, 13)
        Me.Label9.TabIndex = 74
        Me.Label9.Text = "3"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(146, 154)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(13, 13)
        Me.Label8.TabIndex = 73
        Me.Label8.Text = "2"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(146, 117)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(13, 13)
        Me.Label7.TabIndex = 72
        Me.Label7.Text = "1"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(637, 80)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(79, 13)
        Me.Label6.TabIndex = 71
        Me.Label6.Text = "Set station time"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(495, 80)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(63, 13)
        Me.Label5.TabIndex = 70
        Me.Label5.Text = "ET Enabled"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(251, 80)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(71, 13)
        Me.Label4.TabIndex = 69
        Me.Label4.Text = "Station Name"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(130, 80)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(50, 13)
        Me.Label3.TabIndex = 68
        Me.Label3.Text = "Station #"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(333, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(214, 20)
        Me.Label2.TabIndex = 67
        Me.Label2.Text = "Manual / Extra Run Times"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(130, 51)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(50, 13)
        Me.Label1.TabIndex = 66
        Me.Label1.Text = "Timer ID:"
        '
        'frmManualTime
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(862, 587)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "frmManualTime"
        Me.Text = "Manual / Extra Time"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        CType(Me.txtSeasonalAdjustment, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Min8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Hour8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Min7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Hour7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Min6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Hour6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Min5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Hour5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Min4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Hour4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Min3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Hour3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Min2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Hour2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Min1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Hour1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TimersBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents txtSeasonalAdjustment As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Min8 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Hour8 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Min7 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Hour7 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Min6 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Hour6 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Min5 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Hour5 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Min4 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Hour4 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Min3 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Hour3 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Min2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Hour2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Min1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Hour1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblETEnabled8 As System.Windows.Forms.Label
    Friend WithEvents lblETEnabled7 As System.Windows.Forms.Label
    Friend WithEvents lblETEnabled6 As System.Windows.Forms.Label
    Friend WithEvents lblETEnabled5 As System.Windows.Forms.Label
    Friend WithEvents lblETEnabled4 As System.Windows.Forms.Label
    Friend WithEvents lblETEnabled3 As System.Windows.Forms.Label
    Friend WithEvents lblETEnabled2 As System.Windows.Forms.Label
    Friend WithEvents lblETEnabled1 As System.Windows.Forms.Label
    Friend WithEvents lblStationName8 As System.Windows.Forms.Label
    Friend WithEvents lblStationName7 As System.Windows.Forms.Label
    Friend WithEvents lblStationName6 As System.Windows.Forms.Label
    Friend WithEvents lblStationName5 As System.Windows.Forms.Label
    Friend WithEvents lblStationName4 As System.Windows.Forms.Label
    Friend WithEvents lblStationName3 As System.Windows.Forms.Label
    Friend WithEvents lblStationName2 As System.Windows.Forms.Label
    Friend WithEvents lblStationName1 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TimersBindingSource As System.Windows.Forms.BindingSource
End Class
