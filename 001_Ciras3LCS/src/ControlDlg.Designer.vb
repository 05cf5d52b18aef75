Partial Class ControlDlg
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblTitle = New System.Windows.Forms.Label
        Me.lblCO2 = New System.Windows.Forms.Label
        Me.cbCO2 = New System.Windows.Forms.ComboBox
        Me.lblCO2Units = New System.Windows.Forms.Label
        Me.tbCO2 = New System.Windows.Forms.TextBox
        Me.lblH2O = New System.Windows.Forms.Label
        Me.cbH2O = New System.Windows.Forms.ComboBox
        Me.lblH2OUnits = New System.Windows.Forms.Label
        Me.tbH2O = New System.Windows.Forms.TextBox
        Me.lblTemperatureUnits = New System.Windows.Forms.Label
        Me.tbSetTp = New System.Windows.Forms.TextBox
        Me.lblPAR = New System.Windows.Forms.Label
        Me.lblPARUnits = New System.Windows.Forms.Label
        Me.tbPAR = New System.Windows.Forms.TextBox
        Me.lblCuvFlow = New System.Windows.Forms.Label
        Me.lblFlowUnits = New System.Windows.Forms.Label
        Me.tbCuvFlow = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.tbGreenPc = New System.Windows.Forms.TextBox
        Me.tbWhitePc = New System.Windows.Forms.TextBox
        Me.lblRedPc = New System.Windows.Forms.Label
        Me.lblWhitePc = New System.Windows.Forms.Label
        Me.tbBluePc = New System.Windows.Forms.TextBox
        Me.lblBluePc = New System.Windows.Forms.Label
        Me.lblGreenPc = New System.Windows.Forms.Label
        Me.tbRedPc = New System.Windows.Forms.TextBox
        Me.lblColor = New System.Windows.Forms.Label
        Me.lblLeafArea = New System.Windows.Forms.Label
        Me.lblLeafAreaUnits = New System.Windows.Forms.Label
        Me.tbLeafArea = New System.Windows.Forms.TextBox
        Me.tcControls = New System.Windows.Forms.TabControl
        Me.tpPlcControls = New System.Windows.Forms.TabPage
        Me.tbComment = New System.Windows.Forms.TextBox
        Me.rbCommentNo = New System.Windows.Forms.RadioButton
        Me.rbCommentYes = New System.Windows.Forms.RadioButton
        Me.Label2 = New System.Windows.Forms.Label
        Me.tpClosedandProbes = New System.Windows.Forms.TabPage
        Me.tbCommentClosed = New System.Windows.Forms.TextBox
        Me.rbCommentNoClosed = New System.Windows.Forms.RadioButton
        Me.rbCommentYesClosed = New System.Windows.Forms.RadioButton
        Me.Label25 = New System.Windows.Forms.Label
        Me.tpInsectChamber = New System.Windows.Forms.TabPage
        Me.Label27 = New System.Windows.Forms.Label
        Me.tbNumInsect = New System.Windows.Forms.TextBox
        Me.tbCuvFlowInsect = New System.Windows.Forms.TextBox
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label36 = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
        Me.Label38 = New System.Windows.Forms.Label
        Me.Label39 = New System.Windows.Forms.Label
        Me.Label40 = New System.Windows.Forms.Label
        Me.tbInsectWeight = New System.Windows.Forms.TextBox
        Me.tbAnFlowInsect = New System.Windows.Forms.TextBox
        Me.tbCommentInsect = New System.Windows.Forms.TextBox
        Me.rbCommentNoInsect = New System.Windows.Forms.RadioButton
        Me.rbCommentYesInsect = New System.Windows.Forms.RadioButton
        Me.Label24 = New System.Windows.Forms.Label
        Me.cbCO2Insect = New System.Windows.Forms.ComboBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.lblCO2UnitsInsect = New System.Windows.Forms.Label
        Me.tbCO2Insect = New System.Windows.Forms.TextBox
        Me.Label31 = New System.Windows.Forms.Label
        Me.cbH2OInsect = New System.Windows.Forms.ComboBox
        Me.lblH2OUnitsInsect = New System.Windows.Forms.Label
        Me.tbH2OInsect = New System.Windows.Forms.TextBox
        Me.tpCF = New System.Windows.Forms.TabPage
        Me.Label43 = New System.Windows.Forms.Label
        Me.tbCommentCF = New System.Windows.Forms.TextBox
        Me.rbCommentNoCF = New System.Windows.Forms.RadioButton
        Me.rbCommentYesCF = New System.Windows.Forms.RadioButton
        Me.Label28 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.btn7 = New System.Windows.Forms.Label
        Me.btn8 = New System.Windows.Forms.Label
        Me.btn5 = New System.Windows.Forms.Label
        Me.btn6 = New System.Windows.Forms.Label
        Me.btn4 = New System.Windows.Forms.Label
        Me.btn3 = New System.Windows.Forms.Label
        Me.btn2 = New System.Windows.Forms.Label
        Me.btn1 = New System.Windows.Forms.Label
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.RadioButton1 = New System.Windows.Forms.RadioButton
        Me.RadioButton2 = New System.Windows.Forms.RadioButton
        Me.Label3 = New System.Windows.Forms.Label
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.ComboBox1 = New System.Windows.Forms.ComboBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.TextBox3 = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.TextBox4 = New System.Windows.Forms.TextBox
        Me.ComboBox2 = New System.Windows.Forms.ComboBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.TextBox5 = New System.Windows.Forms.TextBox
        Me.TextBox6 = New System.Windows.Forms.TextBox
        Me.TextBox7 = New System.Windows.Forms.TextBox
        Me.TextBox8 = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.TextBox9 = New System.Windows.Forms.TextBox
        Me.TextBox10 = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.TextBox11 = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.TextBox12 = New System.Windows.Forms.TextBox
        Me.RadioButton3 = New System.Windows.Forms.RadioButton
        Me.RadioButton4 = New System.Windows.Forms.RadioButton
        Me.Label1 = New System.Windows.Forms.Label
        Me.tcControls.SuspendLayout()
        Me.tpPlcControls.SuspendLayout()
        Me.tpClosedandProbes.SuspendLayout()
        Me.tpInsectChamber.SuspendLayout()
        Me.tpCF.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblTitle
        '
        Me.lblTitle.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular)
        Me.lblTitle.Location = New System.Drawing.Point(5, 0)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(797, 28)
        Me.lblTitle.Text = "Controls"
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblCO2
        '
        Me.lblCO2.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.lblCO2.Location = New System.Drawing.Point(2, 43)
        Me.lblCO2.Name = "lblCO2"
        Me.lblCO2.Size = New System.Drawing.Size(183, 29)
        Me.lblCO2.Text = "CO2 Reference"
        '
        'cbCO2
        '
        Me.cbCO2.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.cbCO2.Items.Add("Supply (Ref) Aprox.")
        Me.cbCO2.Location = New System.Drawing.Point(176, 40)
        Me.cbCO2.Name = "cbCO2"
        Me.cbCO2.Size = New System.Drawing.Size(321, 29)
        Me.cbCO2.TabIndex = 0
        '
        'lblCO2Units
        '
        Me.lblCO2Units.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.lblCO2Units.Location = New System.Drawing.Point(605, 40)
        Me.lblCO2Units.Name = "lblCO2Units"
        Me.lblCO2Units.Size = New System.Drawing.Size(140, 29)
        Me.lblCO2Units.Text = "(μmol mol-1)"
        '
        'tbCO2
        '
        Me.tbCO2.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.tbCO2.Location = New System.Drawing.Point(501, 40)
        Me.tbCO2.Name = "tbCO2"
        Me.tbCO2.Size = New System.Drawing.Size(100, 29)
        Me.tbCO2.TabIndex = 1
        Me.tbCO2.Text = "425"
        '
        'lblH2O
        '
        Me.lblH2O.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.lblH2O.Location = New System.Drawing.Point(2, 81)
        Me.lblH2O.Name = "lblH2O"
        Me.lblH2O.Size = New System.Drawing.Size(165, 29)
        Me.lblH2O.Text = "H2O Reference"
        '
        'cbH2O
        '
        Me.cbH2O.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.cbH2O.Items.Add("Supply (Ref) Ambient")
        Me.cbH2O.Location = New System.Drawing.Point(176, 79)
        Me.cbH2O.Name = "cbH2O"
        Me.cbH2O.Size = New System.Drawing.Size(321, 29)
        Me.cbH2O.TabIndex = 2
        '
        'lblH2OUnits
        '
        Me.lblH2OUnits.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.lblH2OUnits.Location = New System.Drawing.Point(605, 79)
        Me.lblH2OUnits.Name = "lblH2OUnits"
        Me.lblH2OUnits.Size = New System.Drawing.Size(72, 29)
        Me.lblH2OUnits.Text = "(%)"
        '
        'tbH2O
        '
        Me.tbH2O.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.tbH2O.Location = New System.Drawing.Point(501, 79)
        Me.tbH2O.Name = "tbH2O"
        Me.tbH2O.Size = New System.Drawing.Size(100, 29)
        Me.tbH2O.TabIndex = 3
        Me.tbH2O.Text = "100"
        '
        'lblTemperatureUnits
        '
        Me.lblTemperatureUnits.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.lblTemperatureUnits.Location = New System.Drawing.Point(279, 186)
        Me.lblTemperatureUnits.Name = "lblTemperatureUnits"
        Me.lblTemperatureUnits.Size = New System.Drawing.Size(50, 29)
        Me.lblTemperatureUnits.Text = "(°C)"
        '
        'tbSetTp
        '
        Me.tbSetTp.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.tbSetTp.Location = New System.Drawing.Point(174, 186)
        Me.tbSetTp.Name = "tbSetTp"
        Me.tbSetTp.Size = New System.Drawing.Size(100, 29)
        Me.tbSetTp.TabIndex = 9
        Me.tbSetTp.Text = "25"
        '
        'lblPAR
        '
        Me.lblPAR.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.lblPAR.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.lblPAR.Location = New System.Drawing.Point(2, 116)
        Me.lblPAR.Name = "lblPAR"
        Me.lblPAR.Size = New System.Drawing.Size(163, 29)
        Me.lblPAR.Text = "Light Intensity"
        '
        'lblPARUnits
        '
        Me.lblPARUnits.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.lblPARUnits.Location = New System.Drawing.Point(281, 114)
        Me.lblPARUnits.Name = "lblPARUnits"
        Me.lblPARUnits.Size = New System.Drawing.Size(168, 29)
        Me.lblPARUnits.Text = "(μmol m-2 s-1)"
        '
        'tbPAR
        '
        Me.tbPAR.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.tbPAR.Location = New System.Drawing.Point(176, 114)
        Me.tbPAR.Name = "tbPAR"
        Me.tbPAR.Size = New System.Drawing.Size(100, 29)
        Me.tbPAR.TabIndex = 4
        Me.tbPAR.Text = "1000"
        '
        'lblCuvFlow
        '
        Me.lblCuvFlow.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.lblCuvFlow.Location = New System.Drawing.Point(0, 223)
        Me.lblCuvFlow.Name = "lblCuvFlow"
        Me.lblCuvFlow.Size = New System.Drawing.Size(163, 29)
        Me.lblCuvFlow.Text = "Cuvette Flow"
        '
        'lblFlowUnits
        '
        Me.lblFlowUnits.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.lblFlowUnits.Location = New System.Drawing.Point(279, 221)
        Me.lblFlowUnits.Name = "lblFlowUnits"
        Me.lblFlowUnits.Size = New System.Drawing.Size(116, 29)
        Me.lblFlowUnits.Text = "(cc min-1)"
        '
        'tbCuvFlow
        '
        Me.tbCuvFlow.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.tbCuvFlow.Location = New System.Drawing.Point(174, 221)
        Me.tbCuvFlow.Name = "tbCuvFlow"
        Me.tbCuvFlow.Size = New System.Drawing.Size(100, 29)
        Me.tbCuvFlow.TabIndex = 10
        Me.tbCuvFlow.Text = "200"
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label5.Location = New System.Drawing.Point(663, 153)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(51, 24)
        Me.Label5.Text = "(%)"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label4.Location = New System.Drawing.Point(0, 187)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(172, 29)
        Me.Label4.Text = "Set Temperature"
        '
        'tbGreenPc
        '
        Me.tbGreenPc.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.tbGreenPc.Location = New System.Drawing.Point(353, 150)
        Me.tbGreenPc.Name = "tbGreenPc"
        Me.tbGreenPc.Size = New System.Drawing.Size(46, 29)
        Me.tbGreenPc.TabIndex = 6
        Me.tbGreenPc.Text = "25"
        '
        'tbWhitePc
        '
        Me.tbWhitePc.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.tbWhitePc.Location = New System.Drawing.Point(614, 150)
        Me.tbWhitePc.Name = "tbWhitePc"
        Me.tbWhitePc.Size = New System.Drawing.Size(46, 29)
        Me.tbWhitePc.TabIndex = 8
        Me.tbWhitePc.Text = "25"
        '
        'lblRedPc
        '
        Me.lblRedPc.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.lblRedPc.Location = New System.Drawing.Point(170, 151)
        Me.lblRedPc.Name = "lblRedPc"
        Me.lblRedPc.Size = New System.Drawing.Size(49, 29)
        Me.lblRedPc.Text = "Red"
        '
        'lblWhitePc
        '
        Me.lblWhitePc.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.lblWhitePc.Location = New System.Drawing.Point(542, 151)
        Me.lblWhitePc.Name = "lblWhitePc"
        Me.lblWhitePc.Size = New System.Drawing.Size(66, 29)
        Me.lblWhitePc.Text = "White"
        Me.lblWhitePc.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'tbBluePc
        '
        Me.tbBluePc.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.tbBluePc.Location = New System.Drawing.Point(478, 150)
        Me.tbBluePc.Name = "tbBluePc"
        Me.tbBluePc.Size = New System.Drawing.Size(46, 29)
        Me.tbBluePc.TabIndex = 7
        Me.tbBluePc.Text = "25"
        '
        'lblBluePc
        '
        Me.lblBluePc.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.lblBluePc.Location = New System.Drawing.Point(421, 151)
        Me.lblBluePc.Name = "lblBluePc"
        Me.lblBluePc.Size = New System.Drawing.Size(51, 29)
        Me.lblBluePc.Text = "Blue"
        Me.lblBluePc.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblGreenPc
        '
        Me.lblGreenPc.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.lblGreenPc.Location = New System.Drawing.Point(281, 151)
        Me.lblGreenPc.Name = "lblGreenPc"
        Me.lblGreenPc.Size = New System.Drawing.Size(66, 29)
        Me.lblGreenPc.Text = "Green"
        Me.lblGreenPc.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'tbRedPc
        '
        Me.tbRedPc.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.tbRedPc.Location = New System.Drawing.Point(219, 150)
        Me.tbRedPc.Name = "tbRedPc"
        Me.tbRedPc.Size = New System.Drawing.Size(46, 29)
        Me.tbRedPc.TabIndex = 5
        Me.tbRedPc.Text = "25"
        '
        'lblColor
        '
        Me.lblColor.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.lblColor.Location = New System.Drawing.Point(0, 153)
        Me.lblColor.Name = "lblColor"
        Me.lblColor.Size = New System.Drawing.Size(163, 29)
        Me.lblColor.Text = "RGBW Control"
        '
        'lblLeafArea
        '
        Me.lblLeafArea.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.lblLeafArea.Location = New System.Drawing.Point(0, 258)
        Me.lblLeafArea.Name = "lblLeafArea"
        Me.lblLeafArea.Size = New System.Drawing.Size(100, 29)
        Me.lblLeafArea.Text = "Leaf Area"
        '
        'lblLeafAreaUnits
        '
        Me.lblLeafAreaUnits.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.lblLeafAreaUnits.Location = New System.Drawing.Point(279, 256)
        Me.lblLeafAreaUnits.Name = "lblLeafAreaUnits"
        Me.lblLeafAreaUnits.Size = New System.Drawing.Size(71, 29)
        Me.lblLeafAreaUnits.Text = "(cm2)"
        '
        'tbLeafArea
        '
        Me.tbLeafArea.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.tbLeafArea.Location = New System.Drawing.Point(174, 256)
        Me.tbLeafArea.Name = "tbLeafArea"
        Me.tbLeafArea.Size = New System.Drawing.Size(100, 29)
        Me.tbLeafArea.TabIndex = 11
        '
        'tcControls
        '
        Me.tcControls.Controls.Add(Me.tpPlcControls)
        Me.tcControls.Controls.Add(Me.tpClosedandProbes)
        Me.tcControls.Controls.Add(Me.tpInsectChamber)
        Me.tcControls.Controls.Add(Me.tpCF)
        Me.tcControls.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular)
        Me.tcControls.Location = New System.Drawing.Point(9, 36)
        Me.tcControls.Name = "tcControls"
        Me.tcControls.SelectedIndex = 0
        Me.tcControls.Size = New System.Drawing.Size(793, 512)
        Me.tcControls.TabIndex = 0
        Me.tcControls.TabStop = False
        '
        'tpPlcControls
        '
        Me.tpPlcControls.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.tpPlcControls.Controls.Add(Me.tbComment)
        Me.tpPlcControls.Controls.Add(Me.rbCommentNo)
        Me.tpPlcControls.Controls.Add(Me.rbCommentYes)
        Me.tpPlcControls.Controls.Add(Me.Label2)
        Me.tpPlcControls.Controls.Add(Me.tbRedPc)
        Me.tpPlcControls.Controls.Add(Me.cbCO2)
        Me.tpPlcControls.Controls.Add(Me.Label5)
        Me.tpPlcControls.Controls.Add(Me.lblCO2)
        Me.tpPlcControls.Controls.Add(Me.lblLeafAreaUnits)
        Me.tpPlcControls.Controls.Add(Me.lblCO2Units)
        Me.tpPlcControls.Controls.Add(Me.Label4)
        Me.tpPlcControls.Controls.Add(Me.tbCO2)
        Me.tpPlcControls.Controls.Add(Me.lblLeafArea)
        Me.tpPlcControls.Controls.Add(Me.lblH2O)
        Me.tpPlcControls.Controls.Add(Me.tbGreenPc)
        Me.tpPlcControls.Controls.Add(Me.cbH2O)
        Me.tpPlcControls.Controls.Add(Me.lblH2OUnits)
        Me.tpPlcControls.Controls.Add(Me.tbLeafArea)
        Me.tpPlcControls.Controls.Add(Me.tbH2O)
        Me.tpPlcControls.Controls.Add(Me.tbWhitePc)
        Me.tpPlcControls.Controls.Add(Me.tbSetTp)
        Me.tpPlcControls.Controls.Add(Me.lblRedPc)
        Me.tpPlcControls.Controls.Add(Me.lblColor)
        Me.tpPlcControls.Controls.Add(Me.lblWhitePc)
        Me.tpPlcControls.Controls.Add(Me.tbCuvFlow)
        Me.tpPlcControls.Controls.Add(Me.tbBluePc)
        Me.tpPlcControls.Controls.Add(Me.lblFlowUnits)
        Me.tpPlcControls.Controls.Add(Me.tbPAR)
        Me.tpPlcControls.Controls.Add(Me.lblCuvFlow)
        Me.tpPlcControls.Controls.Add(Me.lblBluePc)
        Me.tpPlcControls.Controls.Add(Me.lblPAR)
        Me.tpPlcControls.Controls.Add(Me.lblTemperatureUnits)
        Me.tpPlcControls.Controls.Add(Me.lblPARUnits)
        Me.tpPlcControls.Controls.Add(Me.lblGreenPc)
        Me.tpPlcControls.Location = New System.Drawing.Point(4, 25)
        Me.tpPlcControls.Name = "tpPlcControls"
        Me.tpPlcControls.Size = New System.Drawing.Size(785, 483)
        '
        'tbComment
        '
        Me.tbComment.BackColor = System.Drawing.SystemColors.ControlLight
        Me.tbComment.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.tbComment.Location = New System.Drawing.Point(175, 325)
        Me.tbComment.MaxLength = 32
        Me.tbComment.Name = "tbComment"
        Me.tbComment.ReadOnly = True
        Me.tbComment.Size = New System.Drawing.Size(569, 29)
        Me.tbComment.TabIndex = 28
        Me.tbComment.TabStop = False
        '
        'rbCommentNo
        '
        Me.rbCommentNo.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.rbCommentNo.Location = New System.Drawing.Point(331, 291)
        Me.rbCommentNo.Name = "rbCommentNo"
        Me.rbCommentNo.Size = New System.Drawing.Size(100, 20)
        Me.rbCommentNo.TabIndex = 27
        Me.rbCommentNo.TabStop = False
        Me.rbCommentNo.Text = "No"
        '
        'rbCommentYes
        '
        Me.rbCommentYes.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.rbCommentYes.Location = New System.Drawing.Point(234, 291)
        Me.rbCommentYes.Name = "rbCommentYes"
        Me.rbCommentYes.Size = New System.Drawing.Size(100, 20)
        Me.rbCommentYes.TabIndex = 26
        Me.rbCommentYes.TabStop = False
        Me.rbCommentYes.Text = "Yes"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label2.Location = New System.Drawing.Point(1, 290)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(219, 34)
        Me.Label2.Text = "Recording Comments"
        '
        'tpClosedandProbes
        '
        Me.tpClosedandProbes.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.tpClosedandProbes.Controls.Add(Me.tbCommentClosed)
        Me.tpClosedandProbes.Controls.Add(Me.rbCommentNoClosed)
        Me.tpClosedandProbes.Controls.Add(Me.rbCommentYesClosed)
        Me.tpClosedandProbes.Controls.Add(Me.Label25)
        Me.tpClosedandProbes.Location = New System.Drawing.Point(4, 25)
        Me.tpClosedandProbes.Name = "tpClosedandProbes"
        Me.tpClosedandProbes.Size = New System.Drawing.Size(785, 483)
        '
        'tbCommentClosed
        '
        Me.tbCommentClosed.BackColor = System.Drawing.SystemColors.ControlLight
        Me.tbCommentClosed.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.tbCommentClosed.Location = New System.Drawing.Point(195, 54)
        Me.tbCommentClosed.MaxLength = 32
        Me.tbCommentClosed.Name = "tbCommentClosed"
        Me.tbCommentClosed.ReadOnly = True
        Me.tbCommentClosed.Size = New System.Drawing.Size(569, 29)
        Me.tbCommentClosed.TabIndex = 32
        Me.tbCommentClosed.TabStop = False
        '
        'rbCommentNoClosed
        '
        Me.rbCommentNoClosed.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.rbCommentNoClosed.Location = New System.Drawing.Point(332, 22)
        Me.rbCommentNoClosed.Name = "rbCommentNoClosed"
        Me.rbCommentNoClosed.Size = New System.Drawing.Size(100, 20)
        Me.rbCommentNoClosed.TabIndex = 2
        Me.rbCommentNoClosed.TabStop = False
        Me.rbCommentNoClosed.Text = "No"
        '
        'rbCommentYesClosed
        '
        Me.rbCommentYesClosed.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.rbCommentYesClosed.Location = New System.Drawing.Point(235, 22)
        Me.rbCommentYesClosed.Name = "rbCommentYesClosed"
        Me.rbCommentYesClosed.Size = New System.Drawing.Size(100, 20)
        Me.rbCommentYesClosed.TabIndex = 1
        Me.rbCommentYesClosed.TabStop = False
        Me.rbCommentYesClosed.Text = "Yes"
        '
        'Label25
        '
        Me.Label25.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label25.Location = New System.Drawing.Point(2, 21)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(219, 34)
        Me.Label25.Text = "Recording Comments"
        '
        'tpInsectChamber
        '
        Me.tpInsectChamber.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.tpInsectChamber.Controls.Add(Me.Label27)
        Me.tpInsectChamber.Controls.Add(Me.tbNumInsect)
        Me.tpInsectChamber.Controls.Add(Me.tbCuvFlowInsect)
        Me.tpInsectChamber.Controls.Add(Me.Label35)
        Me.tpInsectChamber.Controls.Add(Me.Label36)
        Me.tpInsectChamber.Controls.Add(Me.Label37)
        Me.tpInsectChamber.Controls.Add(Me.Label38)
        Me.tpInsectChamber.Controls.Add(Me.Label39)
        Me.tpInsectChamber.Controls.Add(Me.Label40)
        Me.tpInsectChamber.Controls.Add(Me.tbInsectWeight)
        Me.tpInsectChamber.Controls.Add(Me.tbAnFlowInsect)
        Me.tpInsectChamber.Controls.Add(Me.tbCommentInsect)
        Me.tpInsectChamber.Controls.Add(Me.rbCommentNoInsect)
        Me.tpInsectChamber.Controls.Add(Me.rbCommentYesInsect)
        Me.tpInsectChamber.Controls.Add(Me.Label24)
        Me.tpInsectChamber.Controls.Add(Me.cbCO2Insect)
        Me.tpInsectChamber.Controls.Add(Me.Label26)
        Me.tpInsectChamber.Controls.Add(Me.lblCO2UnitsInsect)
        Me.tpInsectChamber.Controls.Add(Me.tbCO2Insect)
        Me.tpInsectChamber.Controls.Add(Me.Label31)
        Me.tpInsectChamber.Controls.Add(Me.cbH2OInsect)
        Me.tpInsectChamber.Controls.Add(Me.lblH2OUnitsInsect)
        Me.tpInsectChamber.Controls.Add(Me.tbH2OInsect)
        Me.tpInsectChamber.Location = New System.Drawing.Point(4, 25)
        Me.tpInsectChamber.Name = "tpInsectChamber"
        Me.tpInsectChamber.Size = New System.Drawing.Size(785, 483)
        '
        'Label27
        '
        Me.Label27.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label27.Location = New System.Drawing.Point(2, 216)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(186, 29)
        Me.Label27.Text = "Number of Insects"
        '
        'tbNumInsect
        '
        Me.tbNumInsect.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.tbNumInsect.Location = New System.Drawing.Point(194, 216)
        Me.tbNumInsect.Name = "tbNumInsect"
        Me.tbNumInsect.Size = New System.Drawing.Size(85, 29)
        Me.tbNumInsect.TabIndex = 7
        Me.tbNumInsect.Text = "0"
        '
        'tbCuvFlowInsect
        '
        Me.tbCuvFlowInsect.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.tbCuvFlowInsect.Location = New System.Drawing.Point(194, 111)
        Me.tbCuvFlowInsect.Name = "tbCuvFlowInsect"
        Me.tbCuvFlowInsect.Size = New System.Drawing.Size(85, 29)
        Me.tbCuvFlowInsect.TabIndex = 4
        Me.tbCuvFlowInsect.Text = "150"
        '
        'Label35
        '
        Me.Label35.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label35.Location = New System.Drawing.Point(284, 111)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(108, 29)
        Me.Label35.Text = "(cc min-1)"
        '
        'Label36
        '
        Me.Label36.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label36.Location = New System.Drawing.Point(2, 111)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(173, 29)
        Me.Label36.Text = "Cuvette Flow"
        '
        'Label37
        '
        Me.Label37.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label37.Location = New System.Drawing.Point(284, 146)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(142, 29)
        Me.Label37.Text = "(cc min-1)"
        '
        'Label38
        '
        Me.Label38.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label38.Location = New System.Drawing.Point(2, 146)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(140, 29)
        Me.Label38.Text = "Analyzer Flow"
        '
        'Label39
        '
        Me.Label39.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label39.Location = New System.Drawing.Point(284, 182)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(87, 29)
        Me.Label39.Text = "(g)"
        '
        'Label40
        '
        Me.Label40.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label40.Location = New System.Drawing.Point(2, 182)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(173, 29)
        Me.Label40.Text = "Insect Weight"
        '
        'tbInsectWeight
        '
        Me.tbInsectWeight.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.tbInsectWeight.Location = New System.Drawing.Point(194, 181)
        Me.tbInsectWeight.Name = "tbInsectWeight"
        Me.tbInsectWeight.Size = New System.Drawing.Size(85, 29)
        Me.tbInsectWeight.TabIndex = 6
        Me.tbInsectWeight.Text = "0"
        '
        'tbAnFlowInsect
        '
        Me.tbAnFlowInsect.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.tbAnFlowInsect.Location = New System.Drawing.Point(194, 146)
        Me.tbAnFlowInsect.Name = "tbAnFlowInsect"
        Me.tbAnFlowInsect.Size = New System.Drawing.Size(85, 29)
        Me.tbAnFlowInsect.TabIndex = 5
        Me.tbAnFlowInsect.Text = "100"
        '
        'tbCommentInsect
        '
        Me.tbCommentInsect.BackColor = System.Drawing.SystemColors.ControlLight
        Me.tbCommentInsect.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.tbCommentInsect.Location = New System.Drawing.Point(194, 287)
        Me.tbCommentInsect.MaxLength = 32
        Me.tbCommentInsect.Name = "tbCommentInsect"
        Me.tbCommentInsect.ReadOnly = True
        Me.tbCommentInsect.Size = New System.Drawing.Size(569, 29)
        Me.tbCommentInsect.TabIndex = 28
        Me.tbCommentInsect.TabStop = False
        '
        'rbCommentNoInsect
        '
        Me.rbCommentNoInsect.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.rbCommentNoInsect.Location = New System.Drawing.Point(332, 251)
        Me.rbCommentNoInsect.Name = "rbCommentNoInsect"
        Me.rbCommentNoInsect.Size = New System.Drawing.Size(100, 20)
        Me.rbCommentNoInsect.TabIndex = 9
        Me.rbCommentNoInsect.TabStop = False
        Me.rbCommentNoInsect.Text = "No"
        '
        'rbCommentYesInsect
        '
        Me.rbCommentYesInsect.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.rbCommentYesInsect.Location = New System.Drawing.Point(235, 251)
        Me.rbCommentYesInsect.Name = "rbCommentYesInsect"
        Me.rbCommentYesInsect.Size = New System.Drawing.Size(100, 20)
        Me.rbCommentYesInsect.TabIndex = 8
        Me.rbCommentYesInsect.TabStop = False
        Me.rbCommentYesInsect.Text = "Yes"
        '
        'Label24
        '
        Me.Label24.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label24.Location = New System.Drawing.Point(2, 250)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(219, 34)
        Me.Label24.Text = "Recording Comments"
        '
        'cbCO2Insect
        '
        Me.cbCO2Insect.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.cbCO2Insect.Items.Add("Supply (Ref) Aprox.")
        Me.cbCO2Insect.Location = New System.Drawing.Point(194, 39)
        Me.cbCO2Insect.Name = "cbCO2Insect"
        Me.cbCO2Insect.Size = New System.Drawing.Size(321, 29)
        Me.cbCO2Insect.TabIndex = 0
        '
        'Label26
        '
        Me.Label26.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label26.Location = New System.Drawing.Point(2, 42)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(183, 29)
        Me.Label26.Text = "CO2 Reference"
        '
        'lblCO2UnitsInsect
        '
        Me.lblCO2UnitsInsect.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.lblCO2UnitsInsect.Location = New System.Drawing.Point(623, 39)
        Me.lblCO2UnitsInsect.Name = "lblCO2UnitsInsect"
        Me.lblCO2UnitsInsect.Size = New System.Drawing.Size(140, 29)
        Me.lblCO2UnitsInsect.Text = "(μmol mol-1)"
        '
        'tbCO2Insect
        '
        Me.tbCO2Insect.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.tbCO2Insect.Location = New System.Drawing.Point(519, 39)
        Me.tbCO2Insect.Name = "tbCO2Insect"
        Me.tbCO2Insect.Size = New System.Drawing.Size(100, 29)
        Me.tbCO2Insect.TabIndex = 1
        Me.tbCO2Insect.Text = "400"
        '
        'Label31
        '
        Me.Label31.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label31.Location = New System.Drawing.Point(2, 76)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(165, 29)
        Me.Label31.Text = "H2O Reference"
        '
        'cbH2OInsect
        '
        Me.cbH2OInsect.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.cbH2OInsect.Items.Add("Supply (Ref) Ambient")
        Me.cbH2OInsect.Location = New System.Drawing.Point(194, 74)
        Me.cbH2OInsect.Name = "cbH2OInsect"
        Me.cbH2OInsect.Size = New System.Drawing.Size(321, 29)
        Me.cbH2OInsect.TabIndex = 2
        '
        'lblH2OUnitsInsect
        '
        Me.lblH2OUnitsInsect.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.lblH2OUnitsInsect.Location = New System.Drawing.Point(623, 74)
        Me.lblH2OUnitsInsect.Name = "lblH2OUnitsInsect"
        Me.lblH2OUnitsInsect.Size = New System.Drawing.Size(72, 29)
        Me.lblH2OUnitsInsect.Text = "(%)"
        '
        'tbH2OInsect
        '
        Me.tbH2OInsect.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.tbH2OInsect.Location = New System.Drawing.Point(519, 74)
        Me.tbH2OInsect.Name = "tbH2OInsect"
        Me.tbH2OInsect.Size = New System.Drawing.Size(100, 29)
        Me.tbH2OInsect.TabIndex = 3
        Me.tbH2OInsect.Text = "100"
        '
        'tpCF
        '
        Me.tpCF.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.tpCF.Controls.Add(Me.Label43)
        Me.tpCF.Controls.Add(Me.tbCommentCF)
        Me.tpCF.Controls.Add(Me.rbCommentNoCF)
        Me.tpCF.Controls.Add(Me.rbCommentYesCF)
        Me.tpCF.Controls.Add(Me.Label28)
        Me.tpCF.Location = New System.Drawing.Point(4, 25)
        Me.tpCF.Name = "tpCF"
        Me.tpCF.Size = New System.Drawing.Size(785, 483)
        '
        'Label43
        '
        Me.Label43.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label43.Location = New System.Drawing.Point(100, 220)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(585, 43)
        Me.Label43.Text = "Please select F7 (CFM-3 Cntrl) to modfiy settings."
        '
        'tbCommentCF
        '
        Me.tbCommentCF.BackColor = System.Drawing.SystemColors.ControlLight
        Me.tbCommentCF.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.tbCommentCF.Location = New System.Drawing.Point(195, 54)
        Me.tbCommentCF.MaxLength = 32
        Me.tbCommentCF.Name = "tbCommentCF"
        Me.tbCommentCF.ReadOnly = True
        Me.tbCommentCF.Size = New System.Drawing.Size(569, 29)
        Me.tbCommentCF.TabIndex = 32
        Me.tbCommentCF.TabStop = False
        '
        'rbCommentNoCF
        '
        Me.rbCommentNoCF.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.rbCommentNoCF.Location = New System.Drawing.Point(332, 22)
        Me.rbCommentNoCF.Name = "rbCommentNoCF"
        Me.rbCommentNoCF.Size = New System.Drawing.Size(100, 20)
        Me.rbCommentNoCF.TabIndex = 2
        Me.rbCommentNoCF.TabStop = False
        Me.rbCommentNoCF.Text = "No"
        '
        'rbCommentYesCF
        '
        Me.rbCommentYesCF.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.rbCommentYesCF.Location = New System.Drawing.Point(235, 22)
        Me.rbCommentYesCF.Name = "rbCommentYesCF"
        Me.rbCommentYesCF.Size = New System.Drawing.Size(100, 20)
        Me.rbCommentYesCF.TabIndex = 1
        Me.rbCommentYesCF.TabStop = False
        Me.rbCommentYesCF.Text = "Yes"
        '
        'Label28
        '
        Me.Label28.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label28.Location = New System.Drawing.Point(2, 21)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(219, 34)
        Me.Label28.Text = "Recording Comments"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(152, Byte), Integer))
        Me.Panel1.Controls.Add(Me.btn7)
        Me.Panel1.Controls.Add(Me.btn8)
        Me.Panel1.Controls.Add(Me.btn5)
        Me.Panel1.Controls.Add(Me.btn6)
        Me.Panel1.Controls.Add(Me.btn4)
        Me.Panel1.Controls.Add(Me.btn3)
        Me.Panel1.Controls.Add(Me.btn2)
        Me.Panel1.Controls.Add(Me.btn1)
        Me.Panel1.Location = New System.Drawing.Point(817, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(202, 605)
        '
        'btn7
        '
        Me.btn7.BackColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(152, Byte), Integer))
        Me.btn7.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular)
        Me.btn7.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.btn7.Location = New System.Drawing.Point(5, 476)
        Me.btn7.Name = "btn7"
        Me.btn7.Size = New System.Drawing.Size(202, 34)
        Me.btn7.Text = "CFM-3 Cntrl>"
        Me.btn7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btn8
        '
        Me.btn8.BackColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(152, Byte), Integer))
        Me.btn8.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular)
        Me.btn8.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.btn8.Location = New System.Drawing.Point(6, 538)
        Me.btn8.Name = "btn8"
        Me.btn8.Size = New System.Drawing.Size(202, 34)
        Me.btn8.Text = "Help>"
        Me.btn8.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btn5
        '
        Me.btn5.BackColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(152, Byte), Integer))
        Me.btn5.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular)
        Me.btn5.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.btn5.Location = New System.Drawing.Point(5, 326)
        Me.btn5.Name = "btn5"
        Me.btn5.Size = New System.Drawing.Size(202, 34)
        Me.btn5.Text = "Toggle BL>"
        Me.btn5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btn6
        '
        Me.btn6.BackColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(152, Byte), Integer))
        Me.btn6.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular)
        Me.btn6.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.btn6.Location = New System.Drawing.Point(5, 402)
        Me.btn6.Name = "btn6"
        Me.btn6.Size = New System.Drawing.Size(202, 34)
        Me.btn6.Text = "Set Graph>"
        Me.btn6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btn4
        '
        Me.btn4.BackColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(152, Byte), Integer))
        Me.btn4.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular)
        Me.btn4.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.btn4.Location = New System.Drawing.Point(5, 254)
        Me.btn4.Name = "btn4"
        Me.btn4.Size = New System.Drawing.Size(202, 34)
        Me.btn4.Text = "Expand List>"
        Me.btn4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btn3
        '
        Me.btn3.BackColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(152, Byte), Integer))
        Me.btn3.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular)
        Me.btn3.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.btn3.Location = New System.Drawing.Point(5, 183)
        Me.btn3.Name = "btn3"
        Me.btn3.Size = New System.Drawing.Size(202, 34)
        Me.btn3.Text = "Apply>"
        Me.btn3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btn2
        '
        Me.btn2.BackColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(152, Byte), Integer))
        Me.btn2.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular)
        Me.btn2.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.btn2.Location = New System.Drawing.Point(5, 106)
        Me.btn2.Name = "btn2"
        Me.btn2.Size = New System.Drawing.Size(202, 34)
        Me.btn2.Text = "Accept>"
        Me.btn2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btn1
        '
        Me.btn1.BackColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(152, Byte), Integer))
        Me.btn1.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular)
        Me.btn1.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.btn1.Location = New System.Drawing.Point(6, 36)
        Me.btn1.Name = "btn1"
        Me.btn1.Size = New System.Drawing.Size(199, 34)
        Me.btn1.Text = "Cancel>"
        Me.btn1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.SystemColors.ControlLight
        Me.TextBox1.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.TextBox1.Location = New System.Drawing.Point(176, 368)
        Me.TextBox1.MaxLength = 32
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.Size = New System.Drawing.Size(569, 29)
        Me.TextBox1.TabIndex = 28
        Me.TextBox1.TabStop = False
        '
        'RadioButton1
        '
        Me.RadioButton1.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.RadioButton1.Location = New System.Drawing.Point(332, 334)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(100, 20)
        Me.RadioButton1.TabIndex = 27
        Me.RadioButton1.TabStop = False
        Me.RadioButton1.Text = "No"
        '
        'RadioButton2
        '
        Me.RadioButton2.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.RadioButton2.Location = New System.Drawing.Point(235, 334)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(100, 20)
        Me.RadioButton2.TabIndex = 26
        Me.RadioButton2.TabStop = False
        Me.RadioButton2.Text = "Yes"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label3.Location = New System.Drawing.Point(2, 333)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(219, 34)
        Me.Label3.Text = "Recording Comments"
        '
        'TextBox2
        '
        Me.TextBox2.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.TextBox2.Location = New System.Drawing.Point(221, 162)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(46, 29)
        Me.TextBox2.TabIndex = 5
        Me.TextBox2.Text = "25"
        '
        'ComboBox1
        '
        Me.ComboBox1.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.ComboBox1.Items.Add("Supply (Ref) Aprox.")
        Me.ComboBox1.Location = New System.Drawing.Point(176, 36)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(321, 29)
        Me.ComboBox1.TabIndex = 0
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label6.Location = New System.Drawing.Point(665, 165)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(51, 24)
        Me.Label6.Text = "(%)"
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label7.Location = New System.Drawing.Point(2, 39)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(183, 29)
        Me.Label7.Text = "CO2 Reference"
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label8.Location = New System.Drawing.Point(281, 288)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(71, 29)
        Me.Label8.Text = "(cm2)"
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label9.Location = New System.Drawing.Point(605, 36)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(140, 29)
        Me.Label9.Text = "(μmol mol-1)"
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label10.Location = New System.Drawing.Point(2, 207)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(172, 29)
        Me.Label10.Text = "Set Temperature"
        '
        'TextBox3
        '
        Me.TextBox3.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.TextBox3.Location = New System.Drawing.Point(501, 36)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(100, 29)
        Me.TextBox3.TabIndex = 1
        Me.TextBox3.Text = "425"
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label11.Location = New System.Drawing.Point(2, 291)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(100, 29)
        Me.Label11.Text = "Leaf Area"
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label12.Location = New System.Drawing.Point(2, 81)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(165, 29)
        Me.Label12.Text = "H2O Reference"
        '
        'TextBox4
        '
        Me.TextBox4.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.TextBox4.Location = New System.Drawing.Point(355, 162)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(46, 29)
        Me.TextBox4.TabIndex = 6
        Me.TextBox4.Text = "25"
        '
        'ComboBox2
        '
        Me.ComboBox2.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.ComboBox2.Items.Add("Supply (Ref) Ambient")
        Me.ComboBox2.Location = New System.Drawing.Point(176, 79)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(321, 29)
        Me.ComboBox2.TabIndex = 2
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label13.Location = New System.Drawing.Point(605, 79)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(72, 29)
        Me.Label13.Text = "(%)"
        '
        'TextBox5
        '
        Me.TextBox5.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.TextBox5.Location = New System.Drawing.Point(176, 288)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(100, 29)
        Me.TextBox5.TabIndex = 11
        '
        'TextBox6
        '
        Me.TextBox6.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.TextBox6.Location = New System.Drawing.Point(501, 79)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(100, 29)
        Me.TextBox6.TabIndex = 3
        Me.TextBox6.Text = "100"
        '
        'TextBox7
        '
        Me.TextBox7.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.TextBox7.Location = New System.Drawing.Point(616, 162)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(46, 29)
        Me.TextBox7.TabIndex = 8
        Me.TextBox7.Text = "25"
        '
        'TextBox8
        '
        Me.TextBox8.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.TextBox8.Location = New System.Drawing.Point(176, 206)
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New System.Drawing.Size(100, 29)
        Me.TextBox8.TabIndex = 9
        Me.TextBox8.Text = "25"
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label14.Location = New System.Drawing.Point(172, 163)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(49, 29)
        Me.Label14.Text = "Red"
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label15.Location = New System.Drawing.Point(2, 165)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(163, 29)
        Me.Label15.Text = "RGBW Control"
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label16.Location = New System.Drawing.Point(544, 163)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(66, 29)
        Me.Label16.Text = "White"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'TextBox9
        '
        Me.TextBox9.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.TextBox9.Location = New System.Drawing.Point(176, 247)
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Size = New System.Drawing.Size(100, 29)
        Me.TextBox9.TabIndex = 10
        Me.TextBox9.Text = "200"
        '
        'TextBox10
        '
        Me.TextBox10.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.TextBox10.Location = New System.Drawing.Point(480, 162)
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Size = New System.Drawing.Size(46, 29)
        Me.TextBox10.TabIndex = 7
        Me.TextBox10.Text = "25"
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label17.Location = New System.Drawing.Point(281, 247)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(116, 29)
        Me.Label17.Text = "(cc min-1)"
        '
        'TextBox11
        '
        Me.TextBox11.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.TextBox11.Location = New System.Drawing.Point(176, 121)
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.Size = New System.Drawing.Size(100, 29)
        Me.TextBox11.TabIndex = 4
        Me.TextBox11.Text = "1000"
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label18.Location = New System.Drawing.Point(2, 249)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(163, 29)
        Me.Label18.Text = "Cuvette Flow"
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label19.Location = New System.Drawing.Point(423, 163)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(51, 29)
        Me.Label19.Text = "Blue"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.Label20.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label20.Location = New System.Drawing.Point(2, 123)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(163, 29)
        Me.Label20.Text = "Light Intensity"
        '
        'Label21
        '
        Me.Label21.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label21.Location = New System.Drawing.Point(281, 206)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(50, 29)
        Me.Label21.Text = "(°C)"
        '
        'Label22
        '
        Me.Label22.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label22.Location = New System.Drawing.Point(281, 121)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(168, 29)
        Me.Label22.Text = "(μmol m-2 s-1)"
        '
        'Label23
        '
        Me.Label23.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label23.Location = New System.Drawing.Point(283, 163)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(66, 29)
        Me.Label23.Text = "Green"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'TextBox12
        '
        Me.TextBox12.BackColor = System.Drawing.SystemColors.ControlLight
        Me.TextBox12.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.TextBox12.Location = New System.Drawing.Point(195, 54)
        Me.TextBox12.MaxLength = 32
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.ReadOnly = True
        Me.TextBox12.Size = New System.Drawing.Size(569, 29)
        Me.TextBox12.TabIndex = 32
        Me.TextBox12.TabStop = False
        '
        'RadioButton3
        '
        Me.RadioButton3.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.RadioButton3.Location = New System.Drawing.Point(332, 22)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(100, 20)
        Me.RadioButton3.TabIndex = 2
        Me.RadioButton3.TabStop = False
        Me.RadioButton3.Text = "No"
        '
        'RadioButton4
        '
        Me.RadioButton4.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.RadioButton4.Location = New System.Drawing.Point(235, 22)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Size = New System.Drawing.Size(100, 20)
        Me.RadioButton4.TabIndex = 1
        Me.RadioButton4.TabStop = False
        Me.RadioButton4.Text = "Yes"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label1.Location = New System.Drawing.Point(2, 21)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(219, 34)
        Me.Label1.Text = "Recording Comments"
        '
        'ControlDlg
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1020, 551)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.tcControls)
        Me.Controls.Add(Me.lblTitle)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ControlDlg"
        Me.Text = "ControlDlg"
        Me.TopMost = True
        Me.tcControls.ResumeLayout(False)
        Me.tpPlcControls.ResumeLayout(False)
        Me.tpClosedandProbes.ResumeLayout(False)
        Me.tpInsectChamber.ResumeLayout(False)
        Me.tpCF.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
