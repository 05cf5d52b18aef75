' Runs a recalibration dialog for CO2 and H2O, driven by function keys and by packets arriving
' from gCPac. F2 or F3 clamps the entered targets, stores them in gCalCO2 and gCalH2O, and asks
' gMainForm to start the run. Display-data packets are plotted and unlock F4, which sends the
' steady command. A confirmation packet then shows current versus new factors and unlocks F5 and
' F6. m_CalibMode carries the stage between the key handler and the packet handler, and the
' Enabled state of the F-buttons acts as the guard for which keys may act.
Imports System.ComponentModel

Public Class RecalibrationDlg
    ''' <summary>
    ''' Stages of one calibration run, advanced by AllKeyDown and CPacReceived; UpdateGraph and the
    ''' quit path read the stage to choose the title text and the serial command.
    ''' </summary>
    Public Enum ECALIBMODE
        eNotStarted = 0
        eCO2Started
        eCO2Steady
        eCO2Accepted
        eH2OStarted
        eH2OSteady
        eH2OAcepted
    End Enum
    ''' <summary>
    ''' Starts at eNotStarted. Only the Started and Steady stages produce graph updates, and the two
    ''' Accepted stages change what F1 sends.
    ''' </summary>
    Public m_CalibMode As ECALIBMODE = ECALIBMODE.eNotStarted
    ''' <summary>
    ''' Current reference and analyser factors for CO2 (C) and H2O (H), filled from the nine-field
    ''' setup packet and shown beside the new factors.
    ''' </summary>
    Private m_CurRefC, m_CurRefH As Double
    Private m_CurAnC, m_CurAnH As Double
    ''' <summary>
    ''' New factors from the six-field confirmation packet, displayed with four decimals.
    ''' </summary>
    Private m_NewRefC, m_NewRefH As Double
    Private m_NewAnC, m_NewAnH As Double

    Private Sub RecalibrationDlg_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' Detaches the handler added in Load; without this the shared gCPac would keep calling
        ' CPacReceived on a closed form.
        RemoveHandler gCPac.CPacketRxed, AddressOf Me.CPacReceived

    End Sub

    Private Sub RecalibrationDlg_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' Every key that reaches the form's KeyDown is routed through AllKeyDown, so the F-keys
        ' drive the same actions as the buttons.
        AllKeyDown(e.KeyData)

    End Sub

    Private Sub RecalibrationDlg_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.ClientSize = New Size(1020, 551)   ' under Mono the Designer's ClientSize comes out 19 px short
        ' Subscribed here and removed in Closing, so packets are processed only while this dialog
        ' is open.
        AddHandler gCPac.CPacketRxed, AddressOf Me.CPacReceived
        ' Initially only quit, the two start keys and help are allowed; F4 to F6 unlock later as
        ' packets arrive.
        btnF1.Enabled = True
        btnF2.Enabled = True
        btnF3.Enabled = True
        btnF8.Enabled = True

        btnF4.Enabled = False
        btnF5.Enabled = False
        btnF6.Enabled = False
        btnF7.Enabled = False
        ' Prefills the boxes with the last targets used, which F2 and F3 write back after
        ' clamping.
        tbCO2.Text = gCalCO2
        tbH2O.Text = gCalH2O
        tbCO2.Focus()
    End Sub

    ''' <summary>
    ''' Dispatches the function keys. Most action keys first check their button's Enabled flag, so a
    ''' key pressed out of sequence only beeps.
    ''' </summary>
    Private Sub AllKeyDown(ByVal aKey As Keys)
        Select Case aKey
            Case Keys.F1 'Quit 
                ' After a confirmation packet the new factors are pending, so quitting sends the
                ' use-current command instead of the plain quit command.
                If m_CalibMode = ECALIBMODE.eCO2Accepted OrElse m_CalibMode = ECALIBMODE.eH2OAcepted Then
                    Dim lNewdlg As New OKDlg("Rejected new calibration.", "CIRAS-3")
                    lNewdlg.ShowDialog()
                    gMainForm.SerialPort1.Write("5") '5
                    LogFile.DebugLogWriteLine("sent 5 use current", ETrace.eShowErrors)
                Else
                    gMainForm.SerialPort1.Write("Q") ' Q
                    LogFile.DebugLogWriteLineTS("User quit recalibration", ETrace.eShowAll)
                End If
                ' Setting DialogResult closes the modal dialog, which raises Closing and detaches
                ' the packet handler.
                Me.DialogResult = Windows.Forms.DialogResult.Cancel


            Case Keys.F2 'Start CO2 
                If btnF2.Enabled Then
                    ' The mode is set before sending, so the first display-data packet finds
                    ' eCO2Started and unlocks F4.
                    m_CalibMode = ECALIBMODE.eCO2Started 'START_CO2
                    ' Locks both start keys and the inputs so the targets cannot change during the
                    ' run.
                    btnF2.Enabled = False
                    btnF3.Enabled = False
                    btnF4.Enabled = False
                    btnF5.Enabled = False
                    tbCO2.Enabled = False
                    chkbCO2Internal.Enabled = False
                    tbH2O.Enabled = False
                    chkbH2O.Enabled = False
                    Dim lCO2, lH2O As Double
                    Try
                        ' The CO2 target is clamped to 1..2000: for example '2500' becomes 2000,
                        ' '0.5' becomes 1, and unparseable text falls back to 100.
                        lCO2 = Double.Parse(tbCO2.Text)
                        If lCO2 > 2000 Then
                            lCO2 = 2000
                        End If
                        If lCO2 < 1 Then
                            lCO2 = 1
                        End If
                    Catch ex As Exception
                        lCO2 = 100
                    End Try
                    ' The clamped value is written back, so the box shows what is actually sent.
                    tbCO2.Text = lCO2
                    gCalCO2 = lCO2
                    Try
                        ' The H2O target is clamped to 10..75: '5' becomes 10, '80' becomes 75,
                        ' and unparseable text becomes 10.
                        lH2O = Double.Parse(tbH2O.Text)
                        If lH2O < 10 Then
                            lH2O = 10
                        End If
                        If lH2O > 75 Then
                            lH2O = 75
                        End If
                    Catch ex As Exception
                        lH2O = 10
                    End Try
                    tbH2O.Text = lH2O
                    gCalH2O = lH2O
                    ' Both targets are sent whichever gas is being calibrated.
                    gMainForm.SendStartCal(gCalCO2, gCalH2O)
                Else
                    NativeAPI.MessageBeep(-1)
                End If

            Case Keys.F3 'Start H2O
                If btnF3.Enabled Then
                    ' Same sequence as F2 but for H2O; it also rescales the graph for millibar
                    ' values.
                    m_CalibMode = ECALIBMODE.eH2OStarted ' START_H2O
                    btnF2.Enabled = False
                    btnF3.Enabled = False
                    btnF4.Enabled = False
                    btnF5.Enabled = False
                    tbCO2.Enabled = False
                    chkbCO2Internal.Enabled = False
                    tbH2O.Enabled = False
                    chkbH2O.Enabled = False
                    Graph1.SuspendLayout()
                    Graph1.Title.Text = "H2O (mb)"
                    ' The Y range of 0 to 75 matches the H2O target ceiling of 75.
                    Graph1.YLeftAxis.MaxValue = 75
                    Graph1.YLeftAxis.MinValue = 0
                    Graph1.ResumeLayout()
                    Dim lCO2, lH2O As Double
                    Try
                        lCO2 = Double.Parse(tbCO2.Text)
                        If lCO2 > 2000 Then
                            lCO2 = 2000
                        End If
                        If lCO2 < 1 Then
                            lCO2 = 1
                        End If
                    Catch ex As Exception
                        lCO2 = 100
                    End Try
                    tbCO2.Text = lCO2
                    gCalCO2 = lCO2
                    Try
                        lH2O = Double.Parse(tbH2O.Text)
                        If lH2O < 10 Then
                            lH2O = 10
                        End If
                        If lH2O > 75 Then
                            lH2O = 75
                        End If
                    Catch ex As Exception
                        lH2O = 10
                    End Try
                    tbH2O.Text = lH2O
                    gCalH2O = lH2O
                    gMainForm.SendStartCal(gCalCO2, gCalH2O)
                Else
                    NativeAPI.MessageBeep(-1)
                End If

            Case Keys.F4 'Data Steady
                ' F4 is enabled only by a display-data packet received in a Started stage, and it
                ' is disabled again here so the steady command is sent once per run.
                If btnF4.Enabled Then
                    btnF4.Enabled = False
                    ' Sends the steady command for the gas in progress and moves to Steady; the
                    ' graph keeps updating until the confirmation packet arrives.
                    If m_CalibMode = ECALIBMODE.eCO2Started Then
                        gMainForm.SerialPort1.Write("1") ' 1
                        m_CalibMode = ECALIBMODE.eCO2Steady
                        LogFile.DebugLogWriteLine("Calib co2 steady sent", ETrace.eShowAll)
                    ElseIf m_CalibMode = ECALIBMODE.eH2OStarted Then
                        gMainForm.SerialPort1.Write("2") ' 2
                        m_CalibMode = ECALIBMODE.eH2OSteady
                        LogFile.DebugLogWriteLine("Calib h2o steady sent", ETrace.eShowAll)
                    Else
                        NativeAPI.MessageBeep(-1)
                    End If
                Else
                    NativeAPI.MessageBeep(-1)
                End If

            Case Keys.F5 'Accept cal
                ' F5 is enabled only after a confirmation packet has filled in the new factors.
                If btnF5.Enabled Then
                    Dim lNewdlg As New OKDlg("Accepted new calibration.", "CIRAS-3")
                    lNewdlg.ShowDialog()
                    gMainForm.SerialPort1.Write("4") ' 4
                    Me.DialogResult = Windows.Forms.DialogResult.Cancel
                    LogFile.DebugLogWriteLineTS("User accepts recalibration", ETrace.eShowInfo)
                Else
                    NativeAPI.MessageBeep(-1)
                End If

            Case Keys.F6 'Factory cal
                ' Has the same precondition as F5, but gives no beep when disabled.
                If btnF6.Enabled Then
                    Dim lNewdlg As New OKDlg("Using factory calibration factors.", "CIRAS-3")
                    lNewdlg.ShowDialog()
                    gMainForm.SerialPort1.Write("6") ' 6
                    Me.DialogResult = Windows.Forms.DialogResult.Cancel
                    LogFile.DebugLogWriteLineTS("User uses factory calibration", ETrace.eShowInfo)
                End If
            Case Keys.F8 'Help
                Dim newdlg As New HelpDlg(HelpDlg.ETopics.eRecal)
                newdlg.ShowDialog()

            Case Keys.F7
                ' Nothing here enables btnF7, so F7 always beeps.
                NativeAPI.MessageBeep(-1)
        End Select
    End Sub

    ''' <summary>
    ''' Lets Enter toggle the checkbox as well.
    ''' </summary>
    Private Sub chkbCO2Internal_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chkbCO2Internal.KeyDown
        If e.KeyCode = Keys.Enter Then
            chkbCO2Internal.Checked = Not chkbCO2Internal.Checked
        End If
    End Sub

    Private Sub chkbH2O_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chkbH2O.KeyDown
        If e.KeyCode = Keys.Enter Then
            chkbH2O.Checked = Not chkbH2O.Checked
        End If
    End Sub

    ''' <summary>
    ''' Selecting all the text means typing replaces the old target instead of appending to it.
    ''' </summary>
    Private Sub tbH2O_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbH2O.GotFocus
        tbH2O.SelectAll()
    End Sub

    Private Sub tbCO2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbCO2.KeyDown, tbH2O.KeyDown

    End Sub

    ''' <summary>
    ''' Called from CPacReceived when packet contents are bad; shows the message and then closes the
    ''' dialog with Cancel without writing any serial command.
    ''' </summary>
    Public Sub AbortCalibration()
        Dim lmsgtxt As String
        lmsgtxt = "Calibration value out of range. Aborting calibration."
        Dim lNewdlg As New OKDlg(lmsgtxt, "CIRAS-3")
        lNewdlg.ShowDialog()
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    ''' <summary>
    ''' Plots one sample per display-data packet; aExpected appears only in the title text.
    ''' </summary>
    Public Sub UpdateGraph(ByVal aExpected As Double, ByVal aRefVal As Double, ByVal aAnaVal As Double)
        ' A Static local, so the sample counter persists across calls for this dialog instance and
        ' serves as the x coordinate.
        Static an As Double = 0
        Dim loffsetx(1) As Double
        Dim loffsety(1) As Double
        an += 1
        ' Both values share the same x, so reference and analyser are plotted together at each
        ' sample.
        loffsetx(0) = an
        loffsetx(1) = an
        loffsety(0) = aRefVal
        loffsety(1) = aAnaVal
        Graph1.SuspendLayout()
        Graph1.AddPoint(loffsetx, loffsety)
        Select Case m_CalibMode
            Case ECALIBMODE.eCO2Started, ECALIBMODE.eCO2Steady
                Graph1.Title.Text = String.Format("CO2r {0}   CO2a {1}   expected CO2 {2}", aRefVal, aAnaVal, aExpected)
            Case ECALIBMODE.eH2OStarted, ECALIBMODE.eH2OSteady
                Graph1.Title.Text = String.Format("H2Or {0}   H2Oa {1}   expected H2O {2}", aRefVal, aAnaVal, aExpected)
        End Select
        ' Scrolls the x window when the counter reaches its end: if XAxis.MaxValue is 100, sample
        ' 100 sets the axis to 100..200.
        If an >= Graph1.XAxis.MaxValue Then
            Graph1.XAxis.MinValue = an
            Graph1.XAxis.MaxValue = an + 100
        End If
        Graph1.ResumeLayout()
    End Sub

    Private Sub CPacReceived(ByVal aData As CirasTxPacket)
        ' Packets are told apart only by field count: 9 for setup, 10 for display data and 6 for
        ' calibration confirmation.
        Select Case aData.FieldCount
            Case 9 'Setup packet
                Try
                    ' A parse failure aborts the calibration rather than showing partly updated
                    ' current factors. They stay 0 if no setup packet ever arrives.
                    m_CurRefC = Double.Parse(aData(1)) 'ref co2
                    m_CurRefH = Double.Parse(aData(2)) 'ref h20
                    m_CurAnC = Double.Parse(aData(3)) 'an co2 mb
                    m_CurAnH = Double.Parse(aData(4)) 'an h2o mb
                Catch ex As Exception
                    LogFile.DebugLogWriteLine("Exception parsing recalib setup", ETrace.eShowErrors)
                    AbortCalibration()
                    Return
                End Try
                LogFile.DebugLogWriteLineTS("Rxed recalib setup", ETrace.eShowAll)

            Case 10 'displaydata
                LogFile.DebugLogWriteLineTS("Rxed recalib std", ETrace.eShowAll)
                ' Any display-data packet keeps the start keys locked.
                btnF2.Enabled = False
                btnF3.Enabled = False
                ' F4 unlocks only while data is flowing for a started run, not after the steady
                ' command has been sent.
                If m_CalibMode = ECALIBMODE.eCO2Started OrElse m_CalibMode = ECALIBMODE.eH2OStarted Then
                    btnF4.Enabled = True
                End If
                Select Case m_CalibMode
                    Case ECALIBMODE.eCO2Started, ECALIBMODE.eCO2Steady
                        ' Fields 1 to 3 hold the expected, reference and analyser CO2 values, and
                        ' fields 4 to 6 hold the same for H2O.
                        UpdateGraph(aData(1), aData(2), aData(3))
                    Case ECALIBMODE.eH2OStarted, ECALIBMODE.eH2OSteady
                        UpdateGraph(aData(4), aData(5), aData(6))
                    ' In the Accepted stages further data is ignored, so the graph stays on the
                    ' last sample.
                    Case ECALIBMODE.eCO2Accepted

                    Case Else

                End Select
            Case 6 'recalib
                'h 002Recalib_Flow: 2 flw 46.20 46.20 mb 76.838 76.811<cr>
                'h 003Recalib_Co2h20: 1 co2 10.3 13.4<cr>
                'h 004InFlowCtrl_Pump: 2 pump 2000<cr>
                'h 003Recalib_Co2h20: 2 h20 43.0 43.0<cr>
                'Calib_CONF_Co2h20: 1 co2 318.2  318.5 co2mb 0.9671 0.9511
                'Calib_CONF_Co2h20: 2 h2o  27.6   28.3 h2omb 1.4463 1.4308
                Dim Fieldcount As Double = 3
                ' Field 1 selects the gas. If it fails to parse, the default of 3 falls to Case
                ' Else and the run is aborted.
                Try
                    Fieldcount = Double.Parse(aData(1))  '1 = co2  2= h20
                Catch ex As Exception
                    LogFile.DebugLogWriteLine("Exception parsing Calib_CONF", ETrace.eShowErrors)
                End Try

                Select Case Fieldcount
                    Case 1  'co2
                        Try
                            ' The CO2 confirmation reads fields 2 and 4, while the H2O branch
                            ' below reads fields 3 and 5.
                            m_NewRefC = Double.Parse(aData(2))
                            m_NewAnC = Double.Parse(aData(4))
                        Catch ex As Exception
                            LogFile.DebugLogWriteLine("Exception parsing Calib_CONF", ETrace.eShowErrors)
                            AbortCalibration()
                            Return
                        End Try
                        ' "F4" formats 0.9671 as "0.9671".
                        lblNewRef.Text = m_NewRefC.ToString("F4") ' 4 after decimal point
                        lblNewAn.Text = m_NewAnC.ToString("F4")
                        ' The current factors come from the setup packet parsed earlier.
                        lblCurrentRef.Text = m_CurRefC
                        lblCurrentAn.Text = m_CurAnC
                        Dim logtext As String
                        logtext = String.Format("CO2 recal: r={0} a={1}", lblNewRef.Text, lblNewAn.Text)
                        LogFile.DebugLogWriteLineTS(logtext, ETrace.eShowInfo)
                        ' Moving to Accepted stops graph updates and makes F1 send the use-current
                        ' command; F5 and F6 now unlock.
                        m_CalibMode = ECALIBMODE.eCO2Accepted
                        btnF4.Enabled = False
                        btnF5.Enabled = True
                        btnF6.Enabled = True
                    Case 2  'H2O
                        Try
                            m_NewRefH = Double.Parse(aData(3))
                            m_NewAnH = Double.Parse(aData(5))
                        Catch ex As Exception
                            LogFile.DebugLogWriteLine("Exception parsing Calib_CONF", ETrace.eShowErrors)
                            AbortCalibration()
                            Return
                        End Try
                        lblNewRef.Text = m_NewRefH.ToString("F4") ' 4 after decimal point
                        lblNewAn.Text = m_NewAnH.ToString("F4")
                        lblCurrentRef.Text = m_CurRefH
                        lblCurrentAn.Text = m_CurAnH
                        Dim logtext As String
                        logtext = String.Format("H2O recal: r={0} a={1}", lblNewRef.Text, lblNewAn.Text)
                        LogFile.DebugLogWriteLineTS(logtext, ETrace.eShowInfo)
                        m_CalibMode = ECALIBMODE.eH2OAcepted
                        btnF4.Enabled = False
                        btnF5.Enabled = True
                        btnF6.Enabled = True
                    Case Else
                        ' Any gas selector other than 1 or 2 aborts the run.
                        AbortCalibration()
                End Select
            Case Else
                ' Other field counts are only logged, and the stage is left unchanged.
                LogFile.DebugLogWriteLineTS("Unknown Calib packet Rxed, wrong number of fields", ETrace.eShowErrors)
        End Select
    End Sub

    Private Sub tbCO2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbCO2.GotFocus
        ' As with tbH2O, focusing the box selects all its text so typing replaces the target.
        tbCO2.SelectAll()
    End Sub

    Private Sub btnOK_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)

    End Sub


End Class
