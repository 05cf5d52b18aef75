<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CheckCalDlg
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
        Me.btnF1 = New System.Windows.Forms.Label
        Me.btnF2 = New System.Windows.Forms.Label
        Me.btnF3 = New System.Windows.Forms.Label
        Me.btnF4 = New System.Windows.Forms.Label
        Me.btnF5 = New System.Windows.Forms.Label
        Me.btnF6 = New System.Windows.Forms.Label
        Me.btnF7 = New System.Windows.Forms.Label
        Me.btnF8 = New System.Windows.Forms.Label
        Me.Graph1 = New Mooseworks.Trend.TrendGraph
        Me.Label1 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.btn7 = New System.Windows.Forms.Label
        Me.btn8 = New System.Windows.Forms.Label
        Me.btn5 = New System.Windows.Forms.Label
        Me.btn6 = New System.Windows.Forms.Label
        Me.btn4 = New System.Windows.Forms.Label
        Me.btn3 = New System.Windows.Forms.Label
        Me.btn2 = New System.Windows.Forms.Label
        Me.btn1 = New System.Windows.Forms.Label
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnF1
        '
        Me.btnF1.Font = New System.Drawing.Font("Verdana", 16.0!, System.Drawing.FontStyle.Bold)
        Me.btnF1.Location = New System.Drawing.Point(839, 32)
        Me.btnF1.Name = "btnF1"
        Me.btnF1.Size = New System.Drawing.Size(182, 27)
        Me.btnF1.Text = "Quit>"
        Me.btnF1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btnF2
        '
        Me.btnF2.Enabled = False
        Me.btnF2.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold)
        Me.btnF2.Location = New System.Drawing.Point(835, 97)
        Me.btnF2.Name = "btnF2"
        Me.btnF2.Size = New System.Drawing.Size(182, 27)
        Me.btnF2.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.btnF2.Visible = False
        '
        'btnF3
        '
        Me.btnF3.Enabled = False
        Me.btnF3.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold)
        Me.btnF3.Location = New System.Drawing.Point(835, 172)
        Me.btnF3.Name = "btnF3"
        Me.btnF3.Size = New System.Drawing.Size(182, 27)
        Me.btnF3.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.btnF3.Visible = False
        '
        'btnF4
        '
        Me.btnF4.Enabled = False
        Me.btnF4.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold)
        Me.btnF4.Location = New System.Drawing.Point(835, 241)
        Me.btnF4.Name = "btnF4"
        Me.btnF4.Size = New System.Drawing.Size(182, 27)
        Me.btnF4.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.btnF4.Visible = False
        '
        'btnF5
        '
        Me.btnF5.Enabled = False
        Me.btnF5.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold)
        Me.btnF5.Location = New System.Drawing.Point(835, 313)
        Me.btnF5.Name = "btnF5"
        Me.btnF5.Size = New System.Drawing.Size(182, 27)
        Me.btnF5.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.btnF5.Visible = False
        '
        'btnF6
        '
        Me.btnF6.Enabled = False
        Me.btnF6.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold)
        Me.btnF6.Location = New System.Drawing.Point(835, 393)
        Me.btnF6.Name = "btnF6"
        Me.btnF6.Size = New System.Drawing.Size(182, 27)
        Me.btnF6.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.btnF6.Visible = False
        '
        'btnF7
        '
        Me.btnF7.Enabled = False
        Me.btnF7.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold)
        Me.btnF7.Location = New System.Drawing.Point(835, 467)
        Me.btnF7.Name = "btnF7"
        Me.btnF7.Size = New System.Drawing.Size(182, 27)
        Me.btnF7.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.btnF7.Visible = False
        '
        'btnF8
        '
        Me.btnF8.Font = New System.Drawing.Font("Verdana", 16.0!, System.Drawing.FontStyle.Bold)
        Me.btnF8.Location = New System.Drawing.Point(839, 539)
        Me.btnF8.Name = "btnF8"
        Me.btnF8.Size = New System.Drawing.Size(182, 27)
        Me.btnF8.Text = "Help>"
        Me.btnF8.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Graph1
        '
        Me.Graph1.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.Graph1.BackgroundGradient = Mooseworks.Trend.Gradient.None
        Me.Graph1.BackgroundGradientColor = System.Drawing.Color.White
        Me.Graph1.BackgroundImage = Nothing
        Me.Graph1.Border = New Mooseworks.Trend.Border(System.Windows.Forms.BorderStyle.None, System.Drawing.Color.Black, System.Drawing.Color.LightGray, 1)
        Me.Graph1.Legend = New Mooseworks.Trend.Legend(True, New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular), System.Drawing.Color.Black, System.Drawing.Color.Empty, Mooseworks.Trend.LegendPlacement.Bottom, Mooseworks.Trend.LegendSymbol.Plot, System.Drawing.Color.White, Mooseworks.Trend.Gradient.None)
        Me.Graph1.Location = New System.Drawing.Point(3, 36)
        Me.Graph1.MajorGrid = New Mooseworks.Trend.Grid(False, False, System.Drawing.Color.Gray, 1)
        Me.Graph1.Markers = New Mooseworks.Trend.Marker() {New Mooseworks.Trend.Marker(System.Drawing.Color.Black, False), New Mooseworks.Trend.Marker(System.Drawing.Color.Black, False)}
        Me.Graph1.MinorGrid = New Mooseworks.Trend.Grid(False, False, System.Drawing.Color.Gray, 1)
        Me.Graph1.Name = "Graph1"
        Me.Graph1.PlotBackgroundColor = System.Drawing.Color.White
        Me.Graph1.PlotBackgroundGradient = Mooseworks.Trend.Gradient.None
        Me.Graph1.PlotBackgroundGradientColor = System.Drawing.Color.White
        Me.Graph1.PlotBackgroundImage = Nothing
        Me.Graph1.Plots = New Mooseworks.Trend.Plot() {New Mooseworks.Trend.Plot(System.Drawing.Color.Red, True, Mooseworks.Trend.PlotType.Line, "CO2r", 0, Mooseworks.Trend.Symbol.None, Nothing, 1, 0, 10, System.Drawing.Color.Red, System.Drawing.Color.Red, False, False), New Mooseworks.Trend.Plot(System.Drawing.Color.RoyalBlue, True, Mooseworks.Trend.PlotType.Line, "CO2a", 0, Mooseworks.Trend.Symbol.None, Nothing, 1, 0, 10, System.Drawing.Color.Red, System.Drawing.Color.Red, False, False), New Mooseworks.Trend.Plot(System.Drawing.Color.Purple, True, Mooseworks.Trend.PlotType.Line, "H2Or", 1, Mooseworks.Trend.Symbol.None, Nothing, 1, 0, 10, System.Drawing.Color.Red, System.Drawing.Color.Red, False, False), New Mooseworks.Trend.Plot(System.Drawing.Color.Turquoise, True, Mooseworks.Trend.PlotType.Line, "H2Oa", 1, Mooseworks.Trend.Symbol.None, Nothing, 1, 0, 10, System.Drawing.Color.Red, System.Drawing.Color.Red, False, False)}
        Me.Graph1.Size = New System.Drawing.Size(813, 521)
        Me.Graph1.TabIndex = 0
        Me.Graph1.TabStop = False
        Me.Graph1.Title = New Mooseworks.Trend.Title(True, "CO2 Calibration OK,  CO2r 000  CO2a 000  Expected 000", New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular), System.Drawing.Color.Black)
        Me.Graph1.XAxis = New Mooseworks.Trend.XAxis(0, 100, New Date(2011, 12, 5, 15, 20, 46, 805), New Date(2011, 12, 5, 15, 30, 46, 805), 4, 4, System.Drawing.Color.Red, System.Drawing.Color.Black, System.Drawing.Color.Black, System.Drawing.Color.Black, New System.Drawing.Font("Verdana", 8.0!, System.Drawing.FontStyle.Regular), New System.Drawing.Font("Verdana", 8.0!, System.Drawing.FontStyle.Regular), 1, "", "h:mm:ss", Mooseworks.Trend.LabelFormat.Automatic, Mooseworks.Trend.AxisType.Normal, False, 0)
        Me.Graph1.YLeftAxis = New Mooseworks.Trend.YAxis(0, 2500, New Date(2011, 12, 5, 15, 20, 46, 805), New Date(2011, 12, 5, 15, 30, 46, 805), 4, 4, System.Drawing.Color.Black, System.Drawing.Color.Black, System.Drawing.Color.Black, System.Drawing.Color.Black, New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular), New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular), 0, "", "h:mm:ss", Mooseworks.Trend.LabelFormat.Automatic, Mooseworks.Trend.AxisType.Normal, True, 0, Mooseworks.Trend.AxisPlacement.Data)
        Me.Graph1.YRightAxis = New Mooseworks.Trend.YAxis(0, 75, New Date(2011, 12, 5, 15, 20, 46, 805), New Date(2011, 12, 5, 15, 30, 46, 805), 4, 4, System.Drawing.Color.Black, System.Drawing.Color.Black, System.Drawing.Color.Black, System.Drawing.Color.Black, New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular), New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular), 0, "", "h:mm:ss", Mooseworks.Trend.LabelFormat.Automatic, Mooseworks.Trend.AxisType.Normal, True, 1, Mooseworks.Trend.AxisPlacement.Data)
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.Label1.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular)
        Me.Label1.Location = New System.Drawing.Point(3, 3)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(813, 27)
        Me.Label1.Text = "Check Calibration"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopCenter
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
        Me.btn1.Text = "Quit>"
        Me.btn1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'CheckCalDlg
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1020, 551)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Graph1)
        Me.Controls.Add(Me.btnF8)
        Me.Controls.Add(Me.btnF7)
        Me.Controls.Add(Me.btnF6)
        Me.Controls.Add(Me.btnF5)
        Me.Controls.Add(Me.btnF4)
        Me.Controls.Add(Me.btnF3)
        Me.Controls.Add(Me.btnF1)
        Me.Controls.Add(Me.btnF2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "CheckCalDlg"
        Me.Text = "CheckCalDlg"
        Me.TopMost = True
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnF1 As System.Windows.Forms.Label
    Friend WithEvents btnF2 As System.Windows.Forms.Label
    Friend WithEvents btnF3 As System.Windows.Forms.Label
    Friend WithEvents btnF4 As System.Windows.Forms.Label
    Friend WithEvents btnF5 As System.Windows.Forms.Label
    Friend WithEvents btnF6 As System.Windows.Forms.Label
    Friend WithEvents btnF7 As System.Windows.Forms.Label
    Friend WithEvents btnF8 As System.Windows.Forms.Label
    Friend WithEvents Graph1 As Mooseworks.Trend.TrendGraph
    Friend WithEvents Label1 As System.Windows.Forms.Label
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
