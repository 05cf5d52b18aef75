''' <summary>
''' A calibration dialog for two PAR channels: it computes each channel's new factor from a
''' user-entered target and the observed reading, then queues it to the instrument. Load subscribes
''' to the two global packet events and queues reads of both current factors. kPacReceived decodes
''' the replies into the current-factor fields, and MPacReceived refreshes the observed readings
''' from gLiveData. Every button and key press funnels into AllKeyDown. F2 and F3 validate the
''' target, then scale the current factor by target over observed, clamp it and queue a write.
''' Closing removes the handlers that Load added.
''' </summary>
Public Class PARcalibrationDlg

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Stays False until Load finishes, so target text changes made during construction and loading
    ''' do not touch mTarget or the corrected-target label.
    ''' </summary>
    Dim mUserEdit As Boolean = False

    ''' <summary>
    ''' Current factors are filled only by kPacReceived; new factors are computed in AllKeyDown and
    ''' hold the clamped values last sent.
    ''' </summary>
    Dim mPARiCurFactor As Single
    Dim mPARiNewFactor As Single
    Dim mPAReCurFactor As Single
    Dim mPAReNewFactor As Single
    ''' <summary>
    ''' Updated only by the target TextChanged handler while mUserEdit is True, and read by the
    ''' radio handlers and the F2 calculation.
    ''' </summary>
    Dim mTarget As Double

    Private Sub PARcalibrationDlg_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' Pairs with the AddHandler calls in Load, so the global packet sources stop calling into
        ' this form once it closes.
        RemoveHandler gMPac.CPacketRxed, AddressOf MPacReceived
        RemoveHandler gkPac.CPacketRxed, AddressOf kPacReceived
    End Sub

    Private Sub PARcalibrationDlg_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.ClientSize = New Size(1020, 551)   ' under Mono the Designer's ClientSize comes out 19 px short
        AddHandler gMPac.CPacketRxed, AddressOf MPacReceived
        AddHandler gkPac.CPacketRxed, AddressOf kPacReceived
        btnF1.Enabled = True
        btnF2.Enabled = True
        btnF3.Enabled = True
        btnF4.Enabled = False
        btnF6.Enabled = False
        btnF7.Enabled = False
        btnF8.Enabled = True

        ' Queues reads for indexes 0 and 1; the replies arrive asynchronously through
        ' kPacReceived.
        gMainForm.QueXmitCmd(gPersistantSettings.Buildk1_GetPar(0))
        gMainForm.QueXmitCmd(gPersistantSettings.Buildk1_GetPar(1))
        mUserEdit = True

    End Sub
    ''' <summary>
    ''' Text that fails to parse becomes -1, so it fails the range check in the same way as 999 or
    ''' 2501; 1000 and 2500 themselves pass.
    ''' </summary>
    Private Function FormValidated() As Boolean
        Dim rtn As Boolean = True
        Dim tempDouble As Double = 0
        Dim tempInt As Integer = 0

        If rtn Then
            Try
                tempDouble = Double.Parse(tbPARtarget.Text)
            Catch ex As Exception
                tempDouble = -1
            End Try
            If (tempDouble < 1000 OrElse tempDouble > 2500) Then
                Dim myOK As New OKDlg("PAR target must be between 1000 and 2500.", "CIRAS-3")
                myOK.ShowDialog()
                tbPARtarget.Focus()
                tbPARtarget.SelectAll()
                rtn = False
            End If
        End If

        Return rtn
    End Function

    Private Sub AllKeyDown(ByVal aKey As Keys)
        Select Case aKey
            Case Keys.F1
                Me.DialogResult = System.Windows.Forms.DialogResult.Cancel

            Case Keys.F2 ' PAR-External, set new factor
                If Me.FormValidated Then
                    ' The external channel uses the raw target; for example, target 2000, observed
                    ' 1900 and current 1.0 give about 1.0526, while an observed 1000 would give
                    ' 2.0, which is clamped to 1.3.
                    mPAReNewFactor = CSng(mTarget) / Single.Parse(Me.lblPareObsvVal.Text) * mPAReCurFactor
                    If mPAReNewFactor < 0.7 Then mPAReNewFactor = 0.7
                    If mPAReNewFactor > 1.3 Then mPAReNewFactor = 1.3
                    mUserEdit = False

                    Me.lblPareNewFactorVal.Text = mPAReNewFactor
                    mUserEdit = True
                    gMainForm.QueXmitCmd(gPersistantSettings.Buildk1_SetPar(0, mPAReNewFactor))
                    gMainForm.QueStatus("Setting new factor.", 0)

                End If

            Case Keys.F3 ' PAR-Internal set new factor
                If Me.FormValidated Then
                    ' The internal channel uses the corrected target label instead of mTarget, so
                    ' only this channel applies the radio-button multiplier; for example, target
                    ' 2000 with rbCalFlex gives 1800, and observed 2000 with current 1.0 gives
                    ' 0.9.
                    mPARiNewFactor = Single.Parse(Me.lblPariCorrectedTargetVal.Text) / Single.Parse(Me.lblPariObsvVal.Text) * mPARiCurFactor
                    If mPARiNewFactor < 0.7 Then mPARiNewFactor = 0.7
                    If mPARiNewFactor > 1.3 Then mPARiNewFactor = 1.3
                    mUserEdit = False

                    Me.lblPariNewFactorVal.Text = mPARiNewFactor
                    mUserEdit = True
                    gMainForm.QueXmitCmd(gPersistantSettings.Buildk1_SetPar(1, mPARiNewFactor))
                    gMainForm.QueStatus("Setting new factor.", 0)

                End If

            Case Keys.F7 'reset factory factors
                ' Writes 1.0, the neutral multiplier, to both indexes; the current-factor labels
                ' change only when later k replies arrive.
                gMainForm.QueXmitCmd(gPersistantSettings.Buildk1_SetPar(0, 1.0))
                gMainForm.QueXmitCmd(gPersistantSettings.Buildk1_SetPar(1, 1.0))
                gMainForm.QueStatus("Restoring factory factors.", 0)
            Case Keys.F8
                Dim frm As New HelpDlg(HelpDlg.ETopics.ePARCalibration)
                frm.ShowDialog()
            Case Else
                ' Any key not listed, including F4, F5 and F6, only beeps.
                NativeAPI.MessageBeep(-1)
        End Select

    End Sub

    Private Sub PARcalibrationDlg_KeyDown(ByVal sender As Object, _
                ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' KeyData includes the modifier bits, so for example Shift+F2 does not match Keys.F2 and
        ' falls through to the beep.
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
    Private Sub btnF5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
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

    'Have copied all key events onto the buttons, otherwise button press gives click event
    Private Sub btnF1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles btnF6.KeyDown, btnF4.KeyDown
        AllKeyDown(e.KeyData) 'Pass keystroke through to form level handler
    End Sub

    Private Sub MPacReceived(ByVal aData As CirasTxPacket) 'handle Main Transmit packets 
        Try
            ' Row 11 feeds the external reading and row 12 the internal one, both from column 0;
            ' these labels are the observed values that F2 and F3 parse.
            Me.lblPareObsvVal.Text = CStr(gLiveData(11, 0))
            Me.lblPariObsvVal.Text = CStr(gLiveData(12, 0))
        Catch exp As Exception
            ' The exception is logged rather than rethrown, so a failed refresh does not escape
            ' into the packet event source.
            LogFile.DebugLogWriteLine("ParCalDlg.MPacRx: exception " + exp.Message, ETrace.eShowErrors)
        End Try

    End Sub
    ''' <summary>
    ''' Decodes a type-1 k reply: field 3 names the line and field 8 carries the factor as eight hex
    ''' characters, that is, four bytes.
    ''' </summary>
    Private Sub kPacReceived(ByVal aData As CirasTxPacket)
        Dim whichLine As String
        If aData(1) = 1 Then
            whichLine = aData(3)
            Dim ADCData As String = aData(8).Substring(0, 8)
            Dim ADCBytes(3) As Byte
            Try
                For i As Integer = 0 To 3
                    Dim pos As Integer = i * 2
                    Dim mADCByte As Byte = Byte.Parse(ADCData.Substring(pos, 2), System.Globalization.NumberStyles.HexNumber)
                    ADCBytes(i) = mADCByte
                Next

                ' The hex text is most-significant byte first; reversing it suits BitConverter on
                ' a little-endian machine, so "3F800000" becomes 00 00 80 3F, which reads as 1.0.
                Array.Reverse(ADCBytes)


                ' Line "4E" feeds the internal factor and "4F" the external one; any other line id
                ' is ignored without a message.
                If whichLine = "4E" Then
                    mPARiCurFactor = BitConverter.ToSingle(ADCBytes, 0)
                    Me.lblPariCurFactorVal.Text = mPARiCurFactor
                ElseIf whichLine = "4F" Then
                    mPAReCurFactor = BitConverter.ToSingle(ADCBytes, 0)
                    Me.lblPareCurFactorVal.Text = mPAReCurFactor
                End If
            Catch ex As Exception
                ' Decode errors go both to the status bar and to the debug log.
                Dim msg As String = String.Format("Error gettings factor, {0}", ex.Message)
                gMainForm.QueStatus(msg, 0)
                LogFile.DebugLogWriteLine(msg, ETrace.eShowErrors)
            End Try
        Else
            Dim msg As String = "ParCalDlg.MPacRx: k line other than type 1 rxed"
            LogFile.DebugLogWriteLine(msg, ETrace.eShowErrors)
        End If
    End Sub

    Private Sub tbUserExt_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbPARtarget.TextChanged
        If mUserEdit Then

            Dim temp As Double
            Try
                temp = Double.Parse(Me.tbPARtarget.Text)
            Catch ex As Exception
                ' Unparseable text gives a working target of 1000 for mTarget and the label, but
                ' FormValidated still rejects that text when F2 or F3 is pressed.
                temp = 1000
            End Try
            mTarget = temp

            ' The multipliers are 0.9 for rbCalFlex, 0.96 for rbPlain and 1 otherwise; for
            ' example, a target of 2000 shows 1800, 1920 or 2000.
            If Me.rbCalFlex.Checked Then
                Me.lblPariCorrectedTargetVal.Text = temp * 0.9
            ElseIf Me.rbPlain.Checked Then
                Me.lblPariCorrectedTargetVal.Text = temp * 0.96
            Else
                Me.lblPariCorrectedTargetVal.Text = temp * 1
            End If
        End If
    End Sub


    ''' <summary>
    ''' When a radio button becomes checked, the corrected target is recalculated from mTarget. When
    ''' it becomes unchecked, its colours are reset to the unfocused light blue and black, so a
    ''' focus highlight does not stay on it.
    ''' </summary>
    Private Sub rbCalFlex_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbCalFlex.CheckedChanged
        If Me.rbCalFlex.Checked Then
            Me.lblPariCorrectedTargetVal.Text = mTarget * 0.9
        Else
            Me.rbCalFlex.BackColor = Color.FromArgb(217, 231, 242)
            Me.rbCalFlex.ForeColor = Color.Black
        End If
    End Sub
    Private Sub rbPlain_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbPlain.CheckedChanged
        If Me.rbPlain.Checked Then
            Me.lblPariCorrectedTargetVal.Text = mTarget * 0.96
        Else
            Me.rbPlain.BackColor = Color.FromArgb(217, 231, 242)
            Me.rbPlain.ForeColor = Color.Black
        End If
    End Sub
    Private Sub rbNone_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbNone.CheckedChanged
        If Me.rbNone.Checked Then
            Me.lblPariCorrectedTargetVal.Text = mTarget * 1.0
        Else
            Me.rbNone.BackColor = Color.FromArgb(217, 231, 242)
            Me.rbNone.ForeColor = Color.Black
        End If
    End Sub

    ''' <summary>
    ''' While a radio button has focus it shows the ActiveCaption background with white text; the
    ''' LostFocus handlers restore the light blue and black that the CheckedChanged handlers also
    ''' use.
    ''' </summary>
    Private Sub rbCalFlex_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbCalFlex.GotFocus
        Me.rbCalFlex.BackColor = SystemColors.ActiveCaption
        Me.rbCalFlex.ForeColor = Color.White
    End Sub

    Private Sub rbCalFlex_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbCalFlex.LostFocus
        Me.rbCalFlex.BackColor = Color.FromArgb(217, 231, 242)
        Me.rbCalFlex.ForeColor = Color.Black
    End Sub

    Private Sub rbPlain_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbPlain.GotFocus
        Me.rbPlain.BackColor = SystemColors.ActiveCaption
        Me.rbPlain.ForeColor = Color.White
    End Sub

    Private Sub rbPlain_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbPlain.LostFocus
        Me.rbPlain.BackColor = Color.FromArgb(217, 231, 242)
        Me.rbPlain.ForeColor = Color.Black
    End Sub

    Private Sub rbNone_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbNone.GotFocus
        Me.rbNone.BackColor = SystemColors.ActiveCaption
        Me.rbNone.ForeColor = Color.White
    End Sub

    Private Sub rbNone_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbNone.LostFocus
        Me.rbNone.BackColor = Color.FromArgb(217, 231, 242)
        Me.rbNone.ForeColor = Color.Black
    End Sub
End Class
