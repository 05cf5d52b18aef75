''' <summary>
''' Shows and checks the CFM-3 recording settings: dark periods, modulated-light gain and level,
''' saturation pulse values and up to five multi-pulse step intensities. The dialog closes with OK
''' only after FormValidated accepts every field. Function keys from buttons, text boxes, combo
''' boxes and check boxes all go through AllKeyDown: F2 validates and accepts, F1 cancels, and F8
''' opens a help topic chosen from mSettings.AccessoryId, so mSettings must be assigned before F8 is
''' pressed. Edits set Modified, which retitles the form, but only after Load has set mUserEdit
''' True. FormValidated rebuilds mMpIQ with the accepted multi-pulse intensities.
''' </summary>
Public Class SetCFMDlg

#Region "Variables"
    ''' <summary>
    ''' Only AccessoryId is read here, and only to pick the F8 help topic.
    ''' </summary>
    Public mSettings As CirasLcsSettings
    Public mDarkPeriod As Double = 0
    Public mTerminalDarkPeriod As Double = 0
    ''' <summary>
    ''' Multi-pulse step intensities in box order, step 1 first. FormValidated recreates the queue
    ''' on every call and enqueues only values from 1 to 10000. When FormValidated returns True, the
    ''' queue holds at least three entries.
    ''' </summary>
    Public mMpIQ As Queue(Of Integer)

    Private mModified As Boolean = False
    ''' <summary>
    ''' Stays False while Load sets up the form, so change handlers fired during setup do not mark
    ''' the dialog modified. It is True from the end of Load onward.
    ''' </summary>
    Private mUserEdit As Boolean = False

#End Region

#Region "Properties"
    ''' <summary>
    ''' Setting True retitles the dialog. Setting False leaves the title unchanged, so whoever
    ''' clears the flag must also restore the title, as Load does.
    ''' </summary>
    Public Property Modified() As Boolean
        Get
            Return mModified
        End Get
        Set(ByVal Value As Boolean)
            mModified = Value
            If Value = True Then
                lblTitle.Text = "CFM-3 Recording Settings Modified"
            End If
        End Set
    End Property

#End Region

#Region "Constructors"

    Private Sub SetCFMDlg_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.ClientSize = New Size(1020, 551)   ' under Mono the Designer's ClientSize comes out 19 px short

        ' Suppresses the change handlers while the initial title and Modified state are set.
        mUserEdit = False

        ' The title is set explicitly because assigning Modified = False below does not reset it.
        lblTitle.Text = "CFM-3 Recording Settings"
        Modified = False

        ' From here on, every text, selection or check change counts as a user edit.
        mUserEdit = True
        chkbxCfmRaw.Focus()

    End Sub
#End Region

#Region "Responses"

    ''' <summary>
    ''' Key dispatcher shared by the controls and the on-screen buttons. It returns True for F1 to
    ''' F8, including F4, which does nothing, and False for any other key. The False result lets
    ''' callers such as the check-box handlers apply their own handling. KeyData includes modifier
    ''' flags, so Shift+F2 matches no case and returns False.
    ''' </summary>
    Private Function AllKeyDown(ByVal aKey As System.Windows.Forms.Keys) As Boolean
        Dim lForm As HelpDlg
        Dim KeyDownEaten As Boolean = True

        Select Case aKey
            Case System.Windows.Forms.Keys.F2
                ' F2 accepts only if every field passes. On failure, FormValidated has already
                ' shown a message and focused the bad field, and the dialog stays open. Assigning
                ' DialogResult to a dialog shown with ShowDialog closes it.
                If (Me.FormValidated = True) Then
                    Me.DialogResult = System.Windows.Forms.DialogResult.OK
                End If

            Case System.Windows.Forms.Keys.F1
                ' Cancel closes the dialog without running any validation.
                Me.DialogResult = System.Windows.Forms.DialogResult.Cancel

            Case System.Windows.Forms.Keys.F3
                ' F3, F5, F6 and F7 only beep, but they still count as handled keys.
                NativeAPI.MessageBeep(-1)

            Case System.Windows.Forms.Keys.F4

            Case System.Windows.Forms.Keys.F5
                NativeAPI.MessageBeep(-1)

            Case System.Windows.Forms.Keys.F6
                NativeAPI.MessageBeep(-1)
            Case System.Windows.Forms.Keys.F7
                NativeAPI.MessageBeep(-1)

            Case System.Windows.Forms.Keys.F8
                ' The help topic depends on the accessory. The eCFM and PLC-prefixed accessories
                ' get the GECF topic, and the e18CFM, e18x25CFM and e7x25CFM accessories get the
                ' CF topic.
                Select Case mSettings.AccessoryId
                    Case CirasLcsSettings.EAccId.eCFM, _
                        CirasLcsSettings.EAccId.ePLC318CFM, _
                        CirasLcsSettings.EAccId.ePLC318x25CFM, _
                        CirasLcsSettings.EAccId.ePLC37x25CFM, _
                        CirasLcsSettings.EAccId.ePLC3B18x25CFM, _
                        CirasLcsSettings.EAccId.ePLC3B7x25CFM
                        lForm = New HelpDlg(HelpDlg.ETopics.eCFMSettings_GECF)

                    Case CirasLcsSettings.EAccId.e18CFM, _
                        CirasLcsSettings.EAccId.e18x25CFM, _
                        CirasLcsSettings.EAccId.e7x25CFM
                        lForm = New HelpDlg(HelpDlg.ETopics.eCFMSettings_CF)

                End Select

                lForm.ShowDialog()
            Case Else
                ' Every other key is reported as unhandled so the caller can treat it normally.
                KeyDownEaten = False
        End Select


        Return KeyDownEaten
    End Function
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        AllKeyDown(Keys.F1)
    End Sub
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        AllKeyDown(Keys.F2)
    End Sub

    ''' <summary>
    ''' The on-screen function buttons replay their key through AllKeyDown, so clicks and key
    ''' presses share one path.
    ''' </summary>
    Private Sub btnF3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnF3.Click
        AllKeyDown(Keys.F3)
    End Sub

    Private Sub btnF4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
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
    ''' <summary>
    ''' Forwards key presses so the function keys still work while a button has focus.
    ''' </summary>
    Private Sub btn_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles btnF7.KeyDown, btnF6.KeyDown, btnF3.KeyDown, btnF5.KeyDown
        AllKeyDown(e.KeyData)
    End Sub
    ''' <summary>
    ''' The text boxes forward every key but ignore the return value, so ordinary typing goes
    ''' through untouched.
    ''' </summary>
    Private Sub tbSatPulseDuration_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbSatPulseDuration.KeyDown
        AllKeyDown(e.KeyData)
    End Sub
    ''' <summary>
    ''' Selecting all text on focus lets a newly typed value replace the old one.
    ''' </summary>
    Private Sub tbSatPulseDuration_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbSatPulseDuration.GotFocus
        tbSatPulseDuration.SelectAll()
    End Sub
    Private Sub tbSatPulseIntensity_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbSatPulseIntensity.KeyDown
        AllKeyDown(e.KeyData)
    End Sub
    Private Sub tbSatPulseIntensity_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbSatPulseIntensity.GotFocus
        tbSatPulseIntensity.SelectAll()
    End Sub

    Private Sub tbModLightGainPc_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbModLightGainPc.GotFocus
        tbModLightGainPc.SelectAll()
    End Sub
    Private Sub tbModLightLevel_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbModLightLevel.GotFocus
        tbModLightLevel.SelectAll()
    End Sub
    Private Sub tbModLightLevel_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbModLightLevel.KeyDown
        AllKeyDown(e.KeyData)
    End Sub
    Private Sub tbModLightGainPc_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbModLightGainPc.KeyDown
        AllKeyDown(e.KeyData)
    End Sub

    Private Sub tbDarkPeriod_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbDarkPeriod.GotFocus
        tbDarkPeriod.SelectAll()
    End Sub
    Private Sub tbTerminalDarkPeriod_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbTerminalDarkPeriod.GotFocus
        tbTerminalDarkPeriod.SelectAll()
    End Sub
    ''' <summary>
    ''' A single handler forwards keys for both dark period boxes.
    ''' </summary>
    Private Sub tbOther_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbDarkPeriod.KeyDown, tbTerminalDarkPeriod.KeyDown
        AllKeyDown(e.KeyData)
    End Sub

    ''' <summary>
    ''' Checks the fields in a fixed order and stops at the first failure. Each later block runs
    ''' only while lValid is still True, so the user sees exactly one message and focus lands on the
    ''' offending box. Unparsable text is mapped to an out-of-range number so it takes the same
    ''' error path.
    ''' </summary>
    Private Function FormValidated() As Boolean

        Dim lValid As Boolean = True
        Dim lNum As Double = 0
        Dim lCount As Integer = 0

        ' Time period must be by 0 and 9999
        lCount = 0
        lNum = 0
        ' The initial dark period is checked only while its box is enabled, which happens when
        ' cbInitialCfm index 2 is selected. For example, "12.5" passes, "abc" becomes -1 and
        ' fails, and "10000" fails.
        If tbDarkPeriod.Enabled Then
            If lValid = True Then
                Try
                    lNum = Double.Parse(tbDarkPeriod.Text)
                Catch ex As System.Exception
                    lNum = -1
                End Try
                If lNum < 0 Or lNum > 9999 Then
                    Dim OkDialog As New OKDlg("Initial dark adaptation period must be between 0 and 9999.", "CIRAS-3")
                    OkDialog.ShowDialog()
                    tbDarkPeriod.Focus()
                    tbDarkPeriod.SelectAll()
                    lValid = False
                End If
            End If
        End If

        ' This check tests the combo index directly rather than the box's Enabled state.
        ' cbTerminalCfm_SelectedIndexChanged keeps the two in step, so the result is the same.
        If cbTerminalCfm.SelectedIndex = 2 Then
            If lValid = True Then
                Try
                    lNum = Double.Parse(tbTerminalDarkPeriod.Text)
                Catch ex As System.Exception
                    lNum = -1
                End Try
                If lNum < 0 Or lNum > 9999 Then
                    Dim OkDialog As New OKDlg("Terminal dark adaptation period must be between 0 and 9999.", "CIRAS-3")
                    OkDialog.ShowDialog()
                    tbTerminalDarkPeriod.Focus()
                    tbTerminalDarkPeriod.SelectAll()
                    lValid = False
                End If
            End If
        End If

        ' The gain must be a whole number from 0 to 99. "12.5" fails Int32.Parse and becomes -1,
        ' which falls outside the range.
        If lValid = True Then
            Try
                lCount = Int32.Parse(tbModLightGainPc.Text)
            Catch ex As System.Exception
                lCount = -1
            End Try
            If lCount < 0 Or lCount > 99 Then
                Dim OkDialog As New OKDlg("Percent gain must be between 0 and 99.", "CIRAS-3")
                OkDialog.ShowDialog()
                ' No SelectAll is called here, but focusing the box raises its GotFocus handler,
                ' which selects the text.
                tbModLightGainPc.Focus()
                lValid = False
            End If
        End If

        ' A parse failure maps to 0 here, which is below the range of 1 to 4, so it gets the same
        ' message.
        If lValid = True Then
            Try
                lCount = Int32.Parse(tbModLightLevel.Text)
            Catch ex As System.Exception
                lCount = 0
            End Try
            If lCount < 1 Or lCount > 4 Then
                Dim OkDialog As New OKDlg("Level must be between 1 and 4.", "CIRAS-3")
                OkDialog.ShowDialog()
                tbModLightLevel.Focus()
                lValid = False
            End If
        End If

        ' The range 0.3 to 2 is inclusive, so "0.25" fails and "2" passes.
        If lValid = True Then
            Try
                lNum = Double.Parse(tbSatPulseDuration.Text)
            Catch ex As System.Exception
                lNum = -1
            End Try
            If lNum < 0.3 Or lNum > 2 Then
                Dim OkDialog As New OKDlg("Pulse duration must be between 0.3 and 2.", "CIRAS-3")
                OkDialog.ShowDialog()
                tbSatPulseDuration.Focus()
                lValid = False
            End If
        End If


        If lValid = True Then
            Try
                lNum = Double.Parse(tbSatPulseIntensity.Text)
            Catch ex As System.Exception
                lNum = -1
            End Try
            If lNum < 0 Or lNum > 10000 Then
                Dim OkDialog As New OKDlg("Intensity must be between 0 and 10000.", "CIRAS-3")
                OkDialog.ShowDialog()
                tbSatPulseIntensity.Focus()
                lValid = False
            End If
        End If

        ' The multi-pulse step duration uses the same inclusive range of 0.3 to 2 as the
        ' saturation pulse.
        If lValid = True Then
            Try
                lNum = Double.Parse(tbMultiDuration.Text)
            Catch ex As System.Exception
                lNum = -1
            End Try
            If lNum < 0.3 Or lNum > 2 Then
                Dim OkDialog As New OKDlg("MultiPulse step duration must be between 0.3 and 2.", "CIRAS-3")
                OkDialog.ShowDialog()
                tbMultiDuration.Focus()
                lValid = False
            End If
        End If


        ' The queue is rebuilt on every validation, so an earlier attempt leaves no stale
        ' intensities. A failed run can leave a partial queue.
        mMpIQ = New Queue(Of Integer)

        ' Each step box is optional, and an empty box is skipped entirely. A value from 1 to 10000
        ' is enqueued. A value of 0 passes but is not enqueued. A negative, non-integer or too
        ' large value shows the error. For example, 500, 0, 800, empty, 1000 gives the queue 500,
        ' 800, 1000.
        If lValid = True AndAlso tbMultiStep1Intensity.Text.Length > 0 Then
            Try
                lNum = Int32.Parse(tbMultiStep1Intensity.Text)
                If lNum > 0 AndAlso lNum <= 10000 Then
                    mMpIQ.Enqueue(CType(lNum, Int32))
                End If
            Catch ex As System.Exception
                lNum = -1
            End Try
            If lNum < 0 Or lNum > 10000 Then
                Dim OkDialog As New OKDlg("MultiPulse step intensity must be between 0 and 10000.", "CIRAS-3")
                OkDialog.ShowDialog()
                tbMultiStep1Intensity.Focus()
                lValid = False
            End If
        End If

        ' Step 2 follows the same rules as step 1, and its accepted value is enqueued after step
        ' 1's.
        If lValid = True AndAlso tbMultiStep2Intensity.Text.Length > 0 Then
            Try
                lNum = Int32.Parse(tbMultiStep2Intensity.Text)
                If lNum > 0 AndAlso lNum <= 10000 Then
                    mMpIQ.Enqueue(CType(lNum, Int32))
                End If
            Catch ex As System.Exception
                lNum = -1
            End Try
            If lNum < 0 Or lNum > 10000 Then
                Dim OkDialog As New OKDlg("MultiPulse Step Intensity must be between 0 and 10000", "CIRAS-3")
                OkDialog.ShowDialog()
                tbMultiStep2Intensity.Focus()
                lValid = False
            End If
        End If

        If lValid = True AndAlso tbMultiStep3Intensity.Text.Length > 0 Then
            Try
                lNum = Int32.Parse(tbMultiStep3Intensity.Text)
                If lNum > 0 AndAlso lNum <= 10000 Then
                    mMpIQ.Enqueue(CType(lNum, Int32))
                End If
            Catch ex As System.Exception
                lNum = -1
            End Try
            If lNum < 0 Or lNum > 10000 Then
                Dim OkDialog As New OKDlg("MultiPulse step intensity must be between 0 and 10000.", "CIRAS-3")
                OkDialog.ShowDialog()
                tbMultiStep3Intensity.Focus()
                lValid = False
            End If
        End If

        If lValid = True AndAlso tbMultiStep4Intensity.Text.Length > 0 Then
            Try
                lNum = Int32.Parse(tbMultiStep4Intensity.Text)
                If lNum > 0 AndAlso lNum <= 10000 Then
                    mMpIQ.Enqueue(CType(lNum, Int32))
                End If
            Catch ex As System.Exception
                lNum = -1
            End Try
            If lNum < 0 Or lNum > 10000 Then
                Dim OkDialog As New OKDlg("MultiPulse step intensity must be between 0 and 10000.", "CIRAS-3")
                OkDialog.ShowDialog()
                tbMultiStep4Intensity.Focus()
                lValid = False
            End If
        End If

        ' The fifth and last optional step follows the same rules.
        If lValid = True AndAlso tbMultiStep5Intensity.Text.Length > 0 Then
            Try
                lNum = Int32.Parse(tbMultiStep5Intensity.Text)
                If lNum > 0 AndAlso lNum <= 10000 Then
                    mMpIQ.Enqueue(CType(lNum, Int32))
                End If
            Catch ex As System.Exception
                lNum = -1
            End Try
            If lNum < 0 Or lNum > 10000 Then
                Dim OkDialog As New OKDlg("MultiPulse step intensity must be between 0 and 10000.", "CIRAS-3")
                OkDialog.ShowDialog()
                tbMultiStep5Intensity.Focus()
                lValid = False
            End If
        End If

        ' At least three non-zero steps must reach the queue. With 500, 0 and 800, each box passes
        ' on its own, but only two values are enqueued, so this check fails and focus returns to
        ' step 1.
        If lValid = True AndAlso mMpIQ.Count < 3 Then
            Dim OkDialog As New OKDlg("MultiPulse needs at least three valid steps.", "CIRAS-3")
            OkDialog.ShowDialog()
            tbMultiStep1Intensity.Focus()
            lValid = False
        End If

        Return lValid
    End Function

    ''' <summary>
    ''' Wired to tbTerminalDarkPeriod.
    ''' </summary>
    Private Sub tbDarkPeriod_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbTerminalDarkPeriod.TextChanged
        If mUserEdit Then Modified = True
    End Sub

    Private Sub tbGasRecordNumber_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If mUserEdit Then Modified = True
    End Sub
    ''' <summary>
    ''' Wired to tbDarkPeriod.
    ''' </summary>
    Private Sub tbLeafAPeriod_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbDarkPeriod.TextChanged
        If mUserEdit Then Modified = True
    End Sub

    Private Sub tbModLightGainPc_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbModLightGainPc.TextChanged
        If mUserEdit Then Modified = True
    End Sub

    Private Sub tbModLightLevel_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbModLightLevel.TextChanged
        If mUserEdit Then Modified = True
    End Sub

    Private Sub tbSatPulseDuration_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbSatPulseDuration.TextChanged
        If mUserEdit Then Modified = True
    End Sub

    Private Sub tbSatPulseIntensity_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbSatPulseIntensity.TextChanged
        If mUserEdit Then Modified = True
    End Sub

    ''' <summary>
    ''' Index 2 is the only selection that enables the initial dark period box. FormValidated skips
    ''' the box while it is disabled. The handler also runs for setup changes made while mUserEdit
    ''' is False, so the Enabled state follows the initial selection without marking the dialog
    ''' modified.
    ''' </summary>
    Private Sub cbInitialCfm_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbInitialCfm.SelectedIndexChanged
        If mUserEdit Then Modified = True
        Dim lCfmSelected As Integer = cbInitialCfm.SelectedIndex
        Select Case lCfmSelected
            Case 2
                tbDarkPeriod.Enabled = True
            Case Else
                tbDarkPeriod.Enabled = False
        End Select
    End Sub

    Private Sub cbInitialCfm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cbInitialCfm.KeyDown
        AllKeyDown(e.KeyData)
    End Sub

    Private Sub cbRepeatedCfm_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbRepeatedCfm.SelectedIndexChanged
        If mUserEdit Then Modified = True
    End Sub

    Private Sub cbRepeatedCfm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cbRepeatedCfm.KeyDown
        AllKeyDown(e.KeyData)
    End Sub

    ''' <summary>
    ''' Index 2 is likewise the only selection that enables the terminal dark period box, which
    ''' FormValidated checks only for that index.
    ''' </summary>
    Private Sub cbTerminalCfm_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbTerminalCfm.SelectedIndexChanged
        If mUserEdit Then Modified = True
        Dim lCfmSelected As Integer = cbTerminalCfm.SelectedIndex
        Select Case lCfmSelected
            Case 2
                tbTerminalDarkPeriod.Enabled = True
            Case Else
                tbTerminalDarkPeriod.Enabled = False
        End Select
    End Sub

    Private Sub cbTerminalCfm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cbTerminalCfm.KeyDown
        AllKeyDown(e.KeyData)
    End Sub

    Private Sub chkbxCfmCalc_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkbxCfmCalc.CheckStateChanged
    End Sub
    Private Sub chkbxCfmCalc_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chkbxCfmCalc.KeyDown
    End Sub

    ''' <summary>
    ''' Wired to chkbxCfmRaw.
    ''' </summary>
    Private Sub chkbxCfmObs_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkbxCfmRaw.CheckStateChanged
        If mUserEdit Then Modified = True
    End Sub

    ''' <summary>
    ''' Enter toggles the box only when AllKeyDown did not handle the key. The toggle raises
    ''' CheckStateChanged, which marks the dialog modified once editing is live.
    ''' </summary>
    Private Sub chkbxCfmObs_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chkbxCfmRaw.KeyDown
        If Not AllKeyDown(e.KeyData) Then
            If e.KeyData = Keys.Enter Then
                If chkbxCfmRaw.Checked Then
                    chkbxCfmRaw.Checked = False
                Else
                    chkbxCfmRaw.Checked = True
                End If

            End If
        End If
    End Sub

    Private Sub chkbxPhotosynth_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkbxPhotosynth.CheckStateChanged
        If mUserEdit Then Modified = True
    End Sub

    ''' <summary>
    ''' Enter toggles the photosynthesis box in the same way, and function keys still take priority.
    ''' </summary>
    Private Sub chkbxPhotosynth_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chkbxPhotosynth.KeyDown
        If Not AllKeyDown(e.KeyData) Then
            If e.KeyData = Keys.Enter Then
                If chkbxPhotosynth.Checked Then
                    chkbxPhotosynth.Checked = False
                Else
                    chkbxPhotosynth.Checked = True
                End If

            End If
        End If
    End Sub

    Private Sub tbMultiDuration_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbMultiDuration.GotFocus
        tbMultiDuration.SelectAll()
    End Sub

    Private Sub tbMultiStep1Intensity_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbMultiStep1Intensity.GotFocus
        tbMultiStep1Intensity.SelectAll()
    End Sub
    Private Sub tbMultiStep2Intensity_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbMultiStep2Intensity.GotFocus
        tbMultiStep2Intensity.SelectAll()
    End Sub
    Private Sub tbMultiStep3Intensity_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbMultiStep3Intensity.GotFocus
        tbMultiStep3Intensity.SelectAll()
    End Sub
    Private Sub tbMultiStep4Intensity_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbMultiStep4Intensity.GotFocus
        tbMultiStep4Intensity.SelectAll()
    End Sub
    Private Sub tbMultiStep5Intensity_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbMultiStep5Intensity.GotFocus
        tbMultiStep5Intensity.SelectAll()
    End Sub

    ''' <summary>
    ''' One handler forwards keys for the multi-pulse duration box and all five step intensity
    ''' boxes.
    ''' </summary>
    Private Sub tbMultiDuration_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbMultiDuration.KeyDown, tbMultiStep2Intensity.KeyDown, tbMultiStep1Intensity.KeyDown, tbMultiStep3Intensity.KeyDown, tbMultiStep4Intensity.KeyDown, tbMultiStep5Intensity.KeyDown
        AllKeyDown(e.KeyData)
    End Sub

    Private Sub btnOK_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)

    End Sub

    Private Sub Label5_ParentChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label5.ParentChanged

    End Sub

    Private Sub Label13_ParentChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label13.ParentChanged

    End Sub


    Private Sub Label3_ParentChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label3.ParentChanged

    End Sub

    Private Sub Label1_ParentChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.ParentChanged

    End Sub

    Private Sub Label12_ParentChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label12.ParentChanged

    End Sub

    ''' <summary>
    ''' A focused check box is highlighted with the active caption colour and white text so keyboard
    ''' focus is visible.
    ''' </summary>
    Private Sub chkbxCfmCalc_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkbxCfmCalc.GotFocus
        chkbxCfmCalc.BackColor = SystemColors.ActiveCaption
        chkbxCfmCalc.ForeColor = Color.White
    End Sub

    ''' <summary>
    ''' Restores the normal background of RGB 217, 231, 242 and black text. Every check box that has
    ''' focus handlers uses these same values.
    ''' </summary>
    Private Sub chkbxCfmCalc_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkbxCfmCalc.LostFocus
        chkbxCfmCalc.BackColor = Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(242, Byte), Integer))
        chkbxCfmCalc.ForeColor = Color.Black

    End Sub
    ''' <summary>
    ''' Same focus highlight as chkbxCfmCalc.
    ''' </summary>
    Private Sub chkbxCfmRaw_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkbxCfmRaw.GotFocus
        chkbxCfmRaw.BackColor = SystemColors.ActiveCaption
        chkbxCfmRaw.ForeColor = Color.White
    End Sub

    Private Sub chkbxCfmRaw_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkbxCfmRaw.LostFocus
        chkbxCfmRaw.BackColor = Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(242, Byte), Integer))
        chkbxCfmRaw.ForeColor = Color.Black

    End Sub
    ''' <summary>
    ''' The photosynthesis box uses the same highlight pair and restore colours.
    ''' </summary>
    Private Sub chkbxPhotosynth_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkbxPhotosynth.GotFocus
        chkbxPhotosynth.BackColor = SystemColors.ActiveCaption
        chkbxPhotosynth.ForeColor = Color.White
    End Sub

    Private Sub chkbxPhotosynth_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkbxPhotosynth.LostFocus
        chkbxPhotosynth.BackColor = Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(242, Byte), Integer))
        chkbxPhotosynth.ForeColor = Color.Black

    End Sub
#End Region


End Class
