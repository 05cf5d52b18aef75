Partial Class SettingsDlg
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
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
        Me.btn5.Text = "Set Custom>"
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
        Me.btn3.Text = "Transfer>"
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
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.TabPage1.Controls.Add(Me.Label8)
        Me.TabPage1.Controls.Add(Me.Label11)
        Me.TabPage1.Controls.Add(Me.Label26)
        Me.TabPage1.Controls.Add(Me.TextBox1)
        Me.TabPage1.Controls.Add(Me.Label29)
        Me.TabPage1.Controls.Add(Me.ComboBox1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 25)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(803, 437)
        Me.TabPage1.Text = "Analyzer Only"
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label8.Location = New System.Drawing.Point(145, 142)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(512, 30)
        Me.Label8.Text = "Please select F7 (Set CFM-3) to modfiy CFM-3 settings."
        Me.Label8.Visible = False
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label11.Location = New System.Drawing.Point(316, 57)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(142, 29)
        Me.Label11.Text = "(cc min-1)"
        '
        'Label26
        '
        Me.Label26.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label26.Location = New System.Drawing.Point(13, 57)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(192, 29)
        Me.Label26.Text = "Analyzer Flow"
        '
        'TextBox1
        '
        Me.TextBox1.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.TextBox1.Location = New System.Drawing.Point(211, 57)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(100, 29)
        Me.TextBox1.TabIndex = 1
        Me.TextBox1.Text = "50"
        '
        'Label29
        '
        Me.Label29.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label29.Location = New System.Drawing.Point(13, 18)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(190, 29)
        Me.Label29.Text = "Zero/Diff Bal Mode"
        '
        'ComboBox1
        '
        Me.ComboBox1.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.ComboBox1.Items.Add("Automatic")
        Me.ComboBox1.Items.Add("Auto Zero/Stored Diff Bal")
        Me.ComboBox1.Items.Add("Manual")
        Me.ComboBox1.Location = New System.Drawing.Point(211, 18)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(321, 29)
        Me.ComboBox1.TabIndex = 0
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.TabPage2.Controls.Add(Me.TextBox2)
        Me.TabPage2.Controls.Add(Me.Label30)
        Me.TabPage2.Controls.Add(Me.Label31)
        Me.TabPage2.Controls.Add(Me.ComboBox2)
        Me.TabPage2.Controls.Add(Me.Label32)
        Me.TabPage2.Controls.Add(Me.ComboBox3)
        Me.TabPage2.Controls.Add(Me.Label33)
        Me.TabPage2.Controls.Add(Me.Label34)
        Me.TabPage2.Controls.Add(Me.Label35)
        Me.TabPage2.Controls.Add(Me.Label36)
        Me.TabPage2.Controls.Add(Me.Label37)
        Me.TabPage2.Controls.Add(Me.Label38)
        Me.TabPage2.Controls.Add(Me.Label39)
        Me.TabPage2.Controls.Add(Me.Label40)
        Me.TabPage2.Controls.Add(Me.Label41)
        Me.TabPage2.Controls.Add(Me.Label42)
        Me.TabPage2.Controls.Add(Me.Label43)
        Me.TabPage2.Controls.Add(Me.TextBox3)
        Me.TabPage2.Controls.Add(Me.TextBox4)
        Me.TabPage2.Controls.Add(Me.TextBox5)
        Me.TabPage2.Controls.Add(Me.Label44)
        Me.TabPage2.Controls.Add(Me.TextBox6)
        Me.TabPage2.Controls.Add(Me.TextBox7)
        Me.TabPage2.Controls.Add(Me.TextBox8)
        Me.TabPage2.Controls.Add(Me.Label45)
        Me.TabPage2.Controls.Add(Me.ComboBox4)
        Me.TabPage2.Controls.Add(Me.Label46)
        Me.TabPage2.Controls.Add(Me.TextBox9)
        Me.TabPage2.Controls.Add(Me.ComboBox5)
        Me.TabPage2.Controls.Add(Me.Label47)
        Me.TabPage2.Controls.Add(Me.Label48)
        Me.TabPage2.Controls.Add(Me.Label49)
        Me.TabPage2.Controls.Add(Me.TextBox10)
        Me.TabPage2.Controls.Add(Me.TextBox11)
        Me.TabPage2.Controls.Add(Me.Label50)
        Me.TabPage2.Controls.Add(Me.TextBox12)
        Me.TabPage2.Controls.Add(Me.Label51)
        Me.TabPage2.Controls.Add(Me.Label52)
        Me.TabPage2.Controls.Add(Me.Label53)
        Me.TabPage2.Controls.Add(Me.TextBox13)
        Me.TabPage2.Controls.Add(Me.ComboBox6)
        Me.TabPage2.Controls.Add(Me.Label54)
        Me.TabPage2.Controls.Add(Me.Label55)
        Me.TabPage2.Controls.Add(Me.Label56)
        Me.TabPage2.Controls.Add(Me.TextBox14)
        Me.TabPage2.Controls.Add(Me.ComboBox7)
        Me.TabPage2.Location = New System.Drawing.Point(4, 25)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(803, 437)
        Me.TabPage2.Text = "A/CF"
        '
        'TextBox2
        '
        Me.TextBox2.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.TextBox2.Location = New System.Drawing.Point(205, 117)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(61, 29)
        Me.TextBox2.TabIndex = 5
        Me.TextBox2.Text = "200"
        '
        'Label30
        '
        Me.Label30.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label30.Location = New System.Drawing.Point(270, 117)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(108, 29)
        Me.Label30.Text = "(cc min-1)"
        '
        'Label31
        '
        Me.Label31.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label31.Location = New System.Drawing.Point(13, 117)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(173, 29)
        Me.Label31.Text = "Cuvette Flow"
        '
        'ComboBox2
        '
        Me.ComboBox2.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.ComboBox2.Location = New System.Drawing.Point(361, 257)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(413, 29)
        Me.ComboBox2.TabIndex = 14
        '
        'Label32
        '
        Me.Label32.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label32.Location = New System.Drawing.Point(13, 257)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(289, 29)
        Me.Label32.Text = "Temperature Control Type"
        '
        'ComboBox3
        '
        Me.ComboBox3.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.ComboBox3.Items.Add("Fixed Reference air")
        Me.ComboBox3.Items.Add("Fixed Analysis Air")
        Me.ComboBox3.Items.Add("Ambient air (remove chemicals)")
        Me.ComboBox3.Location = New System.Drawing.Point(205, 47)
        Me.ComboBox3.Name = "ComboBox3"
        Me.ComboBox3.Size = New System.Drawing.Size(321, 29)
        Me.ComboBox3.TabIndex = 1
        '
        'Label33
        '
        Me.Label33.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label33.Location = New System.Drawing.Point(13, 292)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(173, 29)
        Me.Label33.Text = "Set Temperature"
        '
        'Label34
        '
        Me.Label34.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label34.Location = New System.Drawing.Point(639, 117)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(142, 29)
        Me.Label34.Text = "(cc min-1)"
        '
        'Label35
        '
        Me.Label35.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label35.Location = New System.Drawing.Point(311, 397)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(73, 29)
        Me.Label35.Text = "(%)"
        '
        'Label36
        '
        Me.Label36.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label36.Location = New System.Drawing.Point(710, 189)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(52, 24)
        Me.Label36.Text = "(%)"
        '
        'Label37
        '
        Me.Label37.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label37.Location = New System.Drawing.Point(392, 362)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(141, 29)
        Me.Label37.Text = "(m2 s mol-1)"
        '
        'Label38
        '
        Me.Label38.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label38.Location = New System.Drawing.Point(425, 117)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(140, 29)
        Me.Label38.Text = "Analyzer Flow"
        '
        'Label39
        '
        Me.Label39.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label39.Location = New System.Drawing.Point(311, 327)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(87, 29)
        Me.Label39.Text = "(cm2)"
        '
        'Label40
        '
        Me.Label40.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label40.Location = New System.Drawing.Point(13, 362)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(273, 29)
        Me.Label40.Text = "Boundary Layer Resistance"
        '
        'Label41
        '
        Me.Label41.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label41.Location = New System.Drawing.Point(13, 12)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(190, 29)
        Me.Label41.Text = "Zero/Diff Bal Mode"
        '
        'Label42
        '
        Me.Label42.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label42.Location = New System.Drawing.Point(13, 327)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(108, 29)
        Me.Label42.Text = "Leaf Area"
        '
        'Label43
        '
        Me.Label43.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label43.Location = New System.Drawing.Point(200, 187)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(46, 29)
        Me.Label43.Text = "Red"
        '
        'TextBox3
        '
        Me.TextBox3.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.TextBox3.Location = New System.Drawing.Point(205, 327)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(100, 29)
        Me.TextBox3.TabIndex = 16
        Me.TextBox3.Text = ".25"
        '
        'TextBox4
        '
        Me.TextBox4.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.TextBox4.Location = New System.Drawing.Point(569, 117)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(61, 29)
        Me.TextBox4.TabIndex = 6
        Me.TextBox4.Text = "50"
        '
        'TextBox5
        '
        Me.TextBox5.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.TextBox5.Location = New System.Drawing.Point(286, 362)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(100, 29)
        Me.TextBox5.TabIndex = 17
        Me.TextBox5.Text = "0"
        '
        'Label44
        '
        Me.Label44.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label44.Location = New System.Drawing.Point(13, 397)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(173, 29)
        Me.Label44.Text = "Stomatal Ratio"
        '
        'TextBox6
        '
        Me.TextBox6.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.TextBox6.Location = New System.Drawing.Point(655, 187)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(54, 29)
        Me.TextBox6.TabIndex = 12
        Me.TextBox6.Text = "100"
        '
        'TextBox7
        '
        Me.TextBox7.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.TextBox7.Location = New System.Drawing.Point(205, 397)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(100, 29)
        Me.TextBox7.TabIndex = 18
        Me.TextBox7.Text = "50"
        '
        'TextBox8
        '
        Me.TextBox8.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.TextBox8.Location = New System.Drawing.Point(534, 82)
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New System.Drawing.Size(100, 29)
        Me.TextBox8.TabIndex = 4
        Me.TextBox8.Text = "75"
        '
        'Label45
        '
        Me.Label45.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label45.Location = New System.Drawing.Point(578, 187)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(68, 29)
        Me.Label45.Text = "White"
        Me.Label45.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'ComboBox4
        '
        Me.ComboBox4.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.ComboBox4.Items.Add("Automatic")
        Me.ComboBox4.Items.Add("Auto Zero/Stored Diff Bal")
        Me.ComboBox4.Items.Add("Manual")
        Me.ComboBox4.Location = New System.Drawing.Point(205, 12)
        Me.ComboBox4.Name = "ComboBox4"
        Me.ComboBox4.Size = New System.Drawing.Size(321, 29)
        Me.ComboBox4.TabIndex = 0
        '
        'Label46
        '
        Me.Label46.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label46.Location = New System.Drawing.Point(13, 47)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(190, 29)
        Me.Label46.Text = "CO2 Reference"
        '
        'TextBox9
        '
        Me.TextBox9.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.TextBox9.Location = New System.Drawing.Point(517, 187)
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Size = New System.Drawing.Size(54, 29)
        Me.TextBox9.TabIndex = 11
        Me.TextBox9.Text = "100"
        '
        'ComboBox5
        '
        Me.ComboBox5.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.ComboBox5.Items.Add("Fixed % of Reference")
        Me.ComboBox5.Items.Add("Fixed Reference air mb")
        Me.ComboBox5.Items.Add("Ambient air (remove chemicals)")
        Me.ComboBox5.Items.Add("RH % of analysis")
        Me.ComboBox5.Items.Add("VPd of analysis")
        Me.ComboBox5.Location = New System.Drawing.Point(205, 82)
        Me.ComboBox5.Name = "ComboBox5"
        Me.ComboBox5.Size = New System.Drawing.Size(321, 29)
        Me.ComboBox5.TabIndex = 3
        '
        'Label47
        '
        Me.Label47.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label47.Location = New System.Drawing.Point(449, 187)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(61, 29)
        Me.Label47.Text = "Blue"
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label48
        '
        Me.Label48.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label48.Location = New System.Drawing.Point(639, 47)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(142, 29)
        Me.Label48.Text = "(μmol mol-1)"
        '
        'Label49
        '
        Me.Label49.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label49.Location = New System.Drawing.Point(639, 82)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(136, 29)
        Me.Label49.Text = "(mb)"
        '
        'TextBox10
        '
        Me.TextBox10.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.TextBox10.Location = New System.Drawing.Point(387, 187)
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Size = New System.Drawing.Size(54, 29)
        Me.TextBox10.TabIndex = 10
        Me.TextBox10.Text = "100"
        '
        'TextBox11
        '
        Me.TextBox11.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.TextBox11.Location = New System.Drawing.Point(534, 47)
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.Size = New System.Drawing.Size(100, 29)
        Me.TextBox11.TabIndex = 2
        Me.TextBox11.Text = "383"
        '
        'Label50
        '
        Me.Label50.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label50.Location = New System.Drawing.Point(311, 187)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(70, 29)
        Me.Label50.Text = "Green"
        Me.Label50.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'TextBox12
        '
        Me.TextBox12.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.TextBox12.Location = New System.Drawing.Point(205, 292)
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.Size = New System.Drawing.Size(46, 29)
        Me.TextBox12.TabIndex = 15
        Me.TextBox12.Text = "27"
        '
        'Label51
        '
        Me.Label51.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label51.Location = New System.Drawing.Point(13, 152)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(173, 29)
        Me.Label51.Text = "Light Source"
        '
        'Label52
        '
        Me.Label52.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label52.Location = New System.Drawing.Point(258, 292)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(63, 29)
        Me.Label52.Text = "(°C)"
        '
        'Label53
        '
        Me.Label53.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label53.Location = New System.Drawing.Point(13, 82)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(190, 29)
        Me.Label53.Text = "H2O Reference"
        '
        'TextBox13
        '
        Me.TextBox13.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.TextBox13.Location = New System.Drawing.Point(248, 187)
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.Size = New System.Drawing.Size(54, 29)
        Me.TextBox13.TabIndex = 9
        Me.TextBox13.Text = "100"
        '
        'ComboBox6
        '
        Me.ComboBox6.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.ComboBox6.Items.Add("LED")
        Me.ComboBox6.Items.Add("Ambient")
        Me.ComboBox6.Items.Add("Halogen")
        Me.ComboBox6.Location = New System.Drawing.Point(205, 152)
        Me.ComboBox6.Name = "ComboBox6"
        Me.ComboBox6.Size = New System.Drawing.Size(321, 29)
        Me.ComboBox6.TabIndex = 7
        '
        'Label54
        '
        Me.Label54.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label54.Location = New System.Drawing.Point(13, 187)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(190, 29)
        Me.Label54.Text = "RGBW Control"
        '
        'Label55
        '
        Me.Label55.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label55.Location = New System.Drawing.Point(639, 152)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(167, 29)
        Me.Label55.Text = "(μmol m-2 s-1)"
        '
        'Label56
        '
        Me.Label56.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label56.Location = New System.Drawing.Point(13, 222)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(348, 29)
        Me.Label56.Text = "Temperature Sensor Measurement"
        '
        'TextBox14
        '
        Me.TextBox14.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.TextBox14.Location = New System.Drawing.Point(534, 152)
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.Size = New System.Drawing.Size(100, 29)
        Me.TextBox14.TabIndex = 8
        Me.TextBox14.Text = "1650"
        '
        'ComboBox7
        '
        Me.ComboBox7.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.ComboBox7.Items.Add("Energy Balance")
        Me.ComboBox7.Items.Add("Thermistor")
        Me.ComboBox7.Items.Add("IR Sensor")
        Me.ComboBox7.Location = New System.Drawing.Point(361, 222)
        Me.ComboBox7.Name = "ComboBox7"
        Me.ComboBox7.Size = New System.Drawing.Size(413, 29)
        Me.ComboBox7.TabIndex = 13
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.TabPage3.Controls.Add(Me.Label57)
        Me.TabPage3.Controls.Add(Me.TextBox15)
        Me.TabPage3.Controls.Add(Me.TextBox16)
        Me.TabPage3.Controls.Add(Me.Label58)
        Me.TabPage3.Controls.Add(Me.Label59)
        Me.TabPage3.Controls.Add(Me.ComboBox8)
        Me.TabPage3.Controls.Add(Me.Label60)
        Me.TabPage3.Controls.Add(Me.Label61)
        Me.TabPage3.Controls.Add(Me.Label62)
        Me.TabPage3.Controls.Add(Me.Label63)
        Me.TabPage3.Controls.Add(Me.Label64)
        Me.TabPage3.Controls.Add(Me.TextBox17)
        Me.TabPage3.Controls.Add(Me.TextBox18)
        Me.TabPage3.Controls.Add(Me.TextBox19)
        Me.TabPage3.Controls.Add(Me.ComboBox9)
        Me.TabPage3.Controls.Add(Me.Label65)
        Me.TabPage3.Controls.Add(Me.ComboBox10)
        Me.TabPage3.Controls.Add(Me.Label66)
        Me.TabPage3.Controls.Add(Me.Label67)
        Me.TabPage3.Controls.Add(Me.TextBox20)
        Me.TabPage3.Controls.Add(Me.Label68)
        Me.TabPage3.Location = New System.Drawing.Point(4, 25)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(803, 437)
        Me.TabPage3.Text = "Insect Chamber"
        '
        'Label57
        '
        Me.Label57.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label57.Location = New System.Drawing.Point(17, 230)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(186, 29)
        Me.Label57.Text = "Number of Insects"
        '
        'TextBox15
        '
        Me.TextBox15.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.TextBox15.Location = New System.Drawing.Point(209, 230)
        Me.TextBox15.Name = "TextBox15"
        Me.TextBox15.Size = New System.Drawing.Size(85, 29)
        Me.TextBox15.TabIndex = 29
        Me.TextBox15.Text = "0"
        '
        'TextBox16
        '
        Me.TextBox16.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.TextBox16.Location = New System.Drawing.Point(209, 125)
        Me.TextBox16.Name = "TextBox16"
        Me.TextBox16.Size = New System.Drawing.Size(85, 29)
        Me.TextBox16.TabIndex = 26
        Me.TextBox16.Text = "150"
        '
        'Label58
        '
        Me.Label58.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label58.Location = New System.Drawing.Point(298, 125)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(108, 29)
        Me.Label58.Text = "(cc min-1)"
        '
        'Label59
        '
        Me.Label59.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label59.Location = New System.Drawing.Point(17, 125)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(173, 29)
        Me.Label59.Text = "Cuvette Flow"
        '
        'ComboBox8
        '
        Me.ComboBox8.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.ComboBox8.Items.Add("Fixed Reference air")
        Me.ComboBox8.Items.Add("Fixed Analysis Air")
        Me.ComboBox8.Items.Add("Ambient air (remove chemicals)")
        Me.ComboBox8.Location = New System.Drawing.Point(209, 55)
        Me.ComboBox8.Name = "ComboBox8"
        Me.ComboBox8.Size = New System.Drawing.Size(321, 29)
        Me.ComboBox8.TabIndex = 22
        '
        'Label60
        '
        Me.Label60.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label60.Location = New System.Drawing.Point(298, 160)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(142, 29)
        Me.Label60.Text = "(cc min-1)"
        '
        'Label61
        '
        Me.Label61.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label61.Location = New System.Drawing.Point(17, 160)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(140, 29)
        Me.Label61.Text = "Analyzer Flow"
        '
        'Label62
        '
        Me.Label62.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label62.Location = New System.Drawing.Point(298, 195)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(87, 29)
        Me.Label62.Text = "(g)"
        '
        'Label63
        '
        Me.Label63.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label63.Location = New System.Drawing.Point(17, 20)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(190, 29)
        Me.Label63.Text = "Zero/Diff Bal Mode"
        '
        'Label64
        '
        Me.Label64.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label64.Location = New System.Drawing.Point(17, 195)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(173, 29)
        Me.Label64.Text = "Insect Weight"
        '
        'TextBox17
        '
        Me.TextBox17.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.TextBox17.Location = New System.Drawing.Point(209, 195)
        Me.TextBox17.Name = "TextBox17"
        Me.TextBox17.Size = New System.Drawing.Size(85, 29)
        Me.TextBox17.TabIndex = 28
        Me.TextBox17.Text = "0"
        '
        'TextBox18
        '
        Me.TextBox18.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.TextBox18.Location = New System.Drawing.Point(209, 160)
        Me.TextBox18.Name = "TextBox18"
        Me.TextBox18.Size = New System.Drawing.Size(85, 29)
        Me.TextBox18.TabIndex = 27
        Me.TextBox18.Text = "100"
        '
        'TextBox19
        '
        Me.TextBox19.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.TextBox19.Location = New System.Drawing.Point(538, 90)
        Me.TextBox19.Name = "TextBox19"
        Me.TextBox19.Size = New System.Drawing.Size(100, 29)
        Me.TextBox19.TabIndex = 25
        Me.TextBox19.Text = "100"
        '
        'ComboBox9
        '
        Me.ComboBox9.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.ComboBox9.Items.Add("Automatic")
        Me.ComboBox9.Items.Add("Auto Zero/Stored Diff Bal")
        Me.ComboBox9.Items.Add("Manual")
        Me.ComboBox9.Location = New System.Drawing.Point(209, 20)
        Me.ComboBox9.Name = "ComboBox9"
        Me.ComboBox9.Size = New System.Drawing.Size(321, 29)
        Me.ComboBox9.TabIndex = 21
        '
        'Label65
        '
        Me.Label65.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label65.Location = New System.Drawing.Point(17, 55)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(190, 29)
        Me.Label65.Text = "CO2 Reference"
        '
        'ComboBox10
        '
        Me.ComboBox10.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.ComboBox10.Items.Add("Fixed % of Reference")
        Me.ComboBox10.Items.Add("Fixed Reference air mb")
        Me.ComboBox10.Items.Add("Ambient air (remove chemicals)")
        Me.ComboBox10.Items.Add("RH % of analysis")
        Me.ComboBox10.Items.Add("VPd of analysis")
        Me.ComboBox10.Location = New System.Drawing.Point(209, 90)
        Me.ComboBox10.Name = "ComboBox10"
        Me.ComboBox10.Size = New System.Drawing.Size(321, 29)
        Me.ComboBox10.TabIndex = 24
        '
        'Label66
        '
        Me.Label66.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label66.Location = New System.Drawing.Point(643, 55)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(142, 29)
        Me.Label66.Text = "(μmol mol-1)"
        '
        'Label67
        '
        Me.Label67.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label67.Location = New System.Drawing.Point(643, 90)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(136, 29)
        Me.Label67.Text = "(mb)"
        '
        'TextBox20
        '
        Me.TextBox20.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.TextBox20.Location = New System.Drawing.Point(538, 55)
        Me.TextBox20.Name = "TextBox20"
        Me.TextBox20.Size = New System.Drawing.Size(100, 29)
        Me.TextBox20.TabIndex = 23
        Me.TextBox20.Text = "400"
        '
        'Label68
        '
        Me.Label68.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label68.Location = New System.Drawing.Point(17, 90)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(190, 29)
        Me.Label68.Text = "H2O Reference"
        '
        'TabPage4
        '
        Me.TabPage4.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.TabPage4.Controls.Add(Me.Label69)
        Me.TabPage4.Controls.Add(Me.TextBox21)
        Me.TabPage4.Controls.Add(Me.Label70)
        Me.TabPage4.Controls.Add(Me.Label71)
        Me.TabPage4.Controls.Add(Me.Label72)
        Me.TabPage4.Controls.Add(Me.Label73)
        Me.TabPage4.Controls.Add(Me.TextBox22)
        Me.TabPage4.Controls.Add(Me.Label74)
        Me.TabPage4.Controls.Add(Me.Label75)
    End Sub

End Class
