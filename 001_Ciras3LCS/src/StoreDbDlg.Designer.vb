<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class StoreDbDlg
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
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblCO2min = New System.Windows.Forms.Label
        Me.tbCO2min = New System.Windows.Forms.TextBox
        Me.lblH2Omin = New System.Windows.Forms.Label
        Me.tbH2Omin = New System.Windows.Forms.TextBox
        Me.btnF1 = New System.Windows.Forms.Label
        Me.btnF3 = New System.Windows.Forms.Label
        Me.btnF5 = New System.Windows.Forms.Label
        Me.btnF6 = New System.Windows.Forms.Label
        Me.btnF7 = New System.Windows.Forms.Label
        Me.Graph1 = New Mooseworks.Trend.TrendGraph
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.tbCO2max = New System.Windows.Forms.TextBox
        Me.lblCO2max = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.tbH2Omax = New System.Windows.Forms.TextBox
        Me.lblH2Omax = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.lblProgressTicks = New System.Windows.Forms.Label
        Me.TimerDiffBal = New System.Windows.Forms.Timer
        Me.ProgressBarDiffBal = New System.Windows.Forms.ProgressBar
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.btnF4 = New System.Windows.Forms.Label
        Me.btn7 = New System.Windows.Forms.Label
        Me.btnF8 = New System.Windows.Forms.Label
        Me.btn5 = New System.Windows.Forms.Label
        Me.btn6 = New System.Windows.Forms.Label
        Me.btn3 = New System.Windows.Forms.Label
        Me.btnF2 = New System.Windows.Forms.Label
        Me.btn1 = New System.Windows.Forms.Label
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular)
        Me.Label1.Location = New System.Drawing.Point(3, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(813, 27)
        Me.Label1.Text = "Stored Diff Bal Calibration"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblCO2min
        '
        Me.lblCO2min.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.lblCO2min.Location = New System.Drawing.Point(49, 47)
        Me.lblCO2min.Name = "lblCO2min"
        Me.lblCO2min.Size = New System.Drawing.Size(107, 24)
        Me.lblCO2min.Text = "CO2 Min"
        '
        'tbCO2min
        '
        Me.tbCO2min.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Regular)
        Me.tbCO2min.Location = New System.Drawing.Point(148, 45)
        Me.tbCO2min.Name = "tbCO2min"
        Me.tbCO2min.Size = New System.Drawing.Size(100, 29)
        Me.tbCO2min.TabIndex = 0
        '
        'lblH2Omin
        '
        Me.lblH2Omin.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.lblH2Omin.Location = New System.Drawing.Point(49, 81)
        Me.lblH2Omin.Name = "lblH2Omin"
        Me.lblH2Omin.Size = New System.Drawing.Size(107, 24)
        Me.lblH2Omin.Text = "H2O Min"
        '
        'tbH2Omin
        '
        Me.tbH2Omin.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Regular)
        Me.tbH2Omin.Location = New System.Drawing.Point(148, 79)
        Me.tbH2Omin.Name = "tbH2Omin"
        Me.tbH2Omin.Size = New System.Drawing.Size(100, 29)
        Me.tbH2Omin.TabIndex = 2
        '
        'btnF1
        '
        Me.btnF1.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Bold)
        Me.btnF1.Location = New System.Drawing.Point(838, 32)
        Me.btnF1.Name = "btnF1"
        Me.btnF1.Size = New System.Drawing.Size(182, 27)
        Me.btnF1.Text = "Cancel>"
        Me.btnF1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btnF3
        '
        Me.btnF3.Enabled = False
        Me.btnF3.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Bold)
        Me.btnF3.Location = New System.Drawing.Point(838, 172)
        Me.btnF3.Name = "btnF3"
        Me.btnF3.Size = New System.Drawing.Size(182, 27)
        Me.btnF3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btnF5
        '
        Me.btnF5.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Bold)
        Me.btnF5.Location = New System.Drawing.Point(838, 313)
        Me.btnF5.Name = "btnF5"
        Me.btnF5.Size = New System.Drawing.Size(182, 27)
        Me.btnF5.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.btnF5.Visible = False
        '
        'btnF6
        '
        Me.btnF6.Enabled = False
        Me.btnF6.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Bold)
        Me.btnF6.Location = New System.Drawing.Point(838, 393)
        Me.btnF6.Name = "btnF6"
        Me.btnF6.Size = New System.Drawing.Size(182, 27)
        Me.btnF6.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.btnF6.Visible = False
        '
        'btnF7
        '
        Me.btnF7.Enabled = False
        Me.btnF7.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold)
        Me.btnF7.Location = New System.Drawing.Point(838, 467)
        Me.btnF7.Name = "btnF7"
        Me.btnF7.Size = New System.Drawing.Size(182, 27)
        Me.btnF7.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.btnF7.Visible = False
        '
        'Graph1
        '
        Me.Graph1.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.Graph1.BackgroundGradient = Mooseworks.Trend.Gradient.None
        Me.Graph1.BackgroundGradientColor = System.Drawing.Color.White
        Me.Graph1.BackgroundImage = Nothing
        Me.Graph1.Border = New Mooseworks.Trend.Border(System.Windows.Forms.BorderStyle.None, System.Drawing.Color.Transparent, System.Drawing.Color.LightGray, CType(1, Short))
        Me.Graph1.Legend = New Mooseworks.Trend.Legend(True, New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular), System.Drawing.Color.Black, System.Drawing.Color.Empty, Mooseworks.Trend.LegendPlacement.Top, Mooseworks.Trend.LegendSymbol.Line, System.Drawing.Color.White, Mooseworks.Trend.Gradient.None)
        Me.Graph1.Location = New System.Drawing.Point(3, 153)
        Me.Graph1.MajorGrid = New Mooseworks.Trend.Grid(False, False, System.Drawing.Color.Gray, 1)
        Me.Graph1.Markers = New Mooseworks.Trend.Marker() {New Mooseworks.Trend.Marker(System.Drawing.Color.Black, False), New Mooseworks.Trend.Marker(System.Drawing.Color.Black, False)}
        Me.Graph1.MinorGrid = New Mooseworks.Trend.Grid(False, False, System.Drawing.Color.Gray, 1)
        Me.Graph1.Name = "Graph1"
        Me.Graph1.PlotBackgroundColor = System.Drawing.Color.White
        Me.Graph1.PlotBackgroundGradient = Mooseworks.Trend.Gradient.None
        Me.Graph1.PlotBackgroundGradientColor = System.Drawing.Color.White
        Me.Graph1.PlotBackgroundImage = Nothing
        Me.Graph1.Plots = New Mooseworks.Trend.Plot() {New Mooseworks.Trend.Plot(System.Drawing.Color.Red, True, Mooseworks.Trend.PlotType.All, "CO2r", 0, Mooseworks.Trend.Symbol.Circle, Nothing, 2, 0.0R, 10.0R, System.Drawing.Color.Red, System.Drawing.Color.Red, False, False), New Mooseworks.Trend.Plot(System.Drawing.Color.DarkRed, True, Mooseworks.Trend.PlotType.All, "CO2a", 0, Mooseworks.Trend.Symbol.Circle, Nothing, 2, 0.0R, 10.0R, System.Drawing.Color.Red, System.Drawing.Color.Red, False, False), New Mooseworks.Trend.Plot(System.Drawing.Color.RoyalBlue, True, Mooseworks.Trend.PlotType.All, "H2Or", 1, Mooseworks.Trend.Symbol.Circle, Nothing, 2, 0.0R, 10.0R, System.Drawing.Color.Red, System.Drawing.Color.Red, False, False), New Mooseworks.Trend.Plot(System.Drawing.Color.DeepSkyBlue, True, Mooseworks.Trend.PlotType.All, "H2Oa", 1, Mooseworks.Trend.Symbol.Circle, Nothing, 2, 0.0R, 10.0R, System.Drawing.Color.Red, System.Drawing.Color.Red, False, False)}
        Me.Graph1.Size = New System.Drawing.Size(808, 277)
        Me.Graph1.TabIndex = 4
        Me.Graph1.TabStop = False
        Me.Graph1.Title = New Mooseworks.Trend.Title(True, "CO2r: Target = 0  Measured = 0        H2Or: Measured = 0", New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular), System.Drawing.Color.Black)
        Me.Graph1.XAxis = New Mooseworks.Trend.XAxis(0, 1000, New Date(2011, 11, 23, 12, 7, 31, 136), New Date(2011, 11, 23, 12, 17, 31, 136), 4, 4, System.Drawing.Color.Red, System.Drawing.Color.Black, System.Drawing.Color.Black, System.Drawing.Color.Black, New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular), New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular), 1, "", "h:mm:ss", Mooseworks.Trend.LabelFormat.Time, Mooseworks.Trend.AxisType.Linear, False, 0)
        Me.Graph1.YLeftAxis = New Mooseworks.Trend.YAxis(0, 2500, New Date(2011, 11, 23, 12, 7, 31, 152), New Date(2011, 11, 23, 12, 17, 31, 152), 4, 4, System.Drawing.Color.Black, System.Drawing.Color.Black, System.Drawing.Color.Black, System.Drawing.Color.Black, New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular), New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular), 0, "", "h:mm:ss", Mooseworks.Trend.LabelFormat.Time, Mooseworks.Trend.AxisType.Linear, True, 0, Mooseworks.Trend.AxisPlacement.Left)
        Me.Graph1.YRightAxis = New Mooseworks.Trend.YAxis(0, 40, New Date(2011, 11, 23, 12, 7, 31, 152), New Date(2011, 11, 23, 12, 17, 31, 152), 3, 1, System.Drawing.Color.Black, System.Drawing.Color.Black, System.Drawing.Color.Black, System.Drawing.Color.Black, New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular), New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular), 1, "", "h:mm:ss", Mooseworks.Trend.LabelFormat.Time, Mooseworks.Trend.AxisType.Linear, True, 1, Mooseworks.Trend.AxisPlacement.Left)
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label2.Location = New System.Drawing.Point(254, 45)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(138, 29)
        Me.Label2.Text = "(μmol mol-1)"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label3.Location = New System.Drawing.Point(254, 79)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(80, 29)
        Me.Label3.Text = "(%)"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label4.Location = New System.Drawing.Point(627, 45)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(138, 29)
        Me.Label4.Text = "(μmol mol-1)"
        '
        'tbCO2max
        '
        Me.tbCO2max.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Regular)
        Me.tbCO2max.Location = New System.Drawing.Point(521, 45)
        Me.tbCO2max.Name = "tbCO2max"
        Me.tbCO2max.Size = New System.Drawing.Size(100, 29)
        Me.tbCO2max.TabIndex = 1
        '
        'lblCO2max
        '
        Me.lblCO2max.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.lblCO2max.Location = New System.Drawing.Point(420, 47)
        Me.lblCO2max.Name = "lblCO2max"
        Me.lblCO2max.Size = New System.Drawing.Size(107, 24)
        Me.lblCO2max.Text = "CO2 Max"
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label5.Location = New System.Drawing.Point(627, 79)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(80, 29)
        Me.Label5.Text = "(%)"
        '
        'tbH2Omax
        '
        Me.tbH2Omax.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Regular)
        Me.tbH2Omax.Location = New System.Drawing.Point(521, 79)
        Me.tbH2Omax.Name = "tbH2Omax"
        Me.tbH2Omax.Size = New System.Drawing.Size(100, 29)
        Me.tbH2Omax.TabIndex = 3
        '
        'lblH2Omax
        '
        Me.lblH2Omax.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.lblH2Omax.Location = New System.Drawing.Point(420, 81)
        Me.lblH2Omax.Name = "lblH2Omax"
        Me.lblH2Omax.Size = New System.Drawing.Size(107, 24)
        Me.lblH2Omax.Text = "H2O Max"
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Label6.Location = New System.Drawing.Point(49, 112)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(767, 45)
        Me.Label6.Text = "CO2 range must be 90 μmol mol-1 or more." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "H2O range must be 3 mb or more."
        '
        'lblProgressTicks
        '
        Me.lblProgressTicks.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular)
        Me.lblProgressTicks.Location = New System.Drawing.Point(23, 437)
        Me.lblProgressTicks.Name = "lblProgressTicks"
        Me.lblProgressTicks.Size = New System.Drawing.Size(782, 20)
        Me.lblProgressTicks.Text = "Zero|       Level 1       |     Level 2      |    Level 3    |    Level 4   " & _
            "  |    Level 5    |    Level 6  "
        '
        'TimerDiffBal
        '
        Me.TimerDiffBal.Interval = 60000
        '
        'ProgressBarDiffBal
        '
        Me.ProgressBarDiffBal.Location = New System.Drawing.Point(23, 474)
        Me.ProgressBarDiffBal.Maximum = 1200
        Me.ProgressBarDiffBal.Name = "ProgressBarDiffBal"
        Me.ProgressBarDiffBal.Size = New System.Drawing.Size(782, 34)
        Me.ProgressBarDiffBal.Value = 1020
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(152, Byte), Integer))
        Me.Panel1.Controls.Add(Me.btnF4)
        Me.Panel1.Controls.Add(Me.btn7)
        Me.Panel1.Controls.Add(Me.btnF8)
        Me.Panel1.Controls.Add(Me.btn5)
        Me.Panel1.Controls.Add(Me.btn6)
        Me.Panel1.Controls.Add(Me.btn3)
        Me.Panel1.Controls.Add(Me.btnF2)
        Me.Panel1.Controls.Add(Me.btn1)
        Me.Panel1.Location = New System.Drawing.Point(817, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(202, 605)
        '
        'btnF4
        '
        Me.btnF4.BackColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(152, Byte), Integer))
        Me.btnF4.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular)
        Me.btnF4.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.btnF4.Location = New System.Drawing.Point(5, 254)
        Me.btnF4.Name = "btnF4"
        Me.btnF4.Size = New System.Drawing.Size(202, 34)
        Me.btnF4.Text = "Accept>"
        Me.btnF4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btn7
        '
        Me.btn7.BackColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(152, Byte), Integer))
        Me.btn7.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular)
        Me.btn7.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.btn7.Location = New System.Drawing.Point(5, 476)
        Me.btn7.Name = "btn7"
        Me.btn7.Size = New System.Drawing.Size(202, 34)
        Me.btn7.Text = "7>"
        Me.btn7.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.btn7.Visible = False
        '
        'btnF8
        '
        Me.btnF8.BackColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(152, Byte), Integer))
        Me.btnF8.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular)
        Me.btnF8.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.btnF8.Location = New System.Drawing.Point(6, 538)
        Me.btnF8.Name = "btnF8"
        Me.btnF8.Size = New System.Drawing.Size(202, 34)
        Me.btnF8.Text = "Help>"
        Me.btnF8.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btn5
        '
        Me.btn5.BackColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(152, Byte), Integer))
        Me.btn5.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular)
        Me.btn5.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.btn5.Location = New System.Drawing.Point(5, 326)
        Me.btn5.Name = "btn5"
        Me.btn5.Size = New System.Drawing.Size(202, 34)
        Me.btn5.Text = "5>"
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
        Me.btn6.Text = "6>"
        Me.btn6.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.btn6.Visible = False
        '
        'btn3
        '
        Me.btn3.BackColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(152, Byte), Integer))
        Me.btn3.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular)
        Me.btn3.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.btn3.Location = New System.Drawing.Point(5, 183)
        Me.btn3.Name = "btn3"
        Me.btn3.Size = New System.Drawing.Size(202, 34)
        Me.btn3.Text = " "
        Me.btn3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btnF2
        '
        Me.btnF2.BackColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(152, Byte), Integer))
        Me.btnF2.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular)
        Me.btnF2.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.btnF2.Location = New System.Drawing.Point(5, 106)
        Me.btnF2.Name = "btnF2"
        Me.btnF2.Size = New System.Drawing.Size(202, 34)
        Me.btnF2.Text = "Start>"
        Me.btnF2.TextAlign = System.Drawing.ContentAlignment.TopRight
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
        'StoreDbDlg
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1020, 551)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.ProgressBarDiffBal)
        Me.Controls.Add(Me.lblProgressTicks)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.tbH2Omax)
        Me.Controls.Add(Me.lblH2Omax)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.tbCO2max)
        Me.Controls.Add(Me.lblCO2max)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Graph1)
        Me.Controls.Add(Me.btnF7)
        Me.Controls.Add(Me.btnF6)
        Me.Controls.Add(Me.btnF5)
        Me.Controls.Add(Me.btnF3)
        Me.Controls.Add(Me.tbH2Omin)
        Me.Controls.Add(Me.lblH2Omin)
        Me.Controls.Add(Me.tbCO2min)
        Me.Controls.Add(Me.lblCO2min)
        Me.Controls.Add(Me.btnF1)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "StoreDbDlg"
        Me.Text = "StoreDbDlg"
        Me.TopMost = True
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblCO2min As System.Windows.Forms.Label
    Friend WithEvents tbCO2min As System.Windows.Forms.TextBox
    Friend WithEvents lblH2Omin As System.Windows.Forms.Label
    Friend WithEvents tbH2Omin As System.Windows.Forms.TextBox
    Friend WithEvents btnF1 As System.Windows.Forms.Label
    Friend WithEvents btnF3 As System.Windows.Forms.Label
    Friend WithEvents btnF5 As System.Windows.Forms.Label
    Friend WithEvents btnF6 As System.Windows.Forms.Label
    Friend WithEvents btnF7 As System.Windows.Forms.Label
    Friend WithEvents Graph1 As Mooseworks.Trend.TrendGraph
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents tbCO2max As System.Windows.Forms.TextBox
    Friend WithEvents lblCO2max As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents tbH2Omax As System.Windows.Forms.TextBox
    Friend WithEvents lblH2Omax As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lblProgressTicks As System.Windows.Forms.Label
    Friend WithEvents TimerDiffBal As System.Windows.Forms.Timer
    Friend WithEvents ProgressBarDiffBal As System.Windows.Forms.ProgressBar
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btn7 As System.Windows.Forms.Label
    Friend WithEvents btnF8 As System.Windows.Forms.Label
    Friend WithEvents btn5 As System.Windows.Forms.Label
    Friend WithEvents btn6 As System.Windows.Forms.Label
    Friend WithEvents btn3 As System.Windows.Forms.Label
    Friend WithEvents btnF2 As System.Windows.Forms.Label
    Friend WithEvents btn1 As System.Windows.Forms.Label
    Friend WithEvents btnF4 As System.Windows.Forms.Label

End Class
