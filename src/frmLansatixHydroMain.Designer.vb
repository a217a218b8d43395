Partial Class frmLansatixHydroMain
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLansatixHydroMain))
        Me.lblProjectNumber = New System.Windows.Forms.Label()
        Me.txtProjectNumber = New System.Windows.Forms.TextBox()
        Me.lblCounty = New System.Windows.Forms.Label()
        Me.txtCounty = New System.Windows.Forms.TextBox()
        Me.txtNameOfStream = New System.Windows.Forms.TextBox()
        Me.lblNameOfStream = New System.Windows.Forms.Label()
        Me.txtLocation = New System.Windows.Forms.TextBox()
        Me.lblLocation = New System.Windows.Forms.Label()
        Me.lblSiteIs = New System.Windows.Forms.Label()
        Me.cboSiteLocation = New System.Windows.Forms.ComboBox()
        Me.lblArea = New System.Windows.Forms.Label()
        Me.lblPercentImperviousness = New System.Windows.Forms.Label()
        Me.txtPercentImperviousness = New System.Windows.Forms.TextBox()
        Me.lblFallLine = New System.Windows.Forms.Label()
        Me.cboFallLineLocation = New System.Windows.Forms.ComboBox()
        Me.lblFallLine2 = New System.Windows.Forms.Label()
        Me.btnViewFallLineMap = New System.Windows.Forms.Button()
        Me.chkCreateHydrographs = New System.Windows.Forms.CheckBox()
        Me.tcMethod = New System.Windows.Forms.TabControl()
        Me.tpRationalMethod = New System.Windows.Forms.TabPage()
        Me.btnRmCalculate = New System.Windows.Forms.Button()
        Me.txtRmTcFactor = New System.Windows.Forms.TextBox()
        Me.cboRmTcFactor = New System.Windows.Forms.ComboBox()
        Me.lblRmModifyTc6 = New System.Windows.Forms.Label()
        Me.lblRmModifyTc5 = New System.Windows.Forms.Label()
        Me.lblRmModifyTc4 = New System.Windows.Forms.Label()
        Me.lblRmModifyTc3 = New System.Windows.Forms.Label()
        Me.lblRmModifyTc2 = New System.Windows.Forms.Label()
        Me.lblRmModifyTc1 = New System.Windows.Forms.Label()
        Me.lblRmModifyTc = New System.Windows.Forms.Label()
        Me.gbRmRainfallVolumes = New System.Windows.Forms.GroupBox()
        Me.btnGetAllPrecipitation = New System.Windows.Forms.Button()
        Me.txtRm100Year60Minute = New System.Windows.Forms.TextBox()
        Me.txtRm100Year15Minute = New System.Windows.Forms.TextBox()
        Me.txtRm100Year5Minute = New System.Windows.Forms.TextBox()
        Me.txtRm2Year60Minute = New System.Windows.Forms.TextBox()
        Me.txtRm2Year15Minute = New System.Windows.Forms.TextBox()
        Me.txtRm2Year5Minute = New System.Windows.Forms.TextBox()
        Me.lblRm100Year = New System.Windows.Forms.Label()
        Me.lblRm2Year = New System.Windows.Forms.Label()
        Me.lblRm60Min = New System.Windows.Forms.Label()
        Me.lblRm15Min = New System.Windows.Forms.Label()
        Me.lblRm5Min = New System.Windows.Forms.Label()
        Me.lblRmPrecipitation = New System.Windows.Forms.Label()
        Me.txtRmRunoffCoefficient = New System.Windows.Forms.TextBox()
        Me.lblRmRunoffCoefficient = New System.Windows.Forms.Label()
        Me.txtRmDifferenceInElevation = New System.Windows.Forms.TextBox()
        Me.lblRmDifferenceInElevation = New System.Windows.Forms.Label()
        Me.txtRmChannelLength = New System.Windows.Forms.TextBox()
        Me.lblRmChannelLength = New System.Windows.Forms.Label()
        Me.txtRmDrainageArea = New System.Windows.Forms.TextBox()
        Me.lblRmDrainageArea = New System.Windows.Forms.Label()
        Me.tpUSGSRegressionEquations = New System.Windows.Forms.TabPage()
        Me.lblGageStationDischargeData = New System.Windows.Forms.Label()
        Me.lblGageStationNumber = New System.Windows.Forms.Label()
        Me.lblGageStationName = New System.Windows.Forms.Label()
        Me.txtUsgsGageDischarge1_5Year = New System.Windows.Forms.TextBox()
        Me.lblUsgsGage1_5YearDischarge = New System.Windows.Forms.Label()
        Me.btnGageStations = New System.Windows.Forms.Button()
        Me.btnRegionsMap = New System.Windows.Forms.Button()
        Me.btnUsgsCalculate = New System.Windows.Forms.Button()
        Me.txtUsgsGageDischarge500Year = New System.Windows.Forms.TextBox()
        Me.lblUsgsGage500YearDischarge = New System.Windows.Forms.Label()
        Me.txtUsgsGageDischarge200Year = New System.Windows.Forms.TextBox()
        Me.lblUsgsGage200YearDischarge = New System.Windows.Forms.Label()
        Me.txtUsgsGageDischarge100Year = New System.Windows.Forms.TextBox()
        Me.lblUsgsGage100YearDischarge = New System.Windows.Forms.Label()
        Me.txtUsgsGageDischarge50Year = New System.Windows.Forms.TextBox()
        Me.lblUsgsGage50YearDischarge = New System.Windows.Forms.Label()
        Me.txtUsgsGageDischarge25Year = New System.Windows.Forms.TextBox()
        Me.lblUsgsGage25YearDischarge = New System.Windows.Forms.Label()
        Me.txtUsgsGageDischarge10Year = New System.Windows.Forms.TextBox()
        Me.lblUsgsGage10YearDischarge = New System.Windows.Forms.Label()
        Me.txtUsgsGageDischarge5Year = New System.Windows.Forms.TextBox()
        Me.lblUsgsGage5YearDischarge = New System.Windows.Forms.Label()
        Me.txtUsgsGageDischarge2Year = New System.Windows.Forms.TextBox()
        Me.lblUsgsGage2YearDischarge = New System.Windows.Forms.Label()
        Me.lblUsgsGageDischarges = New System.Windows.Forms.Label()
        Me.txtUsgsGageDrainageArea = New System.Windows.Forms.TextBox()
        Me.lblUsgsGageDrainageArea = New System.Windows.Forms.Label()
        Me.lblGageSite = New System.Windows.Forms.Label()
        Me.chkUSGSUseWeightedDischarges = New System.Windows.Forms.CheckBox()
        Me.lblUsgsHydrologicAreaLimits = New System.Windows.Forms.Label()
        Me.cboUsgsHydrologicArea = New System.Windows.Forms.ComboBox()
        Me.txtUsgsDrainageArea = New System.Windows.Forms.TextBox()
        Me.lblUsgsHydrologicArea = New System.Windows.Forms.Label()
        Me.lblUsgsDrainageArea = New System.Windows.Forms.Label()
        Me.tpHydrographs = New System.Windows.Forms.TabPage()
        Me.chkHydrographFor1_5YearFlood = New System.Windows.Forms.CheckBox()
        Me.txtChannelSlope = New System.Windows.Forms.TextBox()
        Me.lblChannelSlope = New System.Windows.Forms.Label()
        Me.btnNoYears = New System.Windows.Forms.Button()
        Me.btnAllYears = New System.Windows.Forms.Button()
        Me.chkHydrographFor500YearFlood = New System.Windows.Forms.CheckBox()
        Me.chkHydrographFor200YearFlood = New System.Windows.Forms.CheckBox()
        Me.chkHydrographFor100YearFlood = New System.Windows.Forms.CheckBox()
        Me.chkHydrographFor50YearFlood = New System.Windows.Forms.CheckBox()
        Me.chkHydrographFor25YearFlood = New System.Windows.Forms.CheckBox()
        Me.chkHydrographFor10YearFlood = New System.Windows.Forms.CheckBox()
        Me.chkHydrographFor5YearFlood = New System.Windows.Forms.CheckBox()
        Me.chkHydrographFor2YearFlood = New System.Windows.Forms.CheckBox()
        Me.tpFloodDepths = New System.Windows.Forms.TabPage()
        Me.lblFdImperviousLimits = New System.Windows.Forms.Label()
        Me.lblFdDrainageAreaLimits = New System.Windows.Forms.Label()
        Me.btnFloodDepthAreaMap = New System.Windows.Forms.Button()
        Me.cboFdHydrologicArea = New System.Windows.Forms.ComboBox()
        Me.lblFdHydrologicArea = New System.Windows.Forms.Label()
        Me.txtFdDrainageArea = New System.Windows.Forms.TextBox()
        Me.lblFdDrainageArea = New System.Windows.Forms.Label()
        Me.btnFdShowFile = New System.Windows.Forms.Button()
        Me.txt200FloodDepthRecurrence = New System.Windows.Forms.TextBox()
        Me.lbl200FloodDepthRecurrence = New System.Windows.Forms.Label()
        Me.txt100FloodDepthRecurrence = New System.Windows.Forms.TextBox()
        Me.lbl100FloodDepthRecurrence = New System.Windows.Forms.Label()
        Me.txt50FloodDepthRecurrence = New System.Windows.Forms.TextBox()
        Me.lbl50FloodDepthRecurrence = New System.Windows.Forms.Label()
        Me.txt25FloodDepthRecurrence = New System.Windows.Forms.TextBox()
        Me.lbl25FloodDepthRecurrence = New System.Windows.Forms.Label()
        Me.txt10FloodDepthRecurrence = New System.Windows.Forms.TextBox()
        Me.lbl10FloodDepthRecurrence = New System.Windows.Forms.Label()
        Me.txt5FloodDepthRecurrence = New System.Windows.Forms.TextBox()
        Me.lbl5FloodDepthRecurrence = New System.Windows.Forms.Label()
        Me.txt2FloodDepthRecurrence = New System.Windows.Forms.TextBox()
        Me.lbl2FloodDepthRecurrence = New System.Windows.Forms.Label()
        Me.lblFloodDepths = New System.Windows.Forms.Label()
        Me.picUserGuide = New System.Windows.Forms.PictureBox()
        Me.cmsMainForm = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuPrintForm = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCopyToClipboard = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintMainFormDialog = New System.Windows.Forms.PrintDialog()
        Me.PrintMainFormDocument = New System.Drawing.Printing.PrintDocument()
        Me.tcMethod.SuspendLayout()
        Me.tpRationalMethod.SuspendLayout()
        Me.gbRmRainfallVolumes.SuspendLayout()
        Me.tpUSGSRegressionEquations.SuspendLayout()
        Me.tpHydrographs.SuspendLayout()
        Me.tpFloodDepths.SuspendLayout()
        CType(Me.picUserGuide, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmsMainForm.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblProjectNumber
        '
        Me.lblProjectNumber.AutoSize = True
        Me.lblProjectNumber.Location = New System.Drawing.Point(61, 10)
        Me.lblProjectNumber.Name = "lblProjectNumber"
        Me.lblProjectNumber.Size = New System.Drawing.Size(80, 13)
        Me.lblProjectNumber.TabIndex = 0
        Me.lblProjectNumber.Text = "Project Number"
        '
        'txtProjectNumber
        '
        Me.txtProjectNumber.Location = New System.Drawing.Point(147, 7)
        Me.txtProjectNumber.Name = "txtProjectNumber"
        Me.txtProjectNumber.Size = New System.Drawing.Size(95, 20)
        Me.txtProjectNumber.TabIndex = 1
        '
        'lblCounty
        '
        Me.lblCounty.AutoSize = True
        Me.lblCounty.Location = New System.Drawing.Point(61, 32)
        Me.lblCounty.Name = "lblCounty"
        Me.lblCounty.Size = New System.Drawing.Size(40, 13)
        Me.lblCounty.TabIndex = 2
        Me.lblCounty.Text = "County"
        '
        'txtCounty
        '
        Me.txtCounty.Location = New System.Drawing.Point(147, 29)
        Me.txtCounty.Name = "txtCounty"
        Me.txtCounty.Size = New System.Drawing.Size(95, 20)
        Me.txtCounty.TabIndex = 3
        '
        'txtNameOfStream
        '
        Me.txtNameOfStream.Location = New System.Drawing.Point(147, 51)
        Me.txtNameOfStream.Name = "txtNameOfStream"
        Me.txtNameOfStream.Size = New System.Drawing.Size(95, 20)
        Me.txtNameOfStream.TabIndex = 5
        '
        'lblNameOfStream
        '
        Me.lblNameOfStream.AutoSize = True
        Me.lblNameOfStream.Location = New System.Drawing.Point(61, 54)
        Me.lblNameOfStream.Name = "lblNameOfStream"
        Me.lblNameOfStream.Size = New System.Drawing.Size(83, 13)
        Me.lblNameOfStream.TabIndex = 4
        Me.lblNameOfStream.Text = "Name of Stream"
        '
        'txtLocation
        '
        Me.txtLocation.Location = New System.Drawing.Point(147, 73)
        Me.txtLocation.Name = "txtLocation"
        Me.txtLocation.Size = New System.Drawing.Size(95, 20)
        Me.txtLocation.TabIndex = 7
        Me.txtLocation.WordWrap = False
        '
        'lblLocation
        '
        Me.lblLocation.AutoSize = True
        Me.lblLocation.Location = New System.Drawing.Point(61, 76)
        Me.lblLocation.Name = "lblLocation"
        Me.lblLocation.Size = New System.Drawing.Size(48, 13)
        Me.lblLocation.TabIndex = 6
        Me.lblLocation.Text = "Location"
        '
        'lblSiteIs
        '
        Me.lblSiteIs.AutoSize = True
        Me.lblSiteIs.Location = New System.Drawing.Point(283, 10)
        Me.lblSiteIs.Name = "lblSiteIs"
        Me.lblSiteIs.Size = New System.Drawing.Size(67, 13)
        Me.lblSiteIs.TabIndex = 9
        Me.lblSiteIs.Text = "Site is in a(n)"
        Me.lblSiteIs.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cboSiteLocation
        '
        Me.cboSiteLocation.FormattingEnabled = True
        Me.cboSiteLocation.Location = New System.Drawing.Point(356, 6)
        Me.cboSiteLocation.Name = "cboSiteLocation"
        Me.cboSiteLocation.Size = New System.Drawing.Size(64, 21)
        Me.cboSiteLocation.TabIndex = 10
        Me.cboSiteLocation.Text = "Rural"
        '
        'lblArea
        '
        Me.lblArea.AutoSize = True
        Me.lblArea.Location = New System.Drawing.Point(426, 10)
        Me.lblArea.Name = "lblArea"
        Me.lblArea.Size = New System.Drawing.Size(29, 13)
        Me.lblArea.TabIndex = 11
        Me.lblArea.Text = "Area"
        '
        'lblPercentImperviousness
        '
        Me.lblPercentImperviousness.AutoSize = True
        Me.lblPercentImperviousness.Location = New System.Drawing.Point(274, 32)
        Me.lblPercentImperviousness.Name = "lblPercentImperviousness"
        Me.lblPercentImperviousness.Size = New System.Drawing.Size(132, 13)
        Me.lblPercentImperviousness.TabIndex = 12
        Me.lblPercentImperviousness.Text = "Percent of Imperviousness"
        Me.lblPercentImperviousness.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtPercentImperviousness
        '
        Me.txtPercentImperviousness.Location = New System.Drawing.Point(412, 29)
        Me.txtPercentImperviousness.Name = "txtPercentImperviousness"
        Me.txtPercentImperviousness.Size = New System.Drawing.Size(53, 20)
        Me.txtPercentImperviousness.TabIndex = 13
        Me.txtPercentImperviousness.Text = "5.0"
        '
        'lblFallLine
        '
        Me.lblFallLine.AutoSize = True
        Me.lblFallLine.Location = New System.Drawing.Point(265, 53)
        Me.lblFallLine.Name = "lblFallLine"
        Me.lblFallLine.Size = New System.Drawing.Size(35, 13)
        Me.lblFallLine.TabIndex = 14
        Me.lblFallLine.Text = "Site is"
        Me.lblFallLine.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cboFallLineLocation
        '
        Me.cboFallLineLocation.FormattingEnabled = True
        Me.cboFallLineLocation.Location = New System.Drawing.Point(300, 50)
        Me.cboFallLineLocation.Name = "cboFallLineLocation"
        Me.cboFallLineLocation.Size = New System.Drawing.Size(59, 21)
        Me.cboFallLineLocation.TabIndex = 15
        Me.cboFallLineLocation.Text = "South"
        '
        'lblFallLine2
        '
        Me.lblFallLine2.AutoSize = True
        Me.lblFallLine2.Location = New System.Drawing.Point(362, 54)
        Me.lblFallLine2.Margin = New System.Windows.Forms.Padding(0)
        Me.lblFallLine2.Name = "lblFallLine2"
        Me.lblFallLine2.Size = New System.Drawing.Size(58, 13)
        Me.lblFallLine2.TabIndex = 16
        Me.lblFallLine2.Text = "of Fall Line"
        Me.lblFallLine2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'btnViewFallLineMap
        '
        Me.btnViewFallLineMap.Location = New System.Drawing.Point(423, 50)
        Me.btnViewFallLineMap.Name = "btnViewFallLineMap"
        Me.btnViewFallLineMap.Size = New System.Drawing.Size(42, 21)
        Me.btnViewFallLineMap.TabIndex = 17
        Me.btnViewFallLineMap.Text = "Map"
        Me.btnViewFallLineMap.UseVisualStyleBackColor = True
        '
        'chkCreateHydrographs
        '
        Me.chkCreateHydrographs.AutoSize = True
        Me.chkCreateHydrographs.Checked = True
        Me.chkCreateHydrographs.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkCreateHydrographs.Location = New System.Drawing.Point(317, 75)
        Me.chkCreateHydrographs.Name = "chkCreateHydrographs"
        Me.chkCreateHydrographs.Size = New System.Drawing.Size(120, 17)
        Me.chkCreateHydrographs.TabIndex = 18
        Me.chkCreateHydrographs.Text = "Create Hydrographs"
        Me.chkCreateHydrographs.UseVisualStyleBackColor = True
        '
        'tcMethod
        '
        Me.tcMethod.Controls.Add(Me.tpRationalMethod)
        Me.tcMethod.Controls.Add(Me.tpUSGSRegressionEquations)
        Me.tcMethod.Controls.Add(Me.tpHydrographs)
        Me.tcMethod.Controls.Add(Me.tpFloodDepths)
        Me.tcMethod.Location = New System.Drawing.Point(12, 99)
        Me.tcMethod.Name = "tcMethod"
        Me.tcMethod.Padding = New System.Drawing.Point(0, 0)
        Me.tcMethod.SelectedIndex = 0
        Me.tcMethod.Size = New System.Drawing.Size(477, 346)
        Me.tcMethod.TabIndex = 1
        '
        'tpRationalMethod
        '
        Me.tpRationalMethod.BackColor = System.Drawing.SystemColors.Control
        Me.tpRationalMethod.Controls.Add(Me.btnRmCalculate)
        Me.tpRationalMethod.Controls.Add(Me.txtRmTcFactor)
        Me.tpRationalMethod.Controls.Add(Me.cboRmTcFactor)
        Me.tpRationalMethod.Controls.Add(Me.lblRmModifyTc6)
        Me.tpRationalMethod.Controls.Add(Me.lblRmModifyTc5)
        Me.tpRationalMethod.Controls.Add(Me.lblRmModifyTc4)
        Me.tpRationalMethod.Controls.Add(Me.lblRmModifyTc3)
        Me.tpRationalMethod.Controls.Add(Me.lblRmModifyTc2)
        Me.tpRationalMethod.Controls.Add(Me.lblRmModifyTc1)
        Me.tpRationalMethod.Controls.Add(Me.lblRmModifyTc)
        Me.tpRationalMethod.Controls.Add(Me.gbRmRainfallVolumes)
        Me.tpRationalMethod.Controls.Add(Me.txtRmRunoffCoefficient)
        Me.tpRationalMethod.Controls.Add(Me.lblRmRunoffCoefficient)
        Me.tpRationalMethod.Controls.Add(Me.txtRmDifferenceInElevation)
        Me.tpRationalMethod.Controls.Add(Me.lblRmDifferenceInElevation)
        Me.tpRationalMethod.Controls.Add(Me.txtRmChannelLength)
        Me.tpRationalMethod.Controls.Add(Me.lblRmChannelLength)
        Me.tpRationalMethod.Controls.Add(Me.txtRmDrainageArea)
        Me.tpRationalMethod.Controls.Add(Me.lblRmDrainageArea)
        Me.tpRationalMethod.Location = New System.Drawing.Point(4, 22)
        Me.tpRationalMethod.Name = "tpRationalMethod"
        Me.tpRationalMethod.Padding = New System.Windows.Forms.Padding(3)
        Me.tpRationalMethod.Size = New System.Drawing.Size(469, 320)
        Me.tpRationalMethod.TabIndex = 0
        Me.tpRationalMethod.Text = "Rational Method"
        '
        'btnRmCalculate
        '
        Me.btnRmCalculate.Location = New System.Drawing.Point(340, 285)
        Me.btnRmCalculate.Name = "btnRmCalculate"
        Me.btnRmCalculate.Size = New System.Drawing.Size(123, 29)
        Me.btnRmCalculate.TabIndex = 18
        Me.btnRmCalculate.Text = "Calculate Discharges"
        Me.btnRmCalculate.UseVisualStyleBackColor = True
        '
        'txtRmTcFactor
        '
        Me.txtRmTcFactor.Location = New System.Drawing.Point(258, 262)
        Me.txtRmTcFactor.Name = "txtRmTcFactor"
        Me.txtRmTcFactor.Size = New System.Drawing.Size(41, 20)
        Me.txtRmTcFactor.TabIndex = 17
        Me.txtRmTcFactor.Text = "2.0"
        '
        'cboRmTcFactor
        '
        Me.cboRmTcFactor.FormattingEnabled = True
        Me.cboRmTcFactor.Location = New System.Drawing.Point(146, 262)
        Me.cboRmTcFactor.Name = "cboRmTcFactor"
        Me.cboRmTcFactor.Size = New System.Drawing.Size(106, 21)
        Me.cboRmTcFactor.TabIndex = 16
        Me.cboRmTcFactor.Text = "5"
        '
        'lblRmModifyTc6
        '
        Me.lblRmModifyTc6.Location = New System.Drawing.Point(59, 246)
        Me.lblRmModifyTc6.Name = "lblRmModifyTc6"
        Me.lblRmModifyTc6.Size = New System.Drawing.Size(350, 13)
        Me.lblRmModifyTc6.TabIndex = 15
        Me.lblRmModifyTc6.Text = "5. Hybrid overland-channel"
        '
        'lblRmModifyTc5
        '
        Me.lblRmModifyTc5.Location = New System.Drawing.Point(59, 225)
        Me.lblRmModifyTc5.Name = "lblRmModifyTc5"
        Me.lblRmModifyTc5.Size = New System.Drawing.Size(350, 21)
        Me.lblRmModifyTc5.TabIndex = 14
        Me.lblRmModifyTc5.Text = "4. For concrete channels, multiply Tc by 0.2"
        '
        'lblRmModifyTc4
        '
        Me.lblRmModifyTc4.Location = New System.Drawing.Point(59, 204)
        Me.lblRmModifyTc4.Name = "lblRmModifyTc4"
        Me.lblRmModifyTc4.Size = New System.Drawing.Size(350, 21)
        Me.lblRmModifyTc4.TabIndex = 13
        Me.lblRmModifyTc4.Text = "3. For overland flow, concrete or asphalt surfaces, multiply Tc by 0.4"
        '
        'lblRmModifyTc3
        '
        Me.lblRmModifyTc3.Location = New System.Drawing.Point(59, 183)
        Me.lblRmModifyTc3.Name = "lblRmModifyTc3"
        Me.lblRmModifyTc3.Size = New System.Drawing.Size(350, 21)
        Me.lblRmModifyTc3.TabIndex = 12
        Me.lblRmModifyTc3.Text = "2. For overland flow, grassed surfaces, multiply Tc by 2.0" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'lblRmModifyTc2
        '
        Me.lblRmModifyTc2.Location = New System.Drawing.Point(59, 162)
        Me.lblRmModifyTc2.Name = "lblRmModifyTc2"
        Me.lblRmModifyTc2.Size = New System.Drawing.Size(380, 21)
        Me.lblRmModifyTc2.TabIndex = 11
        Me.lblRmModifyTc2.Text = "    overland flow on bare earth and for mowed grass roadside channels."
        '
        'lblRmModifyTc1
        '
        Me.lblRmModifyTc1.Location = New System.Drawing.Point(59, 146)
        Me.lblRmModifyTc1.Name = "lblRmModifyTc1"
        Me.lblRmModifyTc1.Size = New System.Drawing.Size(380, 16)
        Me.lblRmModifyTc1.TabIndex = 10
        Me.lblRmModifyTc1.Text = "1. Use nomograph Tc for natural basins with well defined channels, for"
        '
        'lblRmModifyTc
        '
        Me.lblRmModifyTc.AutoSize = True
        Me.lblRmModifyTc.Location = New System.Drawing.Point(143, 125)
        Me.lblRmModifyTc.Name = "lblRmModifyTc"
        Me.lblRmModifyTc.Size = New System.Drawing.Size(183, 13)
        Me.lblRmModifyTc.TabIndex = 9
        Me.lblRmModifyTc.Text = "Modification to Time of Concentration"
        Me.lblRmModifyTc.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'gbRmRainfallVolumes
        '
        Me.gbRmRainfallVolumes.Controls.Add(Me.btnGetAllPrecipitation)
        Me.gbRmRainfallVolumes.Controls.Add(Me.txtRm100Year60Minute)
        Me.gbRmRainfallVolumes.Controls.Add(Me.txtRm100Year15Minute)
        Me.gbRmRainfallVolumes.Controls.Add(Me.txtRm100Year5Minute)
        Me.gbRmRainfallVolumes.Controls.Add(Me.txtRm2Year60Minute)
        Me.gbRmRainfallVolumes.Controls.Add(Me.txtRm2Year15Minute)
        Me.gbRmRainfallVolumes.Controls.Add(Me.txtRm2Year5Minute)
        Me.gbRmRainfallVolumes.Controls.Add(Me.lblRm100Year)
        Me.gbRmRainfallVolumes.Controls.Add(Me.lblRm2Year)
        Me.gbRmRainfallVolumes.Controls.Add(Me.lblRm60Min)
        Me.gbRmRainfallVolumes.Controls.Add(Me.lblRm15Min)
        Me.gbRmRainfallVolumes.Controls.Add(Me.lblRm5Min)
        Me.gbRmRainfallVolumes.Controls.Add(Me.lblRmPrecipitation)
        Me.gbRmRainfallVolumes.Location = New System.Drawing.Point(252, 6)
        Me.gbRmRainfallVolumes.Name = "gbRmRainfallVolumes"
        Me.gbRmRainfallVolumes.Size = New System.Drawing.Size(211, 107)
        Me.gbRmRainfallVolumes.TabIndex = 8
        Me.gbRmRainfallVolumes.TabStop = False
        Me.gbRmRainfallVolumes.Text = "Rainfall Volumes"
        '
        'btnGetAllPrecipitation
        '
        Me.btnGetAllPrecipitation.Location = New System.Drawing.Point(16, 35)
        Me.btnGetAllPrecipitation.Name = "btnGetAllPrecipitation"
        Me.btnGetAllPrecipitation.Size = New System.Drawing.Size(41, 20)
        Me.btnGetAllPrecipitation.TabIndex = 13
        Me.btnGetAllPrecipitation.Text = "All"
        Me.btnGetAllPrecipitation.UseVisualStyleBackColor = True
        '
        'txtRm100Year60Minute
        '
        Me.txtRm100Year60Minute.Location = New System.Drawing.Point(159, 80)
        Me.txtRm100Year60Minute.Name = "txtRm100Year60Minute"
        Me.txtRm100Year60Minute.Size = New System.Drawing.Size(47, 20)
        Me.txtRm100Year60Minute.TabIndex = 12
        Me.txtRm100Year60Minute.Text = "0.0"
        '
        'txtRm100Year15Minute
        '
        Me.txtRm100Year15Minute.Location = New System.Drawing.Point(109, 80)
        Me.txtRm100Year15Minute.Name = "txtRm100Year15Minute"
        Me.txtRm100Year15Minute.Size = New System.Drawing.Size(47, 20)
        Me.txtRm100Year15Minute.TabIndex = 11
        Me.txtRm100Year15Minute.Text = "0.0"
        '
        'txtRm100Year5Minute
        '
        Me.txtRm100Year5Minute.Location = New System.Drawing.Point(60, 80)
        Me.txtRm100Year5Minute.Name = "txtRm100Year5Minute"
        Me.txtRm100Year5Minute.Size = New System.Drawing.Size(47, 20)
        Me.txtRm100Year5Minute.TabIndex = 10
        Me.txtRm100Year5Minute.Text = "0.0"
        '
        'txtRm2Year60Minute
        '
        Me.txtRm2Year60Minute.Location = New System.Drawing.Point(159, 58)
        Me.txtRm2Year60Minute.Name = "txtRm2Year60Minute"
        Me.txtRm2Year60Minute.Size = New System.Drawing.Size(47, 20)
        Me.txtRm2Year60Minute.TabIndex = 9
        Me.txtRm2Year60Minute.Text = "0.0"
        '
        'txtRm2Year15Minute
        '
        Me.txtRm2Year15Minute.Location = New System.Drawing.Point(109, 58)
        Me.txtRm2Year15Minute.Name = "txtRm2Year15Minute"
        Me.txtRm2Year15Minute.Size = New System.Drawing.Size(47, 20)
        Me.txtRm2Year15Minute.TabIndex = 8
        Me.txtRm2Year15Minute.Text = "0.0"
        '
        'txtRm2Year5Minute
        '
        Me.txtRm2Year5Minute.Location = New System.Drawing.Point(60, 58)
        Me.txtRm2Year5Minute.Name = "txtRm2Year5Minute"
        Me.txtRm2Year5Minute.Size = New System.Drawing.Size(47, 20)
        Me.txtRm2Year5Minute.TabIndex = 7
        Me.txtRm2Year5Minute.Text = "0.0"
        '
        'lblRm100Year
        '
        Me.lblRm100Year.Location = New System.Drawing.Point(2, 83)
        Me.lblRm100Year.Margin = New System.Windows.Forms.Padding(0)
        Me.lblRm100Year.Name = "lblRm100Year"
        Me.lblRm100Year.Size = New System.Drawing.Size(55, 13)
        Me.lblRm100Year.TabIndex = 6
        Me.lblRm100Year.Text = "100-Year"
        Me.lblRm100Year.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblRm2Year
        '
        Me.lblRm2Year.Location = New System.Drawing.Point(16, 61)
        Me.lblRm2Year.Margin = New System.Windows.Forms.Padding(0)
        Me.lblRm2Year.Name = "lblRm2Year"
        Me.lblRm2Year.Size = New System.Drawing.Size(41, 13)
        Me.lblRm2Year.TabIndex = 5
        Me.lblRm2Year.Text = "2-Year"
        Me.lblRm2Year.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblRm60Min
        '
        Me.lblRm60Min.Location = New System.Drawing.Point(159, 39)
        Me.lblRm60Min.Name = "lblRm60Min"
        Me.lblRm60Min.Size = New System.Drawing.Size(47, 13)
        Me.lblRm60Min.TabIndex = 4
        Me.lblRm60Min.Text = "60 Min"
        Me.lblRm60Min.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblRm15Min
        '
        Me.lblRm15Min.Location = New System.Drawing.Point(109, 39)
        Me.lblRm15Min.Name = "lblRm15Min"
        Me.lblRm15Min.Size = New System.Drawing.Size(47, 13)
        Me.lblRm15Min.TabIndex = 3
        Me.lblRm15Min.Text = "15 Min"
        Me.lblRm15Min.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblRm5Min
        '
        Me.lblRm5Min.Location = New System.Drawing.Point(60, 39)
        Me.lblRm5Min.Name = "lblRm5Min"
        Me.lblRm5Min.Size = New System.Drawing.Size(47, 13)
        Me.lblRm5Min.TabIndex = 2
        Me.lblRm5Min.Text = "5 Min"
        Me.lblRm5Min.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblRmPrecipitation
        '
        Me.lblRmPrecipitation.Location = New System.Drawing.Point(55, 17)
        Me.lblRmPrecipitation.Name = "lblRmPrecipitation"
        Me.lblRmPrecipitation.Size = New System.Drawing.Size(118, 13)
        Me.lblRmPrecipitation.TabIndex = 1
        Me.lblRmPrecipitation.Text = "Precipitation (inches)"
        Me.lblRmPrecipitation.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'txtRmRunoffCoefficient
        '
        Me.txtRmRunoffCoefficient.Location = New System.Drawing.Point(181, 86)
        Me.txtRmRunoffCoefficient.Name = "txtRmRunoffCoefficient"
        Me.txtRmRunoffCoefficient.Size = New System.Drawing.Size(60, 20)
        Me.txtRmRunoffCoefficient.TabIndex = 7
        Me.txtRmRunoffCoefficient.Text = "0.01"
        '
        'lblRmRunoffCoefficient
        '
        Me.lblRmRunoffCoefficient.Location = New System.Drawing.Point(18, 89)
        Me.lblRmRunoffCoefficient.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.lblRmRunoffCoefficient.Name = "lblRmRunoffCoefficient"
        Me.lblRmRunoffCoefficient.Size = New System.Drawing.Size(160, 13)
        Me.lblRmRunoffCoefficient.TabIndex = 6
        Me.lblRmRunoffCoefficient.Text = "Runoff Coefficient (C) --------------"
        '
        'txtRmDifferenceInElevation
        '
        Me.txtRmDifferenceInElevation.Location = New System.Drawing.Point(181, 64)
        Me.txtRmDifferenceInElevation.Name = "txtRmDifferenceInElevation"
        Me.txtRmDifferenceInElevation.Size = New System.Drawing.Size(60, 20)
        Me.txtRmDifferenceInElevation.TabIndex = 5
        Me.txtRmDifferenceInElevation.Text = "1.0"
        '
        'lblRmDifferenceInElevation
        '
        Me.lblRmDifferenceInElevation.Location = New System.Drawing.Point(18, 67)
        Me.lblRmDifferenceInElevation.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.lblRmDifferenceInElevation.Name = "lblRmDifferenceInElevation"
        Me.lblRmDifferenceInElevation.Size = New System.Drawing.Size(160, 13)
        Me.lblRmDifferenceInElevation.TabIndex = 4
        Me.lblRmDifferenceInElevation.Text = "Difference in Elevation (Feet) --"
        '
        'txtRmChannelLength
        '
        Me.txtRmChannelLength.Location = New System.Drawing.Point(181, 42)
        Me.txtRmChannelLength.Name = "txtRmChannelLength"
        Me.txtRmChannelLength.Size = New System.Drawing.Size(60, 20)
        Me.txtRmChannelLength.TabIndex = 3
        Me.txtRmChannelLength.Text = "1.0"
        '
        'lblRmChannelLength
        '
        Me.lblRmChannelLength.Location = New System.Drawing.Point(18, 45)
        Me.lblRmChannelLength.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.lblRmChannelLength.Name = "lblRmChannelLength"
        Me.lblRmChannelLength.Size = New System.Drawing.Size(160, 13)
        Me.lblRmChannelLength.TabIndex = 2
        Me.lblRmChannelLength.Text = "Total Flow Length (Feet) ---------"
        '
        'txtRmDrainageArea
        '
        Me.txtRmDrainageArea.Location = New System.Drawing.Point(181, 20)
        Me.txtRmDrainageArea.Name = "txtRmDrainageArea"
        Me.txtRmDrainageArea.Size = New System.Drawing.Size(60, 20)
        Me.txtRmDrainageArea.TabIndex = 1
        Me.txtRmDrainageArea.Text = "1.0"
        '
        'lblRmDrainageArea
        '
        Me.lblRmDrainageArea.Location = New System.Drawing.Point(18, 23)
        Me.lblRmDrainageArea.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.lblRmDrainageArea.Name = "lblRmDrainageArea"
        Me.lblRmDrainageArea.Size = New System.Drawing.Size(160, 13)
        Me.lblRmDrainageArea.TabIndex = 0
        Me.lblRmDrainageArea.Text = "Drainage Area (< 200 Acres)----"
        '
        'tpUSGSRegressionEquations
        '
        Me.tpUSGSRegressionEquations.BackColor = System.Drawing.SystemColors.Control
        Me.tpUSGSRegressionEquations.Controls.Add(Me.lblGageStationDischargeData)
        Me.tpUSGSRegressionEquations.Controls.Add(Me.lblGageStationNumber)
        Me.tpUSGSRegressionEquations.Controls.Add(Me.lblGageStationName)
        Me.tpUSGSRegressionEquations.Controls.Add(Me.txtUsgsGageDischarge1_5Year)
        Me.tpUSGSRegressionEquations.Controls.Add(Me.lblUsgsGage1_5YearDischarge)
        Me.tpUSGSRegressionEquations.Controls.Add(Me.btnGageStations)
        Me.tpUSGSRegressionEquations.Controls.Add(Me.btnRegionsMap)
        Me.tpUSGSRegressionEquations.Controls.Add(Me.btnUsgsCalculate)
        Me.tpUSGSRegressionEquations.Controls.Add(Me.txtUsgsGageDischarge500Year)
        Me.tpUSGSRegressionEquations.Controls.Add(Me.lblUsgsGage500YearDischarge)
        Me.tpUSGSRegressionEquations.Controls.Add(Me.txtUsgsGageDischarge200Year)
        Me.tpUSGSRegressionEquations.Controls.Add(Me.lblUsgsGage200YearDischarge)
        Me.tpUSGSRegressionEquations.Controls.Add(Me.txtUsgsGageDischarge100Year)
        Me.tpUSGSRegressionEquations.Controls.Add(Me.lblUsgsGage100YearDischarge)
        Me.tpUSGSRegressionEquations.Controls.Add(Me.txtUsgsGageDischarge50Year)
        Me.tpUSGSRegressionEquations.Controls.Add(Me.lblUsgsGage50YearDischarge)
        Me.tpUSGSRegressionEquations.Controls.Add(Me.txtUsgsGageDischarge25Year)
        Me.tpUSGSRegressionEquations.Controls.Add(Me.lblUsgsGage25YearDischarge)
        Me.tpUSGSRegressionEquations.Controls.Add(Me.txtUsgsGageDischarge10Year)
        Me.tpUSGSRegressionEquations.Controls.Add(Me.lblUsgsGage10YearDischarge)
        Me.tpUSGSRegressionEquations.Controls.Add(Me.txtUsgsGageDischarge5Year)
        Me.tpUSGSRegressionEquations.Controls.Add(Me.lblUsgsGage5YearDischarge)
        Me.tpUSGSRegressionEquations.Controls.Add(Me.txtUsgsGageDischarge2Year)
        Me.tpUSGSRegressionEquations.Controls.Add(Me.lblUsgsGage2YearDischarge)
        Me.tpUSGSRegressionEquations.Controls.Add(Me.lblUsgsGageDischarges)
        Me.tpUSGSRegressionEquations.Controls.Add(Me.txtUsgsGageDrainageArea)
        Me.tpUSGSRegressionEquations.Controls.Add(Me.lblUsgsGageDrainageArea)
        Me.tpUSGSRegressionEquations.Controls.Add(Me.lblGageSite)
        Me.tpUSGSRegressionEquations.Controls.Add(Me.chkUSGSUseWeightedDischarges)
        Me.tpUSGSRegressionEquations.Controls.Add(Me.lblUsgsHydrologicAreaLimits)
        Me.tpUSGSRegressionEquations.Controls.Add(Me.cboUsgsHydrologicArea)
        Me.tpUSGSRegressionEquations.Controls.Add(Me.txtUsgsDrainageArea)
        Me.tpUSGSRegressionEquations.Controls.Add(Me.lblUsgsHydrologicArea)
        Me.tpUSGSRegressionEquations.Controls.Add(Me.lblUsgsDrainageArea)
        Me.tpUSGSRegressionEquations.Location = New System.Drawing.Point(4, 22)
        Me.tpUSGSRegressionEquations.Name = "tpUSGSRegressionEquations"
        Me.tpUSGSRegressionEquations.Padding = New System.Windows.Forms.Padding(3)
        Me.tpUSGSRegressionEquations.Size = New System.Drawing.Size(469, 320)
        Me.tpUSGSRegressionEquations.TabIndex = 1
        Me.tpUSGSRegressionEquations.Text = "USGS Regression Equations"
        '
        'lblGageStationDischargeData
        '
        Me.lblGageStationDischargeData.Location = New System.Drawing.Point(20, 160)
        Me.lblGageStationDischargeData.Name = "lblGageStationDischargeData"
        Me.lblGageStationDischargeData.Size = New System.Drawing.Size(296, 20)
        Me.lblGageStationDischargeData.TabIndex = 37
        Me.lblGageStationDischargeData.Text = "Gage Station Discharge Data"
        Me.lblGageStationDischargeData.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblGageStationNumber
        '
        Me.lblGageStationNumber.Location = New System.Drawing.Point(20, 139)
        Me.lblGageStationNumber.Name = "lblGageStationNumber"
        Me.lblGageStationNumber.Size = New System.Drawing.Size(296, 20)
        Me.lblGageStationNumber.TabIndex = 36
        Me.lblGageStationNumber.Text = "Gage Station Number"
        Me.lblGageStationNumber.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblGageStationName
        '
        Me.lblGageStationName.Location = New System.Drawing.Point(20, 118)
        Me.lblGageStationName.Name = "lblGageStationName"
        Me.lblGageStationName.Size = New System.Drawing.Size(296, 20)
        Me.lblGageStationName.TabIndex = 35
        Me.lblGageStationName.Text = "Gage Station Name"
        Me.lblGageStationName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtUsgsGageDischarge1_5Year
        '
        Me.txtUsgsGageDischarge1_5Year.Location = New System.Drawing.Point(379, 98)
        Me.txtUsgsGageDischarge1_5Year.Margin = New System.Windows.Forms.Padding(0, 0, 3, 1)
        Me.txtUsgsGageDischarge1_5Year.Name = "txtUsgsGageDischarge1_5Year"
        Me.txtUsgsGageDischarge1_5Year.Size = New System.Drawing.Size(60, 20)
        Me.txtUsgsGageDischarge1_5Year.TabIndex = 34
        Me.txtUsgsGageDischarge1_5Year.Text = "0.0"
        '
        'lblUsgsGage1_5YearDischarge
        '
        Me.lblUsgsGage1_5YearDischarge.Location = New System.Drawing.Point(322, 101)
        Me.lblUsgsGage1_5YearDischarge.Name = "lblUsgsGage1_5YearDischarge"
        Me.lblUsgsGage1_5YearDischarge.Size = New System.Drawing.Size(54, 16)
        Me.lblUsgsGage1_5YearDischarge.TabIndex = 33
        Me.lblUsgsGage1_5YearDischarge.Text = "1.5-Year"
        Me.lblUsgsGage1_5YearDischarge.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btnGageStations
        '
        Me.btnGageStations.Location = New System.Drawing.Point(322, 287)
        Me.btnGageStations.Name = "btnGageStations"
        Me.btnGageStations.Size = New System.Drawing.Size(117, 26)
        Me.btnGageStations.TabIndex = 32
        Me.btnGageStations.Text = "Gage Stations"
        Me.btnGageStations.UseVisualStyleBackColor = True
        '
        'btnRegionsMap
        '
        Me.btnRegionsMap.Location = New System.Drawing.Point(20, 287)
        Me.btnRegionsMap.Name = "btnRegionsMap"
        Me.btnRegionsMap.Size = New System.Drawing.Size(117, 26)
        Me.btnRegionsMap.TabIndex = 31
        Me.btnRegionsMap.Text = "Regions Map"
        Me.btnRegionsMap.UseVisualStyleBackColor = True
        '
        'btnUsgsCalculate
        '
        Me.btnUsgsCalculate.Location = New System.Drawing.Point(156, 287)
        Me.btnUsgsCalculate.Name = "btnUsgsCalculate"
        Me.btnUsgsCalculate.Size = New System.Drawing.Size(142, 27)
        Me.btnUsgsCalculate.TabIndex = 30
        Me.btnUsgsCalculate.Text = "Calculate Discharges"
        Me.btnUsgsCalculate.UseVisualStyleBackColor = True
        '
        'txtUsgsGageDischarge500Year
        '
        Me.txtUsgsGageDischarge500Year.Location = New System.Drawing.Point(379, 265)
        Me.txtUsgsGageDischarge500Year.Margin = New System.Windows.Forms.Padding(0, 0, 3, 1)
        Me.txtUsgsGageDischarge500Year.Name = "txtUsgsGageDischarge500Year"
        Me.txtUsgsGageDischarge500Year.Size = New System.Drawing.Size(60, 20)
        Me.txtUsgsGageDischarge500Year.TabIndex = 29
        Me.txtUsgsGageDischarge500Year.Text = "0.0"
        '
        'lblUsgsGage500YearDischarge
        '
        Me.lblUsgsGage500YearDischarge.Location = New System.Drawing.Point(322, 268)
        Me.lblUsgsGage500YearDischarge.Name = "lblUsgsGage500YearDischarge"
        Me.lblUsgsGage500YearDischarge.Size = New System.Drawing.Size(54, 16)
        Me.lblUsgsGage500YearDischarge.TabIndex = 28
        Me.lblUsgsGage500YearDischarge.Text = "500-Year"
        Me.lblUsgsGage500YearDischarge.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtUsgsGageDischarge200Year
        '
        Me.txtUsgsGageDischarge200Year.Location = New System.Drawing.Point(379, 244)
        Me.txtUsgsGageDischarge200Year.Margin = New System.Windows.Forms.Padding(0, 0, 3, 1)
        Me.txtUsgsGageDischarge200Year.Name = "txtUsgsGageDischarge200Year"
        Me.txtUsgsGageDischarge200Year.Size = New System.Drawing.Size(60, 20)
        Me.txtUsgsGageDischarge200Year.TabIndex = 27
        Me.txtUsgsGageDischarge200Year.Text = "0.0"
        '
        'lblUsgsGage200YearDischarge
        '
        Me.lblUsgsGage200YearDischarge.Location = New System.Drawing.Point(322, 247)
        Me.lblUsgsGage200YearDischarge.Name = "lblUsgsGage200YearDischarge"
        Me.lblUsgsGage200YearDischarge.Size = New System.Drawing.Size(54, 16)
        Me.lblUsgsGage200YearDischarge.TabIndex = 26
        Me.lblUsgsGage200YearDischarge.Text = "200-Year"
        Me.lblUsgsGage200YearDischarge.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtUsgsGageDischarge100Year
        '
        Me.txtUsgsGageDischarge100Year.Location = New System.Drawing.Point(379, 223)
        Me.txtUsgsGageDischarge100Year.Margin = New System.Windows.Forms.Padding(0, 0, 3, 1)
        Me.txtUsgsGageDischarge100Year.Name = "txtUsgsGageDischarge100Year"
        Me.txtUsgsGageDischarge100Year.Size = New System.Drawing.Size(60, 20)
        Me.txtUsgsGageDischarge100Year.TabIndex = 25
        Me.txtUsgsGageDischarge100Year.Text = "0.0"
        '
        'lblUsgsGage100YearDischarge
        '
        Me.lblUsgsGage100YearDischarge.Location = New System.Drawing.Point(322, 226)
        Me.lblUsgsGage100YearDischarge.Name = "lblUsgsGage100YearDischarge"
        Me.lblUsgsGage100YearDischarge.Size = New System.Drawing.Size(54, 16)
        Me.lblUsgsGage100YearDischarge.TabIndex = 24
        Me.lblUsgsGage100YearDischarge.Text = "100-Year"
        Me.lblUsgsGage100YearDischarge.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtUsgsGageDischarge50Year
        '
        Me.txtUsgsGageDischarge50Year.Location = New System.Drawing.Point(379, 202)
        Me.txtUsgsGageDischarge50Year.Margin = New System.Windows.Forms.Padding(0, 0, 3, 1)
        Me.txtUsgsGageDischarge50Year.Name = "txtUsgsGageDischarge50Year"
        Me.txtUsgsGageDischarge50Year.Size = New System.Drawing.Size(60, 20)
        Me.txtUsgsGageDischarge50Year.TabIndex = 23
        Me.txtUsgsGageDischarge50Year.Text = "0.0"
        '
        'lblUsgsGage50YearDischarge
        '
        Me.lblUsgsGage50YearDischarge.Location = New System.Drawing.Point(322, 205)
        Me.lblUsgsGage50YearDischarge.Name = "lblUsgsGage50YearDischarge"
        Me.lblUsgsGage50YearDischarge.Size = New System.Drawing.Size(54, 16)
        Me.lblUsgsGage50YearDischarge.TabIndex = 22
        Me.lblUsgsGage50YearDischarge.Text = "50-Year"
        Me.lblUsgsGage50YearDischarge.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtUsgsGageDischarge25Year
        '
        Me.txtUsgsGageDischarge25Year.Location = New System.Drawing.Point(379, 181)
        Me.txtUsgsGageDischarge25Year.Margin = New System.Windows.Forms.Padding(0, 0, 3, 1)
        Me.txtUsgsGageDischarge25Year.Name = "txtUsgsGageDischarge25Year"
        Me.txtUsgsGageDischarge25Year.Size = New System.Drawing.Size(60, 20)
        Me.txtUsgsGageDischarge25Year.TabIndex = 21
        Me.txtUsgsGageDischarge25Year.Text = "0.0"
        '
        'lblUsgsGage25YearDischarge
        '
        Me.lblUsgsGage25YearDischarge.Location = New System.Drawing.Point(322, 184)
        Me.lblUsgsGage25YearDischarge.Name = "lblUsgsGage25YearDischarge"
        Me.lblUsgsGage25YearDischarge.Size = New System.Drawing.Size(54, 16)
        Me.lblUsgsGage25YearDischarge.TabIndex = 20
        Me.lblUsgsGage25YearDischarge.Text = "25-Year"
        Me.lblUsgsGage25YearDischarge.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtUsgsGageDischarge10Year
        '
        Me.txtUsgsGageDischarge10Year.Location = New System.Drawing.Point(379, 161)
        Me.txtUsgsGageDischarge10Year.Margin = New System.Windows.Forms.Padding(0, 0, 3, 1)
        Me.txtUsgsGageDischarge10Year.Name = "txtUsgsGageDischarge10Year"
        Me.txtUsgsGageDischarge10Year.Size = New System.Drawing.Size(60, 20)
        Me.txtUsgsGageDischarge10Year.TabIndex = 19
        Me.txtUsgsGageDischarge10Year.Text = "0.0"
        '
        'lblUsgsGage10YearDischarge
        '
        Me.lblUsgsGage10YearDischarge.Location = New System.Drawing.Point(322, 164)
        Me.lblUsgsGage10YearDischarge.Name = "lblUsgsGage10YearDischarge"
        Me.lblUsgsGage10YearDischarge.Size = New System.Drawing.Size(54, 16)
        Me.lblUsgsGage10YearDischarge.TabIndex = 18
        Me.lblUsgsGage10YearDischarge.Text = "10-Year"
        Me.lblUsgsGage10YearDischarge.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtUsgsGageDischarge5Year
        '
        Me.txtUsgsGageDischarge5Year.Location = New System.Drawing.Point(379, 140)
        Me.txtUsgsGageDischarge5Year.Margin = New System.Windows.Forms.Padding(0, 0, 3, 1)
        Me.txtUsgsGageDischarge5Year.Name = "txtUsgsGageDischarge5Year"
        Me.txtUsgsGageDischarge5Year.Size = New System.Drawing.Size(60, 20)
        Me.txtUsgsGageDischarge5Year.TabIndex = 17
        Me.txtUsgsGageDischarge5Year.Text = "0.0"
        '
        'lblUsgsGage5YearDischarge
        '
        Me.lblUsgsGage5YearDischarge.Location = New System.Drawing.Point(322, 143)
        Me.lblUsgsGage5YearDischarge.Name = "lblUsgsGage5YearDischarge"
        Me.lblUsgsGage5YearDischarge.Size = New System.Drawing.Size(54, 16)
        Me.lblUsgsGage5YearDischarge.TabIndex = 16
        Me.lblUsgsGage5YearDischarge.Text = "5-Year"
        Me.lblUsgsGage5YearDischarge.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtUsgsGageDischarge2Year
        '
        Me.txtUsgsGageDischarge2Year.Location = New System.Drawing.Point(379, 119)
        Me.txtUsgsGageDischarge2Year.Margin = New System.Windows.Forms.Padding(0, 0, 3, 1)
        Me.txtUsgsGageDischarge2Year.Name = "txtUsgsGageDischarge2Year"
        Me.txtUsgsGageDischarge2Year.Size = New System.Drawing.Size(60, 20)
        Me.txtUsgsGageDischarge2Year.TabIndex = 15
        Me.txtUsgsGageDischarge2Year.Text = "0.0"
        '
        'lblUsgsGage2YearDischarge
        '
        Me.lblUsgsGage2YearDischarge.Location = New System.Drawing.Point(322, 122)
        Me.lblUsgsGage2YearDischarge.Name = "lblUsgsGage2YearDischarge"
        Me.lblUsgsGage2YearDischarge.Size = New System.Drawing.Size(54, 16)
        Me.lblUsgsGage2YearDischarge.TabIndex = 14
        Me.lblUsgsGage2YearDischarge.Text = "2-Year"
        Me.lblUsgsGage2YearDischarge.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblUsgsGageDischarges
        '
        Me.lblUsgsGageDischarges.Location = New System.Drawing.Point(298, 77)
        Me.lblUsgsGageDischarges.Name = "lblUsgsGageDischarges"
        Me.lblUsgsGageDischarges.Size = New System.Drawing.Size(148, 16)
        Me.lblUsgsGageDischarges.TabIndex = 13
        Me.lblUsgsGageDischarges.Text = "Flood Discharges (cfs)"
        Me.lblUsgsGageDischarges.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'txtUsgsGageDrainageArea
        '
        Me.txtUsgsGageDrainageArea.Location = New System.Drawing.Point(403, 54)
        Me.txtUsgsGageDrainageArea.Name = "txtUsgsGageDrainageArea"
        Me.txtUsgsGageDrainageArea.Size = New System.Drawing.Size(60, 20)
        Me.txtUsgsGageDrainageArea.TabIndex = 12
        Me.txtUsgsGageDrainageArea.Text = "1.0"
        '
        'lblUsgsGageDrainageArea
        '
        Me.lblUsgsGageDrainageArea.Location = New System.Drawing.Point(274, 58)
        Me.lblUsgsGageDrainageArea.Name = "lblUsgsGageDrainageArea"
        Me.lblUsgsGageDrainageArea.Size = New System.Drawing.Size(130, 15)
        Me.lblUsgsGageDrainageArea.TabIndex = 11
        Me.lblUsgsGageDrainageArea.Text = "Drainage Area (Sq. Miles)"
        Me.lblUsgsGageDrainageArea.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblGageSite
        '
        Me.lblGageSite.Location = New System.Drawing.Point(322, 37)
        Me.lblGageSite.Name = "lblGageSite"
        Me.lblGageSite.Size = New System.Drawing.Size(99, 16)
        Me.lblGageSite.TabIndex = 10
        Me.lblGageSite.Text = "For Gaged Site"
        Me.lblGageSite.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'chkUSGSUseWeightedDischarges
        '
        Me.chkUSGSUseWeightedDischarges.Location = New System.Drawing.Point(300, 3)
        Me.chkUSGSUseWeightedDischarges.Name = "chkUSGSUseWeightedDischarges"
        Me.chkUSGSUseWeightedDischarges.Size = New System.Drawing.Size(163, 34)
        Me.chkUSGSUseWeightedDischarges.TabIndex = 9
        Me.chkUSGSUseWeightedDischarges.Text = "Use Weighted Discharges from Gaged Site"
        Me.chkUSGSUseWeightedDischarges.UseVisualStyleBackColor = True
        '
        'lblUsgsHydrologicAreaLimits
        '
        Me.lblUsgsHydrologicAreaLimits.Location = New System.Drawing.Point(3, 60)
        Me.lblUsgsHydrologicAreaLimits.Name = "lblUsgsHydrologicAreaLimits"
        Me.lblUsgsHydrologicAreaLimits.Size = New System.Drawing.Size(281, 22)
        Me.lblUsgsHydrologicAreaLimits.TabIndex = 8
        Me.lblUsgsHydrologicAreaLimits.Text = "200 Acres < Urban Area < 83.5 Sq. Miles"
        Me.lblUsgsHydrologicAreaLimits.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'cboUsgsHydrologicArea
        '
        Me.cboUsgsHydrologicArea.FormattingEnabled = True
        Me.cboUsgsHydrologicArea.Location = New System.Drawing.Point(181, 36)
        Me.cboUsgsHydrologicArea.Name = "cboUsgsHydrologicArea"
        Me.cboUsgsHydrologicArea.Size = New System.Drawing.Size(86, 21)
        Me.cboUsgsHydrologicArea.TabIndex = 4
        Me.cboUsgsHydrologicArea.Text = "1"
        '
        'txtUsgsDrainageArea
        '
        Me.txtUsgsDrainageArea.Location = New System.Drawing.Point(156, 11)
        Me.txtUsgsDrainageArea.Name = "txtUsgsDrainageArea"
        Me.txtUsgsDrainageArea.Size = New System.Drawing.Size(70, 20)
        Me.txtUsgsDrainageArea.TabIndex = 3
        Me.txtUsgsDrainageArea.Text = "1.0"
        '
        'lblUsgsHydrologicArea
        '
        Me.lblUsgsHydrologicArea.Location = New System.Drawing.Point(6, 39)
        Me.lblUsgsHydrologicArea.Name = "lblUsgsHydrologicArea"
        Me.lblUsgsHydrologicArea.Size = New System.Drawing.Size(169, 21)
        Me.lblUsgsHydrologicArea.TabIndex = 1
        Me.lblUsgsHydrologicArea.Text = "Which USGS Hydrologic Area ?"
        Me.lblUsgsHydrologicArea.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblUsgsDrainageArea
        '
        Me.lblUsgsDrainageArea.Location = New System.Drawing.Point(7, 13)
        Me.lblUsgsDrainageArea.Name = "lblUsgsDrainageArea"
        Me.lblUsgsDrainageArea.Size = New System.Drawing.Size(143, 16)
        Me.lblUsgsDrainageArea.TabIndex = 0
        Me.lblUsgsDrainageArea.Text = "Drainage Area (Sq. Miles)"
        Me.lblUsgsDrainageArea.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'tpHydrographs
        '
        Me.tpHydrographs.BackColor = System.Drawing.SystemColors.Control
        Me.tpHydrographs.Controls.Add(Me.chkHydrographFor1_5YearFlood)
        Me.tpHydrographs.Controls.Add(Me.txtChannelSlope)
        Me.tpHydrographs.Controls.Add(Me.lblChannelSlope)
        Me.tpHydrographs.Controls.Add(Me.btnNoYears)
        Me.tpHydrographs.Controls.Add(Me.btnAllYears)
        Me.tpHydrographs.Controls.Add(Me.chkHydrographFor500YearFlood)
        Me.tpHydrographs.Controls.Add(Me.chkHydrographFor200YearFlood)
        Me.tpHydrographs.Controls.Add(Me.chkHydrographFor100YearFlood)
        Me.tpHydrographs.Controls.Add(Me.chkHydrographFor50YearFlood)
        Me.tpHydrographs.Controls.Add(Me.chkHydrographFor25YearFlood)
        Me.tpHydrographs.Controls.Add(Me.chkHydrographFor10YearFlood)
        Me.tpHydrographs.Controls.Add(Me.chkHydrographFor5YearFlood)
        Me.tpHydrographs.Controls.Add(Me.chkHydrographFor2YearFlood)
        Me.tpHydrographs.Location = New System.Drawing.Point(4, 22)
        Me.tpHydrographs.Name = "tpHydrographs"
        Me.tpHydrographs.Padding = New System.Windows.Forms.Padding(3)
        Me.tpHydrographs.Size = New System.Drawing.Size(469, 320)
        Me.tpHydrographs.TabIndex = 2
        Me.tpHydrographs.Text = "Hydrographs"
        '
        'chkHydrographFor1_5YearFlood
        '
        Me.chkHydrographFor1_5YearFlood.AutoSize = True
        Me.chkHydrographFor1_5YearFlood.Checked = True
        Me.chkHydrographFor1_5YearFlood.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkHydrographFor1_5YearFlood.Location = New System.Drawing.Point(183, 15)
        Me.chkHydrographFor1_5YearFlood.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.chkHydrographFor1_5YearFlood.Name = "chkHydrographFor1_5YearFlood"
        Me.chkHydrographFor1_5YearFlood.Size = New System.Drawing.Size(101, 17)
        Me.chkHydrographFor1_5YearFlood.TabIndex = 12
        Me.chkHydrographFor1_5YearFlood.Text = "1.5 - Year Flood"
        Me.chkHydrographFor1_5YearFlood.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkHydrographFor1_5YearFlood.UseVisualStyleBackColor = True
        '
        'txtChannelSlope
        '
        Me.txtChannelSlope.Location = New System.Drawing.Point(252, 229)
        Me.txtChannelSlope.Name = "txtChannelSlope"
        Me.txtChannelSlope.Size = New System.Drawing.Size(64, 20)
        Me.txtChannelSlope.TabIndex = 11
        Me.txtChannelSlope.Text = "1.0"
        Me.txtChannelSlope.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtChannelSlope.WordWrap = False
        '
        'lblChannelSlope
        '
        Me.lblChannelSlope.Location = New System.Drawing.Point(114, 232)
        Me.lblChannelSlope.Name = "lblChannelSlope"
        Me.lblChannelSlope.Size = New System.Drawing.Size(137, 15)
        Me.lblChannelSlope.TabIndex = 10
        Me.lblChannelSlope.Text = "Channel Slope (Feet/Mile)"
        Me.lblChannelSlope.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btnNoYears
        '
        Me.btnNoYears.Location = New System.Drawing.Point(235, 195)
        Me.btnNoYears.Name = "btnNoYears"
        Me.btnNoYears.Size = New System.Drawing.Size(52, 23)
        Me.btnNoYears.TabIndex = 9
        Me.btnNoYears.Text = "None"
        Me.btnNoYears.UseVisualStyleBackColor = True
        '
        'btnAllYears
        '
        Me.btnAllYears.Location = New System.Drawing.Point(183, 195)
        Me.btnAllYears.Name = "btnAllYears"
        Me.btnAllYears.Size = New System.Drawing.Size(52, 23)
        Me.btnAllYears.TabIndex = 8
        Me.btnAllYears.Text = "All"
        Me.btnAllYears.UseVisualStyleBackColor = True
        '
        'chkHydrographFor500YearFlood
        '
        Me.chkHydrographFor500YearFlood.AutoSize = True
        Me.chkHydrographFor500YearFlood.Checked = True
        Me.chkHydrographFor500YearFlood.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkHydrographFor500YearFlood.Location = New System.Drawing.Point(183, 175)
        Me.chkHydrographFor500YearFlood.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.chkHydrographFor500YearFlood.Name = "chkHydrographFor500YearFlood"
        Me.chkHydrographFor500YearFlood.Size = New System.Drawing.Size(104, 17)
        Me.chkHydrographFor500YearFlood.TabIndex = 7
        Me.chkHydrographFor500YearFlood.Text = "500 - Year Flood"
        Me.chkHydrographFor500YearFlood.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkHydrographFor500YearFlood.UseVisualStyleBackColor = True
        '
        'chkHydrographFor200YearFlood
        '
        Me.chkHydrographFor200YearFlood.AutoSize = True
        Me.chkHydrographFor200YearFlood.Checked = True
        Me.chkHydrographFor200YearFlood.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkHydrographFor200YearFlood.Location = New System.Drawing.Point(183, 155)
        Me.chkHydrographFor200YearFlood.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.chkHydrographFor200YearFlood.Name = "chkHydrographFor200YearFlood"
        Me.chkHydrographFor200YearFlood.Size = New System.Drawing.Size(104, 17)
        Me.chkHydrographFor200YearFlood.TabIndex = 6
        Me.chkHydrographFor200YearFlood.Text = "200 - Year Flood"
        Me.chkHydrographFor200YearFlood.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkHydrographFor200YearFlood.UseVisualStyleBackColor = True
        '
        'chkHydrographFor100YearFlood
        '
        Me.chkHydrographFor100YearFlood.AutoSize = True
        Me.chkHydrographFor100YearFlood.Checked = True
        Me.chkHydrographFor100YearFlood.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkHydrographFor100YearFlood.Location = New System.Drawing.Point(183, 135)
        Me.chkHydrographFor100YearFlood.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.chkHydrographFor100YearFlood.Name = "chkHydrographFor100YearFlood"
        Me.chkHydrographFor100YearFlood.Size = New System.Drawing.Size(104, 17)
        Me.chkHydrographFor100YearFlood.TabIndex = 5
        Me.chkHydrographFor100YearFlood.Text = "100 - Year Flood"
        Me.chkHydrographFor100YearFlood.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkHydrographFor100YearFlood.UseVisualStyleBackColor = True
        '
        'chkHydrographFor50YearFlood
        '
        Me.chkHydrographFor50YearFlood.AutoSize = True
        Me.chkHydrographFor50YearFlood.Checked = True
        Me.chkHydrographFor50YearFlood.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkHydrographFor50YearFlood.Location = New System.Drawing.Point(183, 115)
        Me.chkHydrographFor50YearFlood.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.chkHydrographFor50YearFlood.Name = "chkHydrographFor50YearFlood"
        Me.chkHydrographFor50YearFlood.Size = New System.Drawing.Size(101, 17)
        Me.chkHydrographFor50YearFlood.TabIndex = 4
        Me.chkHydrographFor50YearFlood.Text = " 50 - Year Flood"
        Me.chkHydrographFor50YearFlood.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkHydrographFor50YearFlood.UseVisualStyleBackColor = True
        '
        'chkHydrographFor25YearFlood
        '
        Me.chkHydrographFor25YearFlood.AutoSize = True
        Me.chkHydrographFor25YearFlood.Checked = True
        Me.chkHydrographFor25YearFlood.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkHydrographFor25YearFlood.Location = New System.Drawing.Point(183, 95)
        Me.chkHydrographFor25YearFlood.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.chkHydrographFor25YearFlood.Name = "chkHydrographFor25YearFlood"
        Me.chkHydrographFor25YearFlood.Size = New System.Drawing.Size(101, 17)
        Me.chkHydrographFor25YearFlood.TabIndex = 3
        Me.chkHydrographFor25YearFlood.Text = " 25 - Year Flood"
        Me.chkHydrographFor25YearFlood.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkHydrographFor25YearFlood.UseVisualStyleBackColor = True
        '
        'chkHydrographFor10YearFlood
        '
        Me.chkHydrographFor10YearFlood.AutoSize = True
        Me.chkHydrographFor10YearFlood.Checked = True
        Me.chkHydrographFor10YearFlood.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkHydrographFor10YearFlood.Location = New System.Drawing.Point(183, 75)
        Me.chkHydrographFor10YearFlood.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.chkHydrographFor10YearFlood.Name = "chkHydrographFor10YearFlood"
        Me.chkHydrographFor10YearFlood.Size = New System.Drawing.Size(101, 17)
        Me.chkHydrographFor10YearFlood.TabIndex = 2
        Me.chkHydrographFor10YearFlood.Text = " 10 - Year Flood"
        Me.chkHydrographFor10YearFlood.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkHydrographFor10YearFlood.UseVisualStyleBackColor = True
        '
        'chkHydrographFor5YearFlood
        '
        Me.chkHydrographFor5YearFlood.AutoSize = True
        Me.chkHydrographFor5YearFlood.Checked = True
        Me.chkHydrographFor5YearFlood.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkHydrographFor5YearFlood.Location = New System.Drawing.Point(183, 55)
        Me.chkHydrographFor5YearFlood.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.chkHydrographFor5YearFlood.Name = "chkHydrographFor5YearFlood"
        Me.chkHydrographFor5YearFlood.Size = New System.Drawing.Size(98, 17)
        Me.chkHydrographFor5YearFlood.TabIndex = 1
        Me.chkHydrographFor5YearFlood.Text = "  5 - Year Flood"
        Me.chkHydrographFor5YearFlood.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkHydrographFor5YearFlood.UseVisualStyleBackColor = True
        '
        'chkHydrographFor2YearFlood
        '
        Me.chkHydrographFor2YearFlood.AutoSize = True
        Me.chkHydrographFor2YearFlood.Checked = True
        Me.chkHydrographFor2YearFlood.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkHydrographFor2YearFlood.Location = New System.Drawing.Point(183, 35)
        Me.chkHydrographFor2YearFlood.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.chkHydrographFor2YearFlood.Name = "chkHydrographFor2YearFlood"
        Me.chkHydrographFor2YearFlood.Size = New System.Drawing.Size(98, 17)
        Me.chkHydrographFor2YearFlood.TabIndex = 0
        Me.chkHydrographFor2YearFlood.Text = "  2 - Year Flood"
        Me.chkHydrographFor2YearFlood.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkHydrographFor2YearFlood.UseVisualStyleBackColor = True
        '
        'tpFloodDepths
        '
        Me.tpFloodDepths.BackColor = System.Drawing.SystemColors.Control
        Me.tpFloodDepths.Controls.Add(Me.lblFdImperviousLimits)
        Me.tpFloodDepths.Controls.Add(Me.lblFdDrainageAreaLimits)
        Me.tpFloodDepths.Controls.Add(Me.btnFloodDepthAreaMap)
        Me.tpFloodDepths.Controls.Add(Me.cboFdHydrologicArea)
        Me.tpFloodDepths.Controls.Add(Me.lblFdHydrologicArea)
        Me.tpFloodDepths.Controls.Add(Me.txtFdDrainageArea)
        Me.tpFloodDepths.Controls.Add(Me.lblFdDrainageArea)
        Me.tpFloodDepths.Controls.Add(Me.btnFdShowFile)
        Me.tpFloodDepths.Controls.Add(Me.txt200FloodDepthRecurrence)
        Me.tpFloodDepths.Controls.Add(Me.lbl200FloodDepthRecurrence)
        Me.tpFloodDepths.Controls.Add(Me.txt100FloodDepthRecurrence)
        Me.tpFloodDepths.Controls.Add(Me.lbl100FloodDepthRecurrence)
        Me.tpFloodDepths.Controls.Add(Me.txt50FloodDepthRecurrence)
        Me.tpFloodDepths.Controls.Add(Me.lbl50FloodDepthRecurrence)
        Me.tpFloodDepths.Controls.Add(Me.txt25FloodDepthRecurrence)
        Me.tpFloodDepths.Controls.Add(Me.lbl25FloodDepthRecurrence)
        Me.tpFloodDepths.Controls.Add(Me.txt10FloodDepthRecurrence)
        Me.tpFloodDepths.Controls.Add(Me.lbl10FloodDepthRecurrence)
        Me.tpFloodDepths.Controls.Add(Me.txt5FloodDepthRecurrence)
        Me.tpFloodDepths.Controls.Add(Me.lbl5FloodDepthRecurrence)
        Me.tpFloodDepths.Controls.Add(Me.txt2FloodDepthRecurrence)
        Me.tpFloodDepths.Controls.Add(Me.lbl2FloodDepthRecurrence)
        Me.tpFloodDepths.Controls.Add(Me.lblFloodDepths)
        Me.tpFloodDepths.Location = New System.Drawing.Point(4, 22)
        Me.tpFloodDepths.Name = "tpFloodDepths"
        Me.tpFloodDepths.Padding = New System.Windows.Forms.Padding(3)
        Me.tpFloodDepths.Size = New System.Drawing.Size(469, 320)
        Me.tpFloodDepths.TabIndex = 3
        Me.tpFloodDepths.Text = "Flood Depths"
        '
        'lblFdImperviousLimits
        '
        Me.lblFdImperviousLimits.Location = New System.Drawing.Point(124, 74)
        Me.lblFdImperviousLimits.Name = "lblFdImperviousLimits"
        Me.lblFdImperviousLimits.Size = New System.Drawing.Size(229, 16)
        Me.lblFdImperviousLimits.TabIndex = 58
        Me.lblFdImperviousLimits.Text = "8.3 to 42.9 Percent Impervious"
        Me.lblFdImperviousLimits.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblFdDrainageAreaLimits
        '
        Me.lblFdDrainageAreaLimits.Location = New System.Drawing.Point(124, 58)
        Me.lblFdDrainageAreaLimits.Name = "lblFdDrainageAreaLimits"
        Me.lblFdDrainageAreaLimits.Size = New System.Drawing.Size(220, 16)
        Me.lblFdDrainageAreaLimits.TabIndex = 57
        Me.lblFdDrainageAreaLimits.Text = "0.44 Sq. Miles < Rural Hydrologic Area 1"
        Me.lblFdDrainageAreaLimits.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'btnFloodDepthAreaMap
        '
        Me.btnFloodDepthAreaMap.Location = New System.Drawing.Point(301, 29)
        Me.btnFloodDepthAreaMap.Name = "btnFloodDepthAreaMap"
        Me.btnFloodDepthAreaMap.Size = New System.Drawing.Size(79, 26)
        Me.btnFloodDepthAreaMap.TabIndex = 56
        Me.btnFloodDepthAreaMap.Text = "Areas Map"
        Me.btnFloodDepthAreaMap.UseVisualStyleBackColor = True
        '
        'cboFdHydrologicArea
        '
        Me.cboFdHydrologicArea.FormattingEnabled = True
        Me.cboFdHydrologicArea.Location = New System.Drawing.Point(234, 33)
        Me.cboFdHydrologicArea.Name = "cboFdHydrologicArea"
        Me.cboFdHydrologicArea.Size = New System.Drawing.Size(60, 21)
        Me.cboFdHydrologicArea.TabIndex = 55
        Me.cboFdHydrologicArea.Text = "1"
        '
        'lblFdHydrologicArea
        '
        Me.lblFdHydrologicArea.Location = New System.Drawing.Point(82, 36)
        Me.lblFdHydrologicArea.Name = "lblFdHydrologicArea"
        Me.lblFdHydrologicArea.Size = New System.Drawing.Size(149, 21)
        Me.lblFdHydrologicArea.TabIndex = 54
        Me.lblFdHydrologicArea.Text = "Which  Hydrologic Area ?"
        Me.lblFdHydrologicArea.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtFdDrainageArea
        '
        Me.txtFdDrainageArea.Location = New System.Drawing.Point(234, 9)
        Me.txtFdDrainageArea.Margin = New System.Windows.Forms.Padding(0, 0, 3, 1)
        Me.txtFdDrainageArea.Name = "txtFdDrainageArea"
        Me.txtFdDrainageArea.Size = New System.Drawing.Size(60, 20)
        Me.txtFdDrainageArea.TabIndex = 53
        Me.txtFdDrainageArea.Text = "1.0"
        '
        'lblFdDrainageArea
        '
        Me.lblFdDrainageArea.Location = New System.Drawing.Point(85, 12)
        Me.lblFdDrainageArea.Name = "lblFdDrainageArea"
        Me.lblFdDrainageArea.Size = New System.Drawing.Size(146, 21)
        Me.lblFdDrainageArea.TabIndex = 52
        Me.lblFdDrainageArea.Text = "Drainage Area (Sq. Miles)"
        Me.lblFdDrainageArea.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btnFdShowFile
        '
        Me.btnFdShowFile.Enabled = False
        Me.btnFdShowFile.Location = New System.Drawing.Point(194, 258)
        Me.btnFdShowFile.Name = "btnFdShowFile"
        Me.btnFdShowFile.Size = New System.Drawing.Size(79, 26)
        Me.btnFdShowFile.TabIndex = 51
        Me.btnFdShowFile.Text = "Show File"
        Me.btnFdShowFile.UseVisualStyleBackColor = True
        '
        'txt200FloodDepthRecurrence
        '
        Me.txt200FloodDepthRecurrence.Location = New System.Drawing.Point(234, 234)
        Me.txt200FloodDepthRecurrence.Margin = New System.Windows.Forms.Padding(0, 0, 3, 1)
        Me.txt200FloodDepthRecurrence.Name = "txt200FloodDepthRecurrence"
        Me.txt200FloodDepthRecurrence.ReadOnly = True
        Me.txt200FloodDepthRecurrence.Size = New System.Drawing.Size(60, 20)
        Me.txt200FloodDepthRecurrence.TabIndex = 47
        Me.txt200FloodDepthRecurrence.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lbl200FloodDepthRecurrence
        '
        Me.lbl200FloodDepthRecurrence.Location = New System.Drawing.Point(177, 237)
        Me.lbl200FloodDepthRecurrence.Name = "lbl200FloodDepthRecurrence"
        Me.lbl200FloodDepthRecurrence.Size = New System.Drawing.Size(54, 16)
        Me.lbl200FloodDepthRecurrence.TabIndex = 46
        Me.lbl200FloodDepthRecurrence.Text = "200-Year"
        Me.lbl200FloodDepthRecurrence.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txt100FloodDepthRecurrence
        '
        Me.txt100FloodDepthRecurrence.Location = New System.Drawing.Point(234, 213)
        Me.txt100FloodDepthRecurrence.Margin = New System.Windows.Forms.Padding(0, 0, 3, 1)
        Me.txt100FloodDepthRecurrence.Name = "txt100FloodDepthRecurrence"
        Me.txt100FloodDepthRecurrence.ReadOnly = True
        Me.txt100FloodDepthRecurrence.Size = New System.Drawing.Size(60, 20)
        Me.txt100FloodDepthRecurrence.TabIndex = 45
        Me.txt100FloodDepthRecurrence.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lbl100FloodDepthRecurrence
        '
        Me.lbl100FloodDepthRecurrence.Location = New System.Drawing.Point(177, 216)
        Me.lbl100FloodDepthRecurrence.Name = "lbl100FloodDepthRecurrence"
        Me.lbl100FloodDepthRecurrence.Size = New System.Drawing.Size(54, 16)
        Me.lbl100FloodDepthRecurrence.TabIndex = 44
        Me.lbl100FloodDepthRecurrence.Text = "100-Year"
        Me.lbl100FloodDepthRecurrence.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txt50FloodDepthRecurrence
        '
        Me.txt50FloodDepthRecurrence.Location = New System.Drawing.Point(234, 192)
        Me.txt50FloodDepthRecurrence.Margin = New System.Windows.Forms.Padding(0, 0, 3, 1)
        Me.txt50FloodDepthRecurrence.Name = "txt50FloodDepthRecurrence"
        Me.txt50FloodDepthRecurrence.ReadOnly = True
        Me.txt50FloodDepthRecurrence.Size = New System.Drawing.Size(60, 20)
        Me.txt50FloodDepthRecurrence.TabIndex = 43
        Me.txt50FloodDepthRecurrence.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lbl50FloodDepthRecurrence
        '
        Me.lbl50FloodDepthRecurrence.Location = New System.Drawing.Point(177, 195)
        Me.lbl50FloodDepthRecurrence.Name = "lbl50FloodDepthRecurrence"
        Me.lbl50FloodDepthRecurrence.Size = New System.Drawing.Size(54, 16)
        Me.lbl50FloodDepthRecurrence.TabIndex = 42
        Me.lbl50FloodDepthRecurrence.Text = "50-Year"
        Me.lbl50FloodDepthRecurrence.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txt25FloodDepthRecurrence
        '
        Me.txt25FloodDepthRecurrence.Location = New System.Drawing.Point(234, 171)
        Me.txt25FloodDepthRecurrence.Margin = New System.Windows.Forms.Padding(0, 0, 3, 1)
        Me.txt25FloodDepthRecurrence.Name = "txt25FloodDepthRecurrence"
        Me.txt25FloodDepthRecurrence.ReadOnly = True
        Me.txt25FloodDepthRecurrence.Size = New System.Drawing.Size(60, 20)
        Me.txt25FloodDepthRecurrence.TabIndex = 41
        Me.txt25FloodDepthRecurrence.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lbl25FloodDepthRecurrence
        '
        Me.lbl25FloodDepthRecurrence.Location = New System.Drawing.Point(177, 174)
        Me.lbl25FloodDepthRecurrence.Name = "lbl25FloodDepthRecurrence"
        Me.lbl25FloodDepthRecurrence.Size = New System.Drawing.Size(54, 16)
        Me.lbl25FloodDepthRecurrence.TabIndex = 40
        Me.lbl25FloodDepthRecurrence.Text = "25-Year"
        Me.lbl25FloodDepthRecurrence.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txt10FloodDepthRecurrence
        '
        Me.txt10FloodDepthRecurrence.Location = New System.Drawing.Point(234, 151)
        Me.txt10FloodDepthRecurrence.Margin = New System.Windows.Forms.Padding(0, 0, 3, 1)
        Me.txt10FloodDepthRecurrence.Name = "txt10FloodDepthRecurrence"
        Me.txt10FloodDepthRecurrence.ReadOnly = True
        Me.txt10FloodDepthRecurrence.Size = New System.Drawing.Size(60, 20)
        Me.txt10FloodDepthRecurrence.TabIndex = 39
        Me.txt10FloodDepthRecurrence.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lbl10FloodDepthRecurrence
        '
        Me.lbl10FloodDepthRecurrence.Location = New System.Drawing.Point(177, 154)
        Me.lbl10FloodDepthRecurrence.Name = "lbl10FloodDepthRecurrence"
        Me.lbl10FloodDepthRecurrence.Size = New System.Drawing.Size(54, 16)
        Me.lbl10FloodDepthRecurrence.TabIndex = 38
        Me.lbl10FloodDepthRecurrence.Text = "10-Year"
        Me.lbl10FloodDepthRecurrence.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txt5FloodDepthRecurrence
        '
        Me.txt5FloodDepthRecurrence.Location = New System.Drawing.Point(234, 130)
        Me.txt5FloodDepthRecurrence.Margin = New System.Windows.Forms.Padding(0, 0, 3, 1)
        Me.txt5FloodDepthRecurrence.Name = "txt5FloodDepthRecurrence"
        Me.txt5FloodDepthRecurrence.ReadOnly = True
        Me.txt5FloodDepthRecurrence.Size = New System.Drawing.Size(60, 20)
        Me.txt5FloodDepthRecurrence.TabIndex = 37
        Me.txt5FloodDepthRecurrence.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lbl5FloodDepthRecurrence
        '
        Me.lbl5FloodDepthRecurrence.Location = New System.Drawing.Point(177, 133)
        Me.lbl5FloodDepthRecurrence.Name = "lbl5FloodDepthRecurrence"
        Me.lbl5FloodDepthRecurrence.Size = New System.Drawing.Size(54, 16)
        Me.lbl5FloodDepthRecurrence.TabIndex = 36
        Me.lbl5FloodDepthRecurrence.Text = "5-Year"
        Me.lbl5FloodDepthRecurrence.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txt2FloodDepthRecurrence
        '
        Me.txt2FloodDepthRecurrence.Location = New System.Drawing.Point(234, 109)
        Me.txt2FloodDepthRecurrence.Margin = New System.Windows.Forms.Padding(0, 0, 3, 1)
        Me.txt2FloodDepthRecurrence.Name = "txt2FloodDepthRecurrence"
        Me.txt2FloodDepthRecurrence.ReadOnly = True
        Me.txt2FloodDepthRecurrence.Size = New System.Drawing.Size(60, 20)
        Me.txt2FloodDepthRecurrence.TabIndex = 35
        Me.txt2FloodDepthRecurrence.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lbl2FloodDepthRecurrence
        '
        Me.lbl2FloodDepthRecurrence.Location = New System.Drawing.Point(177, 112)
        Me.lbl2FloodDepthRecurrence.Name = "lbl2FloodDepthRecurrence"
        Me.lbl2FloodDepthRecurrence.Size = New System.Drawing.Size(54, 16)
        Me.lbl2FloodDepthRecurrence.TabIndex = 34
        Me.lbl2FloodDepthRecurrence.Text = "2-Year"
        Me.lbl2FloodDepthRecurrence.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblFloodDepths
        '
        Me.lblFloodDepths.Location = New System.Drawing.Point(177, 93)
        Me.lblFloodDepths.Name = "lblFloodDepths"
        Me.lblFloodDepths.Size = New System.Drawing.Size(148, 16)
        Me.lblFloodDepths.TabIndex = 33
        Me.lblFloodDepths.Text = "Flood Depths (ft)"
        Me.lblFloodDepths.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'picUserGuide
        '
        Me.picUserGuide.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picUserGuide.ErrorImage = Nothing
        Me.picUserGuide.Image = My.Resources.Resources.InfoBubble
        Me.picUserGuide.InitialImage = Nothing
        Me.picUserGuide.Location = New System.Drawing.Point(3, 3)
        Me.picUserGuide.Name = "picUserGuide"
        Me.picUserGuide.Size = New System.Drawing.Size(24, 24)
        Me.picUserGuide.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picUserGuide.TabIndex = 8
        Me.picUserGuide.TabStop = False
        Me.picUserGuide.Tag = "UsersGuide.pdf"
        '
        'cmsMainForm
        '
        Me.cmsMainForm.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuPrintForm, Me.mnuCopyToClipboard})
        Me.cmsMainForm.Name = "cmsMainForm"
        Me.cmsMainForm.Size = New System.Drawing.Size(172, 48)
        '
        'mnuPrintForm
        '
        Me.mnuPrintForm.Name = "mnuPrintForm"
        Me.mnuPrintForm.Size = New System.Drawing.Size(171, 22)
        Me.mnuPrintForm.Text = "Print Form"
        '
        'mnuCopyToClipboard
        '
        Me.mnuCopyToClipboard.Name = "mnuCopyToClipboard"
        Me.mnuCopyToClipboard.Size = New System.Drawing.Size(171, 22)
        Me.mnuCopyToClipboard.Text = "Copy to Clipboard"
        '
        'PrintMainFormDialog
        '
        Me.PrintMainFormDialog.UseEXDialog = True
        '
        'frmLansatixHydroMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(501, 457)
        Me.ContextMenuStrip = Me.cmsMainForm
        Me.Controls.Add(Me.tcMethod)
        Me.Controls.Add(Me.chkCreateHydrographs)
        Me.Controls.Add(Me.btnViewFallLineMap)
        Me.Controls.Add(Me.lblFallLine2)
        Me.Controls.Add(Me.cboFallLineLocation)
        Me.Controls.Add(Me.lblFallLine)
        Me.Controls.Add(Me.txtPercentImperviousness)
        Me.Controls.Add(Me.lblPercentImperviousness)
        Me.Controls.Add(Me.lblArea)
        Me.Controls.Add(Me.cboSiteLocation)
        Me.Controls.Add(Me.lblSiteIs)
        Me.Controls.Add(Me.picUserGuide)
        Me.Controls.Add(Me.txtLocation)
        Me.Controls.Add(Me.lblLocation)
        Me.Controls.Add(Me.txtNameOfStream)
        Me.Controls.Add(Me.lblNameOfStream)
        Me.Controls.Add(Me.txtCounty)
        Me.Controls.Add(Me.lblCounty)
        Me.Controls.Add(Me.txtProjectNumber)
        Me.Controls.Add(Me.lblProjectNumber)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(181, 20)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmLansatixHydroMain"
        Me.Text = "Hydro - Estimated Peak Runoff for Unregulated Watersheds"
        Me.tcMethod.ResumeLayout(False)
        Me.tpRationalMethod.ResumeLayout(False)
        Me.tpRationalMethod.PerformLayout()
        Me.gbRmRainfallVolumes.ResumeLayout(False)
        Me.gbRmRainfallVolumes.PerformLayout()
        Me.tpUSGSRegressionEquations.ResumeLayout(False)
        Me.tpUSGSRegressionEquations.PerformLayout()
        Me.tpHydrographs.ResumeLayout(False)
        Me.tpHydrographs.PerformLayout()
        Me.tpFloodDepths.ResumeLayout(False)
        Me.tpFloodDepths.PerformLayout()
        CType(Me.picUserGuide, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmsMainForm.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
