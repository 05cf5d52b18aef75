' A dialog that drives a calibration run from function keys and plots each incoming PAR reading
' live. Load subscribes MPacReceived to the shared gMPac.CPacketRxed event and Closing removes it
' again. Each received packet's PAR field is parsed, its status code is stored in mStatCode, and
' the value goes to UpdateGraph. Form key presses and button clicks all pass through AllKeyDown,
' where F2 starts a run by setting mCalState to 0. UpdateGraph then advances mCalState and shows
' the state in the graph title.
Imports System.ComponentModel

Public Class LEDcalibrationDlg
    ''' <summary>
    ''' Latest status code from a received packet, or -1 until the first one arrives. UpdateGraph
    ''' checks it for 64 and 65 while a run is in progress.
    ''' </summary>
    Dim mStatCode As Integer
    ''' <summary>
    ''' -1 not started, 0 just started, 1 in progress, 2 and 3 the two end states. Only F2 puts it
    ''' back to 0.
    ''' </summary>
    Dim mCalState As Integer = -1

    Private Sub LEDcalibrationDlg_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' Without this, the shared gMPac would keep calling MPacReceived on a closed form.
        RemoveHandler gMPac.CPacketRxed, AddressOf MPacReceived
    End Sub
    Private Sub LEDcalibrationDlg_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.ClientSize = New Size(1020, 551)   ' under Mono the Designer's ClientSize comes out 19 px short
        AddHandler gMPac.CPacketRxed, AddressOf MPacReceived
        btnF1.Enabled = True
        btnF2.Enabled = True
        btnF8.Enabled = True

        ' AllKeyDown has no case for F3 to F7, so those keys only beep.
        btnF3.Enabled = False
        btnF4.Enabled = False
        btnF5.Enabled = False
        btnF6.Enabled = False
        btnF7.Enabled = False

        Graph1.Title.Text = String.Format("PAR = 0 (μmol m-2 s-1)        Calibration Not Started")
        mStatCode = -1
    End Sub
    Private Sub AllKeyDown(ByVal aKey As System.Windows.Forms.Keys)
        Select Case aKey
            Case Keys.F1
                ' On a modal dialog this closes the form once the handler returns, which runs the
                ' Closing handler. The command is still queued first.
                Me.DialogResult = Windows.Forms.DialogResult.Cancel
                gMainForm.QueXmitCmd(gTransientSettings.BuildS9Line(1))
            Case Keys.F2
                gMainForm.QueXmitCmd(gTransientSettings.BuildS9Line(4))
                Graph1.Title.Text = String.Format("PAR = (μmol m-2 s-1)        Calibration Started")
                ' The next UpdateGraph call shows "Calibration Started" once and then moves the
                ' state to 1.
                mCalState = 0
            Case Keys.F8
                Dim dlg As New HelpDlg(HelpDlg.ETopics.eLEDCalibration)
                dlg.ShowDialog()
            Case Else
                ' KeyData includes modifiers, so Shift+F2, for example, does not match Keys.F2 and
                ' lands here.
                MessageBeep(-1)
        End Select
    End Sub
    Private Sub LEDcalibrationDlg_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        AllKeyDown(e.KeyData)
    End Sub
    Private Sub btnF1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnF1.Click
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
    Private Sub btnF8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnF8.Click
        AllKeyDown(Keys.F8)
    End Sub
    ''' <summary>
    ''' Despite its name, this handles KeyDown only for buttons F3 to F7.
    ''' </summary>
    Private Sub btnF1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles btnF3.KeyDown, btnF4.KeyDown, btnF5.KeyDown, btnF6.KeyDown, btnF7.KeyDown
        AllKeyDown(e.KeyData)
    End Sub
    Public Sub UpdateGraph(ByVal aVal As Double)
        ' A Static local keeps its value between calls on this dialog. F2 does not reset it, so
        ' the x position keeps rising across runs.
        Static mCount As Double = 0
        ' One-element arrays, because AddPoint is called with arrays.
        Dim x(0), y(0) As Double

        x(0) = mCount
        y(0) = aVal
        mCount += 1
        Graph1.SuspendLayout()

        Graph1.AddPoint(x, y)

        Dim stateString As String = ""
        Select Case mCalState
            Case -1
                stateString = "Calibration Not Started"
            Case 0
                stateString = "Calibration Started"
                mCalState = 1
            Case 1
                stateString = "Calibration in Progress"
                ' The status is checked only in state 1. For example, status 64 on packet n sets
                ' the state to 2, but this call still shows "in Progress". "succeeded" appears
                ' from packet n+1.
                If (mStatCode = 64) Then
                    mCalState = 2
                ElseIf (mStatCode = 65) Then
                    mCalState = 3
                End If
            Case 2
                stateString = "Calibration succeeded."
            Case 3
                stateString = "Calibration failed."
        End Select


        Graph1.Title.Text = String.Format("PAR = {0} (μmol m-2 s-1)        {1}", aVal, stateString)
        With Graph1.XAxis
            ' mCount is already incremented here. With MaxValue 100, the point at x 99 makes
            ' mCount 100, so the axis becomes 100 to 200. The window jumps by 100 rather than
            ' scrolling point by point.
            If (mCount >= .MaxValue) Then
                .MaxValue = mCount + (100)
                .MinValue = .MaxValue - (100)
            End If
        End With
        Graph1.ResumeLayout()
    End Sub
    Private Sub MPacReceived(ByVal aData As CirasTxPacket)
        ' Typically M PAR PBat
        Dim PAR As Double

        PAR = 0
        ' If the field is missing or does not parse, the exception is logged, mStatCode keeps its
        ' old value and nothing is plotted.
        Try
            Dim str2 As String = _
                aData.FieldVal(CirasTxPacket.EFields.eParF)
            PAR = Double.Parse(str2)
            mStatCode = aData.StatusCode
            UpdateGraph(PAR)
        Catch ex As Exception
            Ciras3_LCS.LogFile.DebugLogWriteLine("LedCalDlg.MPacRx: exception " + ex.Message, ETrace.eShowErrors)
        End Try
    End Sub
    Private Sub EPacReceived(ByVal aData As CirasTxPacket)
        Dim msg As String, strCode As String
        Try
            strCode = aData.FieldVal(CirasTxPacket.EFields.eScanMode) 'aka STATCODE in our case
            mStatCode = Integer.Parse(strCode)
            Select Case mStatCode
                Case "50"
                    msg = "Calibration finished." + vbNewLine + "Max C found and stored for use."
                    ' Shown modally, so packet handling on this thread waits until the user
                    ' dismisses it.
                    Dim aDlg As New OKDlg(msg, "CIRAS-3") : aDlg.ShowDialog() : aDlg.Dispose()
                    LogFile.DebugLogWriteLineTS("Max C found and stored", ETrace.eShowInfo)
                Case "51"
                    msg = "Calibration finished." + vbNewLine + "Max C not found. Please restart."
                    btnF2.Enabled = True
                    Dim aDlg As New OKDlg(msg, "CIRAS-3") : aDlg.ShowDialog() : aDlg.Dispose()
                    LogFile.DebugLogWriteLineTS("Max C not found", ETrace.eShowInfo)
            End Select
        Catch ex As Exception
            Ciras3_LCS.LogFile.DebugLogWriteLine("LedCalDlg.EPacRx: exception " + ex.Message, ETrace.eShowErrors)
        End Try
    End Sub
    Private Sub btnOK_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)

    End Sub
    Private Sub btn2_ParentChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnF2.ParentChanged


    End Sub
End Class
