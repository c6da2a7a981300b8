Partial Class frmTimerSetup
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.btnEditKs = New System.Windows.Forms.Button
        Me.btnManualTime = New System.Windows.Forms.Button
        Me.btnReadTimerStatus = New System.Windows.Forms.Button
        Me.btnTestKsLoad = New System.Windows.Forms.Button
        Me.btnLoadFormData = New System.Windows.Forms.Button
        Me.btnCreateTable = New System.Windows.Forms.Button
        Me.btnSave = New System.Windows.Forms.Button
        Me.btnPaste = New System.Windows.Forms.Button
        Me.btnCopy = New System.Windows.Forms.Button
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label95 = New System.Windows.Forms.Label
        Me.Label94 = New System.Windows.Forms.Label
        Me.Label93 = New System.Windows.Forms.Label
        Me.Label92 = New System.Windows.Forms.Label
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.chkPumpStart1 = New System.Windows.Forms.CheckBox
        Me.chkMasterValve1 = New System.Windows.Forms.CheckBox
        Me.Label41 = New System.Windows.Forms.Label
        Me.cbSlope1 = New System.Windows.Forms.ComboBox
        Me.txtEfficiency1 = New System.Windows.Forms.NumericUpDown
        Me.txtStationName1 = New System.Windows.Forms.TextBox
        Me.Label40 = New System.Windows.Forms.Label
        Me.cbSoilType1 = New System.Windows.Forms.ComboBox
        Me.txtFlow1 = New System.Windows.Forms.NumericUpDown
        Me.Label38 = New System.Windows.Forms.Label
        Me.chkETEnabled1 = New System.Windows.Forms.CheckBox
        Me.txtRootDepth1 = New System.Windows.Forms.NumericUpDown
        Me.Label50 = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
        Me.cbKmc1 = New System.Windows.Forms.ComboBox
        Me.Label42 = New System.Windows.Forms.Label
        Me.cbKd1 = New System.Windows.Forms.ComboBox
        Me.cbKs1 = New System.Windows.Forms.ComboBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.txtSoilDepth1 = New System.Windows.Forms.NumericUpDown
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtArea1 = New System.Windows.Forms.NumericUpDown
        Me.Label36 = New System.Windows.Forms.Label
        Me.Label39 = New System.Windows.Forms.Label
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.chkPumpStart2 = New System.Windows.Forms.CheckBox
        Me.chkMasterValve2 = New System.Windows.Forms.CheckBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.cbSlope2 = New System.Windows.Forms.ComboBox
        Me.txtEfficiency2 = New System.Windows.Forms.NumericUpDown
        Me.txtStationName2 = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.cbSoilType2 = New System.Windows.Forms.ComboBox
        Me.txtFlow2 = New System.Windows.Forms.NumericUpDown
        Me.Label10 = New System.Windows.Forms.Label
        Me.chkETEnabled2 = New System.Windows.Forms.CheckBox
        Me.txtRootDepth2 = New System.Windows.Forms.NumericUpDown
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.cbKmc2 = New System.Windows.Forms.ComboBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.cbKd2 = New System.Windows.Forms.ComboBox
        Me.cbKs2 = New System.Windows.Forms.ComboBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.txtSoilDepth2 = New System.Windows.Forms.NumericUpDown
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.txtArea2 = New System.Windows.Forms.NumericUpDown
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.chkPumpStart3 = New System.Windows.Forms.CheckBox
        Me.chkMasterValve3 = New System.Windows.Forms.CheckBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.cbSlope3 = New System.Windows.Forms.ComboBox
        Me.txtEfficiency3 = New System.Windows.Forms.NumericUpDown
        Me.txtStationName3 = New System.Windows.Forms.TextBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.cbSoilType3 = New System.Windows.Forms.ComboBox
        Me.txtFlow3 = New System.Windows.Forms.NumericUpDown
        Me.Label26 = New System.Windows.Forms.Label
        Me.chkETEnabled3 = New System.Windows.Forms.CheckBox
        Me.txtRootDepth3 = New System.Windows.Forms.NumericUpDown
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.cbKmc3 = New System.Windows.Forms.ComboBox
        Me.Label30 = New System.Windows.Forms.Label
        Me.cbKd3 = New System.Windows.Forms.ComboBox
        Me.cbKs3 = New System.Windows.Forms.ComboBox
        Me.Label31 = New System.Windows.Forms.Label
        Me.txtSoilDepth3 = New System.Windows.Forms.NumericUpDown
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.txtArea3 = New System.Windows.Forms.NumericUpDown
        Me.Label34 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.Label43 = New System.Windows.Forms.Label
        Me.Label44 = New System.Windows.Forms.Label
        Me.Label45 = New System.Windows.Forms.Label
        Me.Label46 = New System.Windows.Forms.Label
        Me.GroupBox8 = New System.Windows.Forms.GroupBox
        Me.chkPumpStart4 = New System.Windows.Forms.CheckBox
        Me.chkMasterValve4 = New System.Windows.Forms.CheckBox
        Me.Label47 = New System.Windows.Forms.Label
        Me.cbSlope4 = New System.Windows.Forms.ComboBox
        Me.txtEfficiency4 = New System.Windows.Forms.NumericUpDown
        Me.txtStationName4 = New System.Windows.Forms.TextBox
        Me.Label48 = New System.Windows.Forms.Label
        Me.cbSoilType4 = New System.Windows.Forms.ComboBox
        Me.txtFlow4 = New System.Windows.Forms.NumericUpDown
        Me.Label49 = New System.Windows.Forms.Label
        Me.chkETEnabled4 = New System.Windows.Forms.CheckBox
        Me.txtRootDepth4 = New System.Windows.Forms.NumericUpDown
        Me.Label51 = New System.Windows.Forms.Label
        Me.Label52 = New System.Windows.Forms.Label
        Me.cbKmc4 = New System.Windows.Forms.ComboBox
        Me.Label53 = New System.Windows.Forms.Label
        Me.cbKd4 = New System.Windows.Forms.ComboBox
        Me.cbKs4 = New System.Windows.Forms.ComboBox
        Me.Label54 = New System.Windows.Forms.Label
        Me.txtSoilDepth4 = New System.Windows.Forms.NumericUpDown
        Me.Label55 = New System.Windows.Forms.Label
        Me.Label56 = New System.Windows.Forms.Label
        Me.txtArea4 = New System.Windows.Forms.NumericUpDown
        Me.Label57 = New System.Windows.Forms.Label
        Me.Label58 = New System.Windows.Forms.Label
        Me.TabPage5 = New System.Windows.Forms.TabPage
        Me.GroupBox9 = New System.Windows.Forms.GroupBox
        Me.Label59 = New System.Windows.Forms.Label
        Me.Label60 = New System.Windows.Forms.Label
        Me.Label61 = New System.Windows.Forms.Label
        Me.Label62 = New System.Windows.Forms.Label
        Me.GroupBox10 = New System.Windows.Forms.GroupBox
        Me.chkPumpStart5 = New System.Windows.Forms.CheckBox
        Me.chkMasterValve5 = New System.Windows.Forms.CheckBox
        Me.Label63 = New System.Windows.Forms.Label
        Me.cbSlope5 = New System.Windows.Forms.ComboBox
        Me.txtEfficiency5 = New System.Windows.Forms.NumericUpDown
        Me.txtStationName5 = New System.Windows.Forms.TextBox
        Me.Label64 = New System.Windows.Forms.Label
        Me.cbSoilType5 = New System.Windows.Forms.ComboBox
        Me.txtFlow5 = New System.Windows.Forms.NumericUpDown
        Me.Label65 = New System.Windows.Forms.Label
        Me.chkETEnabled5 = New System.Windows.Forms.CheckBox
        Me.txtRootDepth5 = New System.Windows.Forms.NumericUpDown
        Me.Label66 = New System.Windows.Forms.Label
        Me.Label67 = New System.Windows.Forms.Label
        Me.cbKmc5 = New System.Windows.Forms.ComboBox
        Me.Label68 = New System.Windows.Forms.Label
        Me.cbKd5 = New System.Windows.Forms.ComboBox
        Me.cbKs5 = New System.Windows.Forms.ComboBox
        Me.Label69 = New System.Windows.Forms.Label
        Me.txtSoilDepth5 = New System.Windows.Forms.NumericUpDown
        Me.Label70 = New System.Windows.Forms.Label
        Me.Label71 = New System.Windows.Forms.Label
        Me.txtArea5 = New System.Windows.Forms.NumericUpDown
        Me.Label72 = New System.Windows.Forms.Label
        Me.Label73 = New System.Windows.Forms.Label
        Me.TabPage6 = New System.Windows.Forms.TabPage
        Me.GroupBox11 = New System.Windows.Forms.GroupBox
        Me.Label74 = New System.Windows.Forms.Label
        Me.Label75 = New System.Windows.Forms.Label
        Me.Label76 = New System.Windows.Forms.Label
        Me.Label77 = New System.Windows.Forms.Label
        Me.GroupBox12 = New System.Windows.Forms.GroupBox
        Me.chkPumpStart6 = New System.Windows.Forms.CheckBox
        Me.chkMasterValve6 = New System.Windows.Forms.CheckBox
        Me.Label78 = New System.Windows.Forms.Label
        Me.cbSlope6 = New System.Windows.Forms.ComboBox
        Me.txtEfficiency6 = New System.Windows.Forms.NumericUpDown
        Me.txtStationName6 = New System.Windows.Forms.TextBox
        Me.Label79 = New System.Windows.Forms.Label
        Me.cbSoilType6 = New System.Windows.Forms.ComboBox
        Me.txtFlow6 = New System.Windows.Forms.NumericUpDown
        Me.Label80 = New System.Windows.Forms.Label
        Me.chkETEnabled6 = New System.Windows.Forms.CheckBox
        Me.txtRootDepth6 = New System.Windows.Forms.NumericUpDown
        Me.Label81 = New System.Windows.Forms.Label
        Me.Label82 = New System.Windows.Forms.Label
        Me.cbKmc6 = New System.Windows.Forms.ComboBox
        Me.Label83 = New System.Windows.Forms.Label
        Me.cbKd6 = New System.Windows.Forms.ComboBox
        Me.cbKs6 = New System.Windows.Forms.ComboBox
        Me.Label84 = New System.Windows.Forms.Label
        Me.txtSoilDepth6 = New System.Windows.Forms.NumericUpDown
        Me.Label85 = New System.Windows.Forms.Label
        Me.Label86 = New System.Windows.Forms.Label
        Me.txtArea6 = New System.Windows.Forms.NumericUpDown
        Me.Label87 = New System.Windows.Forms.Label
        Me.Label88 = New System.Windows.Forms.Label
        Me.TabPage7 = New System.Windows.Forms.TabPage
        Me.GroupBox13 = New System.Windows.Forms.GroupBox
        Me.Label89 = New System.Windows.Forms.Label
        Me.Label90 = New System.Windows.Forms.Label
        Me.Label91 = New System.Windows.Forms.Label
        Me.Label96 = New System.Windows.Forms.Label
        Me.GroupBox14 = New System.Windows.Forms.GroupBox
        Me.chkPumpStart7 = New System.Windows.Forms.CheckBox
        Me.chkMasterValve7 = New System.Windows.Forms.CheckBox
        Me.Label97 = New System.Windows.Forms.Label
        Me.cbSlope7 = New System.Windows.Forms.ComboBox
        Me.txtEfficiency7 = New System.Windows.Forms.NumericUpDown
        Me.txtStationName7 = New System.Windows.Forms.TextBox
        Me.Label98 = New System.Windows.Forms.Label
        Me.cbSoilType7 = New System.Windows.Forms.ComboBox
        Me.txtFlow7 = New System.Windows.Forms.NumericUpDown
        Me.Label99 = New System.Windows.Forms.Label
        Me.chkETEnabled7 = New System.Windows.Forms.CheckBox
        Me.txtRootDepth7 = New System.Windows.Forms.NumericUpDown
        Me.Label100 = New System.Windows.Forms.Label
        Me.Label101 = New System.Windows.Forms.Label
        Me.cbKmc7 = New System.Windows.Forms.ComboBox
        Me.Label102 = New System.Windows.Forms.Label
        Me.cbKd7 = New System.Windows.Forms.ComboBox
        Me.cbKs7 = New System.Windows.Forms.ComboBox
        Me.Label103 = New System.Windows.Forms.Label
        Me.txtSoilDepth7 = New System.Windows.Forms.NumericUpDown
        Me.Label104 = New System.Windows.Forms.Label
        Me.Label105 = New System.Windows.Forms.Label
        Me.txtArea7 = New System.Windows.Forms.NumericUpDown
        Me.Label106 = New System.Windows.Forms.Label
        Me.Label107 = New System.Windows.Forms.Label
        Me.TabPage8 = New System.Windows.Forms.TabPage
        Me.GroupBox15 = New System.Windows.Forms.GroupBox
        Me.Label108 = New System.Windows.Forms.Label
        Me.Label109 = New System.Windows.Forms.Label
        Me.Label110 = New System.Windows.Forms.Label
        Me.Label111 = New System.Windows.Forms.Label
        Me.GroupBox16 = New System.Windows.Forms.GroupBox
        Me.chkPumpStart8 = New System.Windows.Forms.CheckBox
        Me.chkMasterValve8 = New System.Windows.Forms.CheckBox
        Me.Label112 = New System.Windows.Forms.Label
        Me.cbSlope8 = New System.Windows.Forms.ComboBox
        Me.txtEfficiency8 = New System.Windows.Forms.NumericUpDown
        Me.txtStationName8 = New System.Windows.Forms.TextBox
        Me.Label113 = New System.Windows.Forms.Label
        Me.cbSoilType8 = New System.Windows.Forms.ComboBox
        Me.txtFlow8 = New System.Windows.Forms.NumericUpDown
        Me.Label114 = New System.Windows.Forms.Label
        Me.chkETEnabled8 = New System.Windows.Forms.CheckBox
        Me.txtRootDepth8 = New System.Windows.Forms.NumericUpDown
        Me.Label115 = New System.Windows.Forms.Label
        Me.Label116 = New System.Windows.Forms.Label
        Me.cbKmc8 = New System.Windows.Forms.ComboBox
        Me.Label117 = New System.Windows.Forms.Label
        Me.cbKd8 = New System.Windows.Forms.ComboBox
        Me.cbKs8 = New System.Windows.Forms.ComboBox
        Me.Label118 = New System.Windows.Forms.Label
        Me.txtSoilDepth8 = New System.Windows.Forms.NumericUpDown
        Me.Label119 = New System.Windows.Forms.Label
        Me.Label120 = New System.Windows.Forms.Label
        Me.txtArea8 = New System.Windows.Forms.NumericUpDown
        Me.Label121 = New System.Windows.Forms.Label
        Me.Label122 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Panel1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.txtEfficiency1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFlow1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRootDepth1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSoilDepth1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtArea1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.txtEfficiency2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFlow2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRootDepth2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSoilDepth2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtArea2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        CType(Me.txtEfficiency3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFlow3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRootDepth3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSoilDepth3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtArea3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage4.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        CType(Me.txtEfficiency4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFlow4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRootDepth4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSoilDepth4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtArea4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage5.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        CType(Me.txtEfficiency5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFlow5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRootDepth5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSoilDepth5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtArea5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage6.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        CType(Me.txtEfficiency6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFlow6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRootDepth6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSoilDepth6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtArea6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage7.SuspendLayout()
        Me.GroupBox13.SuspendLayout()
        Me.GroupBox14.SuspendLayout()
        CType(Me.txtEfficiency7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFlow7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRootDepth7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSoilDepth7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtArea7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage8.SuspendLayout()
        Me.GroupBox15.SuspendLayout()
        Me.GroupBox16.SuspendLayout()
        CType(Me.txtEfficiency8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFlow8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRootDepth8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSoilDepth8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtArea8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.btnEditKs)
        Me.Panel1.Controls.Add(Me.btnManualTime)
        Me.Panel1.Controls.Add(Me.btnReadTimerStatus)
        Me.Panel1.Controls.Add(Me.btnTestKsLoad)
        Me.Panel1.Controls.Add(Me.btnLoadFormData)
        Me.Panel1.Controls.Add(Me.btnCreateTable)
        Me.Panel1.Controls.Add(Me.btnSave)
        Me.Panel1.Controls.Add(Me.btnPaste)
        Me.Panel1.Controls.Add(Me.btnCopy)
        Me.Panel1.Controls.Add(Me.TabControl1)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(862, 560)
        Me.Panel1.TabIndex = 0
        '
        'btnEditKs
        '
        Me.btnEditKs.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnEditKs.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEditKs.Location = New System.Drawing.Point(457, 458)
        Me.btnEditKs.Name = "btnEditKs"
        Me.btnEditKs.Size = New System.Drawing.Size(100, 50)
        Me.btnEditKs.TabIndex = 82
        Me.btnEditKs.Text = "Edit Ks" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " Values"
        Me.btnEditKs.UseVisualStyleBackColor = False
        '
        'btnManualTime
        '
        Me.btnManualTime.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnManualTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnManualTime.Location = New System.Drawing.Point(336, 458)
        Me.btnManualTime.Name = "btnManualTime"
        Me.btnManualTime.Size = New System.Drawing.Size(100, 50)
        Me.btnManualTime.TabIndex = 81
        Me.btnManualTime.Text = "Manual / Extra Time"
        Me.btnManualTime.UseVisualStyleBackColor = False
        '
        'btnReadTimerStatus
        '
        Me.btnReadTimerStatus.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnReadTimerStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnReadTimerStatus.Location = New System.Drawing.Point(215, 458)
        Me.btnReadTimerStatus.Name = "btnReadTimerStatus"
        Me.btnReadTimerStatus.Size = New System.Drawing.Size(100, 50)
        Me.btnReadTimerStatus.TabIndex = 80
        Me.btnReadTimerStatus.Text = "Read Timer's Status"
        Me.btnReadTimerStatus.UseVisualStyleBackColor = False
        '
        'btnTestKsLoad
        '
        Me.btnTestKsLoad.Enabled = False
        Me.btnTestKsLoad.Location = New System.Drawing.Point(677, 273)
        Me.btnTestKsLoad.Name = "btnTestKsLoad"
        Me.btnTestKsLoad.Size = New System.Drawing.Size(75, 40)
        Me.btnTestKsLoad.TabIndex = 77
        Me.btnTestKsLoad.Text = "Load Ks Data"
        Me.btnTestKsLoad.UseVisualStyleBackColor = True
        Me.btnTestKsLoad.Visible = False
        '
        'btnLoadFormData
        '
        Me.btnLoadFormData.Enabled = False
        Me.btnLoadFormData.Location = New System.Drawing.Point(677, 210)
        Me.btnLoadFormData.Name = "btnLoadFormData"
        Me.btnLoadFormData.Size = New System.Drawing.Size(75, 40)
        Me.btnLoadFormData.TabIndex = 75
        Me.btnLoadFormData.Text = "Load Form"
        Me.btnLoadFormData.UseVisualStyleBackColor = True
        Me.btnLoadFormData.Visible = False
        '
        'btnCreateTable
        '
        Me.btnCreateTable.Enabled = False
        Me.btnCreateTable.Location = New System.Drawing.Point(677, 71)
        Me.btnCreateTable.Name = "btnCreateTable"
        Me.btnCreateTable.Size = New System.Drawing.Size(75, 36)
        Me.btnCreateTable.TabIndex = 74
        Me.btnCreateTable.Text = "Create Soil Type XML"
        Me.btnCreateTable.UseVisualStyleBackColor = True
        Me.btnCreateTable.Visible = False
        '
        'btnSave
        '
        Me.btnSave.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave.Location = New System.Drawing.Point(578, 458)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(100, 50)
        Me.btnSave.TabIndex = 73
        Me.btnSave.Text = "Save"
        Me.btnSave.UseVisualStyleBackColor = False
        '
        'btnPaste
        '
        Me.btnPaste.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnPaste.Enabled = False
        Me.btnPaste.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPaste.Location = New System.Drawing.Point(127, 280)
        Me.btnPaste.Name = "btnPaste"
        Me.btnPaste.Size = New System.Drawing.Size(90, 43)
        Me.btnPaste.TabIndex = 72
        Me.btnPaste.Text = "Paste"
        Me.btnPaste.UseVisualStyleBackColor = False
        Me.btnPaste.Visible = False
        '
        'btnCopy
        '
        Me.btnCopy.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnCopy.Enabled = False
        Me.btnCopy.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCopy.Location = New System.Drawing.Point(127, 133)
        Me.btnCopy.Name = "btnCopy"
        Me.btnCopy.Size = New System.Drawing.Size(90, 43)
        Me.btnCopy.TabIndex = 71
        Me.btnCopy.Text = "Copy"
        Me.btnCopy.UseVisualStyleBackColor = False
        Me.btnCopy.Visible = False
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Controls.Add(Me.TabPage6)
        Me.TabControl1.Controls.Add(Me.TabPage7)
        Me.TabControl1.Controls.Add(Me.TabPage8)
        Me.TabControl1.Location = New System.Drawing.Point(260, 49)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(351, 378)
        Me.TabControl1.TabIndex = 70
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(343, 352)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Station 1"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label95)
        Me.GroupBox1.Controls.Add(Me.Label94)
        Me.GroupBox1.Controls.Add(Me.Label93)
        Me.GroupBox1.Controls.Add(Me.Label92)
        Me.GroupBox1.Controls.Add(Me.GroupBox4)
        Me.GroupBox1.Controls.Add(Me.Label41)
        Me.GroupBox1.Controls.Add(Me.cbSlope1)
        Me.GroupBox1.Controls.Add(Me.txtEfficiency1)
        Me.GroupBox1.Controls.Add(Me.txtStationName1)
        Me.GroupBox1.Controls.Add(Me.Label40)
        Me.GroupBox1.Controls.Add(Me.cbSoilType1)
        Me.GroupBox1.Controls.Add(Me.txtFlow1)
        Me.GroupBox1.Controls.Add(Me.Label38)
        Me.GroupBox1.Controls.Add(Me.chkETEnabled1)
        Me.GroupBox1.Controls.Add(Me.txtRootDepth1)
        Me.GroupBox1.Controls.Add(Me.Label50)
        Me.GroupBox1.Controls.Add(Me.Label37)
        Me.GroupBox1.Controls.Add(Me.cbKmc1)
        Me.GroupBox1.Controls.Add(Me.Label42)
        Me.GroupBox1.Controls.Add(Me.cbKd1)
        Me.GroupBox1.Controls.Add(Me.cbKs1)
        Me.GroupBox1.Controls.Add(Me.Label27)
        Me.GroupBox1.Controls.Add(Me.txtSoilDepth1)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.txtArea1)
        Me.GroupBox1.Controls.Add(Me.Label36)
        Me.GroupBox1.Controls.Add(Me.Label39)
        Me.GroupBox1.Location = New System.Drawing.Point(20, 20)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(303, 306)
        Me.GroupBox1.TabIndex = 69
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Station 1"
        '
        'Label95
        '
        Me.Label95.AutoSize = True
        Me.Label95.Location = New System.Drawing.Point(274, 188)
        Me.Label95.Name = "Label95"
        Me.Label95.Size = New System.Drawing.Size(27, 13)
        Me.Label95.TabIndex = 113
        Me.Label95.Text = "gpm"
        '
        'Label94
        '
        Me.Label94.AutoSize = True
        Me.Label94.Location = New System.Drawing.Point(127, 189)
        Me.Label94.Name = "Label94"
        Me.Label94.Size = New System.Drawing.Size(25, 13)
        Me.Label94.TabIndex = 112
        Me.Label94.Text = "ft^2"
        '
        'Label93
        '
        Me.Label93.AutoSize = True
        Me.Label93.Location = New System.Drawing.Point(268, 160)
        Me.Label93.Name = "Label93"
        Me.Label93.Size = New System.Drawing.Size(27, 13)
        Me.Label93.TabIndex = 111
        Me.Label93.Text = "inch"
        '
        'Label92
        '
        Me.Label92.AutoSize = True
        Me.Label92.Location = New System.Drawing.Point(118, 160)
        Me.Label92.Name = "Label92"
        Me.Label92.Size = New System.Drawing.Size(27, 13)
        Me.Label92.TabIndex = 110
        Me.Label92.Text = "inch"
        Me.Label92.Visible = False
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.chkPumpStart1)
        Me.GroupBox4.Controls.Add(Me.chkMasterValve1)
        Me.GroupBox4.Location = New System.Drawing.Point(7, 246)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(200, 50)
        Me.GroupBox4.TabIndex = 109
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Control"
        '
        'chkPumpStart1
        '
        Me.chkPumpStart1.AutoSize = True
        Me.chkPumpStart1.Location = New System.Drawing.Point(14, 20)
        Me.chkPumpStart1.Name = "chkPumpStart1"
        Me.chkPumpStart1.Size = New System.Drawing.Size(78, 17)
        Me.chkPumpStart1.TabIndex = 1
        Me.chkPumpStart1.Text = "Pump Start"
        Me.chkPumpStart1.UseVisualStyleBackColor = True
        '
        'chkMasterValve1
        '
        Me.chkMasterValve1.AutoSize = True
        Me.chkMasterValve1.Location = New System.Drawing.Point(104, 20)
        Me.chkMasterValve1.Name = "chkMasterValve1"
        Me.chkMasterValve1.Size = New System.Drawing.Size(88, 17)
        Me.chkMasterValve1.TabIndex = 2
        Me.chkMasterValve1.Text = "Master Valve"
        Me.chkMasterValve1.UseVisualStyleBackColor = True
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(143, 217)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(70, 13)
        Me.Label41.TabIndex = 88
        Me.Label41.Text = "Efficiency (%)"
        '
        'cbSlope1
        '
        Me.cbSlope1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSlope1.FormattingEnabled = True
        Me.cbSlope1.Items.AddRange(New Object() {"0to3", ">4to6", ">7to12", ">13"})
        Me.cbSlope1.Location = New System.Drawing.Point(59, 213)
        Me.cbSlope1.Name = "cbSlope1"
        Me.cbSlope1.Size = New System.Drawing.Size(70, 21)
        Me.cbSlope1.TabIndex = 94
        '
        'txtEfficiency1
        '
        Me.txtEfficiency1.Location = New System.Drawing.Point(216, 213)
        Me.txtEfficiency1.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtEfficiency1.Name = "txtEfficiency1"
        Me.txtEfficiency1.Size = New System.Drawing.Size(55, 20)
        Me.txtEfficiency1.TabIndex = 87
        Me.txtEfficiency1.Value = New Decimal(New Integer() {75, 0, 0, 0})
        '
        'txtStationName1
        '
        Me.txtStationName1.Location = New System.Drawing.Point(45, 16)
        Me.txtStationName1.MaxLength = 50
        Me.txtStationName1.Name = "txtStationName1"
        Me.txtStationName1.Size = New System.Drawing.Size(198, 20)
        Me.txtStationName1.TabIndex = 3
        Me.txtStationName1.Text = "Station 1"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(184, 187)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(29, 13)
        Me.Label40.TabIndex = 86
        Me.Label40.Text = "Flow"
        '
        'cbSoilType1
        '
        Me.cbSoilType1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSoilType1.FormattingEnabled = True
        Me.cbSoilType1.Items.AddRange(New Object() {"Clay", "Silty Clay", "Clay Loam", "Loam", "Sandy Loam", "Loamy Sand", "Sand"})
        Me.cbSoilType1.Location = New System.Drawing.Point(59, 129)
        Me.cbSoilType1.Name = "cbSoilType1"
        Me.cbSoilType1.Size = New System.Drawing.Size(100, 21)
        Me.cbSoilType1.TabIndex = 93
        '
        'txtFlow1
        '
        Me.txtFlow1.DecimalPlaces = 2
        Me.txtFlow1.Location = New System.Drawing.Point(217, 184)
        Me.txtFlow1.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.txtFlow1.Minimum = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.txtFlow1.Name = "txtFlow1"
        Me.txtFlow1.Size = New System.Drawing.Size(55, 20)
        Me.txtFlow1.TabIndex = 85
        Me.txtFlow1.Value = New Decimal(New Integer() {8, 0, 0, 0})
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(153, 160)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(60, 13)
        Me.Label38.TabIndex = 82
        Me.Label38.Text = "Root depth"
        '
        'chkETEnabled1
        '
        Me.chkETEnabled1.AutoSize = True
        Me.chkETEnabled1.Location = New System.Drawing.Point(216, 266)
        Me.chkETEnabled1.Name = "chkETEnabled1"
        Me.chkETEnabled1.Size = New System.Drawing.Size(81, 17)
        Me.chkETEnabled1.TabIndex = 91
        Me.chkETEnabled1.Text = "ET enabled"
        Me.chkETEnabled1.UseVisualStyleBackColor = True
        '
        'txtRootDepth1
        '
        Me.txtRootDepth1.DecimalPlaces = 1
        Me.txtRootDepth1.Location = New System.Drawing.Point(216, 156)
        Me.txtRootDepth1.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtRootDepth1.Name = "txtRootDepth1"
        Me.txtRootDepth1.Size = New System.Drawing.Size(50, 20)
        Me.txtRootDepth1.TabIndex = 81
        Me.txtRootDepth1.Value = New Decimal(New Integer() {6, 0, 0, 0})
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Location = New System.Drawing.Point(9, 104)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(69, 13)
        Me.Label50.TabIndex = 52
        Me.Label50.Text = "Micro climate"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(9, 160)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(54, 13)
        Me.Label37.TabIndex = 80
        Me.Label37.Text = "Soil depth"
        Me.Label37.Visible = False
        '
        'cbKmc1
        '
        Me.cbKmc1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbKmc1.FormattingEnabled = True
        Me.cbKmc1.Location = New System.Drawing.Point(109, 99)
        Me.cbKmc1.Name = "cbKmc1"
        Me.cbKmc1.Size = New System.Drawing.Size(134, 21)
        Me.cbKmc1.TabIndex = 108
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(9, 217)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(51, 13)
        Me.Label42.TabIndex = 89
        Me.Label42.Text = "Slope (%)"
        '
        'cbKd1
        '
        Me.cbKd1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbKd1.FormattingEnabled = True
        Me.cbKd1.Location = New System.Drawing.Point(109, 71)
        Me.cbKd1.Name = "cbKd1"
        Me.cbKd1.Size = New System.Drawing.Size(134, 21)
        Me.cbKd1.TabIndex = 100
        '
        'cbKs1
        '
        Me.cbKs1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbKs1.FormattingEnabled = True
        Me.cbKs1.Location = New System.Drawing.Point(109, 43)
        Me.cbKs1.Name = "cbKs1"
        Me.cbKs1.Size = New System.Drawing.Size(134, 21)
        Me.cbKs1.TabIndex = 92
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(9, 76)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(67, 13)
        Me.Label27.TabIndex = 52
        Me.Label27.Text = "Plant density"
        '
        'txtSoilDepth1
        '
        Me.txtSoilDepth1.DecimalPlaces = 1
        Me.txtSoilDepth1.Location = New System.Drawing.Point(66, 156)
        Me.txtSoilDepth1.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtSoilDepth1.Name = "txtSoilDepth1"
        Me.txtSoilDepth1.Size = New System.Drawing.Size(50, 20)
        Me.txtSoilDepth1.TabIndex = 79
        Me.txtSoilDepth1.Value = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtSoilDepth1.Visible = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(9, 48)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(70, 13)
        Me.Label12.TabIndex = 52
        Me.Label12.Text = "Plant species"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(9, 20)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(35, 13)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Name"
        '
        'txtArea1
        '
        Me.txtArea1.DecimalPlaces = 2
        Me.txtArea1.Location = New System.Drawing.Point(59, 185)
        Me.txtArea1.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.txtArea1.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtArea1.Name = "txtArea1"
        Me.txtArea1.Size = New System.Drawing.Size(64, 20)
        Me.txtArea1.TabIndex = 83
        Me.txtArea1.Value = New Decimal(New Integer() {1000, 0, 0, 0})
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(9, 133)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(47, 13)
        Me.Label36.TabIndex = 76
        Me.Label36.Text = "Soil type"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(9, 189)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(29, 13)
        Me.Label39.TabIndex = 84
        Me.Label39.Text = "Area"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.GroupBox2)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(343, 352)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Station 2"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.GroupBox3)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.cbSlope2)
        Me.GroupBox2.Controls.Add(Me.txtEfficiency2)
        Me.GroupBox2.Controls.Add(Me.txtStationName2)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.cbSoilType2)
        Me.GroupBox2.Controls.Add(Me.txtFlow2)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.chkETEnabled2)
        Me.GroupBox2.Controls.Add(Me.txtRootDepth2)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Controls.Add(Me.Label13)
        Me.GroupBox2.Controls.Add(Me.cbKmc2)
        Me.GroupBox2.Controls.Add(Me.Label14)
        Me.GroupBox2.Controls.Add(Me.cbKd2)
        Me.GroupBox2.Controls.Add(Me.cbKs2)
        Me.GroupBox2.Controls.Add(Me.Label15)
        Me.GroupBox2.Controls.Add(Me.txtSoilDepth2)
        Me.GroupBox2.Controls.Add(Me.Label16)
        Me.GroupBox2.Controls.Add(Me.Label17)
        Me.GroupBox2.Controls.Add(Me.txtArea2)
        Me.GroupBox2.Controls.Add(Me.Label18)
        Me.GroupBox2.Controls.Add(Me.Label19)
        Me.GroupBox2.Location = New System.Drawing.Point(20, 20)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(303, 306)
        Me.GroupBox2.TabIndex = 70
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Station 2"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(274, 188)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(27, 13)
        Me.Label3.TabIndex = 113
        Me.Label3.Text = "gpm"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(127, 189)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(25, 13)
        Me.Label5.TabIndex = 112
        Me.Label5.Text = "ft^2"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(268, 160)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(27, 13)
        Me.Label6.TabIndex = 111
        Me.Label6.Text = "inch"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(118, 160)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(27, 13)
        Me.Label7.TabIndex = 110
        Me.Label7.Text = "inch"
        Me.Label7.Visible = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.chkPumpStart2)
        Me.GroupBox3.Controls.Add(Me.chkMasterValve2)
        Me.GroupBox3.Location = New System.Drawing.Point(7, 246)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(200, 50)
        Me.GroupBox3.TabIndex = 109
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Control"
        '
        'chkPumpStart2
        '
        Me.chkPumpStart2.AutoSize = True
        Me.chkPumpStart2.Location = New System.Drawing.Point(14, 20)
        Me.chkPumpStart2.Name = "chkPumpStart2"
        Me.chkPumpStart2.Size = New System.Drawing.Size(78, 17)
        Me.chkPumpStart2.TabIndex = 1
        Me.chkPumpStart2.Text = "Pump Start"
        Me.chkPumpStart2.UseVisualStyleBackColor = True
        '
        'chkMasterValve2
        '
        Me.chkMasterValve2.AutoSize = True
        Me.chkMasterValve2.Location = New System.Drawing.Point(104, 20)
        Me.chkMasterValve2.Name = "chkMasterValve2"
        Me.chkMasterValve2.Size = New System.Drawing.Size(88, 17)
        Me.chkMasterValve2.TabIndex = 2
        Me.chkMasterValve2.Text = "Master Valve"
        Me.chkMasterValve2.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(143, 217)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(70, 13)
        Me.Label8.TabIndex = 88
        Me.Label8.Text = "Efficiency (%)"
        '
        'cbSlope2
        '
        Me.cbSlope2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSlope2.FormattingEnabled = True
        Me.cbSlope2.Items.AddRange(New Object() {"0to3", ">4to6", ">7to12", ">13"})
        Me.cbSlope2.Location = New System.Drawing.Point(59, 213)
        Me.cbSlope2.Name = "cbSlope2"
        Me.cbSlope2.Size = New System.Drawing.Size(70, 21)
        Me.cbSlope2.TabIndex = 94
        '
        'txtEfficiency2
        '
        Me.txtEfficiency2.Location = New System.Drawing.Point(216, 213)
        Me.txtEfficiency2.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtEfficiency2.Name = "txtEfficiency2"
        Me.txtEfficiency2.Size = New System.Drawing.Size(55, 20)
        Me.txtEfficiency2.TabIndex = 87
        Me.txtEfficiency2.Value = New Decimal(New Integer() {75, 0, 0, 0})
        '
        'txtStationName2
        '
        Me.txtStationName2.Location = New System.Drawing.Point(45, 16)
        Me.txtStationName2.MaxLength = 70
        Me.txtStationName2.Name = "txtStationName2"
        Me.txtStationName2.Size = New System.Drawing.Size(198, 20)
        Me.txtStationName2.TabIndex = 3
        Me.txtStationName2.Text = "Station 2"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(184, 187)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(29, 13)
        Me.Label9.TabIndex = 86
        Me.Label9.Text = "Flow"
        '
        'cbSoilType2
        '
        Me.cbSoilType2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSoilType2.FormattingEnabled = True
        Me.cbSoilType2.Items.AddRange(New Object() {"Clay", "Silty Clay", "Clay Loam", "Loam", "Sandy Loam", "Loamy Sand", "Sand"})
        Me.cbSoilType2.Location = New System.Drawing.Point(59, 129)
        Me.cbSoilType2.Name = "cbSoilType2"
        Me.cbSoilType2.Size = New System.Drawing.Size(100, 21)
        Me.cbSoilType2.TabIndex = 93
        '
        'txtFlow2
        '
        Me.txtFlow2.DecimalPlaces = 2
        Me.txtFlow2.Location = New System.Drawing.Point(217, 184)
        Me.txtFlow2.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.txtFlow2.Minimum = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.txtFlow2.Name = "txtFlow2"
        Me.txtFlow2.Size = New System.Drawing.Size(55, 20)
        Me.txtFlow2.TabIndex = 85
        Me.txtFlow2.Value = New Decimal(New Integer() {8, 0, 0, 0})
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(153, 160)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(60, 13)
        Me.Label10.TabIndex = 82
        Me.Label10.Text = "Root depth"
        '
        'chkETEnabled2
        '
        Me.chkETEnabled2.AutoSize = True
        Me.chkETEnabled2.Location = New System.Drawing.Point(216, 266)
        Me.chkETEnabled2.Name = "chkETEnabled2"
        Me.chkETEnabled2.Size = New System.Drawing.Size(81, 17)
        Me.chkETEnabled2.TabIndex = 91
        Me.chkETEnabled2.Text = "ET enabled"
        Me.chkETEnabled2.UseVisualStyleBackColor = True
        '
        'txtRootDepth2
        '
        Me.txtRootDepth2.DecimalPlaces = 1
        Me.txtRootDepth2.Location = New System.Drawing.Point(216, 156)
        Me.txtRootDepth2.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtRootDepth2.Name = "txtRootDepth2"
        Me.txtRootDepth2.Size = New System.Drawing.Size(50, 20)
        Me.txtRootDepth2.TabIndex = 81
        Me.txtRootDepth2.Value = New Decimal(New Integer() {6, 0, 0, 0})
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(9, 104)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(69, 13)
        Me.Label11.TabIndex = 52
        Me.Label11.Text = "Micro climate"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(9, 160)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(54, 13)
        Me.Label13.TabIndex = 80
        Me.Label13.Text = "Soil depth"
        Me.Label13.Visible = False
        '
        'cbKmc2
        '
        Me.cbKmc2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbKmc2.FormattingEnabled = True
        Me.cbKmc2.Location = New System.Drawing.Point(109, 99)
        Me.cbKmc2.Name = "cbKmc2"
        Me.cbKmc2.Size = New System.Drawing.Size(134, 21)
        Me.cbKmc2.TabIndex = 108
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(9, 217)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(51, 13)
        Me.Label14.TabIndex = 89
        Me.Label14.Text = "Slope (%)"
        '
        'cbKd2
        '
        Me.cbKd2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbKd2.FormattingEnabled = True
        Me.cbKd2.Location = New System.Drawing.Point(109, 71)
        Me.cbKd2.Name = "cbKd2"
        Me.cbKd2.Size = New System.Drawing.Size(134, 21)
        Me.cbKd2.TabIndex = 100
        '
        'cbKs2
        '
        Me.cbKs2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbKs2.FormattingEnabled = True
        Me.cbKs2.Location = New System.Drawing.Point(109, 43)
        Me.cbKs2.Name = "cbKs2"
        Me.cbKs2.Size = New System.Drawing.Size(134, 21)
        Me.cbKs2.TabIndex = 92
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(9, 76)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(67, 13)
        Me.Label15.TabIndex = 52
        Me.Label15.Text = "Plant density"
        '
        'txtSoilDepth2
        '
        Me.txtSoilDepth2.DecimalPlaces = 2
        Me.txtSoilDepth2.Location = New System.Drawing.Point(66, 156)
        Me.txtSoilDepth2.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtSoilDepth2.Name = "txtSoilDepth2"
        Me.txtSoilDepth2.Size = New System.Drawing.Size(50, 20)
        Me.txtSoilDepth2.TabIndex = 79
        Me.txtSoilDepth2.Value = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtSoilDepth2.Visible = False
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(9, 48)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(70, 13)
        Me.Label16.TabIndex = 52
        Me.Label16.Text = "Plant species"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(9, 20)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(35, 13)
        Me.Label17.TabIndex = 0
        Me.Label17.Text = "Name"
        '
        'txtArea2
        '
        Me.txtArea2.DecimalPlaces = 2
        Me.txtArea2.Location = New System.Drawing.Point(59, 185)
        Me.txtArea2.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.txtArea2.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtArea2.Name = "txtArea2"
        Me.txtArea2.Size = New System.Drawing.Size(64, 20)
        Me.txtArea2.TabIndex = 83
        Me.txtArea2.Value = New Decimal(New Integer() {1000, 0, 0, 0})
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(9, 133)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(47, 13)
        Me.Label18.TabIndex = 76
        Me.Label18.Text = "Soil type"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(9, 189)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(29, 13)
        Me.Label19.TabIndex = 84
        Me.Label19.Text = "Area"
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.GroupBox5)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(343, 352)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Station 3"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Label20)
        Me.GroupBox5.Controls.Add(Me.Label21)
        Me.GroupBox5.Controls.Add(Me.Label22)
        Me.GroupBox5.Controls.Add(Me.Label23)
        Me.GroupBox5.Controls.Add(Me.GroupBox6)
        Me.GroupBox5.Controls.Add(Me.Label24)
        Me.GroupBox5.Controls.Add(Me.cbSlope3)
        Me.GroupBox5.Controls.Add(Me.txtEfficiency3)
        Me.GroupBox5.Controls.Add(Me.txtStationName3)
        Me.GroupBox5.Controls.Add(Me.Label25)
        Me.GroupBox5.Controls.Add(Me.cbSoilType3)
        Me.GroupBox5.Controls.Add(Me.txtFlow3)
        Me.GroupBox5.Controls.Add(Me.Label26)
        Me.GroupBox5.Controls.Add(Me.chkETEnabled3)
        Me.GroupBox5.Controls.Add(Me.txtRootDepth3)
        Me.GroupBox5.Controls.Add(Me.Label28)
        Me.GroupBox5.Controls.Add(Me.Label29)
        Me.GroupBox5.Controls.Add(Me.cbKmc3)
        Me.GroupBox5.Controls.Add(Me.Label30)
        Me.GroupBox5.Controls.Add(Me.cbKd3)
        Me.GroupBox5.Controls.Add(Me.cbKs3)
        Me.GroupBox5.Controls.Add(Me.Label31)
        Me.GroupBox5.Controls.Add(Me.txtSoilDepth3)
        Me.GroupBox5.Controls.Add(Me.Label32)
        Me.GroupBox5.Controls.Add(Me.Label33)
        Me.GroupBox5.Controls.Add(Me.txtArea3)
        Me.GroupBox5.Controls.Add(Me.Label34)
        Me.GroupBox5.Controls.Add(Me.Label35)
        Me.GroupBox5.Location = New System.Drawing.Point(20, 20)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(303, 306)
        Me.GroupBox5.TabIndex = 70
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Station 3"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(274, 188)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(27, 13)
        Me.Label20.TabIndex = 113
        Me.Label20.Text = "gpm"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(127, 189)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(25, 13)
        Me.Label21.TabIndex = 112
        Me.Label21.Text = "ft^2"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(268, 160)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(27, 13)
        Me.Label22.TabIndex = 111
        Me.Label22.Text = "inch"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(118, 160)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(27, 13)
        Me.Label23.TabIndex = 110
        Me.Label23.Text = "inch"
        Me.Label23.Visible = False
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.chkPumpStart3)
        Me.GroupBox6.Controls.Add(Me.chkMasterValve3)
        Me.GroupBox6.Location = New System.Drawing.Point(7, 246)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(200, 50)
        Me.GroupBox6.TabIndex = 109
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Control"
        '
        'chkPumpStart3
        '
        Me.chkPumpStart3.AutoSize = True
        Me.chkPumpStart3.Location = New System.Drawing.Point(14, 20)
        Me.chkPumpStart3.Name = "chkPumpStart3"
        Me.chkPumpStart3.Size = New System.Drawing.Size(78, 17)
        Me.chkPumpStart3.TabIndex = 1
        Me.chkPumpStart3.Text = "Pump Start"
        Me.chkPumpStart3.UseVisualStyleBackColor = True
        '
        'chkMasterValve3
        '
        Me.chkMasterValve3.AutoSize = True
        Me.chkMasterValve3.Location = New System.Drawing.Point(104, 20)
        Me.chkMasterValve3.Name = "chkMasterValve3"
        Me.chkMasterValve3.Size = New System.Drawing.Size(88, 17)
        Me.chkMasterValve3.TabIndex = 2
        Me.chkMasterValve3.Text = "Master Valve"
        Me.chkMasterValve3.UseVisualStyleBackColor = True
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(143, 217)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(70, 13)
        Me.Label24.TabIndex = 88
        Me.Label24.Text = "Efficiency (%)"
        '
        'cbSlope3
        '
        Me.cbSlope3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSlope3.FormattingEnabled = True
        Me.cbSlope3.Items.AddRange(New Object() {"0to3", ">4to6", ">7to12", ">13"})
        Me.cbSlope3.Location = New System.Drawing.Point(59, 213)
        Me.cbSlope3.Name = "cbSlope3"
        Me.cbSlope3.Size = New System.Drawing.Size(70, 21)
        Me.cbSlope3.TabIndex = 94
        '
        'txtEfficiency3
        '
        Me.txtEfficiency3.Location = New System.Drawing.Point(216, 213)
        Me.txtEfficiency3.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtEfficiency3.Name = "txtEfficiency3"
        Me.txtEfficiency3.Size = New System.Drawing.Size(55, 20)
        Me.txtEfficiency3.TabIndex = 87
        Me.txtEfficiency3.Value = New Decimal(New Integer() {75, 0, 0, 0})
        '
        'txtStationName3
        '
        Me.txtStationName3.Location = New System.Drawing.Point(45, 16)
        Me.txtStationName3.MaxLength = 50
        Me.txtStationName3.Name = "txtStationName3"
        Me.txtStationName3.Size = New System.Drawing.Size(198, 20)
        Me.txtStationName3.TabIndex = 3
        Me.txtStationName3.Text = "Station 3"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(184, 187)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(29, 13)
        Me.Label25.TabIndex = 86
        Me.Label25.Text = "Flow"
        '
        'cbSoilType3
        '
        Me.cbSoilType3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSoilType3.FormattingEnabled = True
        Me.cbSoilType3.Items.AddRange(New Object() {"Clay", "Silty Clay", "Clay Loam", "Loam", "Sandy Loam", "Loamy Sand", "Sand"})
        Me.cbSoilType3.Location = New System.Drawing.Point(59, 129)
        Me.cbSoilType3.Name = "cbSoilType3"
        Me.cbSoilType3.Size = New System.Drawing.Size(100, 21)
        Me.cbSoilType3.TabIndex = 93
        '
        'txtFlow3
        '
        Me.txtFlow3.DecimalPlaces = 2
        Me.txtFlow3.Location = New System.Drawing.Point(217, 184)
        Me.txtFlow3.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.txtFlow3.Minimum = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.txtFlow3.Name = "txtFlow3"
        Me.txtFlow3.Size = New System.Drawing.Size(55, 20)
        Me.txtFlow3.TabIndex = 85
        Me.txtFlow3.Value = New Decimal(New Integer() {8, 0, 0, 0})
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(153, 160)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(60, 13)
        Me.Label26.TabIndex = 82
        Me.Label26.Text = "Root depth"
        '
        'chkETEnabled3
        '
        Me.chkETEnabled3.AutoSize = True
        Me.chkETEnabled3.Location = New System.Drawing.Point(216, 266)
        Me.chkETEnabled3.Name = "chkETEnabled3"
        Me.chkETEnabled3.Size = New System.Drawing.Size(81, 17)
        Me.chkETEnabled3.TabIndex = 91
        Me.chkETEnabled3.Text = "ET enabled"
        Me.chkETEnabled3.UseVisualStyleBackColor = True
        '
        'txtRootDepth3
        '
        Me.txtRootDepth3.DecimalPlaces = 1
        Me.txtRootDepth3.Location = New System.Drawing.Point(216, 156)
        Me.txtRootDepth3.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtRootDepth3.Name = "txtRootDepth3"
        Me.txtRootDepth3.Size = New System.Drawing.Size(50, 20)
        Me.txtRootDepth3.TabIndex = 81
        Me.txtRootDepth3.Value = New Decimal(New Integer() {6, 0, 0, 0})
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(9, 104)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(69, 13)
        Me.Label28.TabIndex = 52
        Me.Label28.Text = "Micro climate"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(9, 160)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(54, 13)
        Me.Label29.TabIndex = 80
        Me.Label29.Text = "Soil depth"
        Me.Label29.Visible = False
        '
        'cbKmc3
        '
        Me.cbKmc3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbKmc3.FormattingEnabled = True
        Me.cbKmc3.Location = New System.Drawing.Point(109, 99)
        Me.cbKmc3.Name = "cbKmc3"
        Me.cbKmc3.Size = New System.Drawing.Size(134, 21)
        Me.cbKmc3.TabIndex = 108
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(9, 217)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(51, 13)
        Me.Label30.TabIndex = 89
        Me.Label30.Text = "Slope (%)"
        '
        'cbKd3
        '
        Me.cbKd3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbKd3.FormattingEnabled = True
        Me.cbKd3.Location = New System.Drawing.Point(109, 71)
        Me.cbKd3.Name = "cbKd3"
        Me.cbKd3.Size = New System.Drawing.Size(134, 21)
        Me.cbKd3.TabIndex = 100
        '
        'cbKs3
        '
        Me.cbKs3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbKs3.FormattingEnabled = True
        Me.cbKs3.Location = New System.Drawing.Point(109, 43)
        Me.cbKs3.Name = "cbKs3"
        Me.cbKs3.Size = New System.Drawing.Size(134, 21)
        Me.cbKs3.TabIndex = 92
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(9, 76)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(67, 13)
        Me.Label31.TabIndex = 52
        Me.Label31.Text = "Plant density"
        '
        'txtSoilDepth3
        '
        Me.txtSoilDepth3.DecimalPlaces = 2
        Me.txtSoilDepth3.Location = New System.Drawing.Point(66, 156)
        Me.txtSoilDepth3.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtSoilDepth3.Name = "txtSoilDepth3"
        Me.txtSoilDepth3.Size = New System.Drawing.Size(50, 20)
        Me.txtSoilDepth3.TabIndex = 79
        Me.txtSoilDepth3.Value = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtSoilDepth3.Visible = False
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(9, 48)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(70, 13)
        Me.Label32.TabIndex = 52
        Me.Label32.Text = "Plant species"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(9, 20)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(35, 13)
        Me.Label33.TabIndex = 0
        Me.Label33.Text = "Name"
        '
        'txtArea3
        '
        Me.txtArea3.DecimalPlaces = 2
        Me.txtArea3.Location = New System.Drawing.Point(59, 185)
        Me.txtArea3.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.txtArea3.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtArea3.Name = "txtArea3"
        Me.txtArea3.Size = New System.Drawing.Size(64, 20)
        Me.txtArea3.TabIndex = 83
        Me.txtArea3.Value = New Decimal(New Integer() {1000, 0, 0, 0})
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(9, 133)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(47, 13)
        Me.Label34.TabIndex = 76
        Me.Label34.Text = "Soil type"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(9, 189)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(29, 13)
        Me.Label35.TabIndex = 84
        Me.Label35.Text = "Area"
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.GroupBox7)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(343, 352)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Station 4"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.Label43)
        Me.GroupBox7.Controls.Add(Me.Label44)
        Me.GroupBox7.Controls.Add(Me.Label45)
        Me.GroupBox7.Controls.Add(Me.Label46)
        Me.GroupBox7.Controls.Add(Me.GroupBox8)
        Me.GroupBox7.Controls.Add(Me.Label47)
        Me.GroupBox7.Controls.Add(Me.cbSlope4)
        Me.GroupBox7.Controls.Add(Me.txtEfficiency4)
        Me.GroupBox7.Controls.Add(Me.txtStationName4)
        Me.GroupBox7.Controls.Add(Me.Label48)
        Me.GroupBox7.Controls.Add(Me.cbSoilType4)
        Me.GroupBox7.Controls.Add(Me.txtFlow4)
        Me.GroupBox7.Controls.Add(Me.Label49)
        Me.GroupBox7.Controls.Add(Me.chkETEnabled4)
        Me.GroupBox7.Controls.Add(Me.txtRootDepth4)
        Me.GroupBox7.Controls.Add(Me.Label51)
        Me.GroupBox7.Controls.Add(Me.Label52)
        Me.GroupBox7.Controls.Add(Me.cbKmc4)
        Me.GroupBox7.Controls.Add(Me.Label53)
        Me.GroupBox7.Controls.Add(Me.cbKd4)
        Me.GroupBox7.Controls.Add(Me.cbKs4)
        Me.GroupBox7.Controls.Add(Me.Label54)
        Me.GroupBox7.Controls.Add(Me.txtSoilDepth4)
        Me.GroupBox7.Controls.Add(Me.Label55)
        Me.GroupBox7.Controls.Add(Me.Label56)
        Me.GroupBox7.Controls.Add(Me.txtArea4)
        Me.GroupBox7.Controls.Add(Me.Label57)
        Me.GroupBox7.Controls.Add(Me.Label58)
        Me.GroupBox7.Location = New System.Drawing.Point(20, 20)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(303, 306)
        Me.GroupBox7.TabIndex = 70
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Station 4"
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(274, 188)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(27, 13)
        Me.Label43.TabIndex = 113
        Me.Label43.Text = "gpm"
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(127, 189)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(25, 13)
        Me.Label44.TabIndex = 112
        Me.Label44.Text = "ft^2"
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(268, 160)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(27, 13)
        Me.Label45.TabIndex = 111
        Me.Label45.Text = "inch"
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(118, 160)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(27, 13)
        Me.Label46.TabIndex = 110
        Me.Label46.Text = "inch"
        Me.Label46.Visible = False
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.chkPumpStart4)
        Me.GroupBox8.Controls.Add(Me.chkMasterValve4)
        Me.GroupBox8.Location = New System.Drawing.Point(7, 246)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(200, 50)
        Me.GroupBox8.TabIndex = 109
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Control"
        '
        'chkPumpStart4
        '
        Me.chkPumpStart4.AutoSize = True
        Me.chkPumpStart4.Location = New System.Drawing.Point(14, 20)
        Me.chkPumpStart4.Name = "chkPumpStart4"
        Me.chkPumpStart4.Size = New System.Drawing.Size(78, 17)
        Me.chkPumpStart4.TabIndex = 1
        Me.chkPumpStart4.Text = "Pump Start"
        Me.chkPumpStart4.UseVisualStyleBackColor = True
        '
        'chkMasterValve4
        '
        Me.chkMasterValve4.AutoSize = True
        Me.chkMasterValve4.Location = New System.Drawing.Point(104, 20)
        Me.chkMasterValve4.Name = "chkMasterValve4"
        Me.chkMasterValve4.Size = New System.Drawing.Size(88, 17)
        Me.chkMasterValve4.TabIndex = 2
        Me.chkMasterValve4.Text = "Master Valve"
        Me.chkMasterValve4.UseVisualStyleBackColor = True
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Location = New System.Drawing.Point(143, 217)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(70, 13)
        Me.Label47.TabIndex = 88
        Me.Label47.Text = "Efficiency (%)"
        '
        'cbSlope4
        '
        Me.cbSlope4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSlope4.FormattingEnabled = True
        Me.cbSlope4.Items.AddRange(New Object() {"0to3", ">4to6", ">7to12", ">13"})
        Me.cbSlope4.Location = New System.Drawing.Point(59, 213)
        Me.cbSlope4.Name = "cbSlope4"
        Me.cbSlope4.Size = New System.Drawing.Size(70, 21)
        Me.cbSlope4.TabIndex = 94
        '
        'txtEfficiency4
        '
        Me.txtEfficiency4.Location = New System.Drawing.Point(216, 213)
        Me.txtEfficiency4.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtEfficiency4.Name = "txtEfficiency4"
        Me.txtEfficiency4.Size = New System.Drawing.Size(55, 20)
        Me.txtEfficiency4.TabIndex = 87
        Me.txtEfficiency4.Value = New Decimal(New Integer() {75, 0, 0, 0})
        '
        'txtStationName4
        '
        Me.txtStationName4.Location = New System.Drawing.Point(45, 16)
        Me.txtStationName4.MaxLength = 50
        Me.txtStationName4.Name = "txtStationName4"
        Me.txtStationName4.Size = New System.Drawing.Size(198, 20)
        Me.txtStationName4.TabIndex = 3
        Me.txtStationName4.Text = "Station 4"
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(184, 187)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(29, 13)
        Me.Label48.TabIndex = 86
        Me.Label48.Text = "Flow"
        '
        'cbSoilType4
        '
        Me.cbSoilType4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSoilType4.FormattingEnabled = True
        Me.cbSoilType4.Items.AddRange(New Object() {"Clay", "Silty Clay", "Clay Loam", "Loam", "Sandy Loam", "Loamy Sand", "Sand"})
        Me.cbSoilType4.Location = New System.Drawing.Point(59, 129)
        Me.cbSoilType4.Name = "cbSoilType4"
        Me.cbSoilType4.Size = New System.Drawing.Size(100, 21)
        Me.cbSoilType4.TabIndex = 93
        '
        'txtFlow4
        '
        Me.txtFlow4.DecimalPlaces = 2
        Me.txtFlow4.Location = New System.Drawing.Point(217, 184)
        Me.txtFlow4.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.txtFlow4.Minimum = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.txtFlow4.Name = "txtFlow4"
        Me.txtFlow4.Size = New System.Drawing.Size(55, 20)
        Me.txtFlow4.TabIndex = 85
        Me.txtFlow4.Value = New Decimal(New Integer() {8, 0, 0, 0})
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Location = New System.Drawing.Point(153, 160)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(60, 13)
        Me.Label49.TabIndex = 82
        Me.Label49.Text = "Root depth"
        '
        'chkETEnabled4
        '
        Me.chkETEnabled4.AutoSize = True
        Me.chkETEnabled4.Location = New System.Drawing.Point(216, 266)
        Me.chkETEnabled4.Name = "chkETEnabled4"
        Me.chkETEnabled4.Size = New System.Drawing.Size(81, 17)
        Me.chkETEnabled4.TabIndex = 91
        Me.chkETEnabled4.Text = "ET enabled"
        Me.chkETEnabled4.UseVisualStyleBackColor = True
        '
        'txtRootDepth4
        '
        Me.txtRootDepth4.DecimalPlaces = 1
        Me.txtRootDepth4.Location = New System.Drawing.Point(216, 156)
        Me.txtRootDepth4.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtRootDepth4.Name = "txtRootDepth4"
        Me.txtRootDepth4.Size = New System.Drawing.Size(50, 20)
        Me.txtRootDepth4.TabIndex = 81
        Me.txtRootDepth4.Value = New Decimal(New Integer() {6, 0, 0, 0})
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Location = New System.Drawing.Point(9, 104)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(69, 13)
        Me.Label51.TabIndex = 52
        Me.Label51.Text = "Micro climate"
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Location = New System.Drawing.Point(9, 160)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(54, 13)
        Me.Label52.TabIndex = 80
        Me.Label52.Text = "Soil depth"
        Me.Label52.Visible = False
        '
        'cbKmc4
        '
        Me.cbKmc4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbKmc4.FormattingEnabled = True
        Me.cbKmc4.Location = New System.Drawing.Point(109, 99)
        Me.cbKmc4.Name = "cbKmc4"
        Me.cbKmc4.Size = New System.Drawing.Size(134, 21)
        Me.cbKmc4.TabIndex = 108
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Location = New System.Drawing.Point(9, 217)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(51, 13)
        Me.Label53.TabIndex = 89
        Me.Label53.Text = "Slope (%)"
        '
        'cbKd4
        '
        Me.cbKd4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbKd4.FormattingEnabled = True
        Me.cbKd4.Location = New System.Drawing.Point(109, 71)
        Me.cbKd4.Name = "cbKd4"
        Me.cbKd4.Size = New System.Drawing.Size(134, 21)
        Me.cbKd4.TabIndex = 100
        '
        'cbKs4
        '
        Me.cbKs4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbKs4.FormattingEnabled = True
        Me.cbKs4.Location = New System.Drawing.Point(109, 43)
        Me.cbKs4.Name = "cbKs4"
        Me.cbKs4.Size = New System.Drawing.Size(134, 21)
        Me.cbKs4.TabIndex = 92
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Location = New System.Drawing.Point(9, 76)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(67, 13)
        Me.Label54.TabIndex = 52
        Me.Label54.Text = "Plant density"
        '
        'txtSoilDepth4
        '
        Me.txtSoilDepth4.DecimalPlaces = 2
        Me.txtSoilDepth4.Location = New System.Drawing.Point(66, 156)
        Me.txtSoilDepth4.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtSoilDepth4.Name = "txtSoilDepth4"
        Me.txtSoilDepth4.Size = New System.Drawing.Size(50, 20)
        Me.txtSoilDepth4.TabIndex = 79
        Me.txtSoilDepth4.Value = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtSoilDepth4.Visible = False
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Location = New System.Drawing.Point(9, 48)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(70, 13)
        Me.Label55.TabIndex = 52
        Me.Label55.Text = "Plant species"
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Location = New System.Drawing.Point(9, 20)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(35, 13)
        Me.Label56.TabIndex = 0
        Me.Label56.Text = "Name"
        '
        'txtArea4
        '
        Me.txtArea4.DecimalPlaces = 2
        Me.txtArea4.Location = New System.Drawing.Point(59, 185)
        Me.txtArea4.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.txtArea4.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtArea4.Name = "txtArea4"
        Me.txtArea4.Size = New System.Drawing.Size(64, 20)
        Me.txtArea4.TabIndex = 83
        Me.txtArea4.Value = New Decimal(New Integer() {1000, 0, 0, 0})
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Location = New System.Drawing.Point(9, 133)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(47, 13)
        Me.Label57.TabIndex = 76
        Me.Label57.Text = "Soil type"
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Location = New System.Drawing.Point(9, 189)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(29, 13)
        Me.Label58.TabIndex = 84
        Me.Label58.Text = "Area"
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.GroupBox9)
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage5.Size = New System.Drawing.Size(343, 352)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "Station 5"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.Label59)
        Me.GroupBox9.Controls.Add(Me.Label60)
        Me.GroupBox9.Controls.Add(Me.Label61)
        Me.GroupBox9.Controls.Add(Me.Label62)
        Me.GroupBox9.Controls.Add(Me.GroupBox10)
        Me.GroupBox9.Controls.Add(Me.Label63)
        Me.GroupBox9.Controls.Add(Me.cbSlope5)
        Me.GroupBox9.Controls.Add(Me.txtEfficiency5)
        Me.GroupBox9.Controls.Add(Me.txtStationName5)
        Me.GroupBox9.Controls.Add(Me.Label64)
        Me.GroupBox9.Controls.Add(Me.cbSoilType5)
        Me.GroupBox9.Controls.Add(Me.txtFlow5)
        Me.GroupBox9.Controls.Add(Me.Label65)
        Me.GroupBox9.Controls.Add(Me.chkETEnabled5)
        Me.GroupBox9.Controls.Add(Me.txtRootDepth5)
        Me.GroupBox9.Controls.Add(Me.Label66)
        Me.GroupBox9.Controls.Add(Me.Label67)
        Me.GroupBox9.Controls.Add(Me.cbKmc5)
        Me.GroupBox9.Controls.Add(Me.Label68)
        Me.GroupBox9.Controls.Add(Me.cbKd5)
        Me.GroupBox9.Controls.Add(Me.cbKs5)
        Me.GroupBox9.Controls.Add(Me.Label69)
        Me.GroupBox9.Controls.Add(Me.txtSoilDepth5)
        Me.GroupBox9.Controls.Add(Me.Label70)
        Me.GroupBox9.Controls.Add(Me.Label71)
        Me.GroupBox9.Controls.Add(Me.txtArea5)
        Me.GroupBox9.Controls.Add(Me.Label72)
        Me.GroupBox9.Controls.Add(Me.Label73)
        Me.GroupBox9.Location = New System.Drawing.Point(20, 20)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(303, 306)
        Me.GroupBox9.TabIndex = 70
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "Station 5"
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Location = New System.Drawing.Point(274, 188)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(27, 13)
        Me.Label59.TabIndex = 113
        Me.Label59.Text = "gpm"
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Location = New System.Drawing.Point(127, 189)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(25, 13)
        Me.Label60.TabIndex = 112
        Me.Label60.Text = "ft^2"
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Location = New System.Drawing.Point(268, 160)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(27, 13)
        Me.Label61.TabIndex = 111
        Me.Label61.Text = "inch"
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.Location = New System.Drawing.Point(118, 160)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(27, 13)
        Me.Label62.TabIndex = 110
        Me.Label62.Text = "inch"
        Me.Label62.Visible = False
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.chkPumpStart5)
        Me.GroupBox10.Controls.Add(Me.chkMasterValve5)
        Me.GroupBox10.Location = New System.Drawing.Point(7, 246)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(200, 50)
        Me.GroupBox10.TabIndex = 109
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "Control"
        '
        'chkPumpStart5
        '
        Me.chkPumpStart5.AutoSize = True
        Me.chkPumpStart5.Location = New System.Drawing.Point(14, 20)
        Me.chkPumpStart5.Name = "chkPumpStart5"
        Me.chkPumpStart5.Size = New System.Drawing.Size(78, 17)
        Me.chkPumpStart5.TabIndex = 1
        Me.chkPumpStart5.Text = "Pump Start"
        Me.chkPumpStart5.UseVisualStyleBackColor = True
        '
        'chkMasterValve5
        '
        Me.chkMasterValve5.AutoSize = True
        Me.chkMasterValve5.Location = New System.Drawing.Point(104, 20)
        Me.chkMasterValve5.Name = "chkMasterValve5"
        Me.chkMasterValve5.Size = New System.Drawing.Size(88, 17)
        Me.chkMasterValve5.TabIndex = 2
        Me.chkMasterValve5.Text = "Master Valve"
        Me.chkMasterValve5.UseVisualStyleBackColor = True
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.Location = New System.Drawing.Point(143, 217)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(70, 13)
        Me.Label63.TabIndex = 88
        Me.Label63.Text = "Efficiency (%)"
        '
        'cbSlope5
        '
        Me.cbSlope5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSlope5.FormattingEnabled = True
        Me.cbSlope5.Items.AddRange(New Object() {"0to3", ">4to6", ">7to12", ">13"})
        Me.cbSlope5.Location = New System.Drawing.Point(59, 213)
        Me.cbSlope5.Name = "cbSlope5"
        Me.cbSlope5.Size = New System.Drawing.Size(70, 21)
        Me.cbSlope5.TabIndex = 94
        '
        'txtEfficiency5
        '
        Me.txtEfficiency5.Location = New System.Drawing.Point(216, 213)
        Me.txtEfficiency5.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtEfficiency5.Name = "txtEfficiency5"
        Me.txtEfficiency5.Size = New System.Drawing.Size(55, 20)
        Me.txtEfficiency5.TabIndex = 87
        Me.txtEfficiency5.Value = New Decimal(New Integer() {75, 0, 0, 0})
        '
        'txtStationName5
        '
        Me.txtStationName5.Location = New System.Drawing.Point(45, 16)
        Me.txtStationName5.MaxLength = 50
        Me.txtStationName5.Name = "txtStationName5"
        Me.txtStationName5.Size = New System.Drawing.Size(198, 20)
        Me.txtStationName5.TabIndex = 3
        Me.txtStationName5.Text = "Station 5"
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.Location = New System.Drawing.Point(184, 187)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(29, 13)
        Me.Label64.TabIndex = 86
        Me.Label64.Text = "Flow"
        '
        'cbSoilType5
        '
        Me.cbSoilType5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSoilType5.FormattingEnabled = True
        Me.cbSoilType5.Items.AddRange(New Object() {"Clay", "Silty Clay", "Clay Loam", "Loam", "Sandy Loam", "Loamy Sand", "Sand"})
        Me.cbSoilType5.Location = New System.Drawing.Point(59, 129)
        Me.cbSoilType5.Name = "cbSoilType5"
        Me.cbSoilType5.Size = New System.Drawing.Size(100, 21)
        Me.cbSoilType5.TabIndex = 93
        '
        'txtFlow5
        '
        Me.txtFlow5.DecimalPlaces = 2
        Me.txtFlow5.Location = New System.Drawing.Point(217, 184)
        Me.txtFlow5.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.txtFlow5.Minimum = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.txtFlow5.Name = "txtFlow5"
        Me.txtFlow5.Size = New System.Drawing.Size(55, 20)
        Me.txtFlow5.TabIndex = 85
        Me.txtFlow5.Value = New Decimal(New Integer() {8, 0, 0, 0})
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Location = New System.Drawing.Point(153, 160)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(60, 13)
        Me.Label65.TabIndex = 82
        Me.Label65.Text = "Root depth"
        '
        'chkETEnabled5
        '
        Me.chkETEnabled5.AutoSize = True
        Me.chkETEnabled5.Location = New System.Drawing.Point(216, 266)
        Me.chkETEnabled5.Name = "chkETEnabled5"
        Me.chkETEnabled5.Size = New System.Drawing.Size(81, 17)
        Me.chkETEnabled5.TabIndex = 91
        Me.chkETEnabled5.Text = "ET enabled"
        Me.chkETEnabled5.UseVisualStyleBackColor = True
        '
        'txtRootDepth5
        '
        Me.txtRootDepth5.DecimalPlaces = 1
        Me.txtRootDepth5.Location = New System.Drawing.Point(216, 156)
        Me.txtRootDepth5.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtRootDepth5.Name = "txtRootDepth5"
        Me.txtRootDepth5.Size = New System.Drawing.Size(50, 20)
        Me.txtRootDepth5.TabIndex = 81
        Me.txtRootDepth5.Value = New Decimal(New Integer() {6, 0, 0, 0})
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.Location = New System.Drawing.Point(9, 104)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(69, 13)
        Me.Label66.TabIndex = 52
        Me.Label66.Text = "Micro climate"
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.Location = New System.Drawing.Point(9, 160)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(54, 13)
        Me.Label67.TabIndex = 80
        Me.Label67.Text = "Soil depth"
        Me.Label67.Visible = False
        '
        'cbKmc5
        '
        Me.cbKmc5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbKmc5.FormattingEnabled = True
        Me.cbKmc5.Location = New System.Drawing.Point(109, 99)
        Me.cbKmc5.Name = "cbKmc5"
        Me.cbKmc5.Size = New System.Drawing.Size(134, 21)
        Me.cbKmc5.TabIndex = 108
        '
        'Label68
        '
        Me.Label68.AutoSize = True
        Me.Label68.Location = New System.Drawing.Point(9, 217)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(51, 13)
        Me.Label68.TabIndex = 89
        Me.Label68.Text = "Slope (%)"
        '
        'cbKd5
        '
        Me.cbKd5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbKd5.FormattingEnabled = True
        Me.cbKd5.Location = New System.Drawing.Point(109, 71)
        Me.cbKd5.Name = "cbKd5"
        Me.cbKd5.Size = New System.Drawing.Size(134, 21)
        Me.cbKd5.TabIndex = 100
        '
        'cbKs5
        '
        Me.cbKs5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbKs5.FormattingEnabled = True
        Me.cbKs5.Location = New System.Drawing.Point(109, 43)
        Me.cbKs5.Name = "cbKs5"
        Me.cbKs5.Size = New System.Drawing.Size(134, 21)
        Me.cbKs5.TabIndex = 92
        '
        'Label69
        '
        Me.Label69.AutoSize = True
        Me.Label69.Location = New System.Drawing.Point(9, 76)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(67, 13)
        Me.Label69.TabIndex = 52
        Me.Label69.Text = "Plant density"
        '
        'txtSoilDepth5
        '
        Me.txtSoilDepth5.DecimalPlaces = 2
        Me.txtSoilDepth5.Location = New System.Drawing.Point(66, 156)
        Me.txtSoilDepth5.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtSoilDepth5.Name = "txtSoilDepth5"
        Me.txtSoilDepth5.Size = New System.Drawing.Size(50, 20)
        Me.txtSoilDepth5.TabIndex = 79
        Me.txtSoilDepth5.Value = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtSoilDepth5.Visible = False
        '
        'Label70
        '
        Me.Label70.AutoSize = True
        Me.Label70.Location = New System.Drawing.Point(9, 48)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(70, 13)
        Me.Label70.TabIndex = 52
        Me.Label70.Text = "Plant species"
        '
        'Label71
        '
        Me.Label71.AutoSize = True
        Me.Label71.Location = New System.Drawing.Point(9, 20)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(35, 13)
        Me.Label71.TabIndex = 0
        Me.Label71.Text = "Name"
        '
        'txtArea5
        '
        Me.txtArea5.DecimalPlaces = 2
        Me.txtArea5.Location = New System.Drawing.Point(59, 185)
        Me.txtArea5.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.txtArea5.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtArea5.Name = "txtArea5"
        Me.txtArea5.Size = New System.Drawing.Size(64, 20)
        Me.txtArea5.TabIndex = 83
        Me.txtArea5.Value = New Decimal(New Integer() {1000, 0, 0, 0})
        '
        'Label72
        '
        Me.Label72.AutoSize = True
        Me.Label72.Location = New System.Drawing.Point(9, 133)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(47, 13)
        Me.Label72.TabIndex = 76
        Me.Label72.Text = "Soil type"
        '
        'Label73
        '
        Me.Label73.AutoSize = True
        Me.Label73.Location = New System.Drawing.Point(9, 189)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(29, 13)
        Me.Label73.TabIndex = 84
        Me.Label73.Text = "Area"
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.GroupBox11)
        Me.TabPage6.Location = New System.Drawing.Point(4, 22)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage6.Size = New System.Drawing.Size(343, 352)
        Me.TabPage6.TabIndex = 5
        Me.TabPage6.Text = "Station 6"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'GroupBox11
        '
        Me.GroupBox11.Controls.Add(Me.Label74)
        Me.GroupBox11.Controls.Add(Me.Label75)
        Me.GroupBox11.Controls.Add(Me.Label76)
        Me.GroupBox11.Controls.Add(Me.Label77)
        Me.GroupBox11.Controls.Add(Me.GroupBox12)
        Me.GroupBox11.Controls.Add(Me.Label78)
        Me.GroupBox11.Controls.Add(Me.cbSlope6)
        Me.GroupBox11.Controls.Add(Me.txtEfficiency6)
        Me.GroupBox11.Controls.Add(Me.txtStationName6)
        Me.GroupBox11.Controls.Add(Me.Label79)
        Me.GroupBox11.Controls.Add(Me.cbSoilType6)
        Me.GroupBox11.Controls.Add(Me.txtFlow6)
        Me.GroupBox11.Controls.Add(Me.Label80)
        Me.GroupBox11.Controls.Add(Me.chkETEnabled6)
        Me.GroupBox11.Controls.Add(Me.txtRootDepth6)
        Me.GroupBox11.Controls.Add(Me.Label81)
        Me.GroupBox11.Controls.Add(Me.Label82)
        Me.GroupBox11.Controls.Add(Me.cbKmc6)
        Me.GroupBox11.Controls.Add(Me.Label83)
        Me.GroupBox11.Controls.Add(Me.cbKd6)
        Me.GroupBox11.Controls.Add(Me.cbKs6)
        Me.GroupBox11.Controls.Add(Me.Label84)
        Me.GroupBox11.Controls.Add(Me.txtSoilDepth6)
        Me.GroupBox11.Controls.Add(Me.Label85)
        Me.GroupBox11.Controls.Add(Me.Label86)
        Me.GroupBox11.Controls.Add(Me.txtArea6)
        Me.GroupBox11.Controls.Add(Me.Label87)
        Me.GroupBox11.Controls.Add(Me.Label88)
        Me.GroupBox11.Location = New System.Drawing.Point(20, 20)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(303, 306)
        Me.GroupBox11.TabIndex = 70
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = "Station 6"
        '
        'Label74
        '
        Me.Label74.AutoSize = True
        Me.Label74.Location = New System.Drawing.Point(274, 188)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(27, 13)
        Me.Label74.TabIndex = 113
        Me.Label74.Text = "gpm"
        '
        'Label75
        '
        Me.Label75.AutoSize = True
        Me.Label75.Location = New System.Drawing.Point(127, 189)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(25, 13)
        Me.Label75.TabIndex = 112
        Me.Label75.Text = "ft^2"
        '
        'Label76
        '
        Me.Label76.AutoSize = True
        Me.Label76.Location = New System.Drawing.Point(268, 160)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(27, 13)
        Me.Label76.TabIndex = 111
        Me.Label76.Text = "inch"
        '
        'Label77
        '
        Me.Label77.AutoSize = True
        Me.Label77.Location = New System.Drawing.Point(118, 160)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(27, 13)
        Me.Label77.TabIndex = 110
        Me.Label77.Text = "inch"
        Me.Label77.Visible = False
        '
        'GroupBox12
        '
        Me.GroupBox12.Controls.Add(Me.chkPumpStart6)
        Me.GroupBox12.Controls.Add(Me.chkMasterValve6)
        Me.GroupBox12.Location = New System.Drawing.Point(7, 246)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(200, 50)
        Me.GroupBox12.TabIndex = 109
        Me.GroupBox12.TabStop = False
        Me.GroupBox12.Text = "Control"
        '
        'chkPumpStart6
        '
        Me.chkPumpStart6.AutoSize = True
        Me.chkPumpStart6.Location = New System.Drawing.Point(14, 20)
        Me.chkPumpStart6.Name = "chkPumpStart6"
        Me.chkPumpStart6.Size = New System.Drawing.Size(78, 17)
        Me.chkPumpStart6.TabIndex = 1
        Me.chkPumpStart6.Text = "Pump Start"
        Me.chkPumpStart6.UseVisualStyleBackColor = True
        '
        'chkMasterValve6
        '
        Me.chkMasterValve6.AutoSize = True
        Me.chkMasterValve6.Location = New System.Drawing.Point(104, 20)
        Me.chkMasterValve6.Name = "chkMasterValve6"
        Me.chkMasterValve6.Size = New System.Drawing.Size(88, 17)
        Me.chkMasterValve6.TabIndex = 2
        Me.chkMasterValve6.Text = "Master Valve"
        Me.chkMasterValve6.UseVisualStyleBackColor = True
        '
        'Label78
        '
        Me.Label78.AutoSize = True
        Me.Label78.Location = New System.Drawing.Point(143, 217)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(70, 13)
        Me.Label78.TabIndex = 88
        Me.Label78.Text = "Efficiency (%)"
        '
        'cbSlope6
        '
        Me.cbSlope6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSlope6.FormattingEnabled = True
        Me.cbSlope6.Items.AddRange(New Object() {"0to3", ">4to6", ">7to12", ">13"})
        Me.cbSlope6.Location = New System.Drawing.Point(59, 213)
        Me.cbSlope6.Name = "cbSlope6"
        Me.cbSlope6.Size = New System.Drawing.Size(70, 21)
        Me.cbSlope6.TabIndex = 94
        '
        'txtEfficiency6
        '
        Me.txtEfficiency6.Location = New System.Drawing.Point(216, 213)
        Me.txtEfficiency6.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtEfficiency6.Name = "txtEfficiency6"
        Me.txtEfficiency6.Size = New System.Drawing.Size(55, 20)
        Me.txtEfficiency6.TabIndex = 87
        Me.txtEfficiency6.Value = New Decimal(New Integer() {75, 0, 0, 0})
        '
        'txtStationName6
        '
        Me.txtStationName6.Location = New System.Drawing.Point(45, 16)
        Me.txtStationName6.MaxLength = 50
        Me.txtStationName6.Name = "txtStationName6"
        Me.txtStationName6.Size = New System.Drawing.Size(198, 20)
        Me.txtStationName6.TabIndex = 3
        Me.txtStationName6.Text = "Station 6"
        '
        'Label79
        '
        Me.Label79.AutoSize = True
        Me.Label79.Location = New System.Drawing.Point(184, 187)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(29, 13)
        Me.Label79.TabIndex = 86
        Me.Label79.Text = "Flow"
        '
        'cbSoilType6
        '
        Me.cbSoilType6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSoilType6.FormattingEnabled = True
        Me.cbSoilType6.Items.AddRange(New Object() {"Clay", "Silty Clay", "Clay Loam", "Loam", "Sandy Loam", "Loamy Sand", "Sand"})
        Me.cbSoilType6.Location = New System.Drawing.Point(59, 129)
        Me.cbSoilType6.Name = "cbSoilType6"
        Me.cbSoilType6.Size = New System.Drawing.Size(100, 21)
        Me.cbSoilType6.TabIndex = 93
        '
        'txtFlow6
        '
        Me.txtFlow6.DecimalPlaces = 2
        Me.txtFlow6.Location = New System.Drawing.Point(217, 184)
        Me.txtFlow6.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.txtFlow6.Minimum = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.txtFlow6.Name = "txtFlow6"
        Me.txtFlow6.Size = New System.Drawing.Size(55, 20)
        Me.txtFlow6.TabIndex = 85
        Me.txtFlow6.Value = New Decimal(New Integer() {8, 0, 0, 0})
        '
        'Label80
        '
        Me.Label80.AutoSize = True
        Me.Label80.Location = New System.Drawing.Point(153, 160)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(60, 13)
        Me.Label80.TabIndex = 82
        Me.Label80.Text = "Root depth"
        '
        'chkETEnabled6
        '
        Me.chkETEnabled6.AutoSize = True
        Me.chkETEnabled6.Location = New System.Drawing.Point(216, 266)
        Me.chkETEnabled6.Name = "chkETEnabled6"
        Me.chkETEnabled6.Size = New System.Drawing.Size(81, 17)
        Me.chkETEnabled6.TabIndex = 91
        Me.chkETEnabled6.Text = "ET enabled"
        Me.chkETEnabled6.UseVisualStyleBackColor = True
        '
        'txtRootDepth6
        '
        Me.txtRootDepth6.DecimalPlaces = 1
        Me.txtRootDepth6.Location = New System.Drawing.Point(216, 156)
        Me.txtRootDepth6.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtRootDepth6.Name = "txtRootDepth6"
        Me.txtRootDepth6.Size = New System.Drawing.Size(50, 20)
        Me.txtRootDepth6.TabIndex = 81
        Me.txtRootDepth6.Value = New Decimal(New Integer() {6, 0, 0, 0})
        '
        'Label81
        '
        Me.Label81.AutoSize = True
        Me.Label81.Location = New System.Drawing.Point(9, 104)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(69, 13)
        Me.Label81.TabIndex = 52
        Me.Label81.Text = "Micro climate"
        '
        'Label82
        '
        Me.Label82.AutoSize = True
        Me.Label82.Location = New System.Drawing.Point(9, 160)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(54, 13)
        Me.Label82.TabIndex = 80
        Me.Label82.Text = "Soil depth"
        Me.Label82.Visible = False
        '
        'cbKmc6
        '
        Me.cbKmc6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbKmc6.FormattingEnabled = True
        Me.cbKmc6.Location = New System.Drawing.Point(109, 99)
        Me.cbKmc6.Name = "cbKmc6"
        Me.cbKmc6.Size = New System.Drawing.Size(134, 21)
        Me.cbKmc6.TabIndex = 108
        '
        'Label83
        '
        Me.Label83.AutoSize = True
        Me.Label83.Location = New System.Drawing.Point(9, 217)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(51, 13)
        Me.Label83.TabIndex = 89
        Me.Label83.Text = "Slope (%)"
        '
        'cbKd6
        '
        Me.cbKd6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbKd6.FormattingEnabled = True
        Me.cbKd6.Location = New System.Drawing.Point(109, 71)
        Me.cbKd6.Name = "cbKd6"
        Me.cbKd6.Size = New System.Drawing.Size(134, 21)
        Me.cbKd6.TabIndex = 100
        '
        'cbKs6
        '
        Me.cbKs6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbKs6.FormattingEnabled = True
        Me.cbKs6.Location = New System.Drawing.Point(109, 43)
        Me.cbKs6.Name = "cbKs6"
        Me.cbKs6.Size = New System.Drawing.Size(134, 21)
        Me.cbKs6.TabIndex = 92
        '
        'Label84
        '
        Me.Label84.AutoSize = True
        Me.Label84.Location = New System.Drawing.Point(9, 76)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(67, 13)
        Me.Label84.TabIndex = 52
        Me.Label84.Text = "Plant density"
        '
        'txtSoilDepth6
        '
        Me.txtSoilDepth6.DecimalPlaces = 2
        Me.txtSoilDepth6.Location = New System.Drawing.Point(66, 156)
        Me.txtSoilDepth6.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtSoilDepth6.Name = "txtSoilDepth6"
        Me.txtSoilDepth6.Size = New System.Drawing.Size(50, 20)
        Me.txtSoilDepth6.TabIndex = 79
        Me.txtSoilDepth6.Value = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtSoilDepth6.Visible = False
        '
        'Label85
        '
        Me.Label85.AutoSize = True
        Me.Label85.Location = New System.Drawing.Point(9, 48)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(70, 13)
        Me.Label85.TabIndex = 52
        Me.Label85.Text = "Plant species"
        '
        'Label86
        '
        Me.Label86.AutoSize = True
        Me.Label86.Location = New System.Drawing.Point(9, 20)
        Me.Label86.Name = "Label86"
        Me.Label86.Size = New System.Drawing.Size(35, 13)
        Me.Label86.TabIndex = 0
        Me.Label86.Text = "Name"
        '
        'txtArea6
        '
        Me.txtArea6.DecimalPlaces = 2
        Me.txtArea6.Location = New System.Drawing.Point(59, 185)
        Me.txtArea6.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.txtArea6.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtArea6.Name = "txtArea6"
        Me.txtArea6.Size = New System.Drawing.Size(64, 20)
        Me.txtArea6.TabIndex = 83
        Me.txtArea6.Value = New Decimal(New Integer() {1000, 0, 0, 0})
        '
        'Label87
        '
        Me.Label87.AutoSize = True
        Me.Label87.Location = New System.Drawing.Point(9, 133)
        Me.Label87.Name = "Label87"
        Me.Label87.Size = New System.Drawing.Size(47, 13)
        Me.Label87.TabIndex = 76
        Me.Label87.Text = "Soil type"
        '
        'Label88
        '
        Me.Label88.AutoSize = True
        Me.Label88.Location = New System.Drawing.Point(9, 189)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(29, 13)
        Me.Label88.TabIndex = 84
        Me.Label88.Text = "Area"
        '
        'TabPage7
        '
        Me.TabPage7.Controls.Add(Me.GroupBox13)
        Me.TabPage7.Location = New System.Drawing.Point(4, 22)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage7.Size = New System.Drawing.Size(343, 352)
        Me.TabPage7.TabIndex = 6
        Me.TabPage7.Text = "Station 7"
        Me.TabPage7.UseVisualStyleBackColor = True
        '
        'GroupBox13
        '
        Me.GroupBox13.Controls.Add(Me.Label89)
        Me.GroupBox13.Controls.Add(Me.Label90)
        Me.GroupBox13.Controls.Add(Me.Label91)
        Me.GroupBox13.Controls.Add(Me.Label96)
        Me.GroupBox13.Controls.Add(Me.GroupBox14)
        Me.GroupBox13.Controls.Add(Me.Label97)
        Me.GroupBox13.Controls.Add(Me.cbSlope7)
        Me.GroupBox13.Controls.Add(Me.txtEfficiency7)
        Me.GroupBox13.Controls.Add(Me.txtStationName7)
        Me.GroupBox13.Controls.Add(Me.Label98)
        Me.GroupBox13.Controls.Add(Me.cbSoilType7)
        Me.GroupBox13.Controls.Add(Me.txtFlow7)
        Me.GroupBox13.Controls.Add(Me.Label99)
        Me.GroupBox13.Controls.Add(Me.chkETEnabled7)
        Me.GroupBox13.Controls.Add(Me.txtRootDepth7)
        Me.GroupBox13.Controls.Add(Me.Label100)
        Me.GroupBox13.Controls.Add(Me.Label101)
        Me.GroupBox13.Controls.Add(Me.cbKmc7)
        Me.GroupBox13.Controls.Add(Me.Label102)
        Me.GroupBox13.Controls.Add(Me.cbKd7)
        Me.GroupBox13.Controls.Add(Me.cbKs7)
        Me.GroupBox13.Controls.Add(Me.Label103)
        Me.GroupBox13.Controls.Add(Me.txtSoilDepth7)
        Me.GroupBox13.Controls.Add(Me.Label104)
        Me.GroupBox13.Controls.Add(Me.Label105)
        Me.GroupBox13.Controls.Add(Me.txtArea7)
        Me.GroupBox13.Controls.Add(Me.Label106)
        Me.GroupBox13.Controls.Add(Me.Label107)
        Me.GroupBox13.Location = New System.Drawing.Point(20, 20)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.Size = New System.Drawing.Size(303, 306)
        Me.GroupBox13.TabIndex = 70
        Me.GroupBox13.TabStop = False
        Me.GroupBox13.Text = "Station 7"
        '
        'Label89
        '
        Me.Label89.AutoSize = True
        Me.Label89.Location = New System.Drawing.Point(274, 188)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New System.Drawing.Size(27, 13)
        Me.Label89.TabIndex = 113
        Me.Label89.Text = "gpm"
        '
        'Label90
        '
        Me.Label90.AutoSize = True
        Me.Label90.Location = New System.Drawing.Point(127, 189)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New System.Drawing.Size(25, 13)
        Me.Label90.TabIndex = 112
        Me.Label90.Text = "ft^2"
        '
        'Label91
        '
        Me.Label91.AutoSize = True
        Me.Label91.Location = New System.Drawing.Point(268, 160)
        Me.Label91.Name = "Label91"
        Me.Label91.Size = New System.Drawing.Size(27, 13)
        Me.Label91.TabIndex = 111
        Me.Label91.Text = "inch"
        '
        'Label96
        '
        Me.Label96.AutoSize = True
        Me.Label96.Location = New System.Drawing.Point(118, 160)
        Me.Label96.Name = "Label96"
        Me.Label96.Size = New System.Drawing.Size(27, 13)
        Me.Label96.TabIndex = 110
        Me.Label96.Text = "inch"
        Me.Label96.Visible = False
        '
        'GroupBox14
        '
        Me.GroupBox14.Controls.Add(Me.chkPumpStart7)
        Me.GroupBox14.Controls.Add(Me.chkMasterValve7)
        Me.GroupBox14.Location = New System.Drawing.Point(7, 246)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.Size = New System.Drawing.Size(200, 50)
        Me.GroupBox14.TabIndex = 109
        Me.GroupBox14.TabStop = False
        Me.GroupBox14.Text = "Control"
        '
        'chkPumpStart7
        '
        Me.chkPumpStart7.AutoSize = True
        Me.chkPumpStart7.Location = New System.Drawing.Point(14, 20)
        Me.chkPumpStart7.Name = "chkPumpStart7"
        Me.chkPumpStart7.Size = New System.Drawing.Size(78, 17)
        Me.chkPumpStart7.TabIndex = 1
        Me.chkPumpStart7.Text = "Pump Start"
        Me.chkPumpStart7.UseVisualStyleBackColor = True
        '
        'chkMasterValve7
        '
        Me.chkMasterValve7.AutoSize = True
        Me.chkMasterValve7.Location = New System.Drawing.Point(104, 20)
        Me.chkMasterValve7.Name = "chkMasterValve7"
        Me.chkMasterValve7.Size = New System.Drawing.Size(88, 17)
        Me.chkMasterValve7.TabIndex = 2
        Me.chkMasterValve7.Text = "Master Valve"
        Me.chkMasterValve7.UseVisualStyleBackColor = True
        '
        'Label97
        '
        Me.Label97.AutoSize = True
        Me.Label97.Location = New System.Drawing.Point(143, 217)
        Me.Label97.Name = "Label97"
        Me.Label97.Size = New System.Drawing.Size(70, 13)
        Me.Label97.TabIndex = 88
        Me.Label97.Text = "Efficiency (%)"
        '
        'cbSlope7
        '
        Me.cbSlope7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSlope7.FormattingEnabled = True
        Me.cbSlope7.Items.AddRange(New Object() {"0to3", ">4to6", ">7to12", ">13"})
        Me.cbSlope7.Location = New System.Drawing.Point(59, 213)
        Me.cbSlope7.Name = "cbSlope7"
        Me.cbSlope7.Size = New System.Drawing.Size(70, 21)
        Me.cbSlope7.TabIndex = 94
        '
        'txtEfficiency7
        '
        Me.txtEfficiency7.Location = New System.Drawing.Point(216, 213)
        Me.txtEfficiency7.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtEfficiency7.Name = "txtEfficiency7"
        Me.txtEfficiency7.Size = New System.Drawing.Size(55, 20)
        Me.txtEfficiency7.TabIndex = 87
        Me.txtEfficiency7.Value = New Decimal(New Integer() {75, 0, 0, 0})
        '
        'txtStationName7
        '
        Me.txtStationName7.Location = New System.Drawing.Point(45, 16)
        Me.txtStationName7.MaxLength = 50
        Me.txtStationName7.Name = "txtStationName7"
        Me.txtStationName7.Size = New System.Drawing.Size(198, 20)
        Me.txtStationName7.TabIndex = 3
        Me.txtStationName7.Text = "Station 7"
        '
        'Label98
        '
        Me.Label98.AutoSize = True
        Me.Label98.Location = New System.Drawing.Point(184, 187)
        Me.Label98.Name = "Label98"
        Me.Label98.Size = New System.Drawing.Size(29, 13)
        Me.Label98.TabIndex = 86
        Me.Label98.Text = "Flow"
        '
        'cbSoilType7
        '
        Me.cbSoilType7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSoilType7.FormattingEnabled = True
        Me.cbSoilType7.Items.AddRange(New Object() {"Clay", "Silty Clay", "Clay Loam", "Loam", "Sandy Loam", "Loamy Sand", "Sand"})
        Me.cbSoilType7.Location = New System.Drawing.Point(59, 129)
        Me.cbSoilType7.Name = "cbSoilType7"
        Me.cbSoilType7.Size = New System.Drawing.Size(100, 21)
        Me.cbSoilType7.TabIndex = 93
        '
        'txtFlow7
        '
        Me.txtFlow7.DecimalPlaces = 2
        Me.txtFlow7.Location = New System.Drawing.Point(217, 184)
        Me.txtFlow7.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.txtFlow7.Minimum = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.txtFlow7.Name = "txtFlow7"
        Me.txtFlow7.Size = New System.Drawing.Size(55, 20)
        Me.txtFlow7.TabIndex = 85
        Me.txtFlow7.Value = New Decimal(New Integer() {8, 0, 0, 0})
        '
        'Label99
        '
        Me.Label99.AutoSize = True
        Me.Label99.Location = New System.Drawing.Point(153, 160)
        Me.Label99.Name = "Label99"
        Me.Label99.Size = New System.Drawing.Size(60, 13)
        Me.Label99.TabIndex = 82
        Me.Label99.Text = "Root depth"
        '
        'chkETEnabled7
        '
        Me.chkETEnabled7.AutoSize = True
        Me.chkETEnabled7.Location = New System.Drawing.Point(216, 266)
        Me.chkETEnabled7.Name = "chkETEnabled7"
        Me.chkETEnabled7.Size = New System.Drawing.Size(81, 17)
        Me.chkETEnabled7.TabIndex = 91
        Me.chkETEnabled7.Text = "ET enabled"
        Me.chkETEnabled7.UseVisualStyleBackColor = True
        '
        'txtRootDepth7
        '
        Me.txtRootDepth7.DecimalPlaces = 1
        Me.txtRootDepth7.Location = New System.Drawing.Point(216, 156)
        Me.txtRootDepth7.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtRootDepth7.Name = "txtRootDepth7"
        Me.txtRootDepth7.Size = New System.Drawing.Size(50, 20)
        Me.txtRootDepth7.TabIndex = 81
        Me.txtRootDepth7.Value = New Decimal(New Integer() {6, 0, 0, 0})
        '
        'Label100
        '
        Me.Label100.AutoSize = True
        Me.Label100.Location = New System.Drawing.Point(9, 104)
        Me.Label100.Name = "Label100"
        Me.Label100.Size = New System.Drawing.Size(69, 13)
        Me.Label100.TabIndex = 52
        Me.Label100.Text = "Micro climate"
        '
        'Label101
        '
        Me.Label101.AutoSize = True
        Me.Label101.Location = New System.Drawing.Point(9, 160)
        Me.Label101.Name = "Label101"
        Me.Label101.Size = New System.Drawing.Size(54, 13)
        Me.Label101.TabIndex = 80
        Me.Label101.Text = "Soil depth"
        Me.Label101.Visible = False
        '
        'cbKmc7
        '
        Me.cbKmc7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbKmc7.FormattingEnabled = True
        Me.cbKmc7.Location = New System.Drawing.Point(109, 99)
        Me.cbKmc7.Name = "cbKmc7"
        Me.cbKmc7.Size = New System.Drawing.Size(134, 21)
        Me.cbKmc7.TabIndex = 108
        '
        'Label102
        '
        Me.Label102.AutoSize = True
        Me.Label102.Location = New System.Drawing.Point(9, 217)
        Me.Label102.Name = "Label102"
        Me.Label102.Size = New System.Drawing.Size(51, 13)
        Me.Label102.TabIndex = 89
        Me.Label102.Text = "Slope (%)"
        '
        'cbKd7
        '
        Me.cbKd7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbKd7.FormattingEnabled = True
        Me.cbKd7.Location = New System.Drawing.Point(109, 71)
        Me.cbKd7.Name = "cbKd7"
        Me.cbKd7.Size = New System.Drawing.Size(134, 21)
        Me.cbKd7.TabIndex = 100
        '
        'cbKs7
        '
        Me.cbKs7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbKs7.FormattingEnabled = True
        Me.cbKs7.Location = New System.Drawing.Point(109, 43)
        Me.cbKs7.Name = "cbKs7"
        Me.cbKs7.Size = New System.Drawing.Size(134, 21)
        Me.cbKs7.TabIndex = 92
        '
        'Label103
        '
        Me.Label103.AutoSize = True
        Me.Label103.Location = New System.Drawing.Point(9, 76)
        Me.Label103.Name = "Label103"
        Me.Label103.Size = New System.Drawing.Size(67, 13)
        Me.Label103.TabIndex = 52
        Me.Label103.Text = "Plant density"
        '
        'txtSoilDepth7
        '
        Me.txtSoilDepth7.DecimalPlaces = 2
        Me.txtSoilDepth7.Location = New System.Drawing.Point(66, 156)
        Me.txtSoilDepth7.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtSoilDepth7.Name = "txtSoilDepth7"
        Me.txtSoilDepth7.Size = New System.Drawing.Size(50, 20)
        Me.txtSoilDepth7.TabIndex = 79
        Me.txtSoilDepth7.Value = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtSoilDepth7.Visible = False
        '
        'Label104
        '
        Me.Label104.AutoSize = True
        Me.Label104.Location = New System.Drawing.Point(9, 48)
        Me.Label104.Name = "Label104"
        Me.Label104.Size = New System.Drawing.Size(70, 13)
        Me.Label104.TabIndex = 52
        Me.Label104.Text = "Plant species"
        '
        'Label105
        '
        Me.Label105.AutoSize = True
        Me.Label105.Location = New System.Drawing.Point(9, 20)
        Me.Label105.Name = "Label105"
        Me.Label105.Size = New System.Drawing.Size(35, 13)
        Me.Label105.TabIndex = 0
        Me.Label105.Text = "Name"
        '
        'txtArea7
        '
        Me.txtArea7.DecimalPlaces = 2
        Me.txtArea7.Location = New System.Drawing.Point(59, 185)
        Me.txtArea7.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.txtArea7.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtArea7.Name = "txtArea7"
        Me.txtArea7.Size = New System.Drawing.Size(64, 20)
        Me.txtArea7.TabIndex = 83
        Me.txtArea7.Value = New Decimal(New Integer() {1000, 0, 0, 0})
        '
        'Label106
        '
        Me.Label106.AutoSize = True
        Me.Label106.Location = New System.Drawing.Point(9, 133)
        Me.Label106.Name = "Label106"
        Me.Label106.Size = New System.Drawing.Size(47, 13)
        Me.Label106.TabIndex = 76
        Me.Label106.Text = "Soil type"
        '
        'Label107
        '
        Me.Label107.AutoSize = True
        Me.Label107.Location = New System.Drawing.Point(9, 189)
        Me.Label107.Name = "Label107"
        Me.Label107.Size = New System.Drawing.Size(29, 13)
        Me.Label107.TabIndex = 84
        Me.Label107.Text = "Area"
        '
        'TabPage8
        '
        Me.TabPage8.Controls.Add(Me.GroupBox15)
        Me.TabPage8.Location = New System.Drawing.Point(4, 22)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage8.Size = New System.Drawing.Size(343, 352)
        Me.TabPage8.TabIndex = 7
        Me.TabPage8.Text = "Station 8"
        Me.TabPage8.UseVisualStyleBackColor = True
        '
        'GroupBox15
        '
        Me.GroupBox15.Controls.Add(Me.Label108)
        Me.GroupBox15.Controls.Add(Me.Label109)
        Me.GroupBox15.Controls.Add(Me.Label110)
        Me.GroupBox15.Controls.Add(Me.Label111)
        Me.GroupBox15.Controls.Add(Me.GroupBox16)
        Me.GroupBox15.Controls.Add(Me.Label112)
        Me.GroupBox15.Controls.Add(Me.cbSlope8)
        Me.GroupBox15.Controls.Add(Me.txtEfficiency8)
        Me.GroupBox15.Controls.Add(Me.txtStationName8)
        Me.GroupBox15.Controls.Add(Me.Label113)
        Me.GroupBox15.Controls.Add(Me.cbSoilType8)
        Me.GroupBox15.Controls.Add(Me.txtFlow8)
        Me.GroupBox15.Controls.Add(Me.Label114)
        Me.GroupBox15.Controls.Add(Me.chkETEnabled8)
        Me.GroupBox15.Controls.Add(Me.txtRootDepth8)
        Me.GroupBox15.Controls.Add(Me.Label115)
        Me.GroupBox15.Controls.Add(Me.Label116)
        Me.GroupBox15.Controls.Add(Me.cbKmc8)
        Me.GroupBox15.Controls.Add(Me.Label117)
        Me.GroupBox15.Controls.Add(Me.cbKd8)
        Me.GroupBox15.Controls.Add(Me.cbKs8)
        Me.GroupBox15.Controls.Add(Me.Label118)
        Me.GroupBox15.Controls.Add(Me.txtSoilDepth8)
        Me.GroupBox15.Controls.Add(Me.Label119)
        Me.GroupBox15.Controls.Add(Me.Label120)
        Me.GroupBox15.Controls.Add(Me.txtArea8)
        Me.GroupBox15.Controls.Add(Me.Label121)
        Me.GroupBox15.Controls.Add(Me.Label122)
        Me.GroupBox15.Location = New System.Drawing.Point(20, 20)
        Me.GroupBox15.Name = "GroupBox15"
        Me.GroupBox15.Size = New System.Drawing.Size(303, 306)
        Me.GroupBox15.TabIndex = 70
        Me.GroupBox15.TabStop = False
        Me.GroupBox15.Text = "Station 8"
        '
        'Label108
        '
        Me.Label108.AutoSize = True
        Me.Label108.Location = New System.Drawing.Point(274, 188)
        Me.Label108.Name = "Label108"
        Me.Label108.Size = New System.Drawing.Size(27, 13)
        Me.Label108.TabIndex = 113
        Me.Label108.Text = "gpm"
        '
        'Label109
        '
        Me.Label109.AutoSize = True
        Me.Label109.Location = New System.Drawing.Point(127, 189)
        Me.Label109.Name = "Label109"
        Me.Label109.Size = New System.Drawing.Size(25, 13)
        Me.Label109.TabIndex = 112
        Me.Label109.Text = "ft^2"
        '
        'Label110
        '
        Me.Label110.AutoSize = True
        Me.Label110.Location = New System.Drawing.Point(268, 160)
        Me.Label110.Name = "Label110"
        Me.Label110.Size = New System.Drawing.Size(27, 13)
        Me.Label110.TabIndex = 111
        Me.Label110.Text = "inch"
        '
        'Label111
        '
        Me.Label111.AutoSize = True
        Me.Label111.Location = New System.Drawing.Point(118, 160)
        Me.Label111.Name = "Label111"
        Me.Label111.Size = New System.Drawing.Size(27, 13)
        Me.Label111.TabIndex = 110
        Me.Label111.Text = "inch"
        Me.Label111.Visible = False
        '
        'GroupBox16
        '
        Me.GroupBox16.Controls.Add(Me.chkPumpStart8)
        Me.GroupBox16.Controls.Add(Me.chkMasterValve8)
        Me.GroupBox16.Location = New System.Drawing.Point(7, 246)
        Me.GroupBox16.Name = "GroupBox16"
        Me.GroupBox16.Size = New System.Drawing.Size(200, 50)
        Me.GroupBox16.TabIndex = 109
        Me.GroupBox16.TabStop = False
        Me.GroupBox16.Text = "Control"
        '
        'chkPumpStart8
        '
        Me.chkPumpStart8.AutoSize = True
        Me.chkPumpStart8.Location = New System.Drawing.Point(14, 20)
        Me.chkPumpStart8.Name = "chkPumpStart8"
        Me.chkPumpStart8.Size = New System.Drawing.Size(78, 17)
        Me.chkPumpStart8.TabIndex = 1
        Me.chkPumpStart8.Text = "Pump Start"
        Me.chkPumpStart8.UseVisualStyleBackColor = True
        '
        'chkMasterValve8
        '
        Me.chkMasterValve8.AutoSize = True
        Me.chkMasterValve8.Location = New System.Drawing.Point(104, 20)
        Me.chkMasterValve8.Name = "chkMasterValve8"
        Me.chkMasterValve8.Size = New System.Drawing.Size(88, 17)
        Me.chkMasterValve8.TabIndex = 2
        Me.chkMasterValve8.Text = "Master Valve"
        Me.chkMasterValve8.UseVisualStyleBackColor = True
        '
        'Label112
        '
        Me.Label112.AutoSize = True
        Me.Label112.Location = New System.Drawing.Point(143, 217)
        Me.Label112.Name = "Label112"
        Me.Label112.Size = New System.Drawing.Size(70, 13)
        Me.Label112.TabIndex = 88
        Me.Label112.Text = "Efficiency (%)"
        '
        'cbSlope8
        '
        Me.cbSlope8.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSlope8.FormattingEnabled = True
        Me.cbSlope8.Items.AddRange(New Object() {"0to3", ">4to6", ">7to12", ">13"})
        Me.cbSlope8.Location = New System.Drawing.Point(59, 213)
        Me.cbSlope8.Name = "cbSlope8"
        Me.cbSlope8.Size = New System.Drawing.Size(70, 21)
        Me.cbSlope8.TabIndex = 94
        '
        'txtEfficiency8
        '
        Me.txtEfficiency8.Location = New System.Drawing.Point(216, 213)
        Me.txtEfficiency8.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtEfficiency8.Name = "txtEfficiency8"
        Me.txtEfficiency8.Size = New System.Drawing.Size(55, 20)
        Me.txtEfficiency8.TabIndex = 87
        Me.txtEfficiency8.Value = New Decimal(New Integer() {75, 0, 0, 0})
        '
        'txtStationName8
        '
        Me.txtStationName8.Location = New System.Drawing.Point(45, 16)
        Me.txtStationName8.MaxLength = 50
        Me.txtStationName8.Name = "txtStationName8"
        Me.txtStationName8.Size = New System.Drawing.Size(198, 20)
        Me.txtStationName8.TabIndex = 3
        Me.txtStationName8.Text = "Station 8"
        '
        'Label113
        '
        Me.Label113.AutoSize = True
        Me.Label113.Location = New System.Drawing.Point(184, 187)
        Me.Label113.Name = "Label113"
        Me.Label113.Size = New System.Drawing.Size(29, 13)
        Me.Label113.TabIndex = 86
        Me.Label113.Text = "Flow"
        '
        'cbSoilType8
        '
        Me.cbSoilType8.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSoilType8.FormattingEnabled = True
        Me.cbSoilType8.Items.AddRange(New Object() {"Clay", "Silty Clay", "Clay Loam", "Loam", "Sandy Loam", "Loamy Sand", "Sand"})
        Me.cbSoilType8.Location = New System.Drawing.Point(59, 129)
        Me.cbSoilType8.Name = "cbSoilType8"
        Me.cbSoilType8.Size = New System.Drawing.Size(100, 21)
        Me.cbSoilType8.TabIndex = 93
        '
        'txtFlow8
        '
        Me.txtFlow8.DecimalPlaces = 2
        Me.txtFlow8.Location = New System.Drawing.Point(217, 184)
        Me.txtFlow8.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.txtFlow8.Minimum = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.txtFlow8.Name = "txtFlow8"
        Me.txtFlow8.Size = New System.Drawing.Size(55, 20)
        Me.txtFlow8.TabIndex = 85
        Me.txtFlow8.Value = New Decimal(New Integer() {8, 0, 0, 0})
        '
        'Label114
        '
        Me.Label114.AutoSize = True
        Me.Label114.Location = New System.Drawing.Point(153, 160)
        Me.Label114.Name = "Label114"
        Me.Label114.Size = New System.Drawing.Size(60, 13)
        Me.Label114.TabIndex = 82
        Me.Label114.Text = "Root depth"
        '
        'chkETEnabled8
        '
        Me.chkETEnabled8.AutoSize = True
        Me.chkETEnabled8.Location = New System.Drawing.Point(216, 266)
        Me.chkETEnabled8.Name = "chkETEnabled8"
        Me.chkETEnabled8.Size = New System.Drawing.Size(81, 17)
        Me.chkETEnabled8.TabIndex = 91
        Me.chkETEnabled8.Text = "ET enabled"
        Me.chkETEnabled8.UseVisualStyleBackColor = True
        '
        'txtRootDepth8
        '
        Me.txtRootDepth8.DecimalPlaces = 1
        Me.txtRootDepth8.Location = New System.Drawing.Point(216, 156)
        Me.txtRootDepth8.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtRootDepth8.Name = "txtRootDepth8"
        Me.txtRootDepth8.Size = New System.Drawing.Size(50, 20)
        Me.txtRootDepth8.TabIndex = 81
        Me.txtRootDepth8.Value = New Decimal(New Integer() {6, 0, 0, 0})
        '
        'Label115
        '
        Me.Label115.AutoSize = True
        Me.Label115.Location = New System.Drawing.Point(9, 104)
        Me.Label115.Name = "Label115"
        Me.Label115.Size = New System.Drawing.Size(69, 13)
        Me.Label115.TabIndex = 52
        Me.Label115.Text = "Micro climate"
        '
        'Label116
        '
        Me.Label116.AutoSize = True
        Me.Label116.Location = New System.Drawing.Point(9, 160)
        Me.Label116.Name = "Label116"
        Me.Label116.Size = New System.Drawing.Size(54, 13)
        Me.Label116.TabIndex = 80
        Me.Label116.Text = "Soil depth"
        Me.Label116.Visible = False
        '
        'cbKmc8
        '
        Me.cbKmc8.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbKmc8.FormattingEnabled = True
        Me.cbKmc8.Location = New System.Drawing.Point(109, 99)
        Me.cbKmc8.Name = "cbKmc8"
        Me.cbKmc8.Size = New System.Drawing.Size(134, 21)
        Me.cbKmc8.TabIndex = 108
        '
        'Label117
        '
        Me.Label117.AutoSize = True
        Me.Label117.Location = New System.Drawing.Point(9, 217)
        Me.Label117.Name = "Label117"
        Me.Label117.Size = New System.Drawing.Size(51, 13)
        Me.Label117.TabIndex = 89
        Me.Label117.Text = "Slope (%)"
        '
        'cbKd8
        '
        Me.cbKd8.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbKd8.FormattingEnabled = True
        Me.cbKd8.Location = New System.Drawing.Point(109, 71)
        Me.cbKd8.Name = "cbKd8"
        Me.cbKd8.Size = New System.Drawing.Size(134, 21)
        Me.cbKd8.TabIndex = 100
        '
        'cbKs8
        '
        Me.cbKs8.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbKs8.FormattingEnabled = True
        Me.cbKs8.Location = New System.Drawing.Point(109, 43)
        Me.cbKs8.Name = "cbKs8"
        Me.cbKs8.Size = New System.Drawing.Size(134, 21)
        Me.cbKs8.TabIndex = 92
        '
        'Label118
        '
        Me.Label118.AutoSize = True
        Me.Label118.Location = New System.Drawing.Point(9, 76)
        Me.Label118.Name = "Label118"
        Me.Label118.Size = New System.Drawing.Size(67, 13)
        Me.Label118.TabIndex = 52
        Me.Label118.Text = "Plant density"
        '
        'txtSoilDepth8
        '
        Me.txtSoilDepth8.DecimalPlaces = 2
        Me.txtSoilDepth8.Location = New System.Drawing.Point(66, 156)
        Me.txtSoilDepth8.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtSoilDepth8.Name = "txtSoilDepth8"
        Me.txtSoilDepth8.Size = New System.Drawing.Size(50, 20)
        Me.txtSoilDepth8.TabIndex = 79
        Me.txtSoilDepth8.Value = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtSoilDepth8.Visible = False
        '
        'Label119
        '
        Me.Label119.AutoSize = True
        Me.Label119.Location = New System.Drawing.Point(9, 48)
        Me.Label119.Name = "Label119"
        Me.Label119.Size = New System.Drawing.Size(70, 13)
        Me.Label119.TabIndex = 52
        Me.Label119.Text = "Plant species"
        '
        'Label120
        '
        Me.Label120.AutoSize = True
        Me.Label120.Location = New System.Drawing.Point(9, 20)
        Me.Label120.Name = "Label120"
        Me.Label120.Size = New System.Drawing.Size(35, 13)
        Me.Label120.TabIndex = 0
        Me.Label120.Text = "Name"
        '
        'txtArea8
        '
        Me.txtArea8.DecimalPlaces = 2
        Me.txtArea8.Location = New System.Drawing.Point(59, 185)
        Me.txtArea8.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.txtArea8.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtArea8.Name = "txtArea8"
        Me.txtArea8.Size = New System.Drawing.Size(64, 20)
        Me.txtArea8.TabIndex = 83
        Me.txtArea8.Value = New Decimal(New Integer() {1000, 0, 0, 0})
        '
        'Label121
        '
        Me.Label121.AutoSize = True
        Me.Label121.Location = New System.Drawing.Point(9, 133)
        Me.Label121.Name = "Label121"
        Me.Label121.Size = New System.Drawing.Size(47, 13)
        Me.Label121.TabIndex = 76
        Me.Label121.Text = "Soil type"
        '
        'Label122
        '
        Me.Label122.AutoSize = True
        Me.Label122.Location = New System.Drawing.Point(9, 189)
        Me.Label122.Name = "Label122"
        Me.Label122.Size = New System.Drawing.Size(29, 13)
        Me.Label122.TabIndex = 84
        Me.Label122.Text = "Area"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(280, 542)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(290, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Copyright © 2011 Alnenia Systems Inc. All rights reserved. "
        '
        'frmTimerSetup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(862, 587)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "frmTimerSetup"
        Me.Text = "frmTimerSetup"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        CType(Me.txtEfficiency1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFlow1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRootDepth1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSoilDepth1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtArea1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.txtEfficiency2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFlow2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRootDepth2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSoilDepth2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtArea2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        CType(Me.txtEfficiency3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFlow3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRootDepth3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSoilDepth3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtArea3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage4.ResumeLayout(False)
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        CType(Me.txtEfficiency4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFlow4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRootDepth4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSoilDepth4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtArea4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage5.ResumeLayout(False)
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        CType(Me.txtEfficiency5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFlow5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRootDepth5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSoilDepth5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtArea5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage6.ResumeLayout(False)
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox11.PerformLayout()
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBox12.PerformLayout()
        CType(Me.txtEfficiency6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFlow6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRootDepth6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSoilDepth6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtArea6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage7.ResumeLayout(False)
        Me.GroupBox13.ResumeLayout(False)
        Me.GroupBox13.PerformLayout()
        Me.GroupBox14.ResumeLayout(False)
        Me.GroupBox14.PerformLayout()
        CType(Me.txtEfficiency7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFlow7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRootDepth7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSoilDepth7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtArea7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage8.ResumeLayout(False)
        Me.GroupBox15.ResumeLayout(False)
        Me.GroupBox15.PerformLayout()
        Me.GroupBox16.ResumeLayout(False)
        Me.GroupBox16.PerformLayout()
        CType(Me.txtEfficiency8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFlow8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRootDepth8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSoilDepth8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtArea8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
