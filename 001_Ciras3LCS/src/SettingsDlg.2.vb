Imports System.Data.OleDb
Imports System.IO.Ports
Imports System.Math
Imports Microsoft.Win32


Partial Public Class SettingsDlg
    Inherits System.Windows.Forms.Form
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart4()

        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.TextBox23)
        Me.TabPage4.Controls.Add(Me.Label76)
        Me.TabPage4.Controls.Add(Me.Label77)
        Me.TabPage4.Controls.Add(Me.TextBox24)
        Me.TabPage4.Controls.Add(Me.Label78)
        Me.TabPage4.Controls.Add(Me.Label79)
        Me.TabPage4.Controls.Add(Me.TextBox25)
        Me.TabPage4.Controls.Add(Me.Label80)
        Me.TabPage4.Controls.Add(Me.Label81)
        Me.TabPage4.Controls.Add(Me.TextBox26)
        Me.TabPage4.Controls.Add(Me.Label82)
        Me.TabPage4.Controls.Add(Me.Label83)
        Me.TabPage4.Controls.Add(Me.TextBox27)
        Me.TabPage4.Controls.Add(Me.Label84)
        Me.TabPage4.Controls.Add(Me.Panel4)
        Me.TabPage4.Controls.Add(Me.Panel5)
        Me.TabPage4.Location = New System.Drawing.Point(4, 25)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(803, 437)
        Me.TabPage4.Text = "Closed"
        '
        'Label69
        '
        Me.Label69.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label69.Location = New System.Drawing.Point(333, 243)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(142, 29)
        Me.Label69.Text = "(°C)"
        '
        'TextBox21
        '
        Me.TextBox21.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.TextBox21.Location = New System.Drawing.Point(227, 243)
        Me.TextBox21.Name = "TextBox21"
        Me.TextBox21.Size = New System.Drawing.Size(100, 29)
        Me.TextBox21.TabIndex = 6
        Me.TextBox21.Text = "383"
        '
        'Label70
        '
        Me.Label70.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label70.Location = New System.Drawing.Point(13, 243)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(226, 29)
        Me.Label70.Text = "Surface Temperature"
        '
        'Label71
        '
        Me.Label71.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label71.Location = New System.Drawing.Point(13, 281)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(304, 29)
        Me.Label71.Text = "Soil Evaporation Units"
        '
        'Label72
        '
        Me.Label72.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label72.Location = New System.Drawing.Point(13, 319)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(304, 29)
        Me.Label72.Text = "Assimilation Units"
        '
        'Label73
        '
        Me.Label73.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label73.Location = New System.Drawing.Point(333, 205)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(142, 29)
        Me.Label73.Text = "(s)"
        '
        'TextBox22
        '
        Me.TextBox22.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.TextBox22.Location = New System.Drawing.Point(227, 205)
        Me.TextBox22.Name = "TextBox22"
        Me.TextBox22.Size = New System.Drawing.Size(100, 29)
        Me.TextBox22.TabIndex = 5
        Me.TextBox22.Text = "383"
        '
        'Label74
        '
        Me.Label74.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label74.Location = New System.Drawing.Point(13, 205)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(226, 29)
        Me.Label74.Text = "Time Max"
        '
        'Label75
        '
        Me.Label75.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label75.Location = New System.Drawing.Point(333, 167)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(142, 29)
        Me.Label75.Text = "(μmol mol-1)"
        '
        'TextBox23
        '
        Me.TextBox23.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.TextBox23.Location = New System.Drawing.Point(227, 167)
        Me.TextBox23.Name = "TextBox23"
        Me.TextBox23.Size = New System.Drawing.Size(100, 29)
        Me.TextBox23.TabIndex = 4
        Me.TextBox23.Text = "383"
        '
        'Label76
        '
        Me.Label76.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label76.Location = New System.Drawing.Point(13, 167)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(226, 29)
        Me.Label76.Text = "CO2 Max"
        '
        'Label77
        '
        Me.Label77.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label77.Location = New System.Drawing.Point(333, 129)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(142, 29)
        Me.Label77.Text = "(cm2)"
        '
        'TextBox24
        '
        Me.TextBox24.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.TextBox24.Location = New System.Drawing.Point(227, 129)
        Me.TextBox24.Name = "TextBox24"
        Me.TextBox24.Size = New System.Drawing.Size(100, 29)
        Me.TextBox24.TabIndex = 3
        Me.TextBox24.Text = "383"
        '
        'Label78
        '
        Me.Label78.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label78.Location = New System.Drawing.Point(13, 129)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(226, 29)
        Me.Label78.Text = "Collar Area"
        '
        'Label79
        '
        Me.Label79.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label79.Location = New System.Drawing.Point(333, 91)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(142, 29)
        Me.Label79.Text = "(cc)"
        '
        'TextBox25
        '
        Me.TextBox25.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.TextBox25.Location = New System.Drawing.Point(227, 91)
        Me.TextBox25.Name = "TextBox25"
        Me.TextBox25.Size = New System.Drawing.Size(100, 29)
        Me.TextBox25.TabIndex = 2
        Me.TextBox25.Text = "383"
        '
        'Label80
        '
        Me.Label80.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label80.Location = New System.Drawing.Point(13, 91)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(226, 29)
        Me.Label80.Text = "Collar Volume"
        '
        'Label81
        '
        Me.Label81.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label81.Location = New System.Drawing.Point(333, 53)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(142, 29)
        Me.Label81.Text = "(cm2)"
        '
        'TextBox26
        '
        Me.TextBox26.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.TextBox26.Location = New System.Drawing.Point(227, 53)
        Me.TextBox26.Name = "TextBox26"
        Me.TextBox26.Size = New System.Drawing.Size(100, 29)
        Me.TextBox26.TabIndex = 1
        Me.TextBox26.Text = "383"
        '
        'Label82
        '
        Me.Label82.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label82.Location = New System.Drawing.Point(13, 53)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(226, 29)
        Me.Label82.Text = "Chamber Area"
        '
        'Label83
        '
        Me.Label83.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label83.Location = New System.Drawing.Point(333, 15)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(142, 29)
        Me.Label83.Text = "(cc)"
        '
        'TextBox27
        '
        Me.TextBox27.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.TextBox27.Location = New System.Drawing.Point(227, 15)
        Me.TextBox27.Name = "TextBox27"
        Me.TextBox27.Size = New System.Drawing.Size(100, 29)
        Me.TextBox27.TabIndex = 0
        Me.TextBox27.Text = "383"
        '
        'Label84
        '
        Me.Label84.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label84.Location = New System.Drawing.Point(13, 15)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(226, 29)
        Me.Label84.Text = "Chamber Volume"
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.Panel4.Controls.Add(Me.RadioButton1)
        Me.Panel4.Controls.Add(Me.RadioButton2)
        Me.Panel4.Location = New System.Drawing.Point(322, 280)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(425, 30)
        '
        'RadioButton1
        '
        Me.RadioButton1.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.RadioButton1.Location = New System.Drawing.Point(3, 0)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(150, 29)
        Me.RadioButton1.TabIndex = 0
        Me.RadioButton1.Text = "Unit Zero"
        '
        'RadioButton2
        '
        Me.RadioButton2.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.RadioButton2.Location = New System.Drawing.Point(160, 0)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(160, 29)
        Me.RadioButton2.TabIndex = 1
        Me.RadioButton2.Text = "Unit One"
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.Panel5.Controls.Add(Me.RadioButton3)
        Me.Panel5.Controls.Add(Me.RadioButton4)
        Me.Panel5.Location = New System.Drawing.Point(322, 317)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(425, 32)
        '
        'RadioButton3
        '
        Me.RadioButton3.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.RadioButton3.Location = New System.Drawing.Point(160, 3)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(160, 29)
        Me.RadioButton3.TabIndex = 1
        Me.RadioButton3.Text = "Unit One"
        '
        'RadioButton4
        '
        Me.RadioButton4.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.RadioButton4.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Size = New System.Drawing.Size(150, 29)
        Me.RadioButton4.TabIndex = 0
        Me.RadioButton4.Text = "Unit Zero"
        '
        'TabPage5
        '
        Me.TabPage5.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.TabPage5.Controls.Add(Me.Label85)
        Me.TabPage5.Controls.Add(Me.Label86)
        Me.TabPage5.Controls.Add(Me.Label87)
        Me.TabPage5.Controls.Add(Me.TextBox28)
        Me.TabPage5.Controls.Add(Me.Label88)
        Me.TabPage5.Controls.Add(Me.ComboBox11)
        Me.TabPage5.Location = New System.Drawing.Point(4, 25)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(803, 437)
        Me.TabPage5.Text = "Analyzer Only"
        '
        'Label85
        '
        Me.Label85.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label85.Location = New System.Drawing.Point(145, 142)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(512, 30)
        Me.Label85.Text = "Please select F7 (Set CFM-3) to modfiy CFM-3 settings."
        Me.Label85.Visible = False
        '
        'Label86
        '
        Me.Label86.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label86.Location = New System.Drawing.Point(316, 57)
        Me.Label86.Name = "Label86"
        Me.Label86.Size = New System.Drawing.Size(142, 29)
        Me.Label86.Text = "(cc min-1)"
        '
        'Label87
        '
        Me.Label87.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label87.Location = New System.Drawing.Point(13, 57)
        Me.Label87.Name = "Label87"
        Me.Label87.Size = New System.Drawing.Size(192, 29)
        Me.Label87.Text = "Analyzer Flow"
        '
        'TextBox28
        '
        Me.TextBox28.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.TextBox28.Location = New System.Drawing.Point(211, 57)
        Me.TextBox28.Name = "TextBox28"
        Me.TextBox28.Size = New System.Drawing.Size(100, 29)
        Me.TextBox28.TabIndex = 1
        Me.TextBox28.Text = "50"
        '
        'Label88
        '
        Me.Label88.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label88.Location = New System.Drawing.Point(13, 18)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(190, 29)
        Me.Label88.Text = "Zero/Diff Bal Mode"
        '
        'ComboBox11
        '
        Me.ComboBox11.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.ComboBox11.Items.Add("Automatic")
        Me.ComboBox11.Items.Add("Auto Zero/Stored Diff Bal")
        Me.ComboBox11.Items.Add("Manual")
        Me.ComboBox11.Location = New System.Drawing.Point(211, 18)
        Me.ComboBox11.Name = "ComboBox11"
        Me.ComboBox11.Size = New System.Drawing.Size(321, 29)
        Me.ComboBox11.TabIndex = 0
        '
        'TabPage6
        '
        Me.TabPage6.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.TabPage6.Controls.Add(Me.TextBox29)
        Me.TabPage6.Controls.Add(Me.Label89)
        Me.TabPage6.Controls.Add(Me.Label90)
        Me.TabPage6.Controls.Add(Me.ComboBox12)
        Me.TabPage6.Controls.Add(Me.Label91)
        Me.TabPage6.Controls.Add(Me.ComboBox13)
        Me.TabPage6.Controls.Add(Me.Label92)
        Me.TabPage6.Controls.Add(Me.Label93)
        Me.TabPage6.Controls.Add(Me.Label94)
        Me.TabPage6.Controls.Add(Me.Label95)
        Me.TabPage6.Controls.Add(Me.Label96)
        Me.TabPage6.Controls.Add(Me.Label97)
        Me.TabPage6.Controls.Add(Me.Label98)
        Me.TabPage6.Controls.Add(Me.Label99)
        Me.TabPage6.Controls.Add(Me.Label100)
        Me.TabPage6.Controls.Add(Me.Label101)
        Me.TabPage6.Controls.Add(Me.Label102)
        Me.TabPage6.Controls.Add(Me.TextBox30)
        Me.TabPage6.Controls.Add(Me.TextBox31)
        Me.TabPage6.Controls.Add(Me.TextBox32)
        Me.TabPage6.Controls.Add(Me.Label103)
        Me.TabPage6.Controls.Add(Me.TextBox33)
        Me.TabPage6.Controls.Add(Me.TextBox34)
        Me.TabPage6.Controls.Add(Me.TextBox35)
        Me.TabPage6.Controls.Add(Me.Label104)
        Me.TabPage6.Controls.Add(Me.ComboBox14)
        Me.TabPage6.Controls.Add(Me.Label105)
        Me.TabPage6.Controls.Add(Me.TextBox36)
        Me.TabPage6.Controls.Add(Me.ComboBox15)
        Me.TabPage6.Controls.Add(Me.Label106)
        Me.TabPage6.Controls.Add(Me.Label107)
        Me.TabPage6.Controls.Add(Me.Label108)
        Me.TabPage6.Controls.Add(Me.TextBox37)
        Me.TabPage6.Controls.Add(Me.TextBox38)
        Me.TabPage6.Controls.Add(Me.Label109)
        Me.TabPage6.Controls.Add(Me.TextBox39)
        Me.TabPage6.Controls.Add(Me.Label110)
        Me.TabPage6.Controls.Add(Me.Label111)
        Me.TabPage6.Controls.Add(Me.Label112)
        Me.TabPage6.Controls.Add(Me.TextBox40)
        Me.TabPage6.Controls.Add(Me.ComboBox16)
        Me.TabPage6.Controls.Add(Me.Label113)
        Me.TabPage6.Controls.Add(Me.Label114)
        Me.TabPage6.Controls.Add(Me.Label115)
        Me.TabPage6.Controls.Add(Me.TextBox41)
        Me.TabPage6.Controls.Add(Me.ComboBox17)
        Me.TabPage6.Location = New System.Drawing.Point(4, 25)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Size = New System.Drawing.Size(803, 437)
        Me.TabPage6.Text = "A/CF"
        '
        'TextBox29
        '
        Me.TextBox29.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.TextBox29.Location = New System.Drawing.Point(205, 117)
        Me.TextBox29.Name = "TextBox29"
        Me.TextBox29.Size = New System.Drawing.Size(61, 29)
        Me.TextBox29.TabIndex = 5
        Me.TextBox29.Text = "200"
        '
        'Label89
        '
        Me.Label89.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label89.Location = New System.Drawing.Point(270, 117)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New System.Drawing.Size(108, 29)
        Me.Label89.Text = "(cc min-1)"
        '
        'Label90
        '
        Me.Label90.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label90.Location = New System.Drawing.Point(13, 117)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New System.Drawing.Size(173, 29)
        Me.Label90.Text = "Cuvette Flow"
        '
        'ComboBox12
        '
        Me.ComboBox12.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.ComboBox12.Location = New System.Drawing.Point(361, 257)
        Me.ComboBox12.Name = "ComboBox12"
        Me.ComboBox12.Size = New System.Drawing.Size(413, 29)
        Me.ComboBox12.TabIndex = 14
        '
        'Label91
        '
        Me.Label91.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label91.Location = New System.Drawing.Point(13, 257)
        Me.Label91.Name = "Label91"
        Me.Label91.Size = New System.Drawing.Size(289, 29)
        Me.Label91.Text = "Temperature Control Type"
        '
        'ComboBox13
        '
        Me.ComboBox13.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.ComboBox13.Items.Add("Fixed Reference air")
        Me.ComboBox13.Items.Add("Fixed Analysis Air")
        Me.ComboBox13.Items.Add("Ambient air (remove chemicals)")
        Me.ComboBox13.Location = New System.Drawing.Point(205, 47)
        Me.ComboBox13.Name = "ComboBox13"
        Me.ComboBox13.Size = New System.Drawing.Size(321, 29)
        Me.ComboBox13.TabIndex = 1
        '
        'Label92
        '
        Me.Label92.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label92.Location = New System.Drawing.Point(13, 292)
        Me.Label92.Name = "Label92"
        Me.Label92.Size = New System.Drawing.Size(173, 29)
        Me.Label92.Text = "Set Temperature"
        '
        'Label93
        '
        Me.Label93.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label93.Location = New System.Drawing.Point(639, 117)
        Me.Label93.Name = "Label93"
        Me.Label93.Size = New System.Drawing.Size(142, 29)
        Me.Label93.Text = "(cc min-1)"
        '
        'Label94
        '
        Me.Label94.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label94.Location = New System.Drawing.Point(311, 397)
        Me.Label94.Name = "Label94"
        Me.Label94.Size = New System.Drawing.Size(73, 29)
        Me.Label94.Text = "(%)"
        '
        'Label95
        '
        Me.Label95.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label95.Location = New System.Drawing.Point(710, 189)
        Me.Label95.Name = "Label95"
        Me.Label95.Size = New System.Drawing.Size(52, 24)
        Me.Label95.Text = "(%)"
        '
        'Label96
        '
        Me.Label96.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label96.Location = New System.Drawing.Point(392, 362)
        Me.Label96.Name = "Label96"
        Me.Label96.Size = New System.Drawing.Size(141, 29)
        Me.Label96.Text = "(m2 s mol-1)"
        '
        'Label97
        '
        Me.Label97.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label97.Location = New System.Drawing.Point(425, 117)
        Me.Label97.Name = "Label97"
        Me.Label97.Size = New System.Drawing.Size(140, 29)
        Me.Label97.Text = "Analyzer Flow"
        '
        'Label98
        '
        Me.Label98.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label98.Location = New System.Drawing.Point(311, 327)
        Me.Label98.Name = "Label98"
        Me.Label98.Size = New System.Drawing.Size(87, 29)
        Me.Label98.Text = "(cm2)"
        '
        'Label99
        '
        Me.Label99.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label99.Location = New System.Drawing.Point(13, 362)
        Me.Label99.Name = "Label99"
        Me.Label99.Size = New System.Drawing.Size(273, 29)
        Me.Label99.Text = "Boundary Layer Resistance"
        '
        'Label100
        '
        Me.Label100.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label100.Location = New System.Drawing.Point(13, 12)
        Me.Label100.Name = "Label100"
        Me.Label100.Size = New System.Drawing.Size(190, 29)
        Me.Label100.Text = "Zero/Diff Bal Mode"
        '
        'Label101
        '
        Me.Label101.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label101.Location = New System.Drawing.Point(13, 327)
        Me.Label101.Name = "Label101"
        Me.Label101.Size = New System.Drawing.Size(108, 29)
        Me.Label101.Text = "Leaf Area"
        '
        'Label102
        '
        Me.Label102.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label102.Location = New System.Drawing.Point(200, 187)
        Me.Label102.Name = "Label102"
        Me.Label102.Size = New System.Drawing.Size(46, 29)
        Me.Label102.Text = "Red"
        '
        'TextBox30
        '
        Me.TextBox30.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.TextBox30.Location = New System.Drawing.Point(205, 327)
        Me.TextBox30.Name = "TextBox30"
        Me.TextBox30.Size = New System.Drawing.Size(100, 29)
        Me.TextBox30.TabIndex = 16
        Me.TextBox30.Text = ".25"
        '
        'TextBox31
        '
        Me.TextBox31.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.TextBox31.Location = New System.Drawing.Point(569, 117)
        Me.TextBox31.Name = "TextBox31"
        Me.TextBox31.Size = New System.Drawing.Size(61, 29)
        Me.TextBox31.TabIndex = 6
        Me.TextBox31.Text = "50"
        '
        'TextBox32
        '
        Me.TextBox32.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.TextBox32.Location = New System.Drawing.Point(286, 362)
        Me.TextBox32.Name = "TextBox32"
        Me.TextBox32.Size = New System.Drawing.Size(100, 29)
        Me.TextBox32.TabIndex = 17
        Me.TextBox32.Text = "0"
        '
        'Label103
        '
        Me.Label103.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label103.Location = New System.Drawing.Point(13, 397)
        Me.Label103.Name = "Label103"
        Me.Label103.Size = New System.Drawing.Size(173, 29)
        Me.Label103.Text = "Stomatal Ratio"
        '
        'TextBox33
        '
        Me.TextBox33.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.TextBox33.Location = New System.Drawing.Point(655, 187)
        Me.TextBox33.Name = "TextBox33"
        Me.TextBox33.Size = New System.Drawing.Size(54, 29)
        Me.TextBox33.TabIndex = 12
        Me.TextBox33.Text = "100"
        '
        'TextBox34
        '
        Me.TextBox34.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.TextBox34.Location = New System.Drawing.Point(205, 397)
        Me.TextBox34.Name = "TextBox34"
        Me.TextBox34.Size = New System.Drawing.Size(100, 29)
        Me.TextBox34.TabIndex = 18
        Me.TextBox34.Text = "50"
        '
        'TextBox35
        '
        Me.TextBox35.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.TextBox35.Location = New System.Drawing.Point(534, 82)
        Me.TextBox35.Name = "TextBox35"
        Me.TextBox35.Size = New System.Drawing.Size(100, 29)
        Me.TextBox35.TabIndex = 4
        Me.TextBox35.Text = "75"
        '
        'Label104
        '
        Me.Label104.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label104.Location = New System.Drawing.Point(578, 187)
        Me.Label104.Name = "Label104"
        Me.Label104.Size = New System.Drawing.Size(68, 29)
        Me.Label104.Text = "White"
        Me.Label104.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'ComboBox14
        '
        Me.ComboBox14.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.ComboBox14.Items.Add("Automatic")
        Me.ComboBox14.Items.Add("Auto Zero/Stored Diff Bal")
        Me.ComboBox14.Items.Add("Manual")
        Me.ComboBox14.Location = New System.Drawing.Point(205, 12)
        Me.ComboBox14.Name = "ComboBox14"
        Me.ComboBox14.Size = New System.Drawing.Size(321, 29)
        Me.ComboBox14.TabIndex = 0
        '
        'Label105
        '
        Me.Label105.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label105.Location = New System.Drawing.Point(13, 47)
        Me.Label105.Name = "Label105"
        Me.Label105.Size = New System.Drawing.Size(190, 29)
        Me.Label105.Text = "CO2 Reference"
        '
        'TextBox36
        '
        Me.TextBox36.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.TextBox36.Location = New System.Drawing.Point(517, 187)
        Me.TextBox36.Name = "TextBox36"
        Me.TextBox36.Size = New System.Drawing.Size(54, 29)
        Me.TextBox36.TabIndex = 11
        Me.TextBox36.Text = "100"
        '
        'ComboBox15
        '
        Me.ComboBox15.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.ComboBox15.Items.Add("Fixed % of Reference")
        Me.ComboBox15.Items.Add("Fixed Reference air mb")
        Me.ComboBox15.Items.Add("Ambient air (remove chemicals)")
        Me.ComboBox15.Items.Add("RH % of analysis")
        Me.ComboBox15.Items.Add("VPd of analysis")
        Me.ComboBox15.Location = New System.Drawing.Point(205, 82)
        Me.ComboBox15.Name = "ComboBox15"
        Me.ComboBox15.Size = New System.Drawing.Size(321, 29)
        Me.ComboBox15.TabIndex = 3
        '
        'Label106
        '
        Me.Label106.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label106.Location = New System.Drawing.Point(449, 187)
        Me.Label106.Name = "Label106"
        Me.Label106.Size = New System.Drawing.Size(61, 29)
        Me.Label106.Text = "Blue"
        Me.Label106.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label107
        '
        Me.Label107.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label107.Location = New System.Drawing.Point(639, 47)
        Me.Label107.Name = "Label107"
        Me.Label107.Size = New System.Drawing.Size(142, 29)
        Me.Label107.Text = "(μmol mol-1)"
        '
        'Label108
        '
        Me.Label108.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label108.Location = New System.Drawing.Point(639, 82)
        Me.Label108.Name = "Label108"
        Me.Label108.Size = New System.Drawing.Size(136, 29)
        Me.Label108.Text = "(mb)"
        '
        'TextBox37
        '
        Me.TextBox37.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.TextBox37.Location = New System.Drawing.Point(387, 187)
        Me.TextBox37.Name = "TextBox37"
        Me.TextBox37.Size = New System.Drawing.Size(54, 29)
        Me.TextBox37.TabIndex = 10
        Me.TextBox37.Text = "100"
        '
        'TextBox38
        '
        Me.TextBox38.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.TextBox38.Location = New System.Drawing.Point(534, 47)
        Me.TextBox38.Name = "TextBox38"
        Me.TextBox38.Size = New System.Drawing.Size(100, 29)
        Me.TextBox38.TabIndex = 2
        Me.TextBox38.Text = "383"
        '
        'Label109
        '
        Me.Label109.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label109.Location = New System.Drawing.Point(311, 187)
        Me.Label109.Name = "Label109"
        Me.Label109.Size = New System.Drawing.Size(70, 29)
        Me.Label109.Text = "Green"
        Me.Label109.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'TextBox39
        '
        Me.TextBox39.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.TextBox39.Location = New System.Drawing.Point(205, 292)
        Me.TextBox39.Name = "TextBox39"
        Me.TextBox39.Size = New System.Drawing.Size(46, 29)
        Me.TextBox39.TabIndex = 15
        Me.TextBox39.Text = "27"
        '
        'Label110
        '
        Me.Label110.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label110.Location = New System.Drawing.Point(13, 152)
        Me.Label110.Name = "Label110"
        Me.Label110.Size = New System.Drawing.Size(173, 29)
        Me.Label110.Text = "Light Source"
        '
        'Label111
        '
        Me.Label111.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label111.Location = New System.Drawing.Point(258, 292)
        Me.Label111.Name = "Label111"
        Me.Label111.Size = New System.Drawing.Size(63, 29)
        Me.Label111.Text = "(°C)"
        '
        'Label112
        '
        Me.Label112.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label112.Location = New System.Drawing.Point(13, 82)
        Me.Label112.Name = "Label112"
        Me.Label112.Size = New System.Drawing.Size(190, 29)
        Me.Label112.Text = "H2O Reference"
        '
        'TextBox40
        '
        Me.TextBox40.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.TextBox40.Location = New System.Drawing.Point(248, 187)
        Me.TextBox40.Name = "TextBox40"
        Me.TextBox40.Size = New System.Drawing.Size(54, 29)
        Me.TextBox40.TabIndex = 9
        Me.TextBox40.Text = "100"
        '
        'ComboBox16
        '
        Me.ComboBox16.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.ComboBox16.Items.Add("LED")
        Me.ComboBox16.Items.Add("Ambient")
        Me.ComboBox16.Items.Add("Halogen")
        Me.ComboBox16.Location = New System.Drawing.Point(205, 152)
        Me.ComboBox16.Name = "ComboBox16"
        Me.ComboBox16.Size = New System.Drawing.Size(321, 29)
        Me.ComboBox16.TabIndex = 7
        '
        'Label113
        '
        Me.Label113.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label113.Location = New System.Drawing.Point(13, 187)
        Me.Label113.Name = "Label113"
        Me.Label113.Size = New System.Drawing.Size(190, 29)
        Me.Label113.Text = "RGBW Control"
        '
        'Label114
        '
        Me.Label114.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label114.Location = New System.Drawing.Point(639, 152)
        Me.Label114.Name = "Label114"
        Me.Label114.Size = New System.Drawing.Size(167, 29)
        Me.Label114.Text = "(μmol m-2 s-1)"
        '
        'Label115
        '
        Me.Label115.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label115.Location = New System.Drawing.Point(13, 222)
        Me.Label115.Name = "Label115"
        Me.Label115.Size = New System.Drawing.Size(348, 29)
        Me.Label115.Text = "Temperature Sensor Measurement"
        '
        'TextBox41
        '
        Me.TextBox41.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.TextBox41.Location = New System.Drawing.Point(534, 152)
        Me.TextBox41.Name = "TextBox41"
        Me.TextBox41.Size = New System.Drawing.Size(100, 29)
        Me.TextBox41.TabIndex = 8
        Me.TextBox41.Text = "1650"
        '
        'ComboBox17
        '
        Me.ComboBox17.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.ComboBox17.Items.Add("Energy Balance")
        Me.ComboBox17.Items.Add("Thermistor")
        Me.ComboBox17.Items.Add("IR Sensor")
        Me.ComboBox17.Location = New System.Drawing.Point(361, 222)
        Me.ComboBox17.Name = "ComboBox17"
        Me.ComboBox17.Size = New System.Drawing.Size(413, 29)
        Me.ComboBox17.TabIndex = 13
        '
        'TabPage7
        '
        Me.TabPage7.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.TabPage7.Controls.Add(Me.Label116)
        Me.TabPage7.Controls.Add(Me.TextBox42)
        Me.TabPage7.Controls.Add(Me.TextBox43)
        Me.TabPage7.Controls.Add(Me.Label117)
        Me.TabPage7.Controls.Add(Me.Label118)
        Me.TabPage7.Controls.Add(Me.ComboBox18)
        Me.TabPage7.Controls.Add(Me.Label119)
        Me.TabPage7.Controls.Add(Me.Label120)
        Me.TabPage7.Controls.Add(Me.Label121)
        Me.TabPage7.Controls.Add(Me.Label122)
        Me.TabPage7.Controls.Add(Me.Label123)
        Me.TabPage7.Controls.Add(Me.TextBox44)
        Me.TabPage7.Controls.Add(Me.TextBox45)
        Me.TabPage7.Controls.Add(Me.TextBox46)
        Me.TabPage7.Controls.Add(Me.ComboBox19)
        Me.TabPage7.Controls.Add(Me.Label124)
        Me.TabPage7.Controls.Add(Me.ComboBox20)
        Me.TabPage7.Controls.Add(Me.Label125)
        Me.TabPage7.Controls.Add(Me.Label126)
        Me.TabPage7.Controls.Add(Me.TextBox47)
        Me.TabPage7.Controls.Add(Me.Label127)
        Me.TabPage7.Location = New System.Drawing.Point(4, 25)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Size = New System.Drawing.Size(803, 437)
    End Sub

End Class
