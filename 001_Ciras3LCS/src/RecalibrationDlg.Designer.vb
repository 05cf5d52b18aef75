<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RecalibrationDlg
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
        Me.lblCO2 = New System.Windows.Forms.Label
        Me.tbCO2 = New System.Windows.Forms.TextBox
        Me.chkbCO2Internal = New System.Windows.Forms.CheckBox
        Me.lblH2O = New System.Windows.Forms.Label
        Me.tbH2O = New System.Windows.Forms.TextBox
        Me.chkbH2O = New System.Windows.Forms.CheckBox
        Me.btnF7 = New System.Windows.Forms.Label
        Me.Graph1 = New Mooseworks.Trend.TrendGraph
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.lblNewRef = New System.Windows.Forms.Label
        Me.lblCurrentRef = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.lblNewAn = New System.Windows.Forms.Label
        Me.lblCurrentAn = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.btn7 = New System.Windows.Forms.Label
        Me.btnF8 = New System.Windows.Forms.Label
        Me.btnF5 = New System.Windows.Forms.Label
        Me.btnF6 = New System.Windows.Forms.Label
        Me.btnF4 = New System.Windows.Forms.Label
        Me.btnF3 = New System.Windows.Forms.Label
        Me.btnF2 = New System.Windows.Forms.Label
        Me.btnF1 = New System.Windows.Forms.Label
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular)
        Me.Label1.Location = New System.Drawing.Point(3, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(813, 36)
        Me.Label1.Text = "Recalibration"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblCO2
        '
        Me.lblCO2.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.lblCO2.Location = New System.Drawing.Point(18, 44)
        Me.lblCO2.Name = "lblCO2"
        Me.lblCO2.Size = New System.Drawing.Size(58, 24)
        Me.lblCO2.Text = "CO2"
        '
        'tbCO2
        '
        Me.tbCO2.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Regular)
        Me.tbCO2.Location = New System.Drawing.Point(75, 42)
        Me.tbCO2.Name = "tbCO2"
        Me.tbCO2.Size = New System.Drawing.Size(100, 29)
        Me.tbCO2.TabIndex = 0
        '
        'chkbCO2Internal
        '
        Me.chkbCO2Internal.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.chkbCO2Internal.Checked = True
        Me.chkbCO2Internal.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkbCO2Internal.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.chkbCO2Internal.Location = New System.Drawing.Point(386, 44)
        Me.chkbCO2Internal.Name = "chkbCO2Internal"
        Me.chkbCO2Internal.Size = New System.Drawing.Size(425, 24)
        Me.chkbCO2Internal.TabIndex = 1
        Me.chkbCO2Internal.Text = "Use Internal CO2"
        Me.chkbCO2Internal.Visible = False
        '
        'lblH2O
        '
        Me.lblH2O.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.lblH2O.Location = New System.Drawing.Point(18, 81)
        Me.lblH2O.Name = "lblH2O"
        Me.lblH2O.Size = New System.Drawing.Size(58, 24)
        Me.lblH2O.Text = "H2O"
        '
        'tbH2O
        '
        Me.tbH2O.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Regular)
        Me.tbH2O.Location = New System.Drawing.Point(75, 79)
        Me.tbH2O.Name = "tbH2O"
        Me.tbH2O.Size = New System.Drawing.Size(100, 29)
        Me.tbH2O.TabIndex = 2
        '
        'chkbH2O
        '
        Me.chkbH2O.Checked = True
        Me.chkbH2O.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkbH2O.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.chkbH2O.Location = New System.Drawing.Point(386, 81)
        Me.chkbH2O.Name = "chkbH2O"
        Me.chkbH2O.Size = New System.Drawing.Size(425, 24)
        Me.chkbH2O.TabIndex = 3
        Me.chkbH2O.Text = "Use Water Vapor Calibrator"
        Me.chkbH2O.Visible = False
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
        Me.Graph1.Border = New Mooseworks.Trend.Border(System.Windows.Forms.BorderStyle.None, System.Drawing.Color.Transparent, System.Drawing.Color.LightGray, 1)
        Me.Graph1.Legend = New Mooseworks.Trend.Legend(True, New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular), System.Drawing.Color.Black, System.Drawing.Color.Empty, Mooseworks.Trend.LegendPlacement.Top, Mooseworks.Trend.LegendSymbol.Line, System.Drawing.Color.White, Mooseworks.Trend.Gradient.None)
        Me.Graph1.Location = New System.Drawing.Point(3, 111)
        Me.Graph1.MajorGrid = New Mooseworks.Trend.Grid(False, False, System.Drawing.Color.Gray, 1)
        Me.Graph1.Markers = New Mooseworks.Trend.Marker() {New Mooseworks.Trend.Marker(System.Drawing.Color.Black, False), New Mooseworks.Trend.Marker(System.Drawing.Color.Black, False)}
        Me.Graph1.MinorGrid = New Mooseworks.Trend.Grid(False, False, System.Drawing.Color.Gray, 1)
        Me.Graph1.Name = "Graph1"
        Me.Graph1.PlotBackgroundColor = System.Drawing.Color.White
        Me.Graph1.PlotBackgroundGradient = Mooseworks.Trend.Gradient.None
        Me.Graph1.PlotBackgroundGradientColor = System.Drawing.Color.White
        Me.Graph1.PlotBackgroundImage = Nothing
        Me.Graph1.Plots = New Mooseworks.Trend.Plot() {New Mooseworks.Trend.Plot(System.Drawing.Color.Red, True, Mooseworks.Trend.PlotType.Line, "Reference", 0, Mooseworks.Trend.Symbol.Triangle, Nothing, 2, 0.0R, 10.0R, System.Drawing.Color.Red, System.Drawing.Color.Red, False, False), New Mooseworks.Trend.Plot(System.Drawing.Color.RoyalBlue, True, Mooseworks.Trend.PlotType.Line, "Analysis", 0, Mooseworks.Trend.Symbol.Triangle, Nothing, 2, 0.0R, 10.0R, System.Drawing.Color.Red, System.Drawing.Color.Red, False, False)}
        Me.Graph1.Size = New System.Drawing.Size(813, 384)
        Me.Graph1.TabIndex = 4
        Me.Graph1.TabStop = False
        Me.Graph1.Title = New Mooseworks.Trend.Title(True, "CO2 (μmol mol-1)", New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular), System.Drawing.Color.Black)
        Me.Graph1.XAxis = New Mooseworks.Trend.XAxis(0, 100, New Date(2011, 11, 23, 12, 7, 31, 136), New Date(2011, 11, 23, 12, 17, 31, 136), 4, 4, System.Drawing.Color.Red, System.Drawing.Color.Black, System.Drawing.Color.Black, System.Drawing.Color.Black, New System.Drawing.Font("Verdana", 8.0!, System.Drawing.FontStyle.Regular), New System.Drawing.Font("Verdana", 8.0!, System.Drawing.FontStyle.Regular), 1, "", "h:mm:ss", Mooseworks.Trend.LabelFormat.DEFAULT, Mooseworks.Trend.AxisType.NORMAL, False, 0)
        Me.Graph1.YLeftAxis = New Mooseworks.Trend.YAxis(0, 2500, New Date(2011, 11, 23, 12, 7, 31, 152), New Date(2011, 11, 23, 12, 17, 31, 152), 4, 4, System.Drawing.Color.Black, System.Drawing.Color.Black, System.Drawing.Color.Black, System.Drawing.Color.Black, New System.Drawing.Font("Verdana", 8.0!, System.Drawing.FontStyle.Regular), New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular), 0, "", "h:mm:ss", Mooseworks.Trend.LabelFormat.DEFAULT, Mooseworks.Trend.AxisType.NORMAL, True, 0, Mooseworks.Trend.AxisPlacement.Left)
        Me.Graph1.YRightAxis = New Mooseworks.Trend.YAxis(0, 10, New Date(2011, 11, 23, 12, 7, 31, 152), New Date(2011, 11, 23, 12, 17, 31, 152), 4, 4, System.Drawing.Color.Red, System.Drawing.Color.Black, System.Drawing.Color.Black, System.Drawing.Color.Black, New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular), New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular), 1, "", "h:mm:ss", Mooseworks.Trend.LabelFormat.DEFAULT, Mooseworks.Trend.AxisType.NORMAL, False, 1, Mooseworks.Trend.AxisPlacement.Left)
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label2.Location = New System.Drawing.Point(181, 42)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(138, 29)
        Me.Label2.Text = "(μmol mol-1)"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label3.Location = New System.Drawing.Point(181, 79)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(80, 29)
        Me.Label3.Text = "(mb)"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label4.Location = New System.Drawing.Point(66, 497)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(329, 29)
        Me.Label4.Text = "Reference Cell         New Factor"
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label5.Location = New System.Drawing.Point(66, 522)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(329, 29)
        Me.Label5.Text = "Analysis Cell           New Factor"
        '
        'lblNewRef
        '
        Me.lblNewRef.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.lblNewRef.Location = New System.Drawing.Point(387, 497)
        Me.lblNewRef.Name = "lblNewRef"
        Me.lblNewRef.Size = New System.Drawing.Size(79, 29)
        Me.lblNewRef.Text = "xxx"
        '
        'lblCurrentRef
        '
        Me.lblCurrentRef.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.lblCurrentRef.Location = New System.Drawing.Point(641, 497)
        Me.lblCurrentRef.Name = "lblCurrentRef"
        Me.lblCurrentRef.Size = New System.Drawing.Size(79, 29)
        Me.lblCurrentRef.Text = "xxx"
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label6.Location = New System.Drawing.Point(490, 497)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(157, 29)
        Me.Label6.Text = "Current Factor"
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.Label7.Location = New System.Drawing.Point(490, 522)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(157, 29)
        Me.Label7.Text = "Current Factor"
        '
        'lblNewAn
        '
        Me.lblNewAn.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.lblNewAn.Location = New System.Drawing.Point(387, 522)
        Me.lblNewAn.Name = "lblNewAn"
        Me.lblNewAn.Size = New System.Drawing.Size(79, 29)
        Me.lblNewAn.Text = "xxx"
        '
        'lblCurrentAn
        '
        Me.lblCurrentAn.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular)
        Me.lblCurrentAn.Location = New System.Drawing.Point(641, 522)
        Me.lblCurrentAn.Name = "lblCurrentAn"
        Me.lblCurrentAn.Size = New System.Drawing.Size(79, 29)
        Me.lblCurrentAn.Text = "xxx"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(152, Byte), Integer))
        Me.Panel1.Controls.Add(Me.btn7)
        Me.Panel1.Controls.Add(Me.btnF8)
        Me.Panel1.Controls.Add(Me.btnF5)
        Me.Panel1.Controls.Add(Me.btnF6)
        Me.Panel1.Controls.Add(Me.btnF4)
        Me.Panel1.Controls.Add(Me.btnF3)
        Me.Panel1.Controls.Add(Me.btnF2)
        Me.Panel1.Controls.Add(Me.btnF1)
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
        Me.btn7.Text = " "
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
        'btnF5
        '
        Me.btnF5.BackColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(152, Byte), Integer))
        Me.btnF5.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular)
        Me.btnF5.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.btnF5.Location = New System.Drawing.Point(5, 326)
        Me.btnF5.Name = "btnF5"
        Me.btnF5.Size = New System.Drawing.Size(202, 34)
        Me.btnF5.Text = "Accept Cal>"
        Me.btnF5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btnF6
        '
        Me.btnF6.BackColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(152, Byte), Integer))
        Me.btnF6.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular)
        Me.btnF6.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.btnF6.Location = New System.Drawing.Point(5, 402)
        Me.btnF6.Name = "btnF6"
        Me.btnF6.Size = New System.Drawing.Size(202, 34)
        Me.btnF6.Text = "Factory Cal>"
        Me.btnF6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btnF4
        '
        Me.btnF4.BackColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(152, Byte), Integer))
        Me.btnF4.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular)
        Me.btnF4.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.btnF4.Location = New System.Drawing.Point(5, 254)
        Me.btnF4.Name = "btnF4"
        Me.btnF4.Size = New System.Drawing.Size(202, 34)
        Me.btnF4.Text = "Data Steady>"
        Me.btnF4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btnF3
        '
        Me.btnF3.BackColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(152, Byte), Integer))
        Me.btnF3.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular)
        Me.btnF3.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.btnF3.Location = New System.Drawing.Point(5, 183)
        Me.btnF3.Name = "btnF3"
        Me.btnF3.Size = New System.Drawing.Size(202, 34)
        Me.btnF3.Text = "Start H2O>"
        Me.btnF3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btnF2
        '
        Me.btnF2.BackColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(152, Byte), Integer))
        Me.btnF2.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular)
        Me.btnF2.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.btnF2.Location = New System.Drawing.Point(5, 106)
        Me.btnF2.Name = "btnF2"
        Me.btnF2.Size = New System.Drawing.Size(202, 34)
        Me.btnF2.Text = "Start CO2>"
        Me.btnF2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btnF1
        '
        Me.btnF1.BackColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(152, Byte), Integer))
        Me.btnF1.Font = New System.Drawing.Font("Verdana", 20.0!, System.Drawing.FontStyle.Regular)
        Me.btnF1.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.btnF1.Location = New System.Drawing.Point(6, 36)
        Me.btnF1.Name = "btnF1"
        Me.btnF1.Size = New System.Drawing.Size(199, 34)
        Me.btnF1.Text = "Quit>"
        Me.btnF1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'RecalibrationDlg
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1020, 551)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblCurrentAn)
        Me.Controls.Add(Me.lblCurrentRef)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.lblNewAn)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.lblNewRef)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Graph1)
        Me.Controls.Add(Me.btnF7)
        Me.Controls.Add(Me.chkbH2O)
        Me.Controls.Add(Me.tbH2O)
        Me.Controls.Add(Me.lblH2O)
        Me.Controls.Add(Me.chkbCO2Internal)
        Me.Controls.Add(Me.tbCO2)
        Me.Controls.Add(Me.lblCO2)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "RecalibrationDlg"
        Me.Text = "RecalibrationDlg"
        Me.TopMost = True
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblCO2 As System.Windows.Forms.Label
    Friend WithEvents tbCO2 As System.Windows.Forms.TextBox
    Friend WithEvents chkbCO2Internal As System.Windows.Forms.CheckBox
    Friend WithEvents lblH2O As System.Windows.Forms.Label
    Friend WithEvents tbH2O As System.Windows.Forms.TextBox
    Friend WithEvents chkbH2O As System.Windows.Forms.CheckBox
    Friend WithEvents btnF7 As System.Windows.Forms.Label
    Friend WithEvents Graph1 As Mooseworks.Trend.TrendGraph
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblNewRef As System.Windows.Forms.Label
    Friend WithEvents lblCurrentRef As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents lblNewAn As System.Windows.Forms.Label
    Friend WithEvents lblCurrentAn As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btn7 As System.Windows.Forms.Label
    Friend WithEvents btnF8 As System.Windows.Forms.Label
    Friend WithEvents btnF5 As System.Windows.Forms.Label
    Friend WithEvents btnF6 As System.Windows.Forms.Label
    Friend WithEvents btnF4 As System.Windows.Forms.Label
    Friend WithEvents btnF3 As System.Windows.Forms.Label
    Friend WithEvents btnF2 As System.Windows.Forms.Label
    Friend WithEvents btnF1 As System.Windows.Forms.Label
End Class
