<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MainForm
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Private ReadOnly mBlue As System.Drawing.Color = System.Drawing.Color.FromArgb(52, 109, 152)

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.SerialPort1 = New System.IO.Ports.SerialPort(Me.components)
        Me.TimerEvent = New System.Windows.Forms.Timer(Me.components)
        Me.lblTitle = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.pnlLeft = New System.Windows.Forms.FlowLayoutPanel
        Me.pnlMeasure = New System.Windows.Forms.FlowLayoutPanel
        Me.pnlCustom = New System.Windows.Forms.FlowLayoutPanel
        Me.pnlGraphs = New System.Windows.Forms.FlowLayoutPanel
        Me.pnlSetPoints = New System.Windows.Forms.FlowLayoutPanel
        Me.LblStatusBar1 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'SerialPort1
        '
        Me.SerialPort1.BaudRate = 57600
        Me.SerialPort1.NewLine = vbCr
        '
        'TimerEvent
        '
        Me.TimerEvent.Interval = 1000
        '
        'lblTitle
        '
        Me.lblTitle.Font = New System.Drawing.Font("Verdana", 20.0!)
        Me.lblTitle.Location = New System.Drawing.Point(150, 3)
        Me.lblTitle.Size = New System.Drawing.Size(660, 36)
        Me.lblTitle.Text = gAppName
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Panel1: the F-key labels
        '
        Me.Panel1.BackColor = mBlue
        Me.Panel1.Location = New System.Drawing.Point(817, 0)
        Me.Panel1.Size = New System.Drawing.Size(202, 551)
        Me.btn1 = MakeKey(1, "Settings>")
        Me.btn2 = MakeKey(2, "Controls>")
        Me.btn3 = MakeKey(3, "Record>")
        Me.btn4 = MakeKey(4, "Record Now>")
        Me.btn5 = MakeKey(5, "View Data>")
        Me.btn6 = MakeKey(6, "Display>")
        Me.btn7 = MakeKey(7, "Clock>")
        Me.btn8 = MakeKey(8, "Help>")
        '
        'pnlLeft: the calibration and upgrade screens
        '
        Me.pnlLeft.BackColor = mBlue
        Me.pnlLeft.Location = New System.Drawing.Point(0, 0)
        Me.pnlLeft.Size = New System.Drawing.Size(145, 551)
        Me.btnCheckCal = MakeButton("Check Cal")
        Me.btnRecal = MakeButton("Recalibrate")
        Me.btnMidcal = MakeButton("Mid Cal")
        Me.btnMaxcal = MakeButton("Max C Cal")
        Me.btnLEDcal = MakeButton("LED Cal")
        Me.btnPARcal = MakeButton("PAR Cal")
        Me.btnStoreDb = MakeButton("Stored Diff Bal")
        Me.btnFirmware = MakeButton("Firmware Upgrade")
        Me.Button8 = MakeButton("Measure / Custom")
        '
        'pnlMeasure, pnlCustom: the measure and custom displays
        '
        Me.pnlMeasure.Location = New System.Drawing.Point(150, 40)
        Me.pnlMeasure.Size = New System.Drawing.Size(665, 120)
        Me.pnlCustom.Location = New System.Drawing.Point(150, 40)
        Me.pnlCustom.Size = New System.Drawing.Size(665, 300)
        Me.pnlCustom.Visible = False
        For i As Integer = 0 To 3
            mMeasure(i) = MakeDisplay(pnlMeasure, 160, 112)
        Next
        For i As Integer = 0 To 19
            mCustom(i) = MakeDisplay(pnlCustom, 127, 70)
            ' Name and units 20 px high, so that the value has the 30 px between them.
            For Each lPart As System.Windows.Forms.Control In mCustom(i).Controls
                If lPart.Dock <> System.Windows.Forms.DockStyle.Fill Then lPart.Height = 20
            Next
        Next
        '
        'pnlGraphs: the live graphs
        '
        Me.pnlGraphs.Location = New System.Drawing.Point(150, 162)
        Me.pnlGraphs.Size = New System.Drawing.Size(665, 180)
        For i As Integer = 0 To 2
            mGraphs(i) = New Mooseworks.Trend.TrendGraph
            mGraphs(i).Size = New System.Drawing.Size(214, 175)
            mGraphs(i).BufferSize = 1800
            mGraphs(i).Title = New Mooseworks.Trend.Title(True, "", New System.Drawing.Font("Verdana", 8.0!), System.Drawing.Color.Black)
            mGraphs(i).XAxis.MajorDivisions = 2
            mGraphs(i).YLeftAxis.Decimals = 1
            mGraphs(i).Plots = New Mooseworks.Trend.Plot() {New Mooseworks.Trend.Plot(System.Drawing.Color.Red, True, Mooseworks.Trend.PlotType.Line, "", 0, Mooseworks.Trend.Symbol.None, Nothing, 1, 0.0R, 10.0R, System.Drawing.Color.Red, System.Drawing.Color.Red, False, False)}
            Me.pnlGraphs.Controls.Add(mGraphs(i))
        Next
        '
        'pnlSetPoints: the set points that CirasLcsSettings.UpdateStdControls fills
        '
        Me.pnlSetPoints.Location = New System.Drawing.Point(150, 345)
        Me.pnlSetPoints.Size = New System.Drawing.Size(665, 178)
        Me.Label9 = MakeSetPoint("CO2r set")
        Me.Label40 = MakeSetPoint("H2Or set")
        Me.Label25 = MakeSetPoint("Flow")
        Me.Label26 = MakeSetPoint("Leaf area")
        Me.Label52 = MakeSetPoint("Light")
        Me.Label69 = MakeSetPoint("Tcuv set")
        Me.Label75 = MakeSetPoint("Tleaf set")
        Me.Label177 = MakeSetPoint("CFM CO2r set")
        Me.Label159 = MakeSetPoint("CFM H2Or set")
        Me.Label389 = MakeSetPoint("CFM flow")
        Me.Label27 = MakeSetPoint("CFM leaf area")
        Me.CO2rSetI = MakeSetPoint("Insect CO2r set")
        Me.H2OrSetI = MakeSetPoint("Insect H2Or set")
        Me.FlowCuvSetI = MakeSetPoint("Insect flow")
        Me.InsWtSet = MakeSetPoint("Insect weight set")
        Me.InsWtVal = MakeSetPoint("Insect weight")
        Me.Label405 = MakeSetPoint("SRC max dCO2")
        Me.Label395 = MakeSetPoint("SRC max time")
        Me.Label391 = MakeSetPoint("CPY max dCO2")
        Me.Label392 = MakeSetPoint("CPY max time")
        Me.Label388 = MakeSetPoint("")
        Me.Label387 = MakeSetPoint("Tsurface set")
        Me.Label399 = MakeSetPoint("STP Tsurface")
        Me.Label385 = MakeSetPoint("STP units")
        Me.Label386 = MakeSetPoint("STP units")
        Me.Label394 = MakeSetPoint("STP units")
        Me.Label235 = MakeSetPoint("CPY units")
        Me.Label236 = MakeSetPoint("CPY units")
        Me.Label237 = MakeSetPoint("CPY units")
        '
        'LblStatusBar1
        '
        Me.LblStatusBar1.BackColor = System.Drawing.Color.White
        Me.LblStatusBar1.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.LblStatusBar1.Location = New System.Drawing.Point(150, 526)
        Me.LblStatusBar1.Size = New System.Drawing.Size(665, 24)
        '
        'MainForm
        '
        Me.BackColor = System.Drawing.Color.FromArgb(217, 231, 242)
        Me.ClientSize = New System.Drawing.Size(1020, 551)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.pnlLeft)
        Me.Controls.Add(Me.pnlMeasure)
        Me.Controls.Add(Me.pnlCustom)
        Me.Controls.Add(Me.pnlGraphs)
        Me.Controls.Add(Me.pnlSetPoints)
        Me.Controls.Add(Me.LblStatusBar1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "MainForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Location = New System.Drawing.Point(0, 0)
        Me.Text = gAppName
        Me.ResumeLayout(False)

    End Sub

    Private Function MakeKey(ByVal aKey As Integer, ByVal aText As String) As System.Windows.Forms.Label
        Dim lKey As New System.Windows.Forms.Label
        lKey.Name = "btn" & aKey
        lKey.Font = New System.Drawing.Font("Verdana", 18.0!)
        lKey.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        lKey.Location = New System.Drawing.Point(3, aKey * 66 - 40)
        lKey.Size = New System.Drawing.Size(196, 34)
        lKey.Text = aText
        lKey.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Panel1.Controls.Add(lKey)
        Return lKey
    End Function

    Private Function MakeButton(ByVal aText As String) As System.Windows.Forms.Button
        Dim lButton As New System.Windows.Forms.Button
        lButton.BackColor = System.Drawing.Color.FromArgb(217, 231, 242)
        lButton.Font = New System.Drawing.Font("Verdana", 10.0!)
        lButton.Size = New System.Drawing.Size(136, 54)
        lButton.Text = aText
        Me.pnlLeft.Controls.Add(lButton)
        Return lButton
    End Function

    Private Function MakeDisplay(ByVal aPanel As System.Windows.Forms.Control, ByVal aWidth As Integer, ByVal aHeight As Integer) As VelreNo.Windows.Forms.VellabexLabel
        Dim lDisplay As New VelreNo.Windows.Forms.VellabexLabel
        lDisplay.Size = New System.Drawing.Size(aWidth, aHeight)
        aPanel.Controls.Add(lDisplay)
        Return lDisplay
    End Function

    ' A caption and its value label, side by side.
    Private Function MakeSetPoint(ByVal aCaption As String) As System.Windows.Forms.Label
        Dim lCaption As New System.Windows.Forms.Label
        lCaption.Font = New System.Drawing.Font("Verdana", 8.0!)
        lCaption.Size = New System.Drawing.Size(108, 17)
        lCaption.Text = aCaption
        lCaption.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Dim lValue As New System.Windows.Forms.Label
        lValue.Font = New System.Drawing.Font("Verdana", 8.0!, System.Drawing.FontStyle.Bold)
        lValue.Size = New System.Drawing.Size(44, 17)
        Me.pnlSetPoints.Controls.Add(lCaption)
        Me.pnlSetPoints.Controls.Add(lValue)
        Return lValue
    End Function

    Friend WithEvents SerialPort1 As System.IO.Ports.SerialPort
    Friend WithEvents TimerEvent As System.Windows.Forms.Timer
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btn1, btn2, btn3, btn4, btn5, btn6, btn7, btn8 As System.Windows.Forms.Label
    Friend WithEvents pnlLeft As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents btnCheckCal, btnRecal, btnMidcal, btnMaxcal, btnLEDcal, btnPARcal, btnStoreDb, btnFirmware As System.Windows.Forms.Button
    Friend WithEvents pnlMeasure, pnlCustom, pnlGraphs, pnlSetPoints As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents LblStatusBar1 As System.Windows.Forms.Label
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Label9, Label25, Label26, Label27, Label40, Label52, Label69, Label75, Label159, Label177, Label235, Label236, Label237 As System.Windows.Forms.Label
    Friend WithEvents Label385, Label386, Label387, Label388, Label389, Label391, Label392, Label394, Label395, Label399, Label405 As System.Windows.Forms.Label
    Friend WithEvents CO2rSetI, H2OrSetI, FlowCuvSetI, InsWtSet, InsWtVal As System.Windows.Forms.Label
End Class
