Partial Class TabSettingsDlg
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.lblTitle = New System.Windows.Forms.Label
        Me.btn1 = New System.Windows.Forms.Label
        Me.btn2 = New System.Windows.Forms.Label
        Me.btn3 = New System.Windows.Forms.Label
        Me.btn4 = New System.Windows.Forms.Label
        Me.btn5 = New System.Windows.Forms.Label
        Me.btn6 = New System.Windows.Forms.Label
        Me.btn7 = New System.Windows.Forms.Label
        Me.btn8 = New System.Windows.Forms.Label
        Me.lblSettings = New System.Windows.Forms.Label
        Me.cbSettings = New System.Windows.Forms.ComboBox
        Me.lblAccessories = New System.Windows.Forms.Label
        Me.cbAccessories = New System.Windows.Forms.ComboBox
        Me.lblCO2r = New System.Windows.Forms.Label
        Me.lblH2Or = New System.Windows.Forms.Label
        Me.lblLightSource = New System.Windows.Forms.Label
        Me.cbLightSource = New System.Windows.Forms.ComboBox
        Me.lblTpSensorMode = New System.Windows.Forms.Label
        Me.cbTpSensor = New System.Windows.Forms.ComboBox
        Me.lblAnFlow = New System.Windows.Forms.Label
        Me.tbAnFlow = New System.Windows.Forms.TextBox
        Me.lblLeafArea = New System.Windows.Forms.Label
        Me.tbLeafArea = New System.Windows.Forms.TextBox
        Me.lblBR = New System.Windows.Forms.Label
        Me.tbBR = New System.Windows.Forms.TextBox
        Me.lblPCStomata = New System.Windows.Forms.Label
        Me.tbStomata = New System.Windows.Forms.TextBox
        Me.lblZeroMode = New System.Windows.Forms.Label
        Me.cbZeroMode = New System.Windows.Forms.ComboBox
        Me.lblLeafTpSetUnits = New System.Windows.Forms.Label
        Me.tbSetTemp = New System.Windows.Forms.TextBox
        Me.lblLightIntensityUnits = New System.Windows.Forms.Label
        Me.tbLightIntensityOption = New System.Windows.Forms.TextBox
        Me.lblCO2rUnits = New System.Windows.Forms.Label
        Me.tbCO2rOption = New System.Windows.Forms.TextBox
        Me.lblH2OrUnits = New System.Windows.Forms.Label
        Me.tbH2OOption = New System.Windows.Forms.TextBox
        Me.cbCO2rMode = New System.Windows.Forms.ComboBox
        Me.cbH2OrMode = New System.Windows.Forms.ComboBox
        Me.lblColorPC = New System.Windows.Forms.Label
        Me.tbRedPc = New System.Windows.Forms.TextBox
        Me.lblGPc = New System.Windows.Forms.Label
        Me.tbGreenPc = New System.Windows.Forms.TextBox
        Me.lblBPc = New System.Windows.Forms.Label
        Me.tbBluePc = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.lblRPc = New System.Windows.Forms.Label
        Me.tbWhitePc = New System.Windows.Forms.TextBox
        Me.lblWPc = New System.Windows.Forms.Label
        Me.lblStomataUnits = New System.Windows.Forms.Label
        Me.lblBLUnits = New System.Windows.Forms.Label
        Me.lblLeafAreaUnits = New System.Windows.Forms.Label
        Me.lblAFlowUnits = New System.Windows.Forms.Label
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.tpAOnly = New System.Windows.Forms.TabPage
        Me.cbCO2rModeAO = New System.Windows.Forms.ComboBox
        Me.lblAFowUnitsAO = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.tbAnFlowAO = New System.Windows.Forms.TextBox
        Me.tbH2OrOptionAO = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.cbH2OrModeAO = New System.Windows.Forms.ComboBox
        Me.lblCO2rUnitsAO = New System.Windows.Forms.Label
        Me.lblH2OrUnitsAO = New System.Windows.Forms.Label
        Me.tbCO2rOptionAO = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.cbZeroModeAO = New System.Windows.Forms.ComboBox
        Me.tpPnCf = New System.Windows.Forms.TabPage
        Me.tbCuvFlow = New System.Windows.Forms.TextBox
        Me.lblFlowUnits = New System.Windows.Forms.Label
        Me.lblCuvFlow = New System.Windows.Forms.Label
        Me.cbTpControlType = New System.Windows.Forms.ComboBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.tpProbes = New System.Windows.Forms.TabPage
        Me.Label1 = New System.Windows.Forms.Label
        Me.tpClosed = New System.Windows.Forms.TabPage
        Me.lblSurTempUnits = New System.Windows.Forms.Label
        Me.tbSurfaceTemperature = New System.Windows.Forms.TextBox
        Me.lblSurfaceTemp = New System.Windows.Forms.Label
        Me.lblSoilorE = New System.Windows.Forms.Label
        Me.lblFCO2orAR = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.tbDeltaTime = New System.Windows.Forms.TextBox
        Me.lblTimeMax = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.tbDeltaCO2 = New System.Windows.Forms.TextBox
        Me.lblCO2Max = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.tbCollarArea = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.tbCollarVolume = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.tbChamberArea = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.tbChamberVolume = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.rbSoilUnitone = New System.Windows.Forms.RadioButton
        Me.rbSoilUnitzero = New System.Windows.Forms.RadioButton
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.rbFCO2one = New System.Windows.Forms.RadioButton
        Me.rbFCO2zero = New System.Windows.Forms.RadioButton
        Me.TabControl1.SuspendLayout()
        Me.tpAOnly.SuspendLayout()
        Me.tpPnCf.SuspendLayout()
        Me.tpProbes.SuspendLayout()
        Me.tpClosed.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblTitle
        '
        Me.lblTitle.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Bold)
        Me.lblTitle.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.lblTitle.Location = New System.Drawing.Point(31, 0)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(798, 28)
        Me.lblTitle.Text = "Settings"
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'btn1
        '
        Me.btn1.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Bold)
        Me.btn1.Location = New System.Drawing.Point(835, 32)
        Me.btn1.Name = "btn1"
        Me.btn1.Size = New System.Drawing.Size(182, 27)
        Me.btn1.Text = "Cancel--->"
        Me.btn1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btn2
        '
        Me.btn2.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Bold)
        Me.btn2.Location = New System.Drawing.Point(835, 97)
        Me.btn2.Name = "btn2"
        Me.btn2.Size = New System.Drawing.Size(182, 27)
        Me.btn2.Text = "Accept--->"
        Me.btn2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btn3
        '
        Me.btn3.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Bold)
        Me.btn3.Location = New System.Drawing.Point(835, 172)
        Me.btn3.Name = "btn3"
        Me.btn3.Size = New System.Drawing.Size(182, 27)
        Me.btn3.Text = "Transfer-->"
        Me.btn3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btn4
        '
        Me.btn4.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Bold)
        Me.btn4.Location = New System.Drawing.Point(835, 241)
        Me.btn4.Name = "btn4"
        Me.btn4.Size = New System.Drawing.Size(182, 27)
        Me.btn4.Text = "Expand List--->"
        Me.btn4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btn5
        '
        Me.btn5.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Bold)
        Me.btn5.Location = New System.Drawing.Point(835, 313)
        Me.btn5.Name = "btn5"
        Me.btn5.Size = New System.Drawing.Size(182, 27)
        Me.btn5.Text = "Graph Set--->"
        Me.btn5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btn6
        '
        Me.btn6.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Bold)
        Me.btn6.Location = New System.Drawing.Point(835, 393)
        Me.btn6.Name = "btn6"
        Me.btn6.Size = New System.Drawing.Size(182, 27)
        Me.btn6.Text = "--->"
        Me.btn6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btn7
        '
        Me.btn7.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Bold)
        Me.btn7.Location = New System.Drawing.Point(835, 467)
        Me.btn7.Name = "btn7"
        Me.btn7.Size = New System.Drawing.Size(182, 27)
        Me.btn7.Text = "CFM Settings-->"
        Me.btn7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btn8
        '
        Me.btn8.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Bold)
        Me.btn8.Location = New System.Drawing.Point(835, 539)
        Me.btn8.Name = "btn8"
        Me.btn8.Size = New System.Drawing.Size(182, 27)
        Me.btn8.Text = "Help--->"
        Me.btn8.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblSettings
        '
        Me.lblSettings.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.lblSettings.Location = New System.Drawing.Point(3, 28)
        Me.lblSettings.Name = "lblSettings"
        Me.lblSettings.Size = New System.Drawing.Size(132, 24)
        Me.lblSettings.Text = "Settings File"
        '
        'cbSettings
        '
        Me.cbSettings.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.cbSettings.Location = New System.Drawing.Point(152, 28)
        Me.cbSettings.Name = "cbSettings"
        Me.cbSettings.Size = New System.Drawing.Size(677, 29)
        Me.cbSettings.TabIndex = 0
        '
        'lblAccessories
        '
        Me.lblAccessories.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.lblAccessories.Location = New System.Drawing.Point(4, 63)
        Me.lblAccessories.Name = "lblAccessories"
        Me.lblAccessories.Size = New System.Drawing.Size(122, 29)
        Me.lblAccessories.Text = "Accessory"
        '
        'cbAccessories
        '
        Me.cbAccessories.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.cbAccessories.Items.Add("Analyzer only")
        Me.cbAccessories.Items.Add("CFM-3")
        Me.cbAccessories.Items.Add("CPY-4 Canopy Assimilation Chamber")
        Me.cbAccessories.Items.Add("CPY-4 Canopy Assimilation Chamber w/ STP-1")
        Me.cbAccessories.Items.Add("PAR Sensor")
        Me.cbAccessories.Items.Add("PLC3(C) Conifer")
        Me.cbAccessories.Items.Add("PLC3(N) Narrow")
        Me.cbAccessories.Items.Add("PLC3(U) Universal, 18mm window")
        Me.cbAccessories.Items.Add("PLC3(U) Universal, 18mm window, w/ CFM")
        Me.cbAccessories.Items.Add("PLC3(U) Universal, 18x25mm window")
        Me.cbAccessories.Items.Add("PLC3(U) Universal, 18x25mm window, w/ CFM")
        Me.cbAccessories.Items.Add("PLC3(U) Universal, 7x25mm window")
        Me.cbAccessories.Items.Add("PLC3(U) Universal, 7x25mm window, w/ CFM")
        Me.cbAccessories.Items.Add("SRC-1 Soil Respiration Chamber")
        Me.cbAccessories.Items.Add("SRC-1 Soil Respiration Chamber, w/ STP-1")
        Me.cbAccessories.Items.Add("STP-1 Soil Temperature Probe")
        Me.cbAccessories.Items.Add("TRP-2 Temperature / PAR Sensor")
        Me.cbAccessories.Location = New System.Drawing.Point(152, 63)
        Me.cbAccessories.Name = "cbAccessories"
        Me.cbAccessories.Size = New System.Drawing.Size(677, 29)
        Me.cbAccessories.TabIndex = 1
        '
        'lblCO2r
        '
        Me.lblCO2r.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.lblCO2r.Location = New System.Drawing.Point(0, 41)
        Me.lblCO2r.Name = "lblCO2r"
        Me.lblCO2r.Size = New System.Drawing.Size(190, 29)
        Me.lblCO2r.Text = "CO2 Reference"
        '
        'lblH2Or
        '
        Me.lblH2Or.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.lblH2Or.Location = New System.Drawing.Point(0, 82)
        Me.lblH2Or.Name = "lblH2Or"
        Me.lblH2Or.Size = New System.Drawing.Size(190, 29)
        Me.lblH2Or.Text = "H2O Reference"
        '
        'lblLightSource
        '
        Me.lblLightSource.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.lblLightSource.Location = New System.Drawing.Point(0, 149)
        Me.lblLightSource.Name = "lblLightSource"
        Me.lblLightSource.Size = New System.Drawing.Size(190, 29)
        Me.lblLightSource.Text = "Light Source"
        '
        'cbLightSource
        '
        Me.cbLightSource.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.cbLightSource.Items.Add("LED")
        Me.cbLightSource.Items.Add("Ambient")
        Me.cbLightSource.Items.Add("Halogen")
        Me.cbLightSource.Location = New System.Drawing.Point(201, 149)
        Me.cbLightSource.Name = "cbLightSource"
        Me.cbLightSource.Size = New System.Drawing.Size(321, 29)
        Me.cbLightSource.TabIndex = 7
        '
        'lblTpSensorMode
        '
        Me.lblTpSensorMode.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.lblTpSensorMode.Location = New System.Drawing.Point(0, 213)
        Me.lblTpSensorMode.Name = "lblTpSensorMode"
        Me.lblTpSensorMode.Size = New System.Drawing.Size(348, 29)
        Me.lblTpSensorMode.Text = "Temperature Sensor Measurement"
        '
        'cbTpSensor
        '
        Me.cbTpSensor.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.cbTpSensor.Items.Add("Energy Balance")
        Me.cbTpSensor.Items.Add("Thermistor")
        Me.cbTpSensor.Items.Add("IR Thermometry")
        Me.cbTpSensor.Location = New System.Drawing.Point(399, 213)
        Me.cbTpSensor.Name = "cbTpSensor"
        Me.cbTpSensor.Size = New System.Drawing.Size(372, 29)
        Me.cbTpSensor.TabIndex = 13
        '
        'lblAnFlow
        '
        Me.lblAnFlow.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.lblAnFlow.Location = New System.Drawing.Point(410, 114)
        Me.lblAnFlow.Name = "lblAnFlow"
        Me.lblAnFlow.Size = New System.Drawing.Size(144, 29)
        Me.lblAnFlow.Text = "Analyzer Flow"
        '
        'tbAnFlow
        '
        Me.tbAnFlow.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Regular)
        Me.tbAnFlow.Location = New System.Drawing.Point(569, 114)
        Me.tbAnFlow.Name = "tbAnFlow"
        Me.tbAnFlow.Size = New System.Drawing.Size(61, 29)
        Me.tbAnFlow.TabIndex = 6
        Me.tbAnFlow.Text = "50"
        '
        'lblLeafArea
        '
        Me.lblLeafArea.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.lblLeafArea.Location = New System.Drawing.Point(0, 312)
        Me.lblLeafArea.Name = "lblLeafArea"
        Me.lblLeafArea.Size = New System.Drawing.Size(278, 29)
        Me.lblLeafArea.Text = "Leaf Area"
        '
        'tbLeafArea
        '
        Me.tbLeafArea.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Regular)
        Me.tbLeafArea.Location = New System.Drawing.Point(286, 312)
        Me.tbLeafArea.Name = "tbLeafArea"
        Me.tbLeafArea.Size = New System.Drawing.Size(100, 29)
        Me.tbLeafArea.TabIndex = 16
        Me.tbLeafArea.Text = ".25"
        '
        'lblBR
        '
        Me.lblBR.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.lblBR.Location = New System.Drawing.Point(0, 345)
        Me.lblBR.Name = "lblBR"
        Me.lblBR.Size = New System.Drawing.Size(278, 29)
        Me.lblBR.Text = "Boundary Layer Resistance"
        '
        'tbBR
        '
        Me.tbBR.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Regular)
        Me.tbBR.Location = New System.Drawing.Point(286, 345)
        Me.tbBR.Name = "tbBR"
        Me.tbBR.Size = New System.Drawing.Size(100, 29)
        Me.tbBR.TabIndex = 17
        Me.tbBR.Text = "0"
        '
        'lblPCStomata
        '
        Me.lblPCStomata.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.lblPCStomata.Location = New System.Drawing.Point(0, 378)
        Me.lblPCStomata.Name = "lblPCStomata"
        Me.lblPCStomata.Size = New System.Drawing.Size(278, 29)
        Me.lblPCStomata.Text = "Adaxial Stomata"
        '
        'tbStomata
        '
        Me.tbStomata.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Regular)
        Me.tbStomata.Location = New System.Drawing.Point(286, 378)
        Me.tbStomata.Name = "tbStomata"
        Me.tbStomata.Size = New System.Drawing.Size(100, 29)
        Me.tbStomata.TabIndex = 18
        Me.tbStomata.Text = "50"
        '
        'lblZeroMode
        '
        Me.lblZeroMode.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.lblZeroMode.Location = New System.Drawing.Point(0, 12)
        Me.lblZeroMode.Name = "lblZeroMode"
        Me.lblZeroMode.Size = New System.Drawing.Size(190, 29)
        Me.lblZeroMode.Text = "Zero,Diff Bal Mode"
        '
        'cbZeroMode
        '
        Me.cbZeroMode.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.cbZeroMode.Items.Add("Automatic")
        Me.cbZeroMode.Items.Add("Auto zero, stored Diff Bal")
        Me.cbZeroMode.Items.Add("Manual")
        Me.cbZeroMode.Location = New System.Drawing.Point(201, 12)
        Me.cbZeroMode.Name = "cbZeroMode"
        Me.cbZeroMode.Size = New System.Drawing.Size(321, 29)
        Me.cbZeroMode.TabIndex = 0
        '
        'lblLeafTpSetUnits
        '
        Me.lblLeafTpSetUnits.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.lblLeafTpSetUnits.Location = New System.Drawing.Point(254, 279)
        Me.lblLeafTpSetUnits.Name = "lblLeafTpSetUnits"
        Me.lblLeafTpSetUnits.Size = New System.Drawing.Size(268, 29)
        Me.lblLeafTpSetUnits.Text = "(C)"
        '
        'tbSetTemp
        '
        Me.tbSetTemp.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Regular)
        Me.tbSetTemp.Location = New System.Drawing.Point(201, 279)
        Me.tbSetTemp.Name = "tbSetTemp"
        Me.tbSetTemp.Size = New System.Drawing.Size(46, 29)
        Me.tbSetTemp.TabIndex = 15
        Me.tbSetTemp.Text = "27"
        '
        'lblLightIntensityUnits
        '
        Me.lblLightIntensityUnits.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.lblLightIntensityUnits.Location = New System.Drawing.Point(636, 152)
        Me.lblLightIntensityUnits.Name = "lblLightIntensityUnits"
        Me.lblLightIntensityUnits.Size = New System.Drawing.Size(167, 29)
        Me.lblLightIntensityUnits.Text = "(umol m-2 s-1)"
        '
        'tbLightIntensityOption
        '
        Me.tbLightIntensityOption.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Regular)
        Me.tbLightIntensityOption.Location = New System.Drawing.Point(530, 149)
        Me.tbLightIntensityOption.Name = "tbLightIntensityOption"
        Me.tbLightIntensityOption.Size = New System.Drawing.Size(100, 29)
        Me.tbLightIntensityOption.TabIndex = 8
        Me.tbLightIntensityOption.Text = "1650"
        '
        'lblCO2rUnits
        '
        Me.lblCO2rUnits.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.lblCO2rUnits.Location = New System.Drawing.Point(636, 47)
        Me.lblCO2rUnits.Name = "lblCO2rUnits"
        Me.lblCO2rUnits.Size = New System.Drawing.Size(142, 29)
        Me.lblCO2rUnits.Text = "(umol mol-1)"
        '
        'tbCO2rOption
        '
        Me.tbCO2rOption.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Regular)
        Me.tbCO2rOption.Location = New System.Drawing.Point(530, 47)
        Me.tbCO2rOption.Name = "tbCO2rOption"
        Me.tbCO2rOption.Size = New System.Drawing.Size(100, 29)
        Me.tbCO2rOption.TabIndex = 2
        Me.tbCO2rOption.Text = "383"
        '
        'lblH2OrUnits
        '
        Me.lblH2OrUnits.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.lblH2OrUnits.Location = New System.Drawing.Point(636, 82)
        Me.lblH2OrUnits.Name = "lblH2OrUnits"
        Me.lblH2OrUnits.Size = New System.Drawing.Size(136, 29)
        Me.lblH2OrUnits.Text = "(mb)"
        '
        'tbH2OOption
        '
        Me.tbH2OOption.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Regular)
        Me.tbH2OOption.Location = New System.Drawing.Point(530, 82)
        Me.tbH2OOption.Name = "tbH2OOption"
        Me.tbH2OOption.Size = New System.Drawing.Size(100, 29)
        Me.tbH2OOption.TabIndex = 4
        Me.tbH2OOption.Text = "75"
        '
        'cbCO2rMode
        '
        Me.cbCO2rMode.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.cbCO2rMode.Items.Add("Fixed Reference air")
        Me.cbCO2rMode.Items.Add("Fixed Analysis air")
        Me.cbCO2rMode.Items.Add("Ambient air (remove chemicals)")
        Me.cbCO2rMode.Location = New System.Drawing.Point(201, 47)
        Me.cbCO2rMode.Name = "cbCO2rMode"
        Me.cbCO2rMode.Size = New System.Drawing.Size(321, 29)
        Me.cbCO2rMode.TabIndex = 1
        '
        'cbH2OrMode
        '
        Me.cbH2OrMode.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.cbH2OrMode.Items.Add("Fixed % of Reference")
        Me.cbH2OrMode.Items.Add("Fixed Reference air mb")
        Me.cbH2OrMode.Items.Add("Ambient air (remove chemicals)")
        Me.cbH2OrMode.Items.Add("RH % of analysis")
        Me.cbH2OrMode.Items.Add("VPd of analysis")
        Me.cbH2OrMode.Location = New System.Drawing.Point(201, 82)
        Me.cbH2OrMode.Name = "cbH2OrMode"
        Me.cbH2OrMode.Size = New System.Drawing.Size(321, 29)
        Me.cbH2OrMode.TabIndex = 3
        '
        'lblColorPC
        '
        Me.lblColorPC.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.lblColorPC.Location = New System.Drawing.Point(0, 181)
        Me.lblColorPC.Name = "lblColorPC"
        Me.lblColorPC.Size = New System.Drawing.Size(190, 29)
        Me.lblColorPC.Text = "RGBW Control"
        '
        'tbRedPc
        '
        Me.tbRedPc.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Regular)
        Me.tbRedPc.Location = New System.Drawing.Point(263, 181)
        Me.tbRedPc.Name = "tbRedPc"
        Me.tbRedPc.Size = New System.Drawing.Size(38, 29)
        Me.tbRedPc.TabIndex = 9
        Me.tbRedPc.Text = "100"
        '
        'lblGPc
        '
        Me.lblGPc.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.lblGPc.Location = New System.Drawing.Point(316, 181)
        Me.lblGPc.Name = "lblGPc"
        Me.lblGPc.Size = New System.Drawing.Size(70, 29)
        Me.lblGPc.Text = "Green"
        Me.lblGPc.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'tbGreenPc
        '
        Me.tbGreenPc.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Regular)
        Me.tbGreenPc.Location = New System.Drawing.Point(401, 181)
        Me.tbGreenPc.Name = "tbGreenPc"
        Me.tbGreenPc.Size = New System.Drawing.Size(38, 29)
        Me.tbGreenPc.TabIndex = 10
        Me.tbGreenPc.Text = "100"
        '
        'lblBPc
        '
        Me.lblBPc.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.lblBPc.Location = New System.Drawing.Point(454, 181)
        Me.lblBPc.Name = "lblBPc"
        Me.lblBPc.Size = New System.Drawing.Size(61, 29)
        Me.lblBPc.Text = "Blue"
        Me.lblBPc.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'tbBluePc
        '
        Me.tbBluePc.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Regular)
        Me.tbBluePc.Location = New System.Drawing.Point(530, 181)
        Me.tbBluePc.Name = "tbBluePc"
        Me.tbBluePc.Size = New System.Drawing.Size(38, 29)
        Me.tbBluePc.TabIndex = 11
        Me.tbBluePc.Text = "100"
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label5.Location = New System.Drawing.Point(0, 279)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(190, 29)
        Me.Label5.Text = "Set Temperature"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label4.Location = New System.Drawing.Point(719, 183)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(52, 24)
        Me.Label4.Text = "(%)"
        '
        'lblRPc
        '
        Me.lblRPc.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.lblRPc.Location = New System.Drawing.Point(201, 181)
        Me.lblRPc.Name = "lblRPc"
        Me.lblRPc.Size = New System.Drawing.Size(46, 29)
        Me.lblRPc.Text = "Red"
        '
        'tbWhitePc
        '
        Me.tbWhitePc.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Regular)
        Me.tbWhitePc.Location = New System.Drawing.Point(666, 181)
        Me.tbWhitePc.Name = "tbWhitePc"
        Me.tbWhitePc.Size = New System.Drawing.Size(38, 29)
        Me.tbWhitePc.TabIndex = 12
        Me.tbWhitePc.Text = "100"
        '
        'lblWPc
        '
        Me.lblWPc.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.lblWPc.Location = New System.Drawing.Point(583, 181)
        Me.lblWPc.Name = "lblWPc"
        Me.lblWPc.Size = New System.Drawing.Size(68, 29)
        Me.lblWPc.Text = "White"
        Me.lblWPc.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblStomataUnits
        '
        Me.lblStomataUnits.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.lblStomataUnits.Location = New System.Drawing.Point(401, 374)
        Me.lblStomataUnits.Name = "lblStomataUnits"
        Me.lblStomataUnits.Size = New System.Drawing.Size(73, 29)
        Me.lblStomataUnits.Text = "(%)"
        '
        'lblBLUnits
        '
        Me.lblBLUnits.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.lblBLUnits.Location = New System.Drawing.Point(401, 345)
        Me.lblBLUnits.Name = "lblBLUnits"
        Me.lblBLUnits.Size = New System.Drawing.Size(141, 29)
        Me.lblBLUnits.Text = "(m2 s mol-1)"
        '
        'lblLeafAreaUnits
        '
        Me.lblLeafAreaUnits.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.lblLeafAreaUnits.Location = New System.Drawing.Point(401, 312)
        Me.lblLeafAreaUnits.Name = "lblLeafAreaUnits"
        Me.lblLeafAreaUnits.Size = New System.Drawing.Size(87, 29)
        Me.lblLeafAreaUnits.Text = "(cm2)"
        '
        'lblAFlowUnits
        '
        Me.lblAFlowUnits.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.lblAFlowUnits.Location = New System.Drawing.Point(636, 114)
        Me.lblAFlowUnits.Name = "lblAFlowUnits"
        Me.lblAFlowUnits.Size = New System.Drawing.Size(142, 29)
        Me.lblAFlowUnits.Text = "(cc min-1)"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.tpAOnly)
        Me.TabControl1.Controls.Add(Me.tpPnCf)
        Me.TabControl1.Controls.Add(Me.tpProbes)
        Me.TabControl1.Controls.Add(Me.tpClosed)
        Me.TabControl1.Location = New System.Drawing.Point(0, 100)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(829, 451)
        Me.TabControl1.TabIndex = 2
        '
        'tpAOnly
        '
        Me.tpAOnly.Controls.Add(Me.cbCO2rModeAO)
        Me.tpAOnly.Controls.Add(Me.lblAFowUnitsAO)
        Me.tpAOnly.Controls.Add(Me.Label7)
        Me.tpAOnly.Controls.Add(Me.tbAnFlowAO)
        Me.tpAOnly.Controls.Add(Me.tbH2OrOptionAO)
        Me.tpAOnly.Controls.Add(Me.Label8)
        Me.tpAOnly.Controls.Add(Me.cbH2OrModeAO)
        Me.tpAOnly.Controls.Add(Me.lblCO2rUnitsAO)
        Me.tpAOnly.Controls.Add(Me.lblH2OrUnitsAO)
        Me.tpAOnly.Controls.Add(Me.tbCO2rOptionAO)
        Me.tpAOnly.Controls.Add(Me.Label11)
        Me.tpAOnly.Controls.Add(Me.Label3)
        Me.tpAOnly.Controls.Add(Me.cbZeroModeAO)
        Me.tpAOnly.Location = New System.Drawing.Point(4, 25)
        Me.tpAOnly.Name = "tpAOnly"
        Me.tpAOnly.Size = New System.Drawing.Size(821, 422)
        Me.tpAOnly.Text = "Analyzer"
        '
        'cbCO2rModeAO
        '
        Me.cbCO2rModeAO.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.cbCO2rModeAO.Items.Add("Fixed Reference air")
        Me.cbCO2rModeAO.Items.Add("Fixed Analysis air")
        Me.cbCO2rModeAO.Items.Add("Ambient air (remove chemicals)")
        Me.cbCO2rModeAO.Location = New System.Drawing.Point(204, 136)
        Me.cbCO2rModeAO.Name = "cbCO2rModeAO"
        Me.cbCO2rModeAO.Size = New System.Drawing.Size(321, 29)
        Me.cbCO2rModeAO.TabIndex = 4
        Me.cbCO2rModeAO.Visible = False
        '
        'lblAFowUnitsAO
        '
        Me.lblAFowUnitsAO.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.lblAFowUnitsAO.Location = New System.Drawing.Point(309, 53)
        Me.lblAFowUnitsAO.Name = "lblAFowUnitsAO"
        Me.lblAFowUnitsAO.Size = New System.Drawing.Size(142, 29)
        Me.lblAFowUnitsAO.Text = "(cc min-1)"
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label7.Location = New System.Drawing.Point(3, 53)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(192, 29)
        Me.Label7.Text = "Analyzer Flow"
        '
        'tbAnFlowAO
        '
        Me.tbAnFlowAO.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Regular)
        Me.tbAnFlowAO.Location = New System.Drawing.Point(204, 53)
        Me.tbAnFlowAO.Name = "tbAnFlowAO"
        Me.tbAnFlowAO.Size = New System.Drawing.Size(100, 29)
        Me.tbAnFlowAO.TabIndex = 1
        Me.tbAnFlowAO.Text = "50"
        '
        'tbH2OrOptionAO
        '
        Me.tbH2OrOptionAO.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Regular)
        Me.tbH2OrOptionAO.Location = New System.Drawing.Point(533, 101)
        Me.tbH2OrOptionAO.Name = "tbH2OrOptionAO"
        Me.tbH2OrOptionAO.Size = New System.Drawing.Size(100, 29)
        Me.tbH2OrOptionAO.TabIndex = 3
        Me.tbH2OrOptionAO.Text = "75"
        Me.tbH2OrOptionAO.Visible = False
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label8.Location = New System.Drawing.Point(3, 136)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(190, 29)
        Me.Label8.Text = "CO2 Reference"
        Me.Label8.Visible = False
        '
        'cbH2OrModeAO
        '
        Me.cbH2OrModeAO.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.cbH2OrModeAO.Items.Add("Fixed % of Reference")
        Me.cbH2OrModeAO.Items.Add("Fixed Reference air mb")
        Me.cbH2OrModeAO.Items.Add("Ambient air (remove chemicals)")
        Me.cbH2OrModeAO.Items.Add("RH % of analysis")
        Me.cbH2OrModeAO.Items.Add("VPd of analysis")
        Me.cbH2OrModeAO.Location = New System.Drawing.Point(204, 101)
        Me.cbH2OrModeAO.Name = "cbH2OrModeAO"
        Me.cbH2OrModeAO.Size = New System.Drawing.Size(321, 29)
        Me.cbH2OrModeAO.TabIndex = 2
        Me.cbH2OrModeAO.Visible = False
        '
        'lblCO2rUnitsAO
        '
        Me.lblCO2rUnitsAO.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.lblCO2rUnitsAO.Location = New System.Drawing.Point(639, 136)
        Me.lblCO2rUnitsAO.Name = "lblCO2rUnitsAO"
        Me.lblCO2rUnitsAO.Size = New System.Drawing.Size(142, 29)
        Me.lblCO2rUnitsAO.Text = "(umol mol-1)"
        Me.lblCO2rUnitsAO.Visible = False
        '
        'lblH2OrUnitsAO
        '
        Me.lblH2OrUnitsAO.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.lblH2OrUnitsAO.Location = New System.Drawing.Point(639, 101)
        Me.lblH2OrUnitsAO.Name = "lblH2OrUnitsAO"
        Me.lblH2OrUnitsAO.Size = New System.Drawing.Size(136, 29)
        Me.lblH2OrUnitsAO.Text = "(mb)"
        Me.lblH2OrUnitsAO.Visible = False
        '
        'tbCO2rOptionAO
        '
        Me.tbCO2rOptionAO.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Regular)
        Me.tbCO2rOptionAO.Location = New System.Drawing.Point(533, 136)
        Me.tbCO2rOptionAO.Name = "tbCO2rOptionAO"
        Me.tbCO2rOptionAO.Size = New System.Drawing.Size(100, 29)
        Me.tbCO2rOptionAO.TabIndex = 5
        Me.tbCO2rOptionAO.Text = "383"
        Me.tbCO2rOptionAO.Visible = False
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label11.Location = New System.Drawing.Point(3, 101)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(190, 29)
        Me.Label11.Text = "H2O Reference"
        Me.Label11.Visible = False
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label3.Location = New System.Drawing.Point(3, 18)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(190, 29)
        Me.Label3.Text = "Zero,Diff Bal Mode"
        '
        'cbZeroModeAO
        '
        Me.cbZeroModeAO.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.cbZeroModeAO.Items.Add("Automatic")
        Me.cbZeroModeAO.Items.Add("Auto zero, stored Diff Bal")
        Me.cbZeroModeAO.Items.Add("Manual")
        Me.cbZeroModeAO.Location = New System.Drawing.Point(204, 18)
        Me.cbZeroModeAO.Name = "cbZeroModeAO"
        Me.cbZeroModeAO.Size = New System.Drawing.Size(321, 29)
        Me.cbZeroModeAO.TabIndex = 0
        '
        'tpPnCf
        '
        Me.tpPnCf.Controls.Add(Me.tbCuvFlow)
        Me.tpPnCf.Controls.Add(Me.lblFlowUnits)
        Me.tpPnCf.Controls.Add(Me.lblCuvFlow)
        Me.tpPnCf.Controls.Add(Me.cbTpControlType)
        Me.tpPnCf.Controls.Add(Me.Label17)
        Me.tpPnCf.Controls.Add(Me.cbCO2rMode)
        Me.tpPnCf.Controls.Add(Me.Label5)
        Me.tpPnCf.Controls.Add(Me.lblAFlowUnits)
        Me.tpPnCf.Controls.Add(Me.lblStomataUnits)
        Me.tpPnCf.Controls.Add(Me.Label4)
        Me.tpPnCf.Controls.Add(Me.lblBLUnits)
        Me.tpPnCf.Controls.Add(Me.lblAnFlow)
        Me.tpPnCf.Controls.Add(Me.lblLeafAreaUnits)
        Me.tpPnCf.Controls.Add(Me.lblBR)
        Me.tpPnCf.Controls.Add(Me.lblZeroMode)
        Me.tpPnCf.Controls.Add(Me.lblLeafArea)
        Me.tpPnCf.Controls.Add(Me.lblRPc)
        Me.tpPnCf.Controls.Add(Me.tbLeafArea)
        Me.tpPnCf.Controls.Add(Me.tbAnFlow)
        Me.tpPnCf.Controls.Add(Me.tbBR)
        Me.tpPnCf.Controls.Add(Me.lblPCStomata)
        Me.tpPnCf.Controls.Add(Me.tbWhitePc)
        Me.tpPnCf.Controls.Add(Me.tbStomata)
        Me.tpPnCf.Controls.Add(Me.tbH2OOption)
        Me.tpPnCf.Controls.Add(Me.lblWPc)
        Me.tpPnCf.Controls.Add(Me.cbZeroMode)
        Me.tpPnCf.Controls.Add(Me.lblCO2r)
        Me.tpPnCf.Controls.Add(Me.tbBluePc)
        Me.tpPnCf.Controls.Add(Me.cbH2OrMode)
        Me.tpPnCf.Controls.Add(Me.lblBPc)
        Me.tpPnCf.Controls.Add(Me.lblCO2rUnits)
        Me.tpPnCf.Controls.Add(Me.lblH2OrUnits)
        Me.tpPnCf.Controls.Add(Me.tbGreenPc)
        Me.tpPnCf.Controls.Add(Me.tbCO2rOption)
        Me.tpPnCf.Controls.Add(Me.lblGPc)
        Me.tpPnCf.Controls.Add(Me.tbSetTemp)
        Me.tpPnCf.Controls.Add(Me.lblLightSource)
        Me.tpPnCf.Controls.Add(Me.lblLeafTpSetUnits)
        Me.tpPnCf.Controls.Add(Me.lblH2Or)
        Me.tpPnCf.Controls.Add(Me.tbRedPc)
        Me.tpPnCf.Controls.Add(Me.cbLightSource)
        Me.tpPnCf.Controls.Add(Me.lblColorPC)
        Me.tpPnCf.Controls.Add(Me.lblLightIntensityUnits)
        Me.tpPnCf.Controls.Add(Me.lblTpSensorMode)
        Me.tpPnCf.Controls.Add(Me.tbLightIntensityOption)
        Me.tpPnCf.Controls.Add(Me.cbTpSensor)
        Me.tpPnCf.Location = New System.Drawing.Point(4, 25)
        Me.tpPnCf.Name = "tpPnCf"
        Me.tpPnCf.Size = New System.Drawing.Size(821, 422)
        Me.tpPnCf.Text = "A/CF"
        '
        'tbCuvFlow
        '
        Me.tbCuvFlow.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.tbCuvFlow.Location = New System.Drawing.Point(201, 114)
        Me.tbCuvFlow.Name = "tbCuvFlow"
        Me.tbCuvFlow.Size = New System.Drawing.Size(61, 29)
        Me.tbCuvFlow.TabIndex = 5
        Me.tbCuvFlow.Text = "200"
        '
        'lblFlowUnits
        '
        Me.lblFlowUnits.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.lblFlowUnits.Location = New System.Drawing.Point(263, 114)
        Me.lblFlowUnits.Name = "lblFlowUnits"
        Me.lblFlowUnits.Size = New System.Drawing.Size(108, 29)
        Me.lblFlowUnits.Text = "(cc min-1)"
        '
        'lblCuvFlow
        '
        Me.lblCuvFlow.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.lblCuvFlow.Location = New System.Drawing.Point(-1, 114)
        Me.lblCuvFlow.Name = "lblCuvFlow"
        Me.lblCuvFlow.Size = New System.Drawing.Size(173, 29)
        Me.lblCuvFlow.Text = "Cuvette Flow"
        '
        'cbTpControlType
        '
        Me.cbTpControlType.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.cbTpControlType.Location = New System.Drawing.Point(399, 248)
        Me.cbTpControlType.Name = "cbTpControlType"
        Me.cbTpControlType.Size = New System.Drawing.Size(372, 29)
        Me.cbTpControlType.TabIndex = 14
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label17.Location = New System.Drawing.Point(-1, 247)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(289, 29)
        Me.Label17.Text = "Temperature Control Type"
        '
        'tpProbes
        '
        Me.tpProbes.Controls.Add(Me.Label1)
        Me.tpProbes.Location = New System.Drawing.Point(4, 25)
        Me.tpProbes.Name = "tpProbes"
        Me.tpProbes.Size = New System.Drawing.Size(821, 422)
        Me.tpProbes.Text = "Probes"
        '
        'Label1
        '
        Me.Label1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Label1.Location = New System.Drawing.Point(63, 161)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(697, 20)
        Me.Label1.Text = "No user settable inputs."
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'tpClosed
        '
        Me.tpClosed.Controls.Add(Me.lblSurTempUnits)
        Me.tpClosed.Controls.Add(Me.tbSurfaceTemperature)
        Me.tpClosed.Controls.Add(Me.lblSurfaceTemp)
        Me.tpClosed.Controls.Add(Me.lblSoilorE)
        Me.tpClosed.Controls.Add(Me.lblFCO2orAR)
        Me.tpClosed.Controls.Add(Me.Label18)
        Me.tpClosed.Controls.Add(Me.tbDeltaTime)
        Me.tpClosed.Controls.Add(Me.lblTimeMax)
        Me.tpClosed.Controls.Add(Me.Label16)
        Me.tpClosed.Controls.Add(Me.tbDeltaCO2)
        Me.tpClosed.Controls.Add(Me.lblCO2Max)
        Me.tpClosed.Controls.Add(Me.Label14)
        Me.tpClosed.Controls.Add(Me.tbCollarArea)
        Me.tpClosed.Controls.Add(Me.Label15)
        Me.tpClosed.Controls.Add(Me.Label12)
        Me.tpClosed.Controls.Add(Me.tbCollarVolume)
        Me.tpClosed.Controls.Add(Me.Label13)
        Me.tpClosed.Controls.Add(Me.Label9)
        Me.tpClosed.Controls.Add(Me.tbChamberArea)
        Me.tpClosed.Controls.Add(Me.Label10)
        Me.tpClosed.Controls.Add(Me.Label6)
        Me.tpClosed.Controls.Add(Me.tbChamberVolume)
        Me.tpClosed.Controls.Add(Me.Label2)
        Me.tpClosed.Controls.Add(Me.Panel2)
        Me.tpClosed.Controls.Add(Me.Panel1)
        Me.tpClosed.Location = New System.Drawing.Point(4, 25)
        Me.tpClosed.Name = "tpClosed"
        Me.tpClosed.Size = New System.Drawing.Size(821, 422)
        Me.tpClosed.Text = "Closed"
        '
        'lblSurTempUnits
        '
        Me.lblSurTempUnits.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.lblSurTempUnits.Location = New System.Drawing.Point(374, 216)
        Me.lblSurTempUnits.Name = "lblSurTempUnits"
        Me.lblSurTempUnits.Size = New System.Drawing.Size(142, 29)
        Me.lblSurTempUnits.Text = "(C)"
        '
        'tbSurfaceTemperature
        '
        Me.tbSurfaceTemperature.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Regular)
        Me.tbSurfaceTemperature.Location = New System.Drawing.Point(268, 216)
        Me.tbSurfaceTemperature.Name = "tbSurfaceTemperature"
        Me.tbSurfaceTemperature.Size = New System.Drawing.Size(100, 29)
        Me.tbSurfaceTemperature.TabIndex = 6
        Me.tbSurfaceTemperature.Text = "383"
        '
        'lblSurfaceTemp
        '
        Me.lblSurfaceTemp.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.lblSurfaceTemp.Location = New System.Drawing.Point(0, 216)
        Me.lblSurfaceTemp.Name = "lblSurfaceTemp"
        Me.lblSurfaceTemp.Size = New System.Drawing.Size(226, 29)
        Me.lblSurfaceTemp.Text = "Surface Temperature"
        '
        'lblSoilorE
        '
        Me.lblSoilorE.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.lblSoilorE.Location = New System.Drawing.Point(0, 249)
        Me.lblSoilorE.Name = "lblSoilorE"
        Me.lblSoilorE.Size = New System.Drawing.Size(316, 29)
        Me.lblSoilorE.Text = "Soil Evaporation units"
        '
        'lblFCO2orAR
        '
        Me.lblFCO2orAR.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.lblFCO2orAR.Location = New System.Drawing.Point(0, 286)
        Me.lblFCO2orAR.Name = "lblFCO2orAR"
        Me.lblFCO2orAR.Size = New System.Drawing.Size(316, 29)
        Me.lblFCO2orAR.Text = "Assimilation, Respiration units"
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label18.Location = New System.Drawing.Point(374, 174)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(142, 29)
        Me.Label18.Text = "(s)"
        '
        'tbDeltaTime
        '
        Me.tbDeltaTime.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Regular)
        Me.tbDeltaTime.Location = New System.Drawing.Point(268, 174)
        Me.tbDeltaTime.Name = "tbDeltaTime"
        Me.tbDeltaTime.Size = New System.Drawing.Size(100, 29)
        Me.tbDeltaTime.TabIndex = 5
        Me.tbDeltaTime.Text = "383"
        '
        'lblTimeMax
        '
        Me.lblTimeMax.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.lblTimeMax.Location = New System.Drawing.Point(0, 174)
        Me.lblTimeMax.Name = "lblTimeMax"
        Me.lblTimeMax.Size = New System.Drawing.Size(226, 29)
        Me.lblTimeMax.Text = "Time Max"
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label16.Location = New System.Drawing.Point(374, 137)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(142, 29)
        Me.Label16.Text = "(umol mol-1)"
        '
        'tbDeltaCO2
        '
        Me.tbDeltaCO2.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Regular)
        Me.tbDeltaCO2.Location = New System.Drawing.Point(268, 137)
        Me.tbDeltaCO2.Name = "tbDeltaCO2"
        Me.tbDeltaCO2.Size = New System.Drawing.Size(100, 29)
        Me.tbDeltaCO2.TabIndex = 4
        Me.tbDeltaCO2.Text = "383"
        '
        'lblCO2Max
        '
        Me.lblCO2Max.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.lblCO2Max.Location = New System.Drawing.Point(0, 137)
        Me.lblCO2Max.Name = "lblCO2Max"
        Me.lblCO2Max.Size = New System.Drawing.Size(226, 29)
        Me.lblCO2Max.Text = "CO2 Max"
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label14.Location = New System.Drawing.Point(374, 102)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(142, 29)
        Me.Label14.Text = "(cm2)"
        '
        'tbCollarArea
        '
        Me.tbCollarArea.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Regular)
        Me.tbCollarArea.Location = New System.Drawing.Point(268, 102)
        Me.tbCollarArea.Name = "tbCollarArea"
        Me.tbCollarArea.Size = New System.Drawing.Size(100, 29)
        Me.tbCollarArea.TabIndex = 3
        Me.tbCollarArea.Text = "383"
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label15.Location = New System.Drawing.Point(0, 102)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(226, 29)
        Me.Label15.Text = "Collar Area"
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label12.Location = New System.Drawing.Point(374, 67)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(142, 29)
        Me.Label12.Text = "(cc)"
        '
        'tbCollarVolume
        '
        Me.tbCollarVolume.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Regular)
        Me.tbCollarVolume.Location = New System.Drawing.Point(268, 67)
        Me.tbCollarVolume.Name = "tbCollarVolume"
        Me.tbCollarVolume.Size = New System.Drawing.Size(100, 29)
        Me.tbCollarVolume.TabIndex = 2
        Me.tbCollarVolume.Text = "383"
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label13.Location = New System.Drawing.Point(0, 67)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(226, 29)
        Me.Label13.Text = "Collar Volume"
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label9.Location = New System.Drawing.Point(374, 33)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(142, 29)
        Me.Label9.Text = "(cm2)"
        '
        'tbChamberArea
        '
        Me.tbChamberArea.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Regular)
        Me.tbChamberArea.Location = New System.Drawing.Point(268, 33)
        Me.tbChamberArea.Name = "tbChamberArea"
        Me.tbChamberArea.Size = New System.Drawing.Size(100, 29)
        Me.tbChamberArea.TabIndex = 1
        Me.tbChamberArea.Text = "383"
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label10.Location = New System.Drawing.Point(0, 33)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(226, 29)
        Me.Label10.Text = "Chamber Area"
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label6.Location = New System.Drawing.Point(374, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(142, 29)
        Me.Label6.Text = "(cc)"
        '
        'tbChamberVolume
        '
        Me.tbChamberVolume.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Regular)
        Me.tbChamberVolume.Location = New System.Drawing.Point(268, 0)
        Me.tbChamberVolume.Name = "tbChamberVolume"
        Me.tbChamberVolume.Size = New System.Drawing.Size(100, 29)
        Me.tbChamberVolume.TabIndex = 0
        Me.tbChamberVolume.Text = "383"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label2.Location = New System.Drawing.Point(0, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(226, 29)
        Me.Label2.Text = "Chamber Volume"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.rbSoilUnitone)
        Me.Panel2.Controls.Add(Me.rbSoilUnitzero)
        Me.Panel2.Location = New System.Drawing.Point(322, 248)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(475, 30)
        '
        'rbSoilUnitone
        '
        Me.rbSoilUnitone.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.rbSoilUnitone.Location = New System.Drawing.Point(157, 0)
        Me.rbSoilUnitone.Name = "rbSoilUnitone"
        Me.rbSoilUnitone.Size = New System.Drawing.Size(160, 29)
        Me.rbSoilUnitone.TabIndex = 1
        Me.rbSoilUnitone.Text = "unit one"
        '
        'rbSoilUnitzero
        '
        Me.rbSoilUnitzero.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.rbSoilUnitzero.Location = New System.Drawing.Point(0, 0)
        Me.rbSoilUnitzero.Name = "rbSoilUnitzero"
        Me.rbSoilUnitzero.Size = New System.Drawing.Size(150, 29)
        Me.rbSoilUnitzero.TabIndex = 0
        Me.rbSoilUnitzero.Text = "unit zero"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.rbFCO2one)
        Me.Panel1.Controls.Add(Me.rbFCO2zero)
        Me.Panel1.Location = New System.Drawing.Point(322, 284)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(475, 32)
        '
        'rbFCO2one
        '
        Me.rbFCO2one.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.rbFCO2one.Location = New System.Drawing.Point(157, 3)
        Me.rbFCO2one.Name = "rbFCO2one"
        Me.rbFCO2one.Size = New System.Drawing.Size(160, 29)
        Me.rbFCO2one.TabIndex = 1
        Me.rbFCO2one.Text = "unit one"
        '
        'rbFCO2zero
        '
        Me.rbFCO2zero.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.rbFCO2zero.Location = New System.Drawing.Point(0, 3)
        Me.rbFCO2zero.Name = "rbFCO2zero"
        Me.rbFCO2zero.Size = New System.Drawing.Size(150, 29)
        Me.rbFCO2zero.TabIndex = 0
        Me.rbFCO2zero.Text = "unit zero"
        '
        'TabSettingsDlg
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(1020, 551)
        Me.ControlBox = False
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.cbAccessories)
        Me.Controls.Add(Me.lblAccessories)
        Me.Controls.Add(Me.btn1)
        Me.Controls.Add(Me.btn2)
        Me.Controls.Add(Me.btn3)
        Me.Controls.Add(Me.btn4)
        Me.Controls.Add(Me.btn5)
        Me.Controls.Add(Me.btn6)
        Me.Controls.Add(Me.btn7)
        Me.Controls.Add(Me.btn8)
        Me.Controls.Add(Me.lblSettings)
        Me.Controls.Add(Me.cbSettings)
        Me.Controls.Add(Me.lblTitle)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MinimizeBox = False
        Me.Name = "TabSettingsDlg"
        Me.Text = "TabSettingsDlg"
        Me.TopMost = True
        Me.TabControl1.ResumeLayout(False)
        Me.tpAOnly.ResumeLayout(False)
        Me.tpPnCf.ResumeLayout(False)
        Me.tpProbes.ResumeLayout(False)
        Me.tpClosed.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
#End Region
End Class
