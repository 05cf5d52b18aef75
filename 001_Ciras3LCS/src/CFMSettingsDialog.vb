' Collects CFM recording settings in a modal dialog: dark-adaptation periods, modulation light
' gain and level, saturating pulse duration and intensity, and multipulse step duration and step
' intensities. Function-key presses and the matching button clicks all go through AllKeyDown. It
' cancels on F1, shows help on F8, and on F2 accepts only after FormValidated has checked every
' field in order and rebuilt mMpIQ from the step boxes. Change handlers raise Modified, which also
' retitles the form, only while mUserEdit is True; Load sets it True after resetting the title, so
' value changes made before Load are not counted. Each CFM combo box enables its dark-period box
' only at index 2, and that index decides whether the period is validated.
Imports System.Math
Imports System.Drawing
Imports System.Windows.Forms
Imports System.Runtime.InteropServices

''' <summary>
''' Nearly every input control's KeyDown is routed to AllKeyDown, so F1 to F8 act the same whichever
''' control has focus.
''' </summary>
Public Class CFMSettingsDialog

    '##Type=Public
    Public mDarkPeriod As Double = 0
    '##Type=Public
    Public mTerminalDarkPeriod As Double = 0

    '##Type=Public
    Public mMpIQ As Queue(Of Integer)
    ''' <summary>
    ''' Backing flag, written only through the Modified property.
    ''' </summary>
    Private mModified As Boolean = False
    ''' <summary>
    ''' Setting True swaps the title to the modified text, but setting False leaves the title alone,
    ''' so Load must write the plain title itself before clearing the flag.
    ''' </summary>
    Public Property Modified() As Boolean
        Set(ByVal Value As Boolean)
            mModified = Value
            If (Value = True) Then
                lblTitle.Text = "CFM Recording Settings Modified"
            End If
        End Set
        Get
            Return mModified
        End Get
    End Property
    ''' <summary>
    ''' While False, the change handlers ignore value changes. It starts False, so values put into
    ''' the controls before Load never mark the dialog modified.
    ''' </summary>
    Private mUserEdit As Boolean = False
    Private Sub CFMDialog_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        mUserEdit = False
        ' The title is set before Modified is cleared because clearing the flag does not restore
        ' the title.
        Me.lblTitle.Text = "CFM Recording Settings"

        Me.Modified = False
        ' From here on, any text, selection or check change made in the dialog marks it modified.
        mUserEdit = True
        ' The first focus goes to the raw checkbox, which the user can toggle with Enter.
        Me.chkbxCfmRaw.Focus()

    End Sub

#Region "Allkeydown"

    '#     - return false if the keydown requires more processing
    Private Function AllKeyDown(ByVal aKey As System.Windows.Forms.Keys) As Boolean
        ' Every listed key counts as handled, including F4, which does nothing. Only Case Else
        ' returns False, and the checkbox KeyDown handlers rely on that to treat Enter as a
        ' toggle.
        Dim KeyProcessed As Boolean = True

        ' KeyData carries modifier bits, so Shift+F2 is F2 Or Shift, matches no case and falls to
        ' Case Else unhandled.
        Select Case aKey
            Case Keys.F2
                ' On success, setting DialogResult closes the modally shown form. On failure,
                ' FormValidated has already shown its message and focused the bad field, and the
                ' dialog stays open.
                If Me.FormValidated Then
                    Me.DialogResult = Windows.Forms.DialogResult.OK
                End If

            Case Keys.F1
                ' Cancel skips validation, so mMpIQ keeps whatever the last FormValidated call
                ' left in it.
                Me.DialogResult = Windows.Forms.DialogResult.Cancel

            Case Keys.F3
                NativeAPI.MessageBeep(-1)

            Case Keys.F4

            Case Keys.F5
                NativeAPI.MessageBeep(-1)

            Case Keys.F6
                NativeAPI.MessageBeep(-1)

            Case Keys.F7
                NativeAPI.MessageBeep(-1)

            Case Keys.F8
                ' The help dialog is modal, and control returns here with this dialog still open.
                Dim dlg As HelpDlg = New HelpDlg(HelpDlg.ETopics.eCFMSettings)
                dlg.ShowDialog()

            Case Else
                KeyProcessed = False
        End Select
        AllKeyDown = KeyProcessed
    End Function

#End Region
    ''' <summary>
    ''' Each button click replays the key of the same number, so clicking btnF1 cancels and clicking
    ''' btnF2 validates and accepts.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnF1.Click
        AllKeyDown(Keys.F1)
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnF2.Click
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
    ''' AllKeyDown's return value is ignored here, because buttons have no Enter toggle to fall back
    ''' on.
    ''' </summary>
    Private Sub btn_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles btnF1.KeyDown, btnF2.KeyDown, btnF3.KeyDown, btnF4.KeyDown, btnF5.KeyDown, btnF6.KeyDown, btnF7.KeyDown, btnF8.KeyDown
        Me.AllKeyDown(e.KeyData)
    End Sub

    Private Sub tbSatPulseDuration_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbSatPulseDuration.KeyDown
        Me.AllKeyDown(e.KeyData)
    End Sub

    ''' <summary>
    ''' Selecting the whole text on focus means the first keystroke replaces the old value instead
    ''' of appending to it. The other GotFocus handlers follow the same pattern.
    ''' </summary>
    Private Sub tbSatPulseDuration_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbSatPulseDuration.GotFocus
        tbSatPulseDuration.SelectAll()
    End Sub

    Private Sub tbSatPulseIntensity_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbSatPulseIntensity.KeyDown
        Me.AllKeyDown(e.KeyData)
    End Sub

    Private Sub tbSatPulseIntensity_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbSatPulseIntensity.GotFocus
        tbSatPulseIntensity.SelectAll()
    End Sub

    Private Sub tbModLightGainPc_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbModLightGainPc.GotFocus
        tbModLightGainPc.SelectAll()
    End Sub

    Private Sub tbModLightLevel_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbModLightLevel.GotFocus
        tbModLightLevel.SelectAll()
    End Sub

    Private Sub tbModLightLevel_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbModLightLevel.KeyDown
        Me.AllKeyDown(e.KeyData)
    End Sub

    Private Sub tbModLightGainPc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbModLightGainPc.KeyDown
        Me.AllKeyDown(e.KeyData)
    End Sub

    Private Sub tbDarkPeriod_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDarkPeriod.GotFocus
        tbDarkPeriod.SelectAll()
    End Sub

    Private Sub tbTerminalDarkPeriod_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbTerminalDarkPeriod.GotFocus
        tbTerminalDarkPeriod.SelectAll()
    End Sub

    ''' <summary>
    ''' Both dark-period boxes share one KeyDown route to AllKeyDown.
    ''' </summary>
    Private Sub tbOther_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbDarkPeriod.KeyDown, tbTerminalDarkPeriod.KeyDown
        Me.AllKeyDown(e.KeyData)
    End Sub
    ' 10.11.06
    ' check parameter ranges in form
    ' 10.23.06
    '   - only check values that are enabled
    ' 10.25.06
    '   - add check to ensure that the terminal dark / light period values have 
    '     been given so they can be used in the readings
    ' 5.4.07
    '   - check unit range
    '   - check terminal Fo'/Fm' method 
    '   - try to reset the focus to the control that failed


    '# Ensures all values are in range
    '##Uml=e3.2
    Private Function FormValidated() As Boolean
        ' Each check runs only while this is still True, so at most one message is shown and focus
        ' lands on the first failing field. The order is: initial period, terminal period, gain,
        ' level, pulse duration, pulse intensity, multipulse duration, the five steps, then the
        ' step count.
        Dim validated As Boolean = True
        Dim value As Double
        Dim valueI As Integer = 0
        ' dark period
        value = 0
        ' Enabled tracks cbInitialCfm index 2. A disabled box is not checked, whatever text it
        ' holds.
        If Me.tbDarkPeriod.Enabled Then
            If validated Then
                Try
                    value = Double.Parse(Me.tbDarkPeriod.Text)
                Catch ex As Exception
                    ' A parse failure maps to -1, which lies below every lower bound here. So text
                    ' such as "abc" is reported with the range message rather than a separate
                    ' format error.
                    value = -1
                End Try
                If value < 1 OrElse value > 9999 Then
                    Dim dlg As New MsgDlg("Initial dark adaptation period must be between 1 and 9999", "CIRAS-3")
                    dlg.ShowDialog()
                    Me.tbDarkPeriod.Focus()
                    Me.tbDarkPeriod.SelectAll()
                    validated = False
                End If
            End If
        End If
        ' Terminal dark period
        ' 10/25/06
        ' terminal fluor must have a dark period to be used
        If Me.cbTerminalCfm.SelectedIndex = 2 Then
            ' Checked whenever cbTerminalCfm is at index 2, the same index that enables the box,
            ' rather than by reading the box's Enabled state.
            If validated Then
                Try
                    value = Double.Parse(Me.tbTerminalDarkPeriod.Text)
                Catch ex As Exception
                    value = -1
                End Try
                If value < 1 OrElse value > 9999 Then
                    Dim dlg As New MsgDlg("Terminal dark adaptation period must be between 1 and 9999", "CIRAS-3")
                    dlg.ShowDialog()
                    Me.tbTerminalDarkPeriod.Focus()
                    Me.tbTerminalDarkPeriod.SelectAll()
                    validated = False
                End If
            End If
        End If
        ' modulation light gain %pc
        If validated Then
            Try
                ' Integer.Parse rejects decimal text, so "12.5" becomes -1 and fails. The accepted
                ' range is 0 to 99 inclusive.
                valueI = Integer.Parse(Me.tbModLightGainPc.Text)
            Catch ex As Exception
                valueI = -1
            End Try
            If valueI < 0 OrElse valueI > 99 Then
                Dim dlg As New MsgDlg("Per cent gain must be between 0 and 99", "CIRAS-3")
                dlg.ShowDialog()
                Me.tbModLightGainPc.Focus()
                validated = False
            End If
        End If
        ' modulation light level
        If validated Then
            Try
                valueI = Integer.Parse(Me.tbModLightLevel.Text)
            Catch ex As Exception
                ' A parse failure here falls back to 0 rather than -1, and either value lies
                ' outside 1 to 4.
                valueI = 0
            End Try
            If valueI < 1 OrElse valueI > 4 Then
                Dim dlg As New MsgDlg("Level must be between 1 and 4", "CIRAS-3")
                dlg.ShowDialog()
                Me.tbModLightLevel.Focus()
                validated = False
            End If
        End If
        ' saturating light pulse duration
        If validated Then
            Try
                value = Double.Parse(Me.tbSatPulseDuration.Text)
            Catch ex As Exception
                value = -1
            End Try
            ' The bounds are inclusive: 0.3 and 2 pass, and 0.25 fails.
            If value < 0.3 OrElse value > 2 Then
                Dim dlg As New MsgDlg("Pulse duration must be between .3 and 2", "CIRAS-3")
                dlg.ShowDialog()
                Me.tbSatPulseDuration.Focus()
                validated = False
            End If
        End If
        ' saturating light pulse intensity
        If validated Then
            Try
                value = Double.Parse(Me.tbSatPulseIntensity.Text)
            Catch ex As Exception
                value = -1
            End Try
            ' Zero intensity is allowed; only negative values, parse failures or values over 10000
            ' fail.
            If value < 0 OrElse value > 10000 Then
                Dim dlg As New MsgDlg("Intensity must be between 0 and 10000", "CIRAS-3")
                dlg.ShowDialog()
                Me.tbSatPulseIntensity.Focus()
                validated = False
            End If
        End If

        ' Multipulse step duration
        If validated Then
            Try
                value = Double.Parse(Me.tbMultiDuration.Text)
            Catch ex As Exception
                value = -1
            End Try
            If value < 0.3 OrElse value > 2 Then
                Dim dlg As New MsgDlg("MultiPulse step duration must be between .3 and 2", "CIRAS-3")
                dlg.ShowDialog()
                Me.tbMultiDuration.Focus()
                validated = False
            End If
        End If

        ' Next read the multipulse step values into a temp q.
        mMpIQ = New Queue(Of Integer)
        ' mMpIQ has just been replaced, even when an earlier check failed, and in that case it
        ' stays empty. A blank step box is skipped entirely and adds nothing to the queue.
        If validated AndAlso Me.tbMultiStep1Intensity.Text.Length > 0 Then
            Try
                ' The text is parsed as an integer and stored in the Double, so decimal step text
                ' fails to parse.
                value = Integer.Parse(Me.tbMultiStep1Intensity.Text)
                ' Only values from 1 to 10000 are queued. A 0 passes the range check below but is
                ' not queued, so it acts like a blank step.
                If value > 0 AndAlso value <= 10000 Then
                    mMpIQ.Enqueue(CInt(value))
                End If
            Catch ex As Exception
                value = -1
            End Try
            ' This range check catches parse failures (-1) and values over 10000. A 0 passes
            ' silently here while contributing no step.
            If value < 0 OrElse value > 10000 Then
                Dim dlg As New MsgDlg("MultiPulse step intensity must be between 0 and 10000", "CIRAS-3")
                dlg.ShowDialog()
                Me.tbMultiStep1Intensity.Focus()
                validated = False
            End If
        End If
        ' Step 2
        If validated AndAlso Me.tbMultiStep2Intensity.Text.Length > 0 Then
            Try
                value = Integer.Parse(Me.tbMultiStep2Intensity.Text)
                If value > 0 AndAlso value <= 10000 Then
                    mMpIQ.Enqueue(CInt(value))
                End If
            Catch ex As Exception
                value = -1
            End Try
            If value < 0 OrElse value > 10000 Then
                Dim dlg As New MsgDlg("MultiPulse step intensity must be between 0 and 10000", "CIRAS-3")
                dlg.ShowDialog()
                Me.tbMultiStep2Intensity.Focus()
                validated = False
            End If
        End If
        ' Step 3
        If validated AndAlso Me.tbMultiStep3Intensity.Text.Length > 0 Then
            Try
                value = Integer.Parse(Me.tbMultiStep3Intensity.Text)
                If value > 0 AndAlso value <= 10000 Then
                    mMpIQ.Enqueue(CInt(value))
                End If
            Catch ex As Exception
                value = -1
            End Try
            If value < 0 OrElse value > 10000 Then
                Dim dlg As New MsgDlg("MultiPulse step intensity must be between 0 and 10000", "CIRAS-3")
                dlg.ShowDialog()
                Me.tbMultiStep3Intensity.Focus()
                validated = False
            End If
        End If
        ' Step 4
        If validated AndAlso Me.tbMultiStep4Intensity.Text.Length > 0 Then
            Try
                value = Integer.Parse(Me.tbMultiStep4Intensity.Text)
                If value > 0 AndAlso value <= 10000 Then
                    mMpIQ.Enqueue(CInt(value))
                End If
            Catch ex As Exception
                value = -1
            End Try
            If value < 0 OrElse value > 10000 Then
                Dim dlg As New MsgDlg("MultiPulse step intensity must be between 0 and 10000", "CIRAS-3")
                dlg.ShowDialog()
                Me.tbMultiStep4Intensity.Focus()
                validated = False
            End If
        End If
        ' Step 5
        If validated AndAlso Me.tbMultiStep5Intensity.Text.Length > 0 Then
            Try
                value = Integer.Parse(Me.tbMultiStep5Intensity.Text)
                If value > 0 AndAlso value <= 10000 Then
                    mMpIQ.Enqueue(CInt(value))
                End If
            Catch ex As Exception
                value = -1
            End Try
            If value < 0 OrElse value > 10000 Then
                Dim dlg As New MsgDlg("MultiPulse step intensity must be between 0 and 10000", "CIRAS-3")
                dlg.ShowDialog()
                Me.tbMultiStep5Intensity.Focus()
                validated = False
            End If
        End If
        ' At this point need at least three 
        If validated AndAlso mMpIQ.Count < 3 Then
            ' Example: steps 500, 0, blank, 800 and 1200 queue 500, 800 and 1200, a count of 3,
            ' which is accepted. Steps 500, 0 and 800 queue only 2, which is rejected with focus
            ' on step 1.
            Dim dlg As New MsgDlg("MultiPulse needs at least three valid steps", "CIRAS-3")
            dlg.ShowDialog()
            Me.tbMultiStep1Intensity.Focus()
            validated = False
        End If
        ' When True, mMpIQ holds three to five intensities in step-box order, step 1 first.
        Return validated
    End Function

    ''' <summary>
    ''' Despite its name, this handles the terminal dark-period box; tbLeafAPeriod_TextChanged
    ''' handles the initial one.
    ''' </summary>
    Private Sub tbDarkPeriod_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbTerminalDarkPeriod.TextChanged
        If mUserEdit Then
            Me.Modified = True
        End If
    End Sub

    Private Sub tbGasRecordNumber_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If mUserEdit Then
            Me.Modified = True
        End If
    End Sub

    Private Sub tbLeafAPeriod_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbDarkPeriod.TextChanged
        If mUserEdit Then
            Me.Modified = True
        End If
    End Sub

    Private Sub tbModLightGainPc_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbModLightGainPc.TextChanged
        If mUserEdit Then
            Me.Modified = True
        End If
    End Sub

    Private Sub tbModLightLevel_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbModLightLevel.TextChanged
        If mUserEdit Then
            Me.Modified = True
        End If
    End Sub

    Private Sub tbSatPulseDuration_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbSatPulseDuration.TextChanged
        If mUserEdit Then
            Me.Modified = True
        End If
    End Sub

    Private Sub tbSatPulseIntensity_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbSatPulseIntensity.TextChanged
        If mUserEdit Then
            Me.Modified = True
        End If
    End Sub

    ''' <summary>
    ''' Any selection change marks the dialog modified, even one that only disables the period box.
    ''' </summary>
    Private Sub cbInitialCfm_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbInitialCfm.SelectedIndexChanged
        If mUserEdit Then
            Me.Modified = True
        End If
        ' Only index 2 enables the initial period box, and FormValidated checks that box only
        ' while it is enabled.
        Select Case cbInitialCfm.SelectedIndex
            Case 2 ' fv/fm
                tbDarkPeriod.Enabled = True
            Case Else
                tbDarkPeriod.Enabled = False
        End Select

    End Sub

    Private Sub cbInitialCfm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cbInitialCfm.KeyDown
        Me.AllKeyDown(e.KeyData)
    End Sub

    Private Sub cbRepeatedCfm_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbRepeatedCfm.SelectedIndexChanged
        If mUserEdit Then
            Me.Modified = True
        End If
    End Sub

    Private Sub cbRepeatedCfm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cbRepeatedCfm.KeyDown
        Me.AllKeyDown(e.KeyData)
    End Sub

    Private Sub cbTerminalCfm_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbTerminalCfm.SelectedIndexChanged
        If mUserEdit Then
            Me.Modified = True
        End If
        ' The enabled state only governs editing. FormValidated reads this combo's index directly
        ' to decide whether to check the terminal period.
        Select Case cbTerminalCfm.SelectedIndex
            Case 2 'fv/fm
                tbTerminalDarkPeriod.Enabled = True
            Case Else
                tbTerminalDarkPeriod.Enabled = False
        End Select
    End Sub

    Private Sub cbTerminalCfm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cbTerminalCfm.KeyDown
        Me.AllKeyDown(e.KeyData)
    End Sub


    Private Sub chkbxCfmCalc_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkbxCfmCalc.CheckStateChanged
    End Sub

    Private Sub chkbxCfmCalc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chkbxCfmCalc.KeyDown
    End Sub

    Private Sub chkbxCfmObs_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkbxCfmRaw.CheckStateChanged
        If mUserEdit Then
            Me.Modified = True
        End If
    End Sub

    Private Sub chkbxCfmObs_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chkbxCfmRaw.KeyDown
        ' Enter toggles only when AllKeyDown did not handle the key. The toggle raises
        ' CheckStateChanged, which marks the dialog modified once Load has finished.
        If Not Me.AllKeyDown(e.KeyData) Then
            ' toggel the checkbox
            If e.KeyData = Keys.Enter Then
                If Me.chkbxCfmRaw.Checked Then
                    Me.chkbxCfmRaw.Checked = False
                Else
                    Me.chkbxCfmRaw.Checked = True
                End If
            End If
        End If
    End Sub

    Private Sub chkbxPhotosynth_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkbxPhotosynth.CheckStateChanged
        If mUserEdit Then
            Me.Modified = True
        End If
    End Sub

    Private Sub chkbxPhotosynth_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chkbxPhotosynth.KeyDown
        ' The same Enter-toggle rule applies to the photosynthesis checkbox, and its change also
        ' flags Modified.
        If Not Me.AllKeyDown(e.KeyData) Then
            ' toggle the checkbox
            If e.KeyData = Keys.Enter Then
                If Me.chkbxPhotosynth.Checked Then
                    Me.chkbxPhotosynth.Checked = False
                Else
                    Me.chkbxPhotosynth.Checked = True
                End If
            End If
        End If
    End Sub

    Private Sub tbMultiDuration_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbMultiDuration.GotFocus
        tbMultiDuration.SelectAll()
    End Sub

    Private Sub tbMultiStep1Intensity_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbMultiStep1Intensity.GotFocus
        tbMultiStep1Intensity.SelectAll()
    End Sub

    Private Sub tbMultiStep2Intensity_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbMultiStep2Intensity.GotFocus
        tbMultiStep2Intensity.SelectAll()
    End Sub

    Private Sub tbMultiStep3Intensity_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbMultiStep3Intensity.GotFocus
        tbMultiStep3Intensity.SelectAll()
    End Sub

    Private Sub tbMultiStep4Intensity_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbMultiStep4Intensity.GotFocus
        tbMultiStep4Intensity.SelectAll()
    End Sub

    Private Sub tbMultiStep5Intensity_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbMultiStep5Intensity.GotFocus
        tbMultiStep5Intensity.SelectAll()
    End Sub

    ''' <summary>
    ''' The multipulse duration box and all five step boxes share this route to AllKeyDown.
    ''' </summary>
    Private Sub tbMultiDuration_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbMultiDuration.KeyDown, tbMultiStep1Intensity.KeyDown, tbMultiStep2Intensity.KeyDown, tbMultiStep3Intensity.KeyDown, tbMultiStep4Intensity.KeyDown, tbMultiStep5Intensity.KeyDown
        Me.AllKeyDown(e.KeyData)
    End Sub
End Class
