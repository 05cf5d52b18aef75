''' <summary>
''' A dialog that walks the instrument through a mid-point CO2 calibration over the serial link,
''' driven by function keys and by packets from gCPac. Key presses and button clicks all go to
''' AllKeyDown, which writes single-character commands to gMainForm.SerialPort1 and advances
''' m_CalibMode. CPacReceived sorts replies by field count: it enables the next button, plots
''' readings through UpdateGraph and shows the calculated factors. The packet handler is attached on
''' Load and removed on Closing, so packets reach the form only while it is open. The expected order
''' is F2 to start, F4 once readings arrive, then F5 to accept or F1 to quit.
''' </summary>
Public Class MidcalibrationDlg

    Public Enum EMIDCALIBMODE
        eNotStarted = 0
        eCO2Started
        eCO2Steady
        eCO2Accepted
    End Enum
    ''' <summary>
    ''' Progress state shared by the key handler and the packet handler: F2 sets started, F4 sets
    ''' steady, and a confirmation packet whose error field is not 3 sets accepted.
    ''' </summary>
    Public m_CalibMode As EMIDCALIBMODE = EMIDCALIBMODE.eNotStarted

    Private Sub MidcalibrationDlg_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' Removing the handler here stops gCPac from calling into a dialog that has closed; Load
        ' and Closing must stay paired.
        RemoveHandler gCPac.CPacketRxed, AddressOf Me.CPacReceived
    End Sub

    Private Sub MidcalibrationDlg_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.ClientSize = New Size(1020, 551)   ' under Mono the Designer's ClientSize comes out 19 px short

        AddHandler gCPac.CPacketRxed, AddressOf Me.CPacReceived

        ' Only F2 is usable at first; CPacReceived enables F4 and F5 later, as readings and
        ' confirmations arrive.
        Me.btnF2.Enabled = True
        Me.btnF3.Enabled = False
        Me.btnF4.Enabled = False
        Me.btnF5.Enabled = False
        Me.btnF6.Enabled = False
        Me.btnF7.Enabled = False
    End Sub

    ''' <summary>
    ''' Single dispatcher for keyboard and button input; the Enabled flags act as each step's guard,
    ''' so a disabled step beeps instead of sending anything.
    ''' </summary>
    Private Sub AllKeyDown(ByVal aKey As Keys)

        Select Case aKey
            Case Keys.F1
                Me.DialogResult = DialogResult.Cancel
                ' After a factor has been calculated F1 sends "5" to decline it; at any earlier
                ' point it sends "Q" to quit the running calibration.
                If m_CalibMode = EMIDCALIBMODE.eCO2Accepted Then
                    gMainForm.SerialPort1.Write("5")
                    LogFile.DebugLogWriteLine("Not use new calib sent(5)", ETrace.eShowErrors)
                Else
                    gMainForm.SerialPort1.Write("Q")
                    LogFile.DebugLogWriteLine("Quit calib sent(Q)", ETrace.eShowErrors)
                End If


            Case Keys.F2
                If Me.btnF2.Enabled = True Then
                    'start cal
                    m_CalibMode = EMIDCALIBMODE.eCO2Started
                    ' F2 disables itself at once so that a second press cannot send another start
                    ' command.
                    Me.btnF2.Enabled = False
                    Me.btnF3.Enabled = False
                    Me.btnF4.Enabled = False
                    gMainForm.SendStartCal(9999, gCalH2O)
                Else
                    NativeAPI.MessageBeep(-1)
                End If

            Case Keys.F3
                NativeAPI.MessageBeep(-1)

            Case Keys.F4
                If Me.btnF4.Enabled = True Then
                    'do data steady function and set factor.
                    Me.btnF4.Enabled = False
                    ' F4 is enabled only by a reading that arrives in the started state; once it
                    ' moves the mode to steady, later readings no longer re-enable it.
                    If m_CalibMode = EMIDCALIBMODE.eCO2Started Then
                        gMainForm.SerialPort1.Write("1")
                        m_CalibMode = EMIDCALIBMODE.eCO2Steady
                        LogFile.DebugLogWriteLine("Calib co2 steady sent", ETrace.eShowErrors)
                    Else
                        NativeAPI.MessageBeep(-1)
                    End If
                Else
                    NativeAPI.MessageBeep(-1)
                End If

            Case Keys.F5
                If Me.btnF5.Enabled = True Then
                    ' Accepting sends "4" and closes the dialog, with Cancel as the result just as
                    ' on F1.
                    gMainForm.SerialPort1.Write("4")
                    Me.DialogResult = DialogResult.Cancel
                    LogFile.DebugLogWriteLine("Calib accepted sent", ETrace.eShowErrors)
                Else
                    NativeAPI.MessageBeep(-1)
                End If

            Case Keys.F8
                Dim aHelpDW As New HelpDlg(HelpDlg.ETopics.eMidC)
                aHelpDW.ShowDialog()

            Case Keys.F6, Keys.F7
                NativeAPI.MessageBeep(-1)

            Case Else

        End Select

    End Sub

    Private Sub btnF1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        AllKeyDown(Keys.F1)
    End Sub

    Private Sub btnF2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnF2.Click
        AllKeyDown(Keys.F2)
    End Sub

    Private Sub btnF3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnF3.Click
        AllKeyDown(Keys.F3)
    End Sub

    Private Sub btnF4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnF4.Click
        AllKeyDown(Keys.F4)
    End Sub

    Private Sub btnF5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnF5.Click
        AllKeyDown(Keys.F5)
    End Sub

    Private Sub btnF6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnF6.Click
        AllKeyDown(Keys.F6)
    End Sub

    Private Sub btnF7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnF7.Click
        AllKeyDown(Keys.F7)
    End Sub

    Private Sub btnF8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        AllKeyDown(Keys.F8)
    End Sub

    Private Sub btnF1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) _
            Handles btnF6.KeyDown, btnF3.KeyDown, btnF7.KeyDown
        ' Only F3, F6 and F7 route their KeyDown here; e.KeyData carries modifier flags, so a key
        ' pressed with Shift or Ctrl falls into Case Else and is ignored.
        AllKeyDown(e.KeyData)
    End Sub

    Private Sub MidcalibrationDlg_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) _
        Handles MyBase.KeyDown
        AllKeyDown(e.KeyData)
    End Sub

    Public Sub AbortCalibration()
        Dim aOKDlg As OKDlg
        Dim aStr As String = "Calibration value out of range. Aborting calibration."

        aOKDlg = New OKDlg(aStr, "CIRAS-3")
        aOKDlg.ShowDialog()
        ' Setting DialogResult closes the modal dialog.
        Me.DialogResult = DialogResult.Cancel
    End Sub
    ''' <summary>
    ''' Adds one reference/analyser pair per call and scrolls the x axis forward in steps of 100
    ''' once the points reach its right edge.
    ''' </summary>
    Public Sub UpdateGraph(ByVal aExpected As Double, ByVal aRefVal As Double, ByVal aAnaVal As Double)
        ' The Static counter keeps its value between calls on this dialog instance, so each point
        ' is plotted one step to the right of the previous one.
        Static nPoint As Double = 0
        Dim dblDateTime(1) As Double
        Dim dblVal(1) As Double


        nPoint = nPoint + 1

        ' Both series share the same x position, so each reference value sits directly above or
        ' below its analyser value.
        dblDateTime(0) = nPoint
        dblDateTime(1) = nPoint

        dblVal(0) = aRefVal
        dblVal(1) = aAnaVal


        Me.Graph1.SuspendLayout()
        Me.Graph1.AddPoint(dblDateTime, dblVal)

        Select Case m_CalibMode
            Case EMIDCALIBMODE.eCO2Started, EMIDCALIBMODE.eCO2Steady
                Me.Graph1.Title.Text = String.Format("CO2r {0}   CO2a {1}", aRefVal, aAnaVal)
            Case Else
        End Select

        ' Example: with MaxValue 100, the 100th point sets the range to 100–200, and the next
        ' shift comes at point 200.
        If nPoint >= Me.Graph1.XAxis.MaxValue Then
            Me.Graph1.XAxis.MinValue = nPoint
            Me.Graph1.XAxis.MaxValue = nPoint + 100
        End If
        Me.Graph1.ResumeLayout()

    End Sub
    Private Sub CPacReceived(ByVal aData As CirasTxPacket)
        ' Packets are told apart only by their field count: 9 is setup (logged only), 10 a reading
        ' and 6 a confirmation.
        Select Case aData.FieldCount
            Case 9  'calib setup
                LogFile.DebugLogWriteLineTS("Rxed Mid C calib setup", ETrace.eShowErrors)

            Case 10  'calib reading
                LogFile.DebugLogWriteLineTS("Rxed Mid C calib std", ETrace.eShowErrors)
                ' Any reading means the calibration is already running, so F2 stays off even if
                ' the start came from elsewhere.
                Me.btnF2.Enabled = False    'cal started
                If m_CalibMode = EMIDCALIBMODE.eCO2Started Then
                    Me.btnF4.Enabled = True
                End If
                Select Case m_CalibMode
                    Case EMIDCALIBMODE.eCO2Started, EMIDCALIBMODE.eCO2Steady
                        UpdateGraph(aData(1), aData(2), aData(3))
                    Case Else
                End Select

            Case 6  'calib conf
                LogFile.DebugLogWriteLineTS("Rxed Mid C calib conf", ETrace.eShowErrors)
                ' anErr defaults to 3, so an error field that cannot be parsed is handled the same
                ' as a reported 3 and aborts the calibration.
                Dim anErr As Double = 3
                Try
                    anErr = Double.Parse(aData(1))
                Catch ex As Exception
                    LogFile.DebugLogWriteLine("Exception parsing Calib_CONF", ETrace.eShowErrors)
                End Try
                If anErr = 3 Then
                    AbortCalibration()
                Else
                    m_CalibMode = EMIDCALIBMODE.eCO2Accepted
                    Me.btnF4.Enabled = False
                    Me.btnF5.Enabled = True
                    ' Fields 2 to 4 hold the old, calculated and factory factors, which the user
                    ' sees before choosing F5 to accept or F1 to decline.
                    lblResultsString.Text = String.Format("old factor:{0},  calculated factor:{1},  factory factor:{2}", _
                                    aData(2), aData(3), aData(4))
                End If
            Case Else
                LogFile.DebugLogWriteLineTS("Unknown Mid C Calib packet Rxed", ETrace.eShowErrors)
        End Select
    End Sub

    Private Sub btnOK_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
    End Sub
End Class
