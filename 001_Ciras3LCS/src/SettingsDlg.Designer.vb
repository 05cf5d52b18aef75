Partial Class SettingsDlg
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.lblTitle = New System.Windows.Forms.Label
        Me.lblSettings = New System.Windows.Forms.Label
        Me.cbApplication = New System.Windows.Forms.ComboBox
        Me.lblAccessories = New System.Windows.Forms.Label
        Me.cbConfiguration = New System.Windows.Forms.ComboBox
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
        Me.Label157 = New System.Windows.Forms.Label
        Me.tbLeafAreaCF = New System.Windows.Forms.TextBox
        Me.Label156 = New System.Windows.Forms.Label
        Me.cbTpControlTypeCF = New System.Windows.Forms.ComboBox
        Me.Label144 = New System.Windows.Forms.Label
        Me.Label145 = New System.Windows.Forms.Label
        Me.Label146 = New System.Windows.Forms.Label
        Me.Label147 = New System.Windows.Forms.Label
        Me.tbWhitePcCF = New System.Windows.Forms.TextBox
        Me.Label148 = New System.Windows.Forms.Label
        Me.tbBluePcCF = New System.Windows.Forms.TextBox
        Me.Label149 = New System.Windows.Forms.Label
        Me.tbGreenPcCF = New System.Windows.Forms.TextBox
        Me.Label150 = New System.Windows.Forms.Label
        Me.tbSetTempCF = New System.Windows.Forms.TextBox
        Me.Label151 = New System.Windows.Forms.Label
        Me.Label152 = New System.Windows.Forms.Label
        Me.tbRedPcCF = New System.Windows.Forms.TextBox
        Me.Label153 = New System.Windows.Forms.Label
        Me.Label154 = New System.Windows.Forms.Label
        Me.Label155 = New System.Windows.Forms.Label
        Me.tbLightIntensityOptionCF = New System.Windows.Forms.TextBox
        Me.cbTpSensorCF = New System.Windows.Forms.ComboBox
        Me.lblCF = New System.Windows.Forms.Label
        Me.lblAFowUnitsAO = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.tbAnFlowAO = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.cbZeroModeAO = New System.Windows.Forms.ComboBox
        Me.tpPnCf = New System.Windows.Forms.TabPage
        Me.tbCuvFlow = New System.Windows.Forms.TextBox
        Me.lblFlowUnits = New System.Windows.Forms.Label
        Me.lblCuvFlow = New System.Windows.Forms.Label
        Me.cbTpControlType = New System.Windows.Forms.ComboBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.tpInsectChamber = New System.Windows.Forms.TabPage
        Me.Label27 = New System.Windows.Forms.Label
        Me.tbNumInsects = New System.Windows.Forms.TextBox
        Me.tbCuvFlowIR = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.cbCO2rModeIR = New System.Windows.Forms.ComboBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.tbInsectWgt = New System.Windows.Forms.TextBox
        Me.tbAnFlowIR = New System.Windows.Forms.TextBox
        Me.tbH2OrOptionIR = New System.Windows.Forms.TextBox
        Me.cbZeroModeIR = New System.Windows.Forms.ComboBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.cbH2OrModeIR = New System.Windows.Forms.ComboBox
        Me.lblCO2rUnitsIR = New System.Windows.Forms.Label
        Me.lblH2OrUnitsIR = New System.Windows.Forms.Label
        Me.tbCO2rOptionIR = New System.Windows.Forms.TextBox
        Me.Label28 = New System.Windows.Forms.Label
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
        Me.rbSoilUnitzero = New System.Windows.Forms.RadioButton
        Me.rbSoilUnitone = New System.Windows.Forms.RadioButton
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.rbFCO2one = New System.Windows.Forms.RadioButton
        Me.rbFCO2zero = New System.Windows.Forms.RadioButton
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.btn7 = New System.Windows.Forms.Label
        Me.btn8 = New System.Windows.Forms.Label
        Me.btn5 = New System.Windows.Forms.Label
        Me.btn6 = New System.Windows.Forms.Label
        Me.btn4 = New System.Windows.Forms.Label
        Me.btn3 = New System.Windows.Forms.Label
        Me.btn2 = New System.Windows.Forms.Label
        Me.btn1 = New System.Windows.Forms.Label
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.ComboBox1 = New System.Windows.Forms.ComboBox
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.ComboBox2 = New System.Windows.Forms.ComboBox
        Me.Label32 = New System.Windows.Forms.Label
        Me.ComboBox3 = New System.Windows.Forms.ComboBox
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label36 = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
        Me.Label38 = New System.Windows.Forms.Label
        Me.Label39 = New System.Windows.Forms.Label
        Me.Label40 = New System.Windows.Forms.Label
        Me.Label41 = New System.Windows.Forms.Label
        Me.Label42 = New System.Windows.Forms.Label
        Me.Label43 = New System.Windows.Forms.Label
        Me.TextBox3 = New System.Windows.Forms.TextBox
        Me.TextBox4 = New System.Windows.Forms.TextBox
        Me.TextBox5 = New System.Windows.Forms.TextBox
        Me.Label44 = New System.Windows.Forms.Label
        Me.TextBox6 = New System.Windows.Forms.TextBox
        Me.TextBox7 = New System.Windows.Forms.TextBox
        Me.TextBox8 = New System.Windows.Forms.TextBox
        Me.Label45 = New System.Windows.Forms.Label
        Me.ComboBox4 = New System.Windows.Forms.ComboBox
        Me.Label46 = New System.Windows.Forms.Label
        Me.TextBox9 = New System.Windows.Forms.TextBox
        Me.ComboBox5 = New System.Windows.Forms.ComboBox
        Me.Label47 = New System.Windows.Forms.Label
        Me.Label48 = New System.Windows.Forms.Label
        Me.Label49 = New System.Windows.Forms.Label
        Me.TextBox10 = New System.Windows.Forms.TextBox
        Me.TextBox11 = New System.Windows.Forms.TextBox
        Me.Label50 = New System.Windows.Forms.Label
        Me.TextBox12 = New System.Windows.Forms.TextBox
        Me.Label51 = New System.Windows.Forms.Label
        Me.Label52 = New System.Windows.Forms.Label
        Me.Label53 = New System.Windows.Forms.Label
        Me.TextBox13 = New System.Windows.Forms.TextBox
        Me.ComboBox6 = New System.Windows.Forms.ComboBox
        Me.Label54 = New System.Windows.Forms.Label
        Me.Label55 = New System.Windows.Forms.Label
        Me.Label56 = New System.Windows.Forms.Label
        Me.TextBox14 = New System.Windows.Forms.TextBox
        Me.ComboBox7 = New System.Windows.Forms.ComboBox
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.Label57 = New System.Windows.Forms.Label
        Me.TextBox15 = New System.Windows.Forms.TextBox
        Me.TextBox16 = New System.Windows.Forms.TextBox
        Me.Label58 = New System.Windows.Forms.Label
        Me.Label59 = New System.Windows.Forms.Label
        Me.ComboBox8 = New System.Windows.Forms.ComboBox
        Me.Label60 = New System.Windows.Forms.Label
        Me.Label61 = New System.Windows.Forms.Label
        Me.Label62 = New System.Windows.Forms.Label
        Me.Label63 = New System.Windows.Forms.Label
        Me.Label64 = New System.Windows.Forms.Label
        Me.TextBox17 = New System.Windows.Forms.TextBox
        Me.TextBox18 = New System.Windows.Forms.TextBox
        Me.TextBox19 = New System.Windows.Forms.TextBox
        Me.ComboBox9 = New System.Windows.Forms.ComboBox
        Me.Label65 = New System.Windows.Forms.Label
        Me.ComboBox10 = New System.Windows.Forms.ComboBox
        Me.Label66 = New System.Windows.Forms.Label
        Me.Label67 = New System.Windows.Forms.Label
        Me.TextBox20 = New System.Windows.Forms.TextBox
        Me.Label68 = New System.Windows.Forms.Label
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.Label69 = New System.Windows.Forms.Label
        Me.TextBox21 = New System.Windows.Forms.TextBox
        Me.Label70 = New System.Windows.Forms.Label
        Me.Label71 = New System.Windows.Forms.Label
        Me.Label72 = New System.Windows.Forms.Label
        Me.Label73 = New System.Windows.Forms.Label
        Me.TextBox22 = New System.Windows.Forms.TextBox
        Me.Label74 = New System.Windows.Forms.Label
        Me.Label75 = New System.Windows.Forms.Label
        Me.TextBox23 = New System.Windows.Forms.TextBox
        Me.Label76 = New System.Windows.Forms.Label
        Me.Label77 = New System.Windows.Forms.Label
        Me.TextBox24 = New System.Windows.Forms.TextBox
        Me.Label78 = New System.Windows.Forms.Label
        Me.Label79 = New System.Windows.Forms.Label
        Me.TextBox25 = New System.Windows.Forms.TextBox
        Me.Label80 = New System.Windows.Forms.Label
        Me.Label81 = New System.Windows.Forms.Label
        Me.TextBox26 = New System.Windows.Forms.TextBox
        Me.Label82 = New System.Windows.Forms.Label
        Me.Label83 = New System.Windows.Forms.Label
        Me.TextBox27 = New System.Windows.Forms.TextBox
        Me.Label84 = New System.Windows.Forms.Label
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.RadioButton1 = New System.Windows.Forms.RadioButton
        Me.RadioButton2 = New System.Windows.Forms.RadioButton
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.RadioButton3 = New System.Windows.Forms.RadioButton
        Me.RadioButton4 = New System.Windows.Forms.RadioButton
        Me.TabPage5 = New System.Windows.Forms.TabPage
        Me.Label85 = New System.Windows.Forms.Label
        Me.Label86 = New System.Windows.Forms.Label
        Me.Label87 = New System.Windows.Forms.Label
        Me.TextBox28 = New System.Windows.Forms.TextBox
        Me.Label88 = New System.Windows.Forms.Label
        Me.ComboBox11 = New System.Windows.Forms.ComboBox
        Me.TabPage6 = New System.Windows.Forms.TabPage
        Me.TextBox29 = New System.Windows.Forms.TextBox
        Me.Label89 = New System.Windows.Forms.Label
        Me.Label90 = New System.Windows.Forms.Label
        Me.ComboBox12 = New System.Windows.Forms.ComboBox
        Me.Label91 = New System.Windows.Forms.Label
        Me.ComboBox13 = New System.Windows.Forms.ComboBox
        Me.Label92 = New System.Windows.Forms.Label
        Me.Label93 = New System.Windows.Forms.Label
        Me.Label94 = New System.Windows.Forms.Label
        Me.Label95 = New System.Windows.Forms.Label
        Me.Label96 = New System.Windows.Forms.Label
        Me.Label97 = New System.Windows.Forms.Label
        Me.Label98 = New System.Windows.Forms.Label
        Me.Label99 = New System.Windows.Forms.Label
        Me.Label100 = New System.Windows.Forms.Label
        Me.Label101 = New System.Windows.Forms.Label
        Me.Label102 = New System.Windows.Forms.Label
        Me.TextBox30 = New System.Windows.Forms.TextBox
        Me.TextBox31 = New System.Windows.Forms.TextBox
        Me.TextBox32 = New System.Windows.Forms.TextBox
        Me.Label103 = New System.Windows.Forms.Label
        Me.TextBox33 = New System.Windows.Forms.TextBox
        Me.TextBox34 = New System.Windows.Forms.TextBox
        Me.TextBox35 = New System.Windows.Forms.TextBox
        Me.Label104 = New System.Windows.Forms.Label
        Me.ComboBox14 = New System.Windows.Forms.ComboBox
        Me.Label105 = New System.Windows.Forms.Label
        Me.TextBox36 = New System.Windows.Forms.TextBox
        Me.ComboBox15 = New System.Windows.Forms.ComboBox
        Me.Label106 = New System.Windows.Forms.Label
        Me.Label107 = New System.Windows.Forms.Label
        Me.Label108 = New System.Windows.Forms.Label
        Me.TextBox37 = New System.Windows.Forms.TextBox
        Me.TextBox38 = New System.Windows.Forms.TextBox
        Me.Label109 = New System.Windows.Forms.Label
        Me.TextBox39 = New System.Windows.Forms.TextBox
        Me.Label110 = New System.Windows.Forms.Label
        Me.Label111 = New System.Windows.Forms.Label
        Me.Label112 = New System.Windows.Forms.Label
        Me.TextBox40 = New System.Windows.Forms.TextBox
        Me.ComboBox16 = New System.Windows.Forms.ComboBox
        Me.Label113 = New System.Windows.Forms.Label
        Me.Label114 = New System.Windows.Forms.Label
        Me.Label115 = New System.Windows.Forms.Label
        Me.TextBox41 = New System.Windows.Forms.TextBox
        Me.ComboBox17 = New System.Windows.Forms.ComboBox
        Me.TabPage7 = New System.Windows.Forms.TabPage
        Me.Label116 = New System.Windows.Forms.Label
        Me.TextBox42 = New System.Windows.Forms.TextBox
        Me.TextBox43 = New System.Windows.Forms.TextBox
        Me.Label117 = New System.Windows.Forms.Label
        Me.Label118 = New System.Windows.Forms.Label
        Me.ComboBox18 = New System.Windows.Forms.ComboBox
        Me.Label119 = New System.Windows.Forms.Label
        Me.Label120 = New System.Windows.Forms.Label
        Me.Label121 = New System.Windows.Forms.Label
        Me.Label122 = New System.Windows.Forms.Label
        Me.Label123 = New System.Windows.Forms.Label
        Me.TextBox44 = New System.Windows.Forms.TextBox
        Me.TextBox45 = New System.Windows.Forms.TextBox
        Me.TextBox46 = New System.Windows.Forms.TextBox
        Me.ComboBox19 = New System.Windows.Forms.ComboBox
        Me.Label124 = New System.Windows.Forms.Label
        Me.ComboBox20 = New System.Windows.Forms.ComboBox
        Me.Label125 = New System.Windows.Forms.Label
        Me.Label126 = New System.Windows.Forms.Label
        Me.TextBox47 = New System.Windows.Forms.TextBox
        Me.Label127 = New System.Windows.Forms.Label
        Me.TabPage8 = New System.Windows.Forms.TabPage
        Me.Label128 = New System.Windows.Forms.Label
        Me.TextBox48 = New System.Windows.Forms.TextBox
        Me.Label129 = New System.Windows.Forms.Label
        Me.Label130 = New System.Windows.Forms.Label
        Me.Label131 = New System.Windows.Forms.Label
        Me.Label132 = New System.Windows.Forms.Label
        Me.TextBox49 = New System.Windows.Forms.TextBox
        Me.Label133 = New System.Windows.Forms.Label
        Me.Label134 = New System.Windows.Forms.Label
        Me.TextBox50 = New System.Windows.Forms.TextBox
        Me.Label135 = New System.Windows.Forms.Label
        Me.Label136 = New System.Windows.Forms.Label
        Me.TextBox51 = New System.Windows.Forms.TextBox
        Me.Label137 = New System.Windows.Forms.Label
        Me.Label138 = New System.Windows.Forms.Label
        Me.TextBox52 = New System.Windows.Forms.TextBox
        Me.Label139 = New System.Windows.Forms.Label
        Me.Label140 = New System.Windows.Forms.Label
        Me.TextBox53 = New System.Windows.Forms.TextBox
        Me.Label141 = New System.Windows.Forms.Label
        Me.Label142 = New System.Windows.Forms.Label
        Me.TextBox54 = New System.Windows.Forms.TextBox
        Me.Label143 = New System.Windows.Forms.Label
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.RadioButton5 = New System.Windows.Forms.RadioButton
        Me.RadioButton6 = New System.Windows.Forms.RadioButton
        Me.Panel7 = New System.Windows.Forms.Panel
        Me.RadioButton7 = New System.Windows.Forms.RadioButton
        Me.RadioButton8 = New System.Windows.Forms.RadioButton
        Me.TabControl1.SuspendLayout()
        Me.tpAOnly.SuspendLayout()
        Me.tpPnCf.SuspendLayout()
        Me.tpInsectChamber.SuspendLayout()
        Me.tpClosed.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        Me.TabPage8.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblTitle
        '
        Me.lblTitle.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular)
        Me.lblTitle.Location = New System.Drawing.Point(0, 0)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(816, 36)
        Me.lblTitle.Text = "Settings"
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblSettings
        '
        Me.lblSettings.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.lblSettings.Location = New System.Drawing.Point(3, 35)
        Me.lblSettings.Name = "lblSettings"
        Me.lblSettings.Size = New System.Drawing.Size(132, 24)
        Me.lblSettings.Text = "Application"
        '
        'cbApplication
        '
        Me.cbApplication.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.cbApplication.Location = New System.Drawing.Point(139, 35)
        Me.cbApplication.Name = "cbApplication"
        Me.cbApplication.Size = New System.Drawing.Size(672, 29)
        Me.cbApplication.TabIndex = 0
        '
        'lblAccessories
        '
        Me.lblAccessories.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.lblAccessories.Location = New System.Drawing.Point(3, 70)
        Me.lblAccessories.Name = "lblAccessories"
        Me.lblAccessories.Size = New System.Drawing.Size(140, 29)
        Me.lblAccessories.Text = "Configuration"
        '
        'cbConfiguration
        '
        Me.cbConfiguration.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.cbConfiguration.Items.Add("Analyzer only")
        Me.cbConfiguration.Items.Add("CFM-3")
        Me.cbConfiguration.Items.Add("CPY-4 Canopy Assimilation Chamber")
        Me.cbConfiguration.Items.Add("CPY-4 Canopy Assimilation Chamber w/ STP-1")
        Me.cbConfiguration.Items.Add("PAR Sensor")
        Me.cbConfiguration.Items.Add("PLC3(°C) Conifer")
        Me.cbConfiguration.Items.Add("PLC3(N) Narrow")
        Me.cbConfiguration.Items.Add("PLC3(U) Universal, 18mm Window")
        Me.cbConfiguration.Items.Add("PLC3(U) Universal, 18mm Window, w/ CFM-3")
        Me.cbConfiguration.Items.Add("PLC3(U) Universal, 18x25mm Window")
        Me.cbConfiguration.Items.Add("PLC3(U) Universal, 18x25mm Window, w/ CFM-3")
        Me.cbConfiguration.Items.Add("PLC3(U) Universal, 7x25mm Window")
        Me.cbConfiguration.Items.Add("PLC3(U) Universal, 7x25mm Window, w/ CFM-3")
        Me.cbConfiguration.Items.Add("SRC-1 Soil Respiration Chamber")
        Me.cbConfiguration.Items.Add("SRC-1 Soil Respiration Chamber, w/ STP-1")
        Me.cbConfiguration.Items.Add("STP-1 Soil Temperature Probe")
        Me.cbConfiguration.Items.Add("TRP-2 Temperature / PAR Sensor")
        Me.cbConfiguration.Location = New System.Drawing.Point(139, 70)
        Me.cbConfiguration.Name = "cbConfiguration"
        Me.cbConfiguration.Size = New System.Drawing.Size(672, 29)
        Me.cbConfiguration.TabIndex = 1
        '
        'lblCO2r
        '
        Me.lblCO2r.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.lblCO2r.Location = New System.Drawing.Point(13, 47)
        Me.lblCO2r.Name = "lblCO2r"
        Me.lblCO2r.Size = New System.Drawing.Size(190, 29)
        Me.lblCO2r.Text = "CO2 Reference"
        '
        'lblH2Or
        '
        Me.lblH2Or.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.lblH2Or.Location = New System.Drawing.Point(13, 82)
        Me.lblH2Or.Name = "lblH2Or"
        Me.lblH2Or.Size = New System.Drawing.Size(190, 29)
        Me.lblH2Or.Text = "H2O Reference"
        '
        'lblLightSource
        '
        Me.lblLightSource.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.lblLightSource.Location = New System.Drawing.Point(13, 152)
        Me.lblLightSource.Name = "lblLightSource"
        Me.lblLightSource.Size = New System.Drawing.Size(173, 29)
        Me.lblLightSource.Text = "Light Source"
        '
        'cbLightSource
        '
        Me.cbLightSource.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.cbLightSource.Items.Add("LED")
        Me.cbLightSource.Items.Add("Ambient")
        Me.cbLightSource.Items.Add("Halogen")
        Me.cbLightSource.Location = New System.Drawing.Point(205, 152)
        Me.cbLightSource.Name = "cbLightSource"
        Me.cbLightSource.Size = New System.Drawing.Size(321, 29)
        Me.cbLightSource.TabIndex = 7
        '
        'lblTpSensorMode
        '
        Me.lblTpSensorMode.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.lblTpSensorMode.Location = New System.Drawing.Point(13, 222)
        Me.lblTpSensorMode.Name = "lblTpSensorMode"
        Me.lblTpSensorMode.Size = New System.Drawing.Size(348, 29)
        Me.lblTpSensorMode.Text = "Temperature Sensor Measurement"
        '
        'cbTpSensor
        '
        Me.cbTpSensor.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.cbTpSensor.Items.Add("Energy Balance")
        Me.cbTpSensor.Items.Add("Thermistor")
        Me.cbTpSensor.Items.Add("IR Sensor")
        Me.cbTpSensor.Location = New System.Drawing.Point(361, 222)
        Me.cbTpSensor.Name = "cbTpSensor"
        Me.cbTpSensor.Size = New System.Drawing.Size(413, 29)
        Me.cbTpSensor.TabIndex = 13
        '
        'lblAnFlow
        '
        Me.lblAnFlow.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.lblAnFlow.Location = New System.Drawing.Point(425, 117)
        Me.lblAnFlow.Name = "lblAnFlow"
        Me.lblAnFlow.Size = New System.Drawing.Size(140, 29)
        Me.lblAnFlow.Text = "Analyzer Flow"
        '
        'tbAnFlow
        '
        Me.tbAnFlow.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.tbAnFlow.Location = New System.Drawing.Point(569, 117)
        Me.tbAnFlow.Name = "tbAnFlow"
        Me.tbAnFlow.Size = New System.Drawing.Size(61, 29)
        Me.tbAnFlow.TabIndex = 6
        Me.tbAnFlow.Text = "50"
        '
        'lblLeafArea
        '
        Me.lblLeafArea.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.lblLeafArea.Location = New System.Drawing.Point(13, 327)
        Me.lblLeafArea.Name = "lblLeafArea"
        Me.lblLeafArea.Size = New System.Drawing.Size(108, 29)
        Me.lblLeafArea.Text = "Leaf Area"
        '
        'tbLeafArea
        '
        Me.tbLeafArea.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.tbLeafArea.Location = New System.Drawing.Point(205, 327)
        Me.tbLeafArea.Name = "tbLeafArea"
        Me.tbLeafArea.Size = New System.Drawing.Size(100, 29)
        Me.tbLeafArea.TabIndex = 16
        Me.tbLeafArea.Text = ".25"
        '
        'lblBR
        '
        Me.lblBR.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.lblBR.Location = New System.Drawing.Point(13, 362)
        Me.lblBR.Name = "lblBR"
        Me.lblBR.Size = New System.Drawing.Size(273, 29)
        Me.lblBR.Text = "Boundary Layer Resistance"
        '
        'tbBR
        '
        Me.tbBR.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.tbBR.Location = New System.Drawing.Point(286, 362)
        Me.tbBR.Name = "tbBR"
        Me.tbBR.Size = New System.Drawing.Size(100, 29)
        Me.tbBR.TabIndex = 17
        Me.tbBR.Text = "0"
        '
        'lblPCStomata
        '
        Me.lblPCStomata.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.lblPCStomata.Location = New System.Drawing.Point(13, 397)
        Me.lblPCStomata.Name = "lblPCStomata"
        Me.lblPCStomata.Size = New System.Drawing.Size(173, 29)
        Me.lblPCStomata.Text = "Stomatal Ratio"
        '
        'tbStomata
        '
        Me.tbStomata.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.tbStomata.Location = New System.Drawing.Point(205, 397)
        Me.tbStomata.Name = "tbStomata"
        Me.tbStomata.Size = New System.Drawing.Size(100, 29)
        Me.tbStomata.TabIndex = 18
        Me.tbStomata.Text = "50"
        '
        'lblZeroMode
        '
        Me.lblZeroMode.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.lblZeroMode.Location = New System.Drawing.Point(13, 12)
        Me.lblZeroMode.Name = "lblZeroMode"
        Me.lblZeroMode.Size = New System.Drawing.Size(190, 29)
        Me.lblZeroMode.Text = "Zero/Diff Bal Mode"
        '
        'cbZeroMode
        '
        Me.cbZeroMode.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.cbZeroMode.Items.Add("Automatic")
        Me.cbZeroMode.Items.Add("Auto Zero/Stored Diff Bal")
        Me.cbZeroMode.Items.Add("Manual")
        Me.cbZeroMode.Location = New System.Drawing.Point(205, 12)
        Me.cbZeroMode.Name = "cbZeroMode"
        Me.cbZeroMode.Size = New System.Drawing.Size(321, 29)
        Me.cbZeroMode.TabIndex = 0
        '
        'lblLeafTpSetUnits
        '
        Me.lblLeafTpSetUnits.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.lblLeafTpSetUnits.Location = New System.Drawing.Point(258, 292)
        Me.lblLeafTpSetUnits.Name = "lblLeafTpSetUnits"
        Me.lblLeafTpSetUnits.Size = New System.Drawing.Size(63, 29)
        Me.lblLeafTpSetUnits.Text = "(°C)"
        '
        'tbSetTemp
        '
        Me.tbSetTemp.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.tbSetTemp.Location = New System.Drawing.Point(205, 292)
        Me.tbSetTemp.Name = "tbSetTemp"
        Me.tbSetTemp.Size = New System.Drawing.Size(46, 29)
        Me.tbSetTemp.TabIndex = 15
        Me.tbSetTemp.Text = "27"
        '
        'lblLightIntensityUnits
        '
        Me.lblLightIntensityUnits.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.lblLightIntensityUnits.Location = New System.Drawing.Point(639, 152)
        Me.lblLightIntensityUnits.Name = "lblLightIntensityUnits"
        Me.lblLightIntensityUnits.Size = New System.Drawing.Size(167, 29)
        Me.lblLightIntensityUnits.Text = "(μmol m-2 s-1)"
        '
        'tbLightIntensityOption
        '
        Me.tbLightIntensityOption.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.tbLightIntensityOption.Location = New System.Drawing.Point(534, 152)
        Me.tbLightIntensityOption.Name = "tbLightIntensityOption"
        Me.tbLightIntensityOption.Size = New System.Drawing.Size(100, 29)
        Me.tbLightIntensityOption.TabIndex = 8
        Me.tbLightIntensityOption.Text = "1650"
        '
        'lblCO2rUnits
        '
        Me.lblCO2rUnits.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.lblCO2rUnits.Location = New System.Drawing.Point(639, 47)
        Me.lblCO2rUnits.Name = "lblCO2rUnits"
        Me.lblCO2rUnits.Size = New System.Drawing.Size(142, 29)
        Me.lblCO2rUnits.Text = "(μmol mol-1)"
        '
        'tbCO2rOption
        '
        Me.tbCO2rOption.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.tbCO2rOption.Location = New System.Drawing.Point(534, 47)
        Me.tbCO2rOption.Name = "tbCO2rOption"
        Me.tbCO2rOption.Size = New System.Drawing.Size(100, 29)
        Me.tbCO2rOption.TabIndex = 2
        Me.tbCO2rOption.Text = "383"
        '
        'lblH2OrUnits
        '
        Me.lblH2OrUnits.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.lblH2OrUnits.Location = New System.Drawing.Point(639, 82)
        Me.lblH2OrUnits.Name = "lblH2OrUnits"
        Me.lblH2OrUnits.Size = New System.Drawing.Size(136, 29)
        Me.lblH2OrUnits.Text = "(mb)"
        '
        'tbH2OOption
        '
        Me.tbH2OOption.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.tbH2OOption.Location = New System.Drawing.Point(534, 82)
        Me.tbH2OOption.Name = "tbH2OOption"
        Me.tbH2OOption.Size = New System.Drawing.Size(100, 29)
        Me.tbH2OOption.TabIndex = 4
        Me.tbH2OOption.Text = "75"
        '
        'cbCO2rMode
        '
        Me.cbCO2rMode.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.cbCO2rMode.Items.Add("Fixed Reference air")
        Me.cbCO2rMode.Items.Add("Fixed Analysis Air")
        Me.cbCO2rMode.Items.Add("Ambient air (remove chemicals)")
        Me.cbCO2rMode.Location = New System.Drawing.Point(205, 47)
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
        Me.cbH2OrMode.Location = New System.Drawing.Point(205, 82)
        Me.cbH2OrMode.Name = "cbH2OrMode"
        Me.cbH2OrMode.Size = New System.Drawing.Size(321, 29)
        Me.cbH2OrMode.TabIndex = 3
        '
        'lblColorPC
        '
        Me.lblColorPC.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.lblColorPC.Location = New System.Drawing.Point(13, 187)
        Me.lblColorPC.Name = "lblColorPC"
        Me.lblColorPC.Size = New System.Drawing.Size(190, 29)
        Me.lblColorPC.Text = "RGBW Control"
        '
        'tbRedPc
        '
        Me.tbRedPc.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.tbRedPc.Location = New System.Drawing.Point(248, 187)
        Me.tbRedPc.Name = "tbRedPc"
        Me.tbRedPc.Size = New System.Drawing.Size(54, 29)
        Me.tbRedPc.TabIndex = 9
        Me.tbRedPc.Text = "100"
        '
        'lblGPc
        '
        Me.lblGPc.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.lblGPc.Location = New System.Drawing.Point(311, 187)
        Me.lblGPc.Name = "lblGPc"
        Me.lblGPc.Size = New System.Drawing.Size(70, 29)
        Me.lblGPc.Text = "Green"
        Me.lblGPc.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'tbGreenPc
        '
        Me.tbGreenPc.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.tbGreenPc.Location = New System.Drawing.Point(387, 187)
        Me.tbGreenPc.Name = "tbGreenPc"
        Me.tbGreenPc.Size = New System.Drawing.Size(54, 29)
        Me.tbGreenPc.TabIndex = 10
        Me.tbGreenPc.Text = "100"
        '
        'lblBPc
        '
        Me.lblBPc.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.lblBPc.Location = New System.Drawing.Point(449, 187)
        Me.lblBPc.Name = "lblBPc"
        Me.lblBPc.Size = New System.Drawing.Size(61, 29)
        Me.lblBPc.Text = "Blue"
        Me.lblBPc.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'tbBluePc
        '
        Me.tbBluePc.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.tbBluePc.Location = New System.Drawing.Point(517, 187)
        Me.tbBluePc.Name = "tbBluePc"
        Me.tbBluePc.Size = New System.Drawing.Size(54, 29)
        Me.tbBluePc.TabIndex = 11
        Me.tbBluePc.Text = "100"
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label5.Location = New System.Drawing.Point(13, 292)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(173, 29)
        Me.Label5.Text = "Set Temperature"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label4.Location = New System.Drawing.Point(710, 189)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(52, 24)
        Me.Label4.Text = "(%)"
        '
        'lblRPc
        '
        Me.lblRPc.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.lblRPc.Location = New System.Drawing.Point(200, 187)
        Me.lblRPc.Name = "lblRPc"
        Me.lblRPc.Size = New System.Drawing.Size(46, 29)
        Me.lblRPc.Text = "Red"
        '
        'tbWhitePc
        '
        Me.tbWhitePc.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.tbWhitePc.Location = New System.Drawing.Point(655, 187)
        Me.tbWhitePc.Name = "tbWhitePc"
        Me.tbWhitePc.Size = New System.Drawing.Size(54, 29)
        Me.tbWhitePc.TabIndex = 12
        Me.tbWhitePc.Text = "100"
        '
        'lblWPc
        '
        Me.lblWPc.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.lblWPc.Location = New System.Drawing.Point(578, 187)
        Me.lblWPc.Name = "lblWPc"
        Me.lblWPc.Size = New System.Drawing.Size(68, 29)
        Me.lblWPc.Text = "White"
        Me.lblWPc.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblStomataUnits
        '
        Me.lblStomataUnits.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.lblStomataUnits.Location = New System.Drawing.Point(311, 397)
        Me.lblStomataUnits.Name = "lblStomataUnits"
        Me.lblStomataUnits.Size = New System.Drawing.Size(73, 29)
        Me.lblStomataUnits.Text = "(%)"
        '
        'lblBLUnits
        '
        Me.lblBLUnits.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.lblBLUnits.Location = New System.Drawing.Point(392, 362)
        Me.lblBLUnits.Name = "lblBLUnits"
        Me.lblBLUnits.Size = New System.Drawing.Size(141, 29)
        Me.lblBLUnits.Text = "(m2 s mol-1)"
        '
        'lblLeafAreaUnits
        '
        Me.lblLeafAreaUnits.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.lblLeafAreaUnits.Location = New System.Drawing.Point(311, 327)
        Me.lblLeafAreaUnits.Name = "lblLeafAreaUnits"
        Me.lblLeafAreaUnits.Size = New System.Drawing.Size(87, 29)
        Me.lblLeafAreaUnits.Text = "(cm2)"
        '
        'lblAFlowUnits
        '
        Me.lblAFlowUnits.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.lblAFlowUnits.Location = New System.Drawing.Point(639, 117)
        Me.lblAFlowUnits.Name = "lblAFlowUnits"
        Me.lblAFlowUnits.Size = New System.Drawing.Size(142, 29)
        Me.lblAFlowUnits.Text = "(cc min-1)"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.tpAOnly)
        Me.TabControl1.Controls.Add(Me.tpPnCf)
        Me.TabControl1.Controls.Add(Me.tpInsectChamber)
        Me.TabControl1.Controls.Add(Me.tpClosed)
        Me.TabControl1.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular)
        Me.TabControl1.Location = New System.Drawing.Point(0, 106)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(811, 466)
        Me.TabControl1.TabIndex = 2
        '
        'tpAOnly
        '
        Me.tpAOnly.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.tpAOnly.Controls.Add(Me.Label157)
        Me.tpAOnly.Controls.Add(Me.tbLeafAreaCF)
        Me.tpAOnly.Controls.Add(Me.Label156)
        Me.tpAOnly.Controls.Add(Me.cbTpControlTypeCF)
        Me.tpAOnly.Controls.Add(Me.Label144)
        Me.tpAOnly.Controls.Add(Me.Label145)
        Me.tpAOnly.Controls.Add(Me.Label146)
        Me.tpAOnly.Controls.Add(Me.Label147)
        Me.tpAOnly.Controls.Add(Me.tbWhitePcCF)
        Me.tpAOnly.Controls.Add(Me.Label148)
        Me.tpAOnly.Controls.Add(Me.tbBluePcCF)
        Me.tpAOnly.Controls.Add(Me.Label149)
        Me.tpAOnly.Controls.Add(Me.tbGreenPcCF)
        Me.tpAOnly.Controls.Add(Me.Label150)
        Me.tpAOnly.Controls.Add(Me.tbSetTempCF)
        Me.tpAOnly.Controls.Add(Me.Label151)
        Me.tpAOnly.Controls.Add(Me.Label152)
        Me.tpAOnly.Controls.Add(Me.tbRedPcCF)
        Me.tpAOnly.Controls.Add(Me.Label153)
        Me.tpAOnly.Controls.Add(Me.Label154)
        Me.tpAOnly.Controls.Add(Me.Label155)
        Me.tpAOnly.Controls.Add(Me.tbLightIntensityOptionCF)
        Me.tpAOnly.Controls.Add(Me.cbTpSensorCF)
        Me.tpAOnly.Controls.Add(Me.lblCF)
        Me.tpAOnly.Controls.Add(Me.lblAFowUnitsAO)
        Me.tpAOnly.Controls.Add(Me.Label7)
        Me.tpAOnly.Controls.Add(Me.tbAnFlowAO)
        Me.tpAOnly.Controls.Add(Me.Label3)
        Me.tpAOnly.Controls.Add(Me.cbZeroModeAO)
        Me.tpAOnly.Location = New System.Drawing.Point(4, 25)
        Me.tpAOnly.Name = "tpAOnly"
        Me.tpAOnly.Size = New System.Drawing.Size(803, 437)
        '
        'Label157
        '
        Me.Label157.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label157.Location = New System.Drawing.Point(303, 198)
        Me.Label157.Name = "Label157"
        Me.Label157.Size = New System.Drawing.Size(87, 29)
        Me.Label157.Text = "(cm2)"
        '
        'tbLeafAreaCF
        '
        Me.tbLeafAreaCF.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.tbLeafAreaCF.Location = New System.Drawing.Point(197, 198)
        Me.tbLeafAreaCF.Name = "tbLeafAreaCF"
        Me.tbLeafAreaCF.Size = New System.Drawing.Size(100, 29)
        Me.tbLeafAreaCF.TabIndex = 55
        Me.tbLeafAreaCF.Text = ".25"
        '
        'Label156
        '
        Me.Label156.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label156.Location = New System.Drawing.Point(5, 198)
        Me.Label156.Name = "Label156"
        Me.Label156.Size = New System.Drawing.Size(186, 29)
        Me.Label156.Text = "Leaf Area"
        '
        'cbTpControlTypeCF
        '
        Me.cbTpControlTypeCF.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.cbTpControlTypeCF.Location = New System.Drawing.Point(353, 125)
        Me.cbTpControlTypeCF.Name = "cbTpControlTypeCF"
        Me.cbTpControlTypeCF.Size = New System.Drawing.Size(413, 29)
        Me.cbTpControlTypeCF.TabIndex = 34
        '
        'Label144
        '
        Me.Label144.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label144.Location = New System.Drawing.Point(5, 125)
        Me.Label144.Name = "Label144"
        Me.Label144.Size = New System.Drawing.Size(289, 29)
        Me.Label144.Text = "Temperature Control Type"
        '
        'Label145
        '
        Me.Label145.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label145.Location = New System.Drawing.Point(5, 160)
        Me.Label145.Name = "Label145"
        Me.Label145.Size = New System.Drawing.Size(173, 29)
        Me.Label145.Text = "Set Temperature"
        '
        'Label146
        '
        Me.Label146.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label146.Location = New System.Drawing.Point(702, 57)
        Me.Label146.Name = "Label146"
        Me.Label146.Size = New System.Drawing.Size(52, 24)
        Me.Label146.Text = "(%)"
        '
        'Label147
        '
        Me.Label147.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label147.Location = New System.Drawing.Point(192, 55)
        Me.Label147.Name = "Label147"
        Me.Label147.Size = New System.Drawing.Size(46, 29)
        Me.Label147.Text = "Red"
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
    End Sub

End Class
