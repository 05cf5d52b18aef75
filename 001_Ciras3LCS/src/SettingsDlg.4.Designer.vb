Partial Public Class SettingsDlg
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart5()
        '
        'TabPage7
        '
        Me.TabPage7.Text = "Insect Chamber"
        '
        'Label116
        '
        Me.Label116.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label116.Location = New System.Drawing.Point(17, 230)
        Me.Label116.Name = "Label116"
        Me.Label116.Size = New System.Drawing.Size(186, 29)
        Me.Label116.Text = "Number of Insects"
        '
        'TextBox42
        '
        Me.TextBox42.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.TextBox42.Location = New System.Drawing.Point(209, 230)
        Me.TextBox42.Name = "TextBox42"
        Me.TextBox42.Size = New System.Drawing.Size(85, 29)
        Me.TextBox42.TabIndex = 29
        Me.TextBox42.Text = "0"
        '
        'TextBox43
        '
        Me.TextBox43.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.TextBox43.Location = New System.Drawing.Point(209, 125)
        Me.TextBox43.Name = "TextBox43"
        Me.TextBox43.Size = New System.Drawing.Size(85, 29)
        Me.TextBox43.TabIndex = 26
        Me.TextBox43.Text = "150"
        '
        'Label117
        '
        Me.Label117.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label117.Location = New System.Drawing.Point(298, 125)
        Me.Label117.Name = "Label117"
        Me.Label117.Size = New System.Drawing.Size(108, 29)
        Me.Label117.Text = "(cc min-1)"
        '
        'Label118
        '
        Me.Label118.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label118.Location = New System.Drawing.Point(17, 125)
        Me.Label118.Name = "Label118"
        Me.Label118.Size = New System.Drawing.Size(173, 29)
        Me.Label118.Text = "Cuvette Flow"
        '
        'ComboBox18
        '
        Me.ComboBox18.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.ComboBox18.Items.Add("Fixed Reference air")
        Me.ComboBox18.Items.Add("Fixed Analysis Air")
        Me.ComboBox18.Items.Add("Ambient air (remove chemicals)")
        Me.ComboBox18.Location = New System.Drawing.Point(209, 55)
        Me.ComboBox18.Name = "ComboBox18"
        Me.ComboBox18.Size = New System.Drawing.Size(321, 29)
        Me.ComboBox18.TabIndex = 22
        '
        'Label119
        '
        Me.Label119.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label119.Location = New System.Drawing.Point(298, 160)
        Me.Label119.Name = "Label119"
        Me.Label119.Size = New System.Drawing.Size(142, 29)
        Me.Label119.Text = "(cc min-1)"
        '
        'Label120
        '
        Me.Label120.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label120.Location = New System.Drawing.Point(17, 160)
        Me.Label120.Name = "Label120"
        Me.Label120.Size = New System.Drawing.Size(140, 29)
        Me.Label120.Text = "Analyzer Flow"
        '
        'Label121
        '
        Me.Label121.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label121.Location = New System.Drawing.Point(298, 195)
        Me.Label121.Name = "Label121"
        Me.Label121.Size = New System.Drawing.Size(87, 29)
        Me.Label121.Text = "(g)"
        '
        'Label122
        '
        Me.Label122.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label122.Location = New System.Drawing.Point(17, 20)
        Me.Label122.Name = "Label122"
        Me.Label122.Size = New System.Drawing.Size(190, 29)
        Me.Label122.Text = "Zero/Diff Bal Mode"
        '
        'Label123
        '
        Me.Label123.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label123.Location = New System.Drawing.Point(17, 195)
        Me.Label123.Name = "Label123"
        Me.Label123.Size = New System.Drawing.Size(173, 29)
        Me.Label123.Text = "Insect Weight"
        '
        'TextBox44
        '
        Me.TextBox44.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.TextBox44.Location = New System.Drawing.Point(209, 195)
        Me.TextBox44.Name = "TextBox44"
        Me.TextBox44.Size = New System.Drawing.Size(85, 29)
        Me.TextBox44.TabIndex = 28
        Me.TextBox44.Text = "0"
        '
        'TextBox45
        '
        Me.TextBox45.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.TextBox45.Location = New System.Drawing.Point(209, 160)
        Me.TextBox45.Name = "TextBox45"
        Me.TextBox45.Size = New System.Drawing.Size(85, 29)
        Me.TextBox45.TabIndex = 27
        Me.TextBox45.Text = "100"
        '
        'TextBox46
        '
        Me.TextBox46.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.TextBox46.Location = New System.Drawing.Point(538, 90)
        Me.TextBox46.Name = "TextBox46"
        Me.TextBox46.Size = New System.Drawing.Size(100, 29)
        Me.TextBox46.TabIndex = 25
        Me.TextBox46.Text = "100"
        '
        'ComboBox19
        '
        Me.ComboBox19.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.ComboBox19.Items.Add("Automatic")
        Me.ComboBox19.Items.Add("Auto Zero/Stored Diff Bal")
        Me.ComboBox19.Items.Add("Manual")
        Me.ComboBox19.Location = New System.Drawing.Point(209, 20)
        Me.ComboBox19.Name = "ComboBox19"
        Me.ComboBox19.Size = New System.Drawing.Size(321, 29)
        Me.ComboBox19.TabIndex = 21
        '
        'Label124
        '
        Me.Label124.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label124.Location = New System.Drawing.Point(17, 55)
        Me.Label124.Name = "Label124"
        Me.Label124.Size = New System.Drawing.Size(190, 29)
        Me.Label124.Text = "CO2 Reference"
        '
        'ComboBox20
        '
        Me.ComboBox20.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.ComboBox20.Items.Add("Fixed % of Reference")
        Me.ComboBox20.Items.Add("Fixed Reference air mb")
        Me.ComboBox20.Items.Add("Ambient air (remove chemicals)")
        Me.ComboBox20.Items.Add("RH % of analysis")
        Me.ComboBox20.Items.Add("VPd of analysis")
        Me.ComboBox20.Location = New System.Drawing.Point(209, 90)
        Me.ComboBox20.Name = "ComboBox20"
        Me.ComboBox20.Size = New System.Drawing.Size(321, 29)
        Me.ComboBox20.TabIndex = 24
        '
        'Label125
        '
        Me.Label125.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label125.Location = New System.Drawing.Point(643, 55)
        Me.Label125.Name = "Label125"
        Me.Label125.Size = New System.Drawing.Size(142, 29)
        Me.Label125.Text = "(μmol mol-1)"
        '
        'Label126
        '
        Me.Label126.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label126.Location = New System.Drawing.Point(643, 90)
        Me.Label126.Name = "Label126"
        Me.Label126.Size = New System.Drawing.Size(136, 29)
        Me.Label126.Text = "(mb)"
        '
        'TextBox47
        '
        Me.TextBox47.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.TextBox47.Location = New System.Drawing.Point(538, 55)
        Me.TextBox47.Name = "TextBox47"
        Me.TextBox47.Size = New System.Drawing.Size(100, 29)
        Me.TextBox47.TabIndex = 23
        Me.TextBox47.Text = "400"
        '
        'Label127
        '
        Me.Label127.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label127.Location = New System.Drawing.Point(17, 90)
        Me.Label127.Name = "Label127"
        Me.Label127.Size = New System.Drawing.Size(190, 29)
        Me.Label127.Text = "H2O Reference"
        '
        'TabPage8
        '
        Me.TabPage8.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.TabPage8.Controls.Add(Me.Label128)
        Me.TabPage8.Controls.Add(Me.TextBox48)
        Me.TabPage8.Controls.Add(Me.Label129)
        Me.TabPage8.Controls.Add(Me.Label130)
        Me.TabPage8.Controls.Add(Me.Label131)
        Me.TabPage8.Controls.Add(Me.Label132)
        Me.TabPage8.Controls.Add(Me.TextBox49)
        Me.TabPage8.Controls.Add(Me.Label133)
        Me.TabPage8.Controls.Add(Me.Label134)
        Me.TabPage8.Controls.Add(Me.TextBox50)
        Me.TabPage8.Controls.Add(Me.Label135)
        Me.TabPage8.Controls.Add(Me.Label136)
        Me.TabPage8.Controls.Add(Me.TextBox51)
        Me.TabPage8.Controls.Add(Me.Label137)
        Me.TabPage8.Controls.Add(Me.Label138)
        Me.TabPage8.Controls.Add(Me.TextBox52)
        Me.TabPage8.Controls.Add(Me.Label139)
        Me.TabPage8.Controls.Add(Me.Label140)
        Me.TabPage8.Controls.Add(Me.TextBox53)
        Me.TabPage8.Controls.Add(Me.Label141)
        Me.TabPage8.Controls.Add(Me.Label142)
        Me.TabPage8.Controls.Add(Me.TextBox54)
        Me.TabPage8.Controls.Add(Me.Label143)
        Me.TabPage8.Controls.Add(Me.Panel6)
        Me.TabPage8.Controls.Add(Me.Panel7)
        Me.TabPage8.Location = New System.Drawing.Point(4, 25)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Size = New System.Drawing.Size(803, 437)
        Me.TabPage8.Text = "Closed"
        '
        'Label128
        '
        Me.Label128.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label128.Location = New System.Drawing.Point(333, 243)
        Me.Label128.Name = "Label128"
        Me.Label128.Size = New System.Drawing.Size(142, 29)
        Me.Label128.Text = "(°C)"
        '
        'TextBox48
        '
        Me.TextBox48.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.TextBox48.Location = New System.Drawing.Point(227, 243)
        Me.TextBox48.Name = "TextBox48"
        Me.TextBox48.Size = New System.Drawing.Size(100, 29)
        Me.TextBox48.TabIndex = 6
        Me.TextBox48.Text = "383"
        '
        'Label129
        '
        Me.Label129.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label129.Location = New System.Drawing.Point(13, 243)
        Me.Label129.Name = "Label129"
        Me.Label129.Size = New System.Drawing.Size(226, 29)
        Me.Label129.Text = "Surface Temperature"
        '
        'Label130
        '
        Me.Label130.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label130.Location = New System.Drawing.Point(13, 281)
        Me.Label130.Name = "Label130"
        Me.Label130.Size = New System.Drawing.Size(304, 29)
        Me.Label130.Text = "Soil Evaporation Units"
        '
        'Label131
        '
        Me.Label131.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label131.Location = New System.Drawing.Point(13, 319)
        Me.Label131.Name = "Label131"
        Me.Label131.Size = New System.Drawing.Size(304, 29)
        Me.Label131.Text = "Assimilation Units"
        '
        'Label132
        '
        Me.Label132.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label132.Location = New System.Drawing.Point(333, 205)
        Me.Label132.Name = "Label132"
        Me.Label132.Size = New System.Drawing.Size(142, 29)
        Me.Label132.Text = "(s)"
        '
        'TextBox49
        '
        Me.TextBox49.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.TextBox49.Location = New System.Drawing.Point(227, 205)
        Me.TextBox49.Name = "TextBox49"
        Me.TextBox49.Size = New System.Drawing.Size(100, 29)
        Me.TextBox49.TabIndex = 5
        Me.TextBox49.Text = "383"
        '
        'Label133
        '
        Me.Label133.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label133.Location = New System.Drawing.Point(13, 205)
        Me.Label133.Name = "Label133"
        Me.Label133.Size = New System.Drawing.Size(226, 29)
        Me.Label133.Text = "Time Max"
        '
        'Label134
        '
        Me.Label134.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label134.Location = New System.Drawing.Point(333, 167)
        Me.Label134.Name = "Label134"
        Me.Label134.Size = New System.Drawing.Size(142, 29)
        Me.Label134.Text = "(μmol mol-1)"
        '
        'TextBox50
        '
        Me.TextBox50.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.TextBox50.Location = New System.Drawing.Point(227, 167)
        Me.TextBox50.Name = "TextBox50"
        Me.TextBox50.Size = New System.Drawing.Size(100, 29)
        Me.TextBox50.TabIndex = 4
        Me.TextBox50.Text = "383"
        '
        'Label135
        '
        Me.Label135.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label135.Location = New System.Drawing.Point(13, 167)
        Me.Label135.Name = "Label135"
        Me.Label135.Size = New System.Drawing.Size(226, 29)
        Me.Label135.Text = "CO2 Max"
        '
        'Label136
        '
        Me.Label136.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label136.Location = New System.Drawing.Point(333, 129)
        Me.Label136.Name = "Label136"
        Me.Label136.Size = New System.Drawing.Size(142, 29)
        Me.Label136.Text = "(cm2)"
        '
        'TextBox51
        '
        Me.TextBox51.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.TextBox51.Location = New System.Drawing.Point(227, 129)
        Me.TextBox51.Name = "TextBox51"
        Me.TextBox51.Size = New System.Drawing.Size(100, 29)
        Me.TextBox51.TabIndex = 3
        Me.TextBox51.Text = "383"
        '
        'Label137
        '
        Me.Label137.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label137.Location = New System.Drawing.Point(13, 129)
        Me.Label137.Name = "Label137"
        Me.Label137.Size = New System.Drawing.Size(226, 29)
        Me.Label137.Text = "Collar Area"
        '
        'Label138
        '
        Me.Label138.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label138.Location = New System.Drawing.Point(333, 91)
        Me.Label138.Name = "Label138"
        Me.Label138.Size = New System.Drawing.Size(142, 29)
        Me.Label138.Text = "(cc)"
        '
        'TextBox52
        '
        Me.TextBox52.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.TextBox52.Location = New System.Drawing.Point(227, 91)
        Me.TextBox52.Name = "TextBox52"
        Me.TextBox52.Size = New System.Drawing.Size(100, 29)
        Me.TextBox52.TabIndex = 2
        Me.TextBox52.Text = "383"
        '
        'Label139
        '
        Me.Label139.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label139.Location = New System.Drawing.Point(13, 91)
        Me.Label139.Name = "Label139"
        Me.Label139.Size = New System.Drawing.Size(226, 29)
        Me.Label139.Text = "Collar Volume"
        '
        'Label140
        '
        Me.Label140.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label140.Location = New System.Drawing.Point(333, 53)
        Me.Label140.Name = "Label140"
        Me.Label140.Size = New System.Drawing.Size(142, 29)
        Me.Label140.Text = "(cm2)"
        '
        'TextBox53
        '
        Me.TextBox53.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.TextBox53.Location = New System.Drawing.Point(227, 53)
        Me.TextBox53.Name = "TextBox53"
        Me.TextBox53.Size = New System.Drawing.Size(100, 29)
        Me.TextBox53.TabIndex = 1
        Me.TextBox53.Text = "383"
        '
        'Label141
        '
        Me.Label141.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label141.Location = New System.Drawing.Point(13, 53)
        Me.Label141.Name = "Label141"
        Me.Label141.Size = New System.Drawing.Size(226, 29)
        Me.Label141.Text = "Chamber Area"
        '
        'Label142
        '
        Me.Label142.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label142.Location = New System.Drawing.Point(333, 15)
        Me.Label142.Name = "Label142"
        Me.Label142.Size = New System.Drawing.Size(142, 29)
        Me.Label142.Text = "(cc)"
        '
        'TextBox54
        '
        Me.TextBox54.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.TextBox54.Location = New System.Drawing.Point(227, 15)
        Me.TextBox54.Name = "TextBox54"
        Me.TextBox54.Size = New System.Drawing.Size(100, 29)
        Me.TextBox54.TabIndex = 0
        Me.TextBox54.Text = "383"
        '
        'Label143
        '
        Me.Label143.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label143.Location = New System.Drawing.Point(13, 15)
        Me.Label143.Name = "Label143"
        Me.Label143.Size = New System.Drawing.Size(226, 29)
        Me.Label143.Text = "Chamber Volume"
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.Panel6.Controls.Add(Me.RadioButton5)
        Me.Panel6.Controls.Add(Me.RadioButton6)
        Me.Panel6.Location = New System.Drawing.Point(322, 280)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(425, 30)
        '
        'RadioButton5
        '
        Me.RadioButton5.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.RadioButton5.Location = New System.Drawing.Point(3, 0)
        Me.RadioButton5.Name = "RadioButton5"
        Me.RadioButton5.Size = New System.Drawing.Size(150, 29)
        Me.RadioButton5.TabIndex = 0
        Me.RadioButton5.Text = "Unit Zero"
        '
        'RadioButton6
        '
        Me.RadioButton6.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.RadioButton6.Location = New System.Drawing.Point(160, 0)
        Me.RadioButton6.Name = "RadioButton6"
        Me.RadioButton6.Size = New System.Drawing.Size(160, 29)
        Me.RadioButton6.TabIndex = 1
        Me.RadioButton6.Text = "Unit One"
        '
        'Panel7
        '
        Me.Panel7.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.Panel7.Controls.Add(Me.RadioButton7)
        Me.Panel7.Controls.Add(Me.RadioButton8)
        Me.Panel7.Location = New System.Drawing.Point(322, 317)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(425, 32)
        '
        'RadioButton7
        '
        Me.RadioButton7.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.RadioButton7.Location = New System.Drawing.Point(160, 3)
        Me.RadioButton7.Name = "RadioButton7"
        Me.RadioButton7.Size = New System.Drawing.Size(160, 29)
        Me.RadioButton7.TabIndex = 1
        Me.RadioButton7.Text = "Unit One"
        '
        'RadioButton8
        '
        Me.RadioButton8.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.RadioButton8.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton8.Name = "RadioButton8"
        Me.RadioButton8.Size = New System.Drawing.Size(150, 29)
        Me.RadioButton8.TabIndex = 0
        Me.RadioButton8.Text = "Unit Zero"
        '
        'SettingsDlg
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1020, 551)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.cbConfiguration)
        Me.Controls.Add(Me.lblAccessories)
        Me.Controls.Add(Me.lblSettings)
        Me.Controls.Add(Me.cbApplication)
        Me.Controls.Add(Me.lblTitle)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MinimizeBox = False
        Me.Name = "SettingsDlg"
        Me.Text = "TabSettingsDlg"
        Me.TopMost = True
        Me.TabControl1.ResumeLayout(False)
        Me.tpAOnly.ResumeLayout(False)
        Me.tpPnCf.ResumeLayout(False)
        Me.tpInsectChamber.ResumeLayout(False)
        Me.tpClosed.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage4.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage7.ResumeLayout(False)
        Me.TabPage8.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.Panel7.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
