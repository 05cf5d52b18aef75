Partial Class SettingsDlg
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblAFowUnitsAO As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents tbAnFlowAO As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cbZeroModeAO As System.Windows.Forms.ComboBox
    Friend WithEvents tpPnCf As System.Windows.Forms.TabPage
    Private WithEvents tpInsectChamber As System.Windows.Forms.TabPage
    Private WithEvents tpClosed As System.Windows.Forms.TabPage
    Friend WithEvents lblSurTempUnits As System.Windows.Forms.Label
    Friend WithEvents lblSoilorE As System.Windows.Forms.Label
    Friend WithEvents lblFCO2orAR As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents tbDeltaTime As System.Windows.Forms.TextBox
    Friend WithEvents lblTimeMax As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents tbDeltaCO2 As System.Windows.Forms.TextBox
    Friend WithEvents lblCO2Max As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents tbCollarArea As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents tbCollarVolume As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents tbChamberArea As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents tbChamberVolume As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents rbSoilUnitzero As System.Windows.Forms.RadioButton
    Friend WithEvents rbSoilUnitone As System.Windows.Forms.RadioButton
    Friend WithEvents rbFCO2one As System.Windows.Forms.RadioButton
    Friend WithEvents rbFCO2zero As System.Windows.Forms.RadioButton
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart2()
        '
        'tbWhitePcCF
        '
        Me.tbWhitePcCF.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)

        Me.tbWhitePcCF.Location = New System.Drawing.Point(647, 55)
        Me.tbWhitePcCF.Name = "tbWhitePcCF"
        Me.tbWhitePcCF.Size = New System.Drawing.Size(54, 29)
        Me.tbWhitePcCF.TabIndex = 32
        Me.tbWhitePcCF.Text = "100"
        '
        'Label148
        '
        Me.Label148.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)

        Me.Label148.Location = New System.Drawing.Point(570, 55)
        Me.Label148.Name = "Label148"
        Me.Label148.Size = New System.Drawing.Size(68, 29)
        Me.Label148.Text = "White"
        Me.Label148.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'tbBluePcCF
        '
        Me.tbBluePcCF.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)

        Me.tbBluePcCF.Location = New System.Drawing.Point(509, 55)
        Me.tbBluePcCF.Name = "tbBluePcCF"
        Me.tbBluePcCF.Size = New System.Drawing.Size(54, 29)
        Me.tbBluePcCF.TabIndex = 31
        Me.tbBluePcCF.Text = "100"
        '
        'Label149
        '
        Me.Label149.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)

        Me.Label149.Location = New System.Drawing.Point(441, 55)
        Me.Label149.Name = "Label149"
        Me.Label149.Size = New System.Drawing.Size(61, 29)
        Me.Label149.Text = "Blue"
        Me.Label149.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'tbGreenPcCF
        '
        Me.tbGreenPcCF.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)

        Me.tbGreenPcCF.Location = New System.Drawing.Point(379, 55)
        Me.tbGreenPcCF.Name = "tbGreenPcCF"
        Me.tbGreenPcCF.Size = New System.Drawing.Size(54, 29)
        Me.tbGreenPcCF.TabIndex = 30
        Me.tbGreenPcCF.Text = "100"
        '
        'Label150
        '
        Me.Label150.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)

        Me.Label150.Location = New System.Drawing.Point(303, 55)
        Me.Label150.Name = "Label150"
        Me.Label150.Size = New System.Drawing.Size(70, 29)
        Me.Label150.Text = "Green"
        Me.Label150.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'tbSetTempCF
        '
        Me.tbSetTempCF.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)

        Me.tbSetTempCF.Location = New System.Drawing.Point(197, 160)
        Me.tbSetTempCF.Name = "tbSetTempCF"
        Me.tbSetTempCF.Size = New System.Drawing.Size(46, 29)
        Me.tbSetTempCF.TabIndex = 35
        Me.tbSetTempCF.Text = "27"
        '
        'Label151
        '
        Me.Label151.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)

        Me.Label151.Location = New System.Drawing.Point(5, 20)
        Me.Label151.Name = "Label151"
        Me.Label151.Size = New System.Drawing.Size(173, 29)
        Me.Label151.Text = "Light Source"
        '
        'Label152
        '
        Me.Label152.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)

        Me.Label152.Location = New System.Drawing.Point(250, 160)
        Me.Label152.Name = "Label152"
        Me.Label152.Size = New System.Drawing.Size(63, 29)
        Me.Label152.Text = "(°C)"
        '
        'tbRedPcCF
        '
        Me.tbRedPcCF.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)

        Me.tbRedPcCF.Location = New System.Drawing.Point(240, 55)
        Me.tbRedPcCF.Name = "tbRedPcCF"
        Me.tbRedPcCF.Size = New System.Drawing.Size(54, 29)
        Me.tbRedPcCF.TabIndex = 29
        Me.tbRedPcCF.Text = "100"
        '
        'Label153
        '
        Me.Label153.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)

        Me.Label153.Location = New System.Drawing.Point(5, 55)
        Me.Label153.Name = "Label153"
        Me.Label153.Size = New System.Drawing.Size(190, 29)
        Me.Label153.Text = "RGBW Control"
        '
        'Label154
        '
        Me.Label154.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)

        Me.Label154.Location = New System.Drawing.Point(302, 20)
        Me.Label154.Name = "Label154"
        Me.Label154.Size = New System.Drawing.Size(167, 29)
        Me.Label154.Text = "(μmol m-2 s-1)"
        '
        'Label155
        '
        Me.Label155.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)

        Me.Label155.Location = New System.Drawing.Point(5, 90)
        Me.Label155.Name = "Label155"
        Me.Label155.Size = New System.Drawing.Size(348, 29)
        Me.Label155.Text = "Temperature Sensor Measurement"
        '
        'tbLightIntensityOptionCF
        '
        Me.tbLightIntensityOptionCF.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)

        Me.tbLightIntensityOptionCF.Location = New System.Drawing.Point(197, 20)
        Me.tbLightIntensityOptionCF.Name = "tbLightIntensityOptionCF"
        Me.tbLightIntensityOptionCF.Size = New System.Drawing.Size(100, 29)
        Me.tbLightIntensityOptionCF.TabIndex = 28
        Me.tbLightIntensityOptionCF.Text = "1650"
        '
        'cbTpSensorCF
        '
        Me.cbTpSensorCF.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.cbTpSensorCF.Items.Add("Energy Balance")
        Me.cbTpSensorCF.Items.Add("Thermistor")
        Me.cbTpSensorCF.Items.Add("IR Sensor")
        Me.cbTpSensorCF.Location = New System.Drawing.Point(353, 90)
        Me.cbTpSensorCF.Name = "cbTpSensorCF"
        Me.cbTpSensorCF.Size = New System.Drawing.Size(413, 29)
        Me.cbTpSensorCF.TabIndex = 33
        '
        'lblCF
        '
        Me.lblCF.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)

        Me.lblCF.Location = New System.Drawing.Point(135, 271)
        Me.lblCF.Name = "lblCF"
        Me.lblCF.Size = New System.Drawing.Size(544, 30)
        Me.lblCF.Text = "Please select F7 (Set CFM-3) to modify CFM-3 settings."
        Me.lblCF.Visible = False
        '
        'lblAFowUnitsAO
        '
        Me.lblAFowUnitsAO.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)

        Me.lblAFowUnitsAO.Location = New System.Drawing.Point(316, 57)
        Me.lblAFowUnitsAO.Name = "lblAFowUnitsAO"
        Me.lblAFowUnitsAO.Size = New System.Drawing.Size(142, 29)
        Me.lblAFowUnitsAO.Text = "(cc min-1)"
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)

        Me.Label7.Location = New System.Drawing.Point(13, 57)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(192, 29)
        Me.Label7.Text = "Analyzer Flow"
        '
        'tbAnFlowAO
        '
        Me.tbAnFlowAO.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)

        Me.tbAnFlowAO.Location = New System.Drawing.Point(211, 57)
        Me.tbAnFlowAO.Name = "tbAnFlowAO"
        Me.tbAnFlowAO.Size = New System.Drawing.Size(100, 29)
        Me.tbAnFlowAO.TabIndex = 1
        Me.tbAnFlowAO.Text = "50"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)

        Me.Label3.Location = New System.Drawing.Point(13, 18)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(190, 29)
        Me.Label3.Text = "Zero/Diff Bal Mode"
        '
        'cbZeroModeAO
        '
        Me.cbZeroModeAO.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.cbZeroModeAO.Items.Add("Automatic")
        Me.cbZeroModeAO.Items.Add("Auto Zero/Stored Diff Bal")
        Me.cbZeroModeAO.Items.Add("Manual")
        Me.cbZeroModeAO.Location = New System.Drawing.Point(211, 18)
        Me.cbZeroModeAO.Name = "cbZeroModeAO"
        Me.cbZeroModeAO.Size = New System.Drawing.Size(321, 29)
        Me.cbZeroModeAO.TabIndex = 0
        '
        'tpPnCf
        '
        Me.tpPnCf.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(242, Byte), Integer))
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
        Me.tpPnCf.Size = New System.Drawing.Size(803, 437)
        '
        'tbCuvFlow
        '
        Me.tbCuvFlow.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)

        Me.tbCuvFlow.Location = New System.Drawing.Point(205, 117)
        Me.tbCuvFlow.Name = "tbCuvFlow"
        Me.tbCuvFlow.Size = New System.Drawing.Size(61, 29)
        Me.tbCuvFlow.TabIndex = 5
        Me.tbCuvFlow.Text = "200"
        '
        'lblFlowUnits
        '
        Me.lblFlowUnits.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)

        Me.lblFlowUnits.Location = New System.Drawing.Point(270, 117)
        Me.lblFlowUnits.Name = "lblFlowUnits"
        Me.lblFlowUnits.Size = New System.Drawing.Size(108, 29)
        Me.lblFlowUnits.Text = "(cc min-1)"
        '
        'lblCuvFlow
        '
        Me.lblCuvFlow.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)

        Me.lblCuvFlow.Location = New System.Drawing.Point(13, 117)
        Me.lblCuvFlow.Name = "lblCuvFlow"
        Me.lblCuvFlow.Size = New System.Drawing.Size(173, 29)
        Me.lblCuvFlow.Text = "Cuvette Flow"
        '
        'cbTpControlType
        '
        Me.cbTpControlType.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)

        Me.cbTpControlType.Location = New System.Drawing.Point(361, 257)
        Me.cbTpControlType.Name = "cbTpControlType"
        Me.cbTpControlType.Size = New System.Drawing.Size(413, 29)
        Me.cbTpControlType.TabIndex = 14
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)

        Me.Label17.Location = New System.Drawing.Point(13, 257)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(289, 29)
        Me.Label17.Text = "Temperature Control Type"
        '
        'tpInsectChamber
        '
        Me.tpInsectChamber.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.tpInsectChamber.Controls.Add(Me.Label27)
        Me.tpInsectChamber.Controls.Add(Me.tbNumInsects)
        Me.tpInsectChamber.Controls.Add(Me.tbCuvFlowIR)
        Me.tpInsectChamber.Controls.Add(Me.Label1)
        Me.tpInsectChamber.Controls.Add(Me.Label19)
        Me.tpInsectChamber.Controls.Add(Me.cbCO2rModeIR)
        Me.tpInsectChamber.Controls.Add(Me.Label20)
        Me.tpInsectChamber.Controls.Add(Me.Label21)
        Me.tpInsectChamber.Controls.Add(Me.Label22)
        Me.tpInsectChamber.Controls.Add(Me.Label23)
        Me.tpInsectChamber.Controls.Add(Me.Label24)
        Me.tpInsectChamber.Controls.Add(Me.tbInsectWgt)
        Me.tpInsectChamber.Controls.Add(Me.tbAnFlowIR)
        Me.tpInsectChamber.Controls.Add(Me.tbH2OrOptionIR)
        Me.tpInsectChamber.Controls.Add(Me.cbZeroModeIR)
        Me.tpInsectChamber.Controls.Add(Me.Label25)
        Me.tpInsectChamber.Controls.Add(Me.cbH2OrModeIR)
        Me.tpInsectChamber.Controls.Add(Me.lblCO2rUnitsIR)
        Me.tpInsectChamber.Controls.Add(Me.lblH2OrUnitsIR)
        Me.tpInsectChamber.Controls.Add(Me.tbCO2rOptionIR)
        Me.tpInsectChamber.Controls.Add(Me.Label28)
        Me.tpInsectChamber.Location = New System.Drawing.Point(4, 25)
        Me.tpInsectChamber.Name = "tpInsectChamber"
        Me.tpInsectChamber.Size = New System.Drawing.Size(803, 437)
        '
        'Label27
        '
        Me.Label27.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)

        Me.Label27.Location = New System.Drawing.Point(17, 230)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(186, 29)
        Me.Label27.Text = "Number of Insects"
        '
        'tbNumInsects
        '
        Me.tbNumInsects.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)

        Me.tbNumInsects.Location = New System.Drawing.Point(209, 230)
        Me.tbNumInsects.Name = "tbNumInsects"
        Me.tbNumInsects.Size = New System.Drawing.Size(85, 29)
        Me.tbNumInsects.TabIndex = 29
        Me.tbNumInsects.Text = "0"
        '
        'tbCuvFlowIR
        '
        Me.tbCuvFlowIR.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)

        Me.tbCuvFlowIR.Location = New System.Drawing.Point(209, 125)
        Me.tbCuvFlowIR.Name = "tbCuvFlowIR"
        Me.tbCuvFlowIR.Size = New System.Drawing.Size(85, 29)
        Me.tbCuvFlowIR.TabIndex = 26
        Me.tbCuvFlowIR.Text = "150"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)

        Me.Label1.Location = New System.Drawing.Point(298, 125)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(108, 29)
        Me.Label1.Text = "(cc min-1)"
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)

        Me.Label19.Location = New System.Drawing.Point(17, 125)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(173, 29)
        Me.Label19.Text = "Cuvette Flow"
        '
        'cbCO2rModeIR
        '
        Me.cbCO2rModeIR.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.cbCO2rModeIR.Items.Add("Fixed Reference air")
        Me.cbCO2rModeIR.Items.Add("Fixed Analysis Air")
        Me.cbCO2rModeIR.Items.Add("Ambient air (remove chemicals)")
        Me.cbCO2rModeIR.Location = New System.Drawing.Point(209, 55)
        Me.cbCO2rModeIR.Name = "cbCO2rModeIR"
        Me.cbCO2rModeIR.Size = New System.Drawing.Size(321, 29)
        Me.cbCO2rModeIR.TabIndex = 22
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)

        Me.Label20.Location = New System.Drawing.Point(298, 160)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(142, 29)
        Me.Label20.Text = "(cc min-1)"
        '
        'Label21
        '
        Me.Label21.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)

        Me.Label21.Location = New System.Drawing.Point(17, 160)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(140, 29)
        Me.Label21.Text = "Analyzer Flow"
        '
        'Label22
        '
        Me.Label22.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)

        Me.Label22.Location = New System.Drawing.Point(298, 195)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(87, 29)
        Me.Label22.Text = "(g)"
        '
        'Label23
        '
        Me.Label23.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)

        Me.Label23.Location = New System.Drawing.Point(17, 20)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(190, 29)
        Me.Label23.Text = "Zero/Diff Bal Mode"
        '
        'Label24
        '
        Me.Label24.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)

        Me.Label24.Location = New System.Drawing.Point(17, 195)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(173, 29)
        Me.Label24.Text = "Insect Weight"
        '
        'tbInsectWgt
        '
        Me.tbInsectWgt.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)

        Me.tbInsectWgt.Location = New System.Drawing.Point(209, 195)
        Me.tbInsectWgt.Name = "tbInsectWgt"
        Me.tbInsectWgt.Size = New System.Drawing.Size(85, 29)
        Me.tbInsectWgt.TabIndex = 28
        Me.tbInsectWgt.Text = "0"
        '
        'tbAnFlowIR
        '
        Me.tbAnFlowIR.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)

        Me.tbAnFlowIR.Location = New System.Drawing.Point(209, 160)
        Me.tbAnFlowIR.Name = "tbAnFlowIR"
        Me.tbAnFlowIR.Size = New System.Drawing.Size(85, 29)
        Me.tbAnFlowIR.TabIndex = 27
        Me.tbAnFlowIR.Text = "100"
        '
        'tbH2OrOptionIR
        '
        Me.tbH2OrOptionIR.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)

        Me.tbH2OrOptionIR.Location = New System.Drawing.Point(538, 90)
        Me.tbH2OrOptionIR.Name = "tbH2OrOptionIR"
        Me.tbH2OrOptionIR.Size = New System.Drawing.Size(100, 29)
        Me.tbH2OrOptionIR.TabIndex = 25
        Me.tbH2OrOptionIR.Text = "100"
        '
        'cbZeroModeIR
        '
        Me.cbZeroModeIR.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.cbZeroModeIR.Items.Add("Automatic")
        Me.cbZeroModeIR.Items.Add("Auto Zero/Stored Diff Bal")
        Me.cbZeroModeIR.Items.Add("Manual")
        Me.cbZeroModeIR.Location = New System.Drawing.Point(209, 20)
        Me.cbZeroModeIR.Name = "cbZeroModeIR"
        Me.cbZeroModeIR.Size = New System.Drawing.Size(321, 29)
        Me.cbZeroModeIR.TabIndex = 21
        '
        'Label25
        '
        Me.Label25.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)

        Me.Label25.Location = New System.Drawing.Point(17, 55)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(190, 29)
        Me.Label25.Text = "CO2 Reference"
        '
        'cbH2OrModeIR
        '
        Me.cbH2OrModeIR.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.cbH2OrModeIR.Items.Add("Fixed % of Reference")
        Me.cbH2OrModeIR.Items.Add("Fixed Reference air mb")
        Me.cbH2OrModeIR.Items.Add("Ambient air (remove chemicals)")
        Me.cbH2OrModeIR.Items.Add("RH % of analysis")
        Me.cbH2OrModeIR.Items.Add("VPd of analysis")
        Me.cbH2OrModeIR.Location = New System.Drawing.Point(209, 90)
        Me.cbH2OrModeIR.Name = "cbH2OrModeIR"
        Me.cbH2OrModeIR.Size = New System.Drawing.Size(321, 29)
        Me.cbH2OrModeIR.TabIndex = 24
        '
        'lblCO2rUnitsIR
        '
        Me.lblCO2rUnitsIR.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)

        Me.lblCO2rUnitsIR.Location = New System.Drawing.Point(643, 55)
        Me.lblCO2rUnitsIR.Name = "lblCO2rUnitsIR"
        Me.lblCO2rUnitsIR.Size = New System.Drawing.Size(142, 29)
        Me.lblCO2rUnitsIR.Text = "(μmol mol-1)"
        '
        'lblH2OrUnitsIR
        '
        Me.lblH2OrUnitsIR.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)

        Me.lblH2OrUnitsIR.Location = New System.Drawing.Point(643, 90)
        Me.lblH2OrUnitsIR.Name = "lblH2OrUnitsIR"
        Me.lblH2OrUnitsIR.Size = New System.Drawing.Size(136, 29)
        Me.lblH2OrUnitsIR.Text = "(mb)"
        '
        'tbCO2rOptionIR
        '
        Me.tbCO2rOptionIR.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)

        Me.tbCO2rOptionIR.Location = New System.Drawing.Point(538, 55)
        Me.tbCO2rOptionIR.Name = "tbCO2rOptionIR"
        Me.tbCO2rOptionIR.Size = New System.Drawing.Size(100, 29)
        Me.tbCO2rOptionIR.TabIndex = 23
        Me.tbCO2rOptionIR.Text = "400"
        '
        'Label28
        '
        Me.Label28.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)

        Me.Label28.Location = New System.Drawing.Point(17, 90)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(190, 29)
        Me.Label28.Text = "H2O Reference"
        '
        'tpClosed
        '
        Me.tpClosed.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(242, Byte), Integer))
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
        Me.tpClosed.Size = New System.Drawing.Size(803, 437)
        '
        'lblSurTempUnits
        '
        Me.lblSurTempUnits.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)

        Me.lblSurTempUnits.Location = New System.Drawing.Point(333, 243)
        Me.lblSurTempUnits.Name = "lblSurTempUnits"
        Me.lblSurTempUnits.Size = New System.Drawing.Size(142, 29)
        Me.lblSurTempUnits.Text = "(°C)"
        '
        'tbSurfaceTemperature
        '
        Me.tbSurfaceTemperature.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)

        Me.tbSurfaceTemperature.Location = New System.Drawing.Point(227, 243)
        Me.tbSurfaceTemperature.Name = "tbSurfaceTemperature"
        Me.tbSurfaceTemperature.Size = New System.Drawing.Size(100, 29)
        Me.tbSurfaceTemperature.TabIndex = 6
        Me.tbSurfaceTemperature.Text = "383"
        '
        'lblSurfaceTemp
        '
        Me.lblSurfaceTemp.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)

        Me.lblSurfaceTemp.Location = New System.Drawing.Point(13, 243)
        Me.lblSurfaceTemp.Name = "lblSurfaceTemp"
        Me.lblSurfaceTemp.Size = New System.Drawing.Size(226, 29)
        Me.lblSurfaceTemp.Text = "Surface Temperature"
        '
        'lblSoilorE
        '
        Me.lblSoilorE.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)

        Me.lblSoilorE.Location = New System.Drawing.Point(13, 281)
        Me.lblSoilorE.Name = "lblSoilorE"
        Me.lblSoilorE.Size = New System.Drawing.Size(247, 29)
        Me.lblSoilorE.Text = "Soil Evaporation Units"
        '
        'lblFCO2orAR
        '
        Me.lblFCO2orAR.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)

        Me.lblFCO2orAR.Location = New System.Drawing.Point(13, 319)
        Me.lblFCO2orAR.Name = "lblFCO2orAR"
        Me.lblFCO2orAR.Size = New System.Drawing.Size(226, 29)
        Me.lblFCO2orAR.Text = "Assimilation Units"
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)

        Me.Label18.Location = New System.Drawing.Point(333, 205)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(142, 29)
        Me.Label18.Text = "(s)"
        '
        'tbDeltaTime
        '
        Me.tbDeltaTime.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)

        Me.tbDeltaTime.Location = New System.Drawing.Point(227, 205)
        Me.tbDeltaTime.Name = "tbDeltaTime"
        Me.tbDeltaTime.Size = New System.Drawing.Size(100, 29)
        Me.tbDeltaTime.TabIndex = 5
        Me.tbDeltaTime.Text = "383"
        '
        'lblTimeMax
        '
        Me.lblTimeMax.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)

        Me.lblTimeMax.Location = New System.Drawing.Point(13, 205)
        Me.lblTimeMax.Name = "lblTimeMax"
        Me.lblTimeMax.Size = New System.Drawing.Size(226, 29)
        Me.lblTimeMax.Text = "ΔTime"
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)

        Me.Label16.Location = New System.Drawing.Point(333, 167)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(142, 29)
        Me.Label16.Text = "(μmol mol-1)"
        '
        'tbDeltaCO2
        '
        Me.tbDeltaCO2.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)

        Me.tbDeltaCO2.Location = New System.Drawing.Point(227, 167)
        Me.tbDeltaCO2.Name = "tbDeltaCO2"
        Me.tbDeltaCO2.Size = New System.Drawing.Size(100, 29)
        Me.tbDeltaCO2.TabIndex = 4
        Me.tbDeltaCO2.Text = "383"
        '
        'lblCO2Max
        '
        Me.lblCO2Max.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)

        Me.lblCO2Max.Location = New System.Drawing.Point(13, 167)
        Me.lblCO2Max.Name = "lblCO2Max"
        Me.lblCO2Max.Size = New System.Drawing.Size(226, 29)
        Me.lblCO2Max.Text = "ΔCO2"
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)

        Me.Label14.Location = New System.Drawing.Point(333, 129)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(142, 29)
        Me.Label14.Text = "(cm2)"
        '
        'tbCollarArea
        '
        Me.tbCollarArea.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)

        Me.tbCollarArea.Location = New System.Drawing.Point(227, 129)
        Me.tbCollarArea.Name = "tbCollarArea"
        Me.tbCollarArea.Size = New System.Drawing.Size(100, 29)
        Me.tbCollarArea.TabIndex = 3
        Me.tbCollarArea.Text = "383"
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)

        Me.Label15.Location = New System.Drawing.Point(13, 129)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(226, 29)
        Me.Label15.Text = "Collar Area"
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)

        Me.Label12.Location = New System.Drawing.Point(333, 91)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(142, 29)
        Me.Label12.Text = "(cc)"
        '
        'tbCollarVolume
        '
        Me.tbCollarVolume.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)

        Me.tbCollarVolume.Location = New System.Drawing.Point(227, 91)
        Me.tbCollarVolume.Name = "tbCollarVolume"
        Me.tbCollarVolume.Size = New System.Drawing.Size(100, 29)
        Me.tbCollarVolume.TabIndex = 2
        Me.tbCollarVolume.Text = "383"
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)

        Me.Label13.Location = New System.Drawing.Point(13, 91)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(226, 29)
        Me.Label13.Text = "Collar Volume"
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)

        Me.Label9.Location = New System.Drawing.Point(333, 53)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(142, 29)
        Me.Label9.Text = "(cm2)"
        '
        'tbChamberArea
        '
        Me.tbChamberArea.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)

        Me.tbChamberArea.Location = New System.Drawing.Point(227, 53)
        Me.tbChamberArea.Name = "tbChamberArea"
        Me.tbChamberArea.Size = New System.Drawing.Size(100, 29)
        Me.tbChamberArea.TabIndex = 1
        Me.tbChamberArea.Text = "383"
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)

        Me.Label10.Location = New System.Drawing.Point(13, 53)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(226, 29)
        Me.Label10.Text = "Chamber Area"
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)

        Me.Label6.Location = New System.Drawing.Point(333, 15)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(142, 29)
        Me.Label6.Text = "(cc)"
        '
        'tbChamberVolume
        '
        Me.tbChamberVolume.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)

        Me.tbChamberVolume.Location = New System.Drawing.Point(227, 15)
        Me.tbChamberVolume.Name = "tbChamberVolume"
        Me.tbChamberVolume.Size = New System.Drawing.Size(100, 29)
        Me.tbChamberVolume.TabIndex = 0
        Me.tbChamberVolume.Text = "383"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)

        Me.Label2.Location = New System.Drawing.Point(13, 15)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(226, 29)
        Me.Label2.Text = "Chamber Volume"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.Panel2.Controls.Add(Me.rbSoilUnitzero)
        Me.Panel2.Controls.Add(Me.rbSoilUnitone)
        Me.Panel2.Location = New System.Drawing.Point(267, 280)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(425, 30)
        '
        'rbSoilUnitzero
        '
        Me.rbSoilUnitzero.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)

        Me.rbSoilUnitzero.Location = New System.Drawing.Point(12, 0)
        Me.rbSoilUnitzero.Name = "rbSoilUnitzero"
        Me.rbSoilUnitzero.Size = New System.Drawing.Size(150, 29)
        Me.rbSoilUnitzero.TabIndex = 0
        Me.rbSoilUnitzero.Text = "Unit Zero"
        '
        'rbSoilUnitone
        '
        Me.rbSoilUnitone.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)

        Me.rbSoilUnitone.Location = New System.Drawing.Point(169, 0)
        Me.rbSoilUnitone.Name = "rbSoilUnitone"
        Me.rbSoilUnitone.Size = New System.Drawing.Size(160, 29)
        Me.rbSoilUnitone.TabIndex = 1
        Me.rbSoilUnitone.Text = "Unit One"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.Panel1.Controls.Add(Me.rbFCO2one)
        Me.Panel1.Controls.Add(Me.rbFCO2zero)
        Me.Panel1.Location = New System.Drawing.Point(267, 317)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(425, 32)
        '
        'rbFCO2one
        '
        Me.rbFCO2one.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)

        Me.rbFCO2one.Location = New System.Drawing.Point(169, 3)
        Me.rbFCO2one.Name = "rbFCO2one"
        Me.rbFCO2one.Size = New System.Drawing.Size(160, 29)
        Me.rbFCO2one.TabIndex = 1
        Me.rbFCO2one.Text = "Unit One"
        '
        'rbFCO2zero
        '
        Me.rbFCO2zero.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)

        Me.rbFCO2zero.Location = New System.Drawing.Point(12, 3)
        Me.rbFCO2zero.Name = "rbFCO2zero"
        Me.rbFCO2zero.Size = New System.Drawing.Size(150, 29)
        Me.rbFCO2zero.TabIndex = 0
        Me.rbFCO2zero.Text = "Unit Zero"
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(152, Byte), Integer))
        Me.Panel3.Controls.Add(Me.btn7)
        Me.Panel3.Controls.Add(Me.btn8)
        Me.Panel3.Controls.Add(Me.btn5)
        Me.Panel3.Controls.Add(Me.btn6)
        Me.Panel3.Controls.Add(Me.btn4)
        Me.Panel3.Controls.Add(Me.btn3)
        Me.Panel3.Controls.Add(Me.btn2)
        Me.Panel3.Controls.Add(Me.btn1)
        Me.Panel3.Location = New System.Drawing.Point(817, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(202, 605)
        '
        'btn7
        '
        Me.btn7.BackColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(152, Byte), Integer))
        Me.btn7.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular)
        Me.btn7.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.btn7.Location = New System.Drawing.Point(5, 476)
        Me.btn7.Name = "btn7"
        Me.btn7.Size = New System.Drawing.Size(202, 34)
        Me.btn7.Text = "Set CFM-3>"
        Me.btn7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '

    End Sub

End Class 'SettingsDlg
