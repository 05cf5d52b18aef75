<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SetCFMDlg
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.btnF3 = New System.Windows.Forms.Label
        Me.btnF5 = New System.Windows.Forms.Label
        Me.btnF6 = New System.Windows.Forms.Label
        Me.btnF7 = New System.Windows.Forms.Label
        Me.lblTitle = New System.Windows.Forms.Label
        Me.lblPeriod = New System.Windows.Forms.Label
        Me.tbDarkPeriod = New System.Windows.Forms.TextBox
        Me.lblDataSaved = New System.Windows.Forms.Label
        Me.lblRepeated = New System.Windows.Forms.Label
        Me.cbRepeatedCfm = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.tbModLightLevel = New System.Windows.Forms.TextBox
        Me.tbModLightGainPc = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.tbSatPulseIntensity = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.tbSatPulseDuration = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.cbTerminalCfm = New System.Windows.Forms.ComboBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.tbTerminalDarkPeriod = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.chkbxCfmCalc = New System.Windows.Forms.CheckBox
        Me.chkbxCfmRaw = New System.Windows.Forms.CheckBox
        Me.chkbxPhotosynth = New System.Windows.Forms.CheckBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.tbMultiStep1Intensity = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.tbMultiDuration = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.tbMultiStep2Intensity = New System.Windows.Forms.TextBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.tbMultiStep3Intensity = New System.Windows.Forms.TextBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.tbMultiStep5Intensity = New System.Windows.Forms.TextBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.tbMultiStep4Intensity = New System.Windows.Forms.TextBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.pnlTop = New System.Windows.Forms.Panel
        Me.cbInitialCfm = New System.Windows.Forms.ComboBox
        Me.pnlBottom = New System.Windows.Forms.Panel
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.btn7 = New System.Windows.Forms.Label
        Me.btn8 = New System.Windows.Forms.Label
        Me.btn5 = New System.Windows.Forms.Label
        Me.btn6 = New System.Windows.Forms.Label
        Me.btn4 = New System.Windows.Forms.Label
        Me.btn3 = New System.Windows.Forms.Label
        Me.btn2 = New System.Windows.Forms.Label
        Me.btn1 = New System.Windows.Forms.Label
        Me.pnlTop.SuspendLayout()
        Me.pnlBottom.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnF3
        '
        Me.btnF3.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.btnF3.Location = New System.Drawing.Point(833, 172)
        Me.btnF3.Name = "btnF3"
        Me.btnF3.Size = New System.Drawing.Size(182, 27)
        Me.btnF3.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.btnF3.Visible = False
        '
        'btnF5
        '
        Me.btnF5.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.btnF5.Location = New System.Drawing.Point(833, 331)
        Me.btnF5.Name = "btnF5"
        Me.btnF5.Size = New System.Drawing.Size(182, 27)
        Me.btnF5.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.btnF5.Visible = False
        '
        'btnF6
        '
        Me.btnF6.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.btnF6.Location = New System.Drawing.Point(833, 393)
        Me.btnF6.Name = "btnF6"
        Me.btnF6.Size = New System.Drawing.Size(182, 27)
        Me.btnF6.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.btnF6.Visible = False
        '
        'btnF7
        '
        Me.btnF7.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.btnF7.Location = New System.Drawing.Point(833, 467)
        Me.btnF7.Name = "btnF7"
        Me.btnF7.Size = New System.Drawing.Size(182, 27)
        Me.btnF7.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.btnF7.Visible = False
        '
        'lblTitle
        '
        Me.lblTitle.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.lblTitle.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular)
        Me.lblTitle.Location = New System.Drawing.Point(3, 3)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(814, 39)
        Me.lblTitle.Text = "CFM-3 Recording Settings"
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblPeriod
        '
        Me.lblPeriod.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.lblPeriod.Location = New System.Drawing.Point(399, 73)
        Me.lblPeriod.Name = "lblPeriod"
        Me.lblPeriod.Size = New System.Drawing.Size(249, 26)
        Me.lblPeriod.Text = "Initial Dark Adapt Period"
        '
        'tbDarkPeriod
        '
        Me.tbDarkPeriod.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold)
        Me.tbDarkPeriod.Location = New System.Drawing.Point(653, 73)
        Me.tbDarkPeriod.Name = "tbDarkPeriod"
        Me.tbDarkPeriod.Size = New System.Drawing.Size(54, 26)
        Me.tbDarkPeriod.TabIndex = 4
        Me.tbDarkPeriod.Text = "9999"
        '
        'lblDataSaved
        '
        Me.lblDataSaved.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.lblDataSaved.Location = New System.Drawing.Point(5, 9)
        Me.lblDataSaved.Name = "lblDataSaved"
        Me.lblDataSaved.Size = New System.Drawing.Size(153, 26)
        Me.lblDataSaved.Text = "Record to File"
        '
        'lblRepeated
        '
        Me.lblRepeated.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.lblRepeated.Location = New System.Drawing.Point(5, 113)
        Me.lblRepeated.Name = "lblRepeated"
        Me.lblRepeated.Size = New System.Drawing.Size(378, 26)
        Me.lblRepeated.Text = "Repeated Fluorescence Measurement"
        '
        'cbRepeatedCfm
        '
        Me.cbRepeatedCfm.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.cbRepeatedCfm.Items.Add("None")
        Me.cbRepeatedCfm.Items.Add("ΦPSII-SP")
        Me.cbRepeatedCfm.Items.Add("ΦPSII-MP")
        Me.cbRepeatedCfm.Items.Add("Fs ")
        Me.cbRepeatedCfm.Location = New System.Drawing.Point(398, 110)
        Me.cbRepeatedCfm.Name = "cbRepeatedCfm"
        Me.cbRepeatedCfm.Size = New System.Drawing.Size(315, 29)
        Me.cbRepeatedCfm.TabIndex = 5
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label1.Location = New System.Drawing.Point(179, 266)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(85, 27)
        Me.Label1.Text = "Gain"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'tbModLightLevel
        '
        Me.tbModLightLevel.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold)
        Me.tbModLightLevel.Location = New System.Drawing.Point(693, 266)
        Me.tbModLightLevel.Name = "tbModLightLevel"
        Me.tbModLightLevel.Size = New System.Drawing.Size(54, 26)
        Me.tbModLightLevel.TabIndex = 17
        Me.tbModLightLevel.Text = "1"
        '
        'tbModLightGainPc
        '
        Me.tbModLightGainPc.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold)
        Me.tbModLightGainPc.Location = New System.Drawing.Point(272, 266)
        Me.tbModLightGainPc.Name = "tbModLightGainPc"
        Me.tbModLightGainPc.Size = New System.Drawing.Size(54, 26)
        Me.tbModLightGainPc.TabIndex = 16
        Me.tbModLightGainPc.Text = "0"
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label5.Location = New System.Drawing.Point(442, 266)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(238, 27)
        Me.Label5.Text = "Modulation Level 1 to 4"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'tbSatPulseIntensity
        '
        Me.tbSatPulseIntensity.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold)
        Me.tbSatPulseIntensity.Location = New System.Drawing.Point(556, 37)
        Me.tbSatPulseIntensity.Name = "tbSatPulseIntensity"
        Me.tbSatPulseIntensity.Size = New System.Drawing.Size(95, 26)
        Me.tbSatPulseIntensity.TabIndex = 9
        Me.tbSatPulseIntensity.Text = "10000"
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label7.Location = New System.Drawing.Point(326, 37)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(225, 26)
        Me.Label7.Text = "Single Pulse Intensity"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'tbSatPulseDuration
        '
        Me.tbSatPulseDuration.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold)
        Me.tbSatPulseDuration.Location = New System.Drawing.Point(220, 39)
        Me.tbSatPulseDuration.Name = "tbSatPulseDuration"
        Me.tbSatPulseDuration.Size = New System.Drawing.Size(54, 26)
        Me.tbSatPulseDuration.TabIndex = 8
        Me.tbSatPulseDuration.Text = "0"
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label8.Location = New System.Drawing.Point(5, 39)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(216, 26)
        Me.Label8.Text = "Single Pulse Duration"
        '
        'cbTerminalCfm
        '
        Me.cbTerminalCfm.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.cbTerminalCfm.Items.Add("None")
        Me.cbTerminalCfm.Items.Add("Fo'")
        Me.cbTerminalCfm.Items.Add("Fv/Fm")
        Me.cbTerminalCfm.Location = New System.Drawing.Point(398, 148)
        Me.cbTerminalCfm.Name = "cbTerminalCfm"
        Me.cbTerminalCfm.Size = New System.Drawing.Size(315, 29)
        Me.cbTerminalCfm.TabIndex = 6
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label9.Location = New System.Drawing.Point(5, 151)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(396, 26)
        Me.Label9.Text = "Concluding Fluorescence Measurement"
        '
        'tbTerminalDarkPeriod
        '
        Me.tbTerminalDarkPeriod.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold)
        Me.tbTerminalDarkPeriod.Location = New System.Drawing.Point(653, 183)
        Me.tbTerminalDarkPeriod.Name = "tbTerminalDarkPeriod"
        Me.tbTerminalDarkPeriod.Size = New System.Drawing.Size(54, 26)
        Me.tbTerminalDarkPeriod.TabIndex = 7
        Me.tbTerminalDarkPeriod.Text = "9999"
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label10.Location = New System.Drawing.Point(351, 184)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(297, 26)
        Me.Label10.Text = "Concluding Dark Adapt Period"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label2.Location = New System.Drawing.Point(5, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(176, 24)
        Me.Label2.Text = "Saturating Light"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label3.Location = New System.Drawing.Point(5, 267)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(176, 25)
        Me.Label3.Text = "Modulating Light"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label4.Location = New System.Drawing.Point(713, 72)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(69, 29)
        Me.Label4.Text = "(min)"
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label6.Location = New System.Drawing.Point(713, 184)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(67, 26)
        Me.Label6.Text = "(min)"
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label12.Location = New System.Drawing.Point(651, 36)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(161, 29)
        Me.Label12.Text = "(μmol m-2 s-1)"
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label13.Location = New System.Drawing.Point(332, 265)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(50, 30)
        Me.Label13.Text = "(%)"
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label14.Location = New System.Drawing.Point(273, 39)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(36, 26)
        Me.Label14.Text = "(s)"
        '
        'chkbxCfmCalc
        '
        Me.chkbxCfmCalc.Checked = True
        Me.chkbxCfmCalc.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkbxCfmCalc.Enabled = False
        Me.chkbxCfmCalc.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.chkbxCfmCalc.Location = New System.Drawing.Point(180, 12)
        Me.chkbxCfmCalc.Name = "chkbxCfmCalc"
        Me.chkbxCfmCalc.Size = New System.Drawing.Size(206, 20)
        Me.chkbxCfmCalc.TabIndex = 0
        Me.chkbxCfmCalc.Text = "Calc Fluorescence"
        '
        'chkbxCfmRaw
        '
        Me.chkbxCfmRaw.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.chkbxCfmRaw.Location = New System.Drawing.Point(393, 12)
        Me.chkbxCfmRaw.Name = "chkbxCfmRaw"
        Me.chkbxCfmRaw.Size = New System.Drawing.Size(204, 20)
        Me.chkbxCfmRaw.TabIndex = 1
        Me.chkbxCfmRaw.Text = "Raw Fluorescence"
        '
        'chkbxPhotosynth
        '
        Me.chkbxPhotosynth.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.chkbxPhotosynth.Location = New System.Drawing.Point(604, 12)
        Me.chkbxPhotosynth.Name = "chkbxPhotosynth"
        Me.chkbxPhotosynth.Size = New System.Drawing.Size(179, 20)
        Me.chkbxPhotosynth.TabIndex = 2
        Me.chkbxPhotosynth.Text = "Gas Exchange"
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label15.Location = New System.Drawing.Point(5, 41)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(349, 26)
        Me.Label15.Text = "Initial Fluorescence Measurement"
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label11.Location = New System.Drawing.Point(273, 89)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(121, 29)
        Me.Label11.Text = "(s per step)"
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label16.Location = New System.Drawing.Point(652, 87)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(161, 29)
        Me.Label16.Text = "(μmol m-2 s-1)"
        '
        'tbMultiStep1Intensity
        '
        Me.tbMultiStep1Intensity.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold)
        Me.tbMultiStep1Intensity.Location = New System.Drawing.Point(557, 88)
        Me.tbMultiStep1Intensity.Name = "tbMultiStep1Intensity"
        Me.tbMultiStep1Intensity.Size = New System.Drawing.Size(95, 26)
        Me.tbMultiStep1Intensity.TabIndex = 11
        Me.tbMultiStep1Intensity.Text = "10000"
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label17.Location = New System.Drawing.Point(462, 88)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(89, 26)
        Me.Label17.Text = "Step 1"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'tbMultiDuration
        '
        Me.tbMultiDuration.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold)
        Me.tbMultiDuration.Location = New System.Drawing.Point(220, 90)
        Me.tbMultiDuration.Name = "tbMultiDuration"
        Me.tbMultiDuration.Size = New System.Drawing.Size(54, 26)
        Me.tbMultiDuration.TabIndex = 10
        Me.tbMultiDuration.Text = "0"
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label18.Location = New System.Drawing.Point(5, 90)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(203, 26)
        Me.Label18.Text = "MultiPulse Duration"
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label19.Location = New System.Drawing.Point(652, 120)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(161, 29)
        Me.Label19.Text = "(μmol m-2 s-1)"
        '
        'tbMultiStep2Intensity
        '
        Me.tbMultiStep2Intensity.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold)
        Me.tbMultiStep2Intensity.Location = New System.Drawing.Point(557, 121)
        Me.tbMultiStep2Intensity.Name = "tbMultiStep2Intensity"
        Me.tbMultiStep2Intensity.Size = New System.Drawing.Size(95, 26)
        Me.tbMultiStep2Intensity.TabIndex = 12
        Me.tbMultiStep2Intensity.Text = "10000"
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label20.Location = New System.Drawing.Point(410, 121)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(141, 26)
        Me.Label20.Text = "Step 2"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label21
        '
        Me.Label21.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label21.Location = New System.Drawing.Point(652, 153)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(161, 29)
        Me.Label21.Text = "(μmol m-2 s-1)"
        '
        'tbMultiStep3Intensity
        '
        Me.tbMultiStep3Intensity.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold)
        Me.tbMultiStep3Intensity.Location = New System.Drawing.Point(557, 154)
        Me.tbMultiStep3Intensity.Name = "tbMultiStep3Intensity"
        Me.tbMultiStep3Intensity.Size = New System.Drawing.Size(95, 26)
        Me.tbMultiStep3Intensity.TabIndex = 13
        Me.tbMultiStep3Intensity.Text = "10000"
        '
        'Label22
        '
        Me.Label22.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label22.Location = New System.Drawing.Point(410, 154)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(141, 26)
        Me.Label22.Text = "Step 3"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label23
        '
        Me.Label23.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label23.Location = New System.Drawing.Point(652, 219)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(161, 29)
        Me.Label23.Text = "(μmol m-2 s-1)"
        '
        'tbMultiStep5Intensity
        '
        Me.tbMultiStep5Intensity.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold)
        Me.tbMultiStep5Intensity.Location = New System.Drawing.Point(557, 220)
        Me.tbMultiStep5Intensity.Name = "tbMultiStep5Intensity"
        Me.tbMultiStep5Intensity.Size = New System.Drawing.Size(95, 26)
        Me.tbMultiStep5Intensity.TabIndex = 15
        Me.tbMultiStep5Intensity.Text = "10000"
        '
        'Label24
        '
        Me.Label24.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label24.Location = New System.Drawing.Point(410, 220)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(141, 26)
        Me.Label24.Text = "Step 5"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label25
        '
        Me.Label25.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label25.Location = New System.Drawing.Point(652, 186)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(161, 29)
        Me.Label25.Text = "(μmol m-2 s-1)"
        '
        'tbMultiStep4Intensity
        '
        Me.tbMultiStep4Intensity.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold)
        Me.tbMultiStep4Intensity.Location = New System.Drawing.Point(557, 187)
        Me.tbMultiStep4Intensity.Name = "tbMultiStep4Intensity"
        Me.tbMultiStep4Intensity.Size = New System.Drawing.Size(95, 26)
        Me.tbMultiStep4Intensity.TabIndex = 14
        Me.tbMultiStep4Intensity.Text = "10000"
        '
        'Label26
        '
        Me.Label26.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label26.Location = New System.Drawing.Point(410, 187)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(141, 26)
        Me.Label26.Text = "Step 4"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'pnlTop
        '
        Me.pnlTop.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.pnlTop.Controls.Add(Me.cbTerminalCfm)
        Me.pnlTop.Controls.Add(Me.cbInitialCfm)
        Me.pnlTop.Controls.Add(Me.cbRepeatedCfm)
        Me.pnlTop.Controls.Add(Me.lblPeriod)
        Me.pnlTop.Controls.Add(Me.tbDarkPeriod)
        Me.pnlTop.Controls.Add(Me.lblDataSaved)
        Me.pnlTop.Controls.Add(Me.lblRepeated)
        Me.pnlTop.Controls.Add(Me.Label4)
        Me.pnlTop.Controls.Add(Me.chkbxCfmCalc)
        Me.pnlTop.Controls.Add(Me.chkbxCfmRaw)
        Me.pnlTop.Controls.Add(Me.chkbxPhotosynth)
        Me.pnlTop.Controls.Add(Me.Label9)
        Me.pnlTop.Controls.Add(Me.Label15)
        Me.pnlTop.Controls.Add(Me.Label6)
        Me.pnlTop.Controls.Add(Me.Label10)
        Me.pnlTop.Controls.Add(Me.tbTerminalDarkPeriod)
        Me.pnlTop.Location = New System.Drawing.Point(3, 36)
        Me.pnlTop.Name = "pnlTop"
        Me.pnlTop.Size = New System.Drawing.Size(813, 215)
        '
        'cbInitialCfm
        '
        Me.cbInitialCfm.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.cbInitialCfm.Items.Add("ΦPSII-SP")
        Me.cbInitialCfm.Items.Add("ΦPSII-MP")
        Me.cbInitialCfm.Items.Add("Fv/Fm")
        Me.cbInitialCfm.Location = New System.Drawing.Point(398, 40)
        Me.cbInitialCfm.Name = "cbInitialCfm"
        Me.cbInitialCfm.Size = New System.Drawing.Size(315, 29)
        Me.cbInitialCfm.TabIndex = 3
        '
        'pnlBottom
        '
        Me.pnlBottom.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.pnlBottom.Controls.Add(Me.tbSatPulseDuration)
        Me.pnlBottom.Controls.Add(Me.tbMultiStep4Intensity)
        Me.pnlBottom.Controls.Add(Me.Label8)
        Me.pnlBottom.Controls.Add(Me.Label23)
        Me.pnlBottom.Controls.Add(Me.Label13)
        Me.pnlBottom.Controls.Add(Me.Label3)
        Me.pnlBottom.Controls.Add(Me.tbMultiStep5Intensity)
        Me.pnlBottom.Controls.Add(Me.Label2)
        Me.pnlBottom.Controls.Add(Me.Label7)
        Me.pnlBottom.Controls.Add(Me.Label1)
        Me.pnlBottom.Controls.Add(Me.Label24)
        Me.pnlBottom.Controls.Add(Me.tbModLightLevel)
        Me.pnlBottom.Controls.Add(Me.tbSatPulseIntensity)
        Me.pnlBottom.Controls.Add(Me.tbModLightGainPc)
        Me.pnlBottom.Controls.Add(Me.Label25)
        Me.pnlBottom.Controls.Add(Me.Label5)
        Me.pnlBottom.Controls.Add(Me.Label12)
        Me.pnlBottom.Controls.Add(Me.Label14)
        Me.pnlBottom.Controls.Add(Me.Label26)
        Me.pnlBottom.Controls.Add(Me.Label18)
        Me.pnlBottom.Controls.Add(Me.Label21)
        Me.pnlBottom.Controls.Add(Me.tbMultiDuration)
        Me.pnlBottom.Controls.Add(Me.tbMultiStep3Intensity)
        Me.pnlBottom.Controls.Add(Me.Label17)
        Me.pnlBottom.Controls.Add(Me.Label22)
        Me.pnlBottom.Controls.Add(Me.tbMultiStep1Intensity)
        Me.pnlBottom.Controls.Add(Me.Label19)
        Me.pnlBottom.Controls.Add(Me.Label16)
        Me.pnlBottom.Controls.Add(Me.tbMultiStep2Intensity)
        Me.pnlBottom.Controls.Add(Me.Label11)
        Me.pnlBottom.Controls.Add(Me.Label20)
        Me.pnlBottom.Location = New System.Drawing.Point(3, 256)
        Me.pnlBottom.Name = "pnlBottom"
        Me.pnlBottom.Size = New System.Drawing.Size(814, 295)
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
        Me.btn7.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.btn7.Visible = False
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
        Me.btn5.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.btn5.Visible = False
        '
        'btn6
        '
        Me.btn6.BackColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(152, Byte), Integer))
        Me.btn6.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular)
        Me.btn6.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.btn6.Location = New System.Drawing.Point(5, 402)
        Me.btn6.Name = "btn6"
        Me.btn6.Size = New System.Drawing.Size(202, 34)
        Me.btn6.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.btn6.Visible = False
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
        'SetCFMDlg
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1020, 551)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.pnlBottom)
        Me.Controls.Add(Me.pnlTop)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.btnF3)
        Me.Controls.Add(Me.btnF5)
        Me.Controls.Add(Me.btnF6)
        Me.Controls.Add(Me.btnF7)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "SetCFMDlg"
        Me.Text = "Ciras3DialogTemplate"
        Me.TopMost = True
        Me.pnlTop.ResumeLayout(False)
        Me.pnlBottom.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnF3 As System.Windows.Forms.Label
    Friend WithEvents btnF5 As System.Windows.Forms.Label
    Friend WithEvents btnF6 As System.Windows.Forms.Label
    Friend WithEvents btnF7 As System.Windows.Forms.Label
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents lblPeriod As System.Windows.Forms.Label
    Friend WithEvents tbDarkPeriod As System.Windows.Forms.TextBox
    Friend WithEvents lblDataSaved As System.Windows.Forms.Label
    Friend WithEvents lblRepeated As System.Windows.Forms.Label
    Friend WithEvents cbRepeatedCfm As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tbModLightLevel As System.Windows.Forms.TextBox
    Friend WithEvents tbModLightGainPc As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents tbSatPulseIntensity As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents tbSatPulseDuration As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents cbTerminalCfm As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents tbTerminalDarkPeriod As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents chkbxCfmCalc As System.Windows.Forms.CheckBox
    Friend WithEvents chkbxCfmRaw As System.Windows.Forms.CheckBox
    Friend WithEvents chkbxPhotosynth As System.Windows.Forms.CheckBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents tbMultiStep1Intensity As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents tbMultiDuration As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents tbMultiStep2Intensity As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents tbMultiStep3Intensity As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents tbMultiStep5Intensity As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents tbMultiStep4Intensity As System.Windows.Forms.TextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents pnlTop As System.Windows.Forms.Panel
    Friend WithEvents pnlBottom As System.Windows.Forms.Panel
    Friend WithEvents cbInitialCfm As System.Windows.Forms.ComboBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btn7 As System.Windows.Forms.Label
    Friend WithEvents btn8 As System.Windows.Forms.Label
    Friend WithEvents btn5 As System.Windows.Forms.Label
    Friend WithEvents btn6 As System.Windows.Forms.Label
    Friend WithEvents btn4 As System.Windows.Forms.Label
    Friend WithEvents btn3 As System.Windows.Forms.Label
    Friend WithEvents btn2 As System.Windows.Forms.Label
    Friend WithEvents btn1 As System.Windows.Forms.Label
End Class
