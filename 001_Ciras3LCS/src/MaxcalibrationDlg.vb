' Runs a calibration that searches for a maximum CO2 value, plots each reference reading as it
' arrives and reports whether the search succeeded. Load subscribes to the M and E packet events
' and Closing unsubscribes them. F2 switches the CO2 reference mode, queues a settings line and
' sets mCalState to 0. After that, each M packet adds a point through UpdateGraph, which moves the
' state forward. The E handler stores the status code that ends the run: 50 means success and 51
' means failure.
Option Explicit On

Imports System.ComponentModel
Public Class MaxcalibrationDlg
    ''' <summary>
    ''' Load captures this value again, so F1 restores the mode that was in force when the dialog
    ''' opened.
    ''' </summary>
    Private mOldCo2Mode As String = gTransientSettings.CO2ReferenceMode
    ''' <summary>
    ''' Holds the last status from an E packet. It is reset to -1 on Load and on each start, so a
    ''' stale 50 or 51 cannot end a new run.
    ''' </summary>
    Private mStatCode As Integer
    ''' <summary>
    ''' Only F2 sets this field (to 0). After that, only UpdateGraph moves it forward.
    ''' </summary>
    Private mCalState As Integer = -1       '-1='Not Tested',0='Started',1='In Progress',2='Passed',3='Failed'

    Private Sub MaxcalibrationDlg_Closing _
     (ByVal sender As Object, ByVal e As CancelEventArgs) Handles Me.Closing

        ' This must match the AddHandler calls in Load, or packets would keep calling into a
        ' closed form.
        RemoveHandler gMPac.CPacketRxed, AddressOf MPacReceived          'Received Packet from LICOR M pkt
        RemoveHandler gEPac.CPacketRxed, AddressOf EPacReceived          'Received Packet from LICOR E pkt

    End Sub

    Private Sub MaxcalibrationDlg_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.ClientSize = New Size(1020, 551)   ' under Mono the Designer's ClientSize comes out 19 px short

        AddHandler gMPac.CPacketRxed, AddressOf MPacReceived          'Receive Packet from LICOR M pkt
        AddHandler gEPac.CPacketRxed, AddressOf EPacReceived          'Receive Packet from LICOR E pkt

        ' Only F1, F2 and F8 are enabled. The F3–F7 handlers reach AllKeyDown's Case Else and
        ' beep.
        btnF1.Enabled = True
        btnF2.Enabled = True
        btnF8.Enabled = True
        btnF3.Enabled = False
        btnF4.Enabled = False
        btnF5.Enabled = False
        btnF6.Enabled = False
        btnF7.Enabled = False

        Graph1.Title.Text = String.Format("CO2r = 0 (μmol mol-1)        Calibration Not Started")
        mStatCode = -1
        mOldCo2Mode = gTransientSettings.CO2ReferenceMode

    End Sub

    ' Do all key press actions.
    Private Sub AllKeyDown(ByVal aKey As Keys)
        Dim lHelpDlg As HelpDlg

        ' The match is on the full KeyData, so Shift+F2 does not equal Keys.F2 and only beeps.
        Select Case aKey                ' Note: keys are modified by alt/ctrl/shift before getting here.
            Case Keys.F1                ' Cancel
                DialogResult = DialogResult.Cancel
                ' Puts back the saved mode and queues the settings line again, so the change is
                ' sent out before the dialog closes.
                gTransientSettings.CO2ReferenceMode = mOldCo2Mode
                gMainForm.QueXmitCmd(gTransientSettings.BuildS4Line())

            Case Keys.F2                ' Start calibration
                ' F2 stays disabled for the whole run. Only a status of 51 in EPacReceived enables
                ' it again.
                btnF2.Enabled = False

                gTransientSettings.CO2ReferenceMode = "Find C Max for Approximate Control"
                gMainForm.QueXmitCmd(gTransientSettings.BuildS4Line())
                Graph1.Title.Text = String.Format("CO2r = 0 (μmol mol-1)        Calibration Started")
                mStatCode = -1
                mCalState = 0


            Case Keys.F8                ' Context Help
                lHelpDlg = New HelpDlg(HelpDlg.ETopics.eMaxC)
                lHelpDlg.ShowDialog()


            Case Else
                NativeAPI.MessageBeep(-1)
        End Select

    End Sub

    Private Sub MaxcalibrationDlg_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        AllKeyDown(e.KeyData)
    End Sub

    ' Do all From Left
    Private Sub btnF1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) 'Back
        AllKeyDown(Keys.F1)
    End Sub
    Private Sub btnF2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) 'Start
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
    Private Sub btnF1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles _
                         btnF3.KeyDown, btnF4.KeyDown, btnF5.KeyDown, btnF6.KeyDown, btnF7.KeyDown
        AllKeyDown(e.KeyData)
    End Sub

    ''' <summary>
    ''' Each call plots one point at a Static x counter that keeps its value between calls. The
    ''' title shows the state before this call's transition. State 0 displays "Started" and becomes
    ''' 1. State 1 displays "in Progress" and becomes 2 or 3 once mStatCode is 50 or 51. The
    ''' following point then shows the result.
    ''' </summary>
    Public Sub UpdateGraph(ByVal aCr As Double)

        Static xpoint As Double = 0
        Dim lPlotX(0) As Double
        Dim lPlotY(0) As Double
        Dim CalState As String


        lPlotX(0) = xpoint
        lPlotY(0) = aCr

        xpoint += 1

        Graph1.SuspendLayout()
        Graph1.AddPoint(lPlotX, lPlotY)
        CalState = ""
        Select Case mCalState
            Case -1
                CalState = "Calibration Not Started"
            Case 0
                CalState = "Calibration Started"
                mCalState = 1
            Case 1
                CalState = "Calibration in Progress"
                If mStatCode = 50 Then
                    mCalState = 2
                ElseIf mStatCode = 51 Then
                    mCalState = 3
                End If
            Case 2
                CalState = "Max C succeeded."
            Case 3
                CalState = "Max C not found, please retry."
        End Select
        Graph1.Title.Text = String.Format("CO2r = {0} (μmol mol-1)        {1}", aCr, CalState)
        ' The x axis scrolls as a window 100 wide. For example, when xpoint reaches a MaxValue of
        ' 100, MaxValue becomes 200 and MinValue becomes 100.
        If xpoint >= Graph1.XAxis.MaxValue Then
            Graph1.XAxis.MaxValue = xpoint + 100
            Graph1.XAxis.MinValue = Graph1.XAxis.MaxValue - 100
        End If
        Graph1.ResumeLayout()

    End Sub

    ''' <summary>
    ''' Takes field 7 of the packet and scales it by 0.1, so "4235" is plotted as 423.5. If
    ''' conversion fails, the error is logged and the point is skipped.
    ''' </summary>
    Private Sub MPacReceived(ByVal aData As Ciras3_LCS.CirasTxPacket)
        Dim lOffset As Integer = 0
        Dim lCr As Double = 0

        Try
            Dim lstr As String = aData(7)
            lCr = Double.Parse(lstr * 0.1)
            lOffset = aData.StatusCode

            UpdateGraph(lCr)
        Catch ex As Exception
            LogFile.DebugLogWriteLine("MaxCDlg.MPacRx: exception " & ex.Message, ETrace.eShowErrors)
        End Try

    End Sub

    ''' <summary>
    ''' Field 1 is parsed into mStatCode whatever its value, but only 50 and 51 show a message. If
    ''' parsing fails, mStatCode keeps its previous value. ShowDialog blocks this handler until the
    ''' user closes the message.
    ''' </summary>
    Private Sub EPacReceived(ByVal aData As CirasTxPacket)
        Dim lRxedStatCode As String
        Dim lMsg As String

        Try
            lRxedStatCode = aData(1)
            mStatCode = Integer.Parse(lRxedStatCode)
            Select Case mStatCode
                Case "50"
                    lMsg = "Calibration finished." & vbCrLf & "Max C found and stored for use."
                    Dim oOkdlg50 As New OKDlg(lMsg, "CIRAS-3")
                    oOkdlg50.ShowDialog()
                    oOkdlg50.Dispose()
                    LogFile.DebugLogWriteLineTS("Max C found and stored", ETrace.eShowInfo)
                Case "51"
                    lMsg = "Calibration finished." & vbCrLf & "Max C not found. Please restart."
                    ' Enables F2 again so the user can retry after a failed search.
                    btnF2.Enabled = True

                    Dim oOkdlg51 As New OKDlg(lMsg, "CIRAS-3")
                    oOkdlg51.ShowDialog()
                    oOkdlg51.Dispose()
                    LogFile.DebugLogWriteLineTS("Max C not found", ETrace.eShowInfo)
            End Select
        Catch ex As Exception
            LogFile.DebugLogWriteLine("MaxCDlg.EPacRx: exception " & ex.Message, ETrace.eShowErrors)
        End Try

    End Sub

    Private Sub btnOK_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)

    End Sub

    Private Sub btn8_ParentChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnF8.ParentChanged

    End Sub

End Class
