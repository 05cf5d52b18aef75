' Handles the settings dialog's commands and field events. Function keys F1 to F8 and the dialog's
' buttons are funnelled into AllKeyDown, which validates the form, closes the dialog, or opens the
' graph, custom-variable, CFM, import and help sub-dialogs and copies their results back into
' mSettings or Settings. Text and radio-button change handlers set mSettings.Modified and relabel
' lblTitle so unsaved edits are visible. The radio handlers also write unit indices chosen by
' accessory family, and are silenced by mSetupLoading while controls are being filled. Each
' sub-dialog is created, shown modally and disposed within a single AllKeyDown call.
Option Strict Off
Option Explicit On

Imports Ciras_Utilities

Partial Public Class SettingsDlg
    Inherits System.Windows.Forms.Form
    ' #Region "Dialog Events" --------------------------------------------------------------------
    Private Function AllKeyDown(ByVal aKey As Windows.Forms.Keys) As Boolean
        ' AllKeyDown is the single command dispatcher for the dialog: button clicks pass a fixed
        ' function-key code and the KeyDown handlers pass the raw key, so a click and a key press
        ' share one path. The sub-dialog variables are declared per call, so each command builds a
        ' fresh dialog and none outlives the call.
        Dim TransferFileDlg As TransferFileDialog
        Dim GraphDlg As SetGraphDlg
        Dim CustomDlg As SetCustomVarsDlg
        Dim CfmDlg As SetCFMDlg
        Dim HelpDlg As HelpDlg
        ' bVal starts True, so every listed key reports itself as handled, including the early
        ' returns after failed validation; only Case Else turns it to False.
        Dim bVal As Boolean = True
        ' Callers pass e.KeyData, which carries modifier bits, so Shift+F2 does not equal Keys.F2
        ' and falls through to Case Else, returning False.
        Select Case aKey
            Case Keys.F2 'Ok
                ' If numeric entries not validated exit button click
                If (Not FormValidated()) Then
                    ' Returning here leaves the dialog open with the entries as typed, so the user
                    ' can correct them before trying again.
                    Return bVal
                End If

                ' DialogResult is set before Close so that whoever called ShowDialog on this form
                ' reads OK.
                DialogResult = System.Windows.Forms.DialogResult.OK
                Me.Close()
                '2-16-05 - need to reset gSeqData flag - otherwise new sequence become disabled 
                '          after user changes settings
                gSeqData = False
                Me.Update()

            Case Keys.F1 'Cancel
                'Close without saving changes
                DialogResult = System.Windows.Forms.DialogResult.Cancel
                Me.Close()

            Case Keys.F3 'Import settings
                ' The import dialog is shown modally and disposed straight away; its result is not
                ' checked.
                TransferFileDlg = New TransferFileDialog(3)
                TransferFileDlg.ShowDialog()  'Call Dialog and get user files
                TransferFileDlg.Dispose()
                ' Controls are rebuilt after every import, whatever the import dialog returned, so
                ' the fields reflect any settings the import replaced.
                SetupControls(True)
            Case Keys.F4 'Set graph variables
            Case Keys.F6 'Set graph
                ' If numeric entries not validated exit button click
                If (Not FormValidated()) Then
                    Return bVal
                End If

                ' The graph dialog receives mSettings; on OK its combo selections and text boxes
                ' are copied back field by field below.
                GraphDlg = New SetGraphDlg(mSettings)
                If GraphDlg.ShowDialog = System.Windows.Forms.DialogResult.OK Then
                    'to see if anything changed
                    GraphDlg.Modified = True
                    If GraphDlg.Modified = True Then
                        mSettings.Modified = True
                        lblTitle.Text = "Settings Modified"
                        'change the settings based on graph dialog
                        'update all modified graph variables when hit ok button on set graphs
                        mSettings.mGraphVarNI(0) = GraphDlg.cbVar1.SelectedIndex
                        ' Each mGraphVarNI slot takes the SelectedIndex of cbVar1 to cbVar4 in
                        ' order; a combo with no selection gives -1, which is stored as is.
                        mSettings.mGraphVarNI(1) = GraphDlg.cbVar2.SelectedIndex
                        mSettings.mGraphVarNI(2) = GraphDlg.cbVar3.SelectedIndex
                        mSettings.mGraphVarNI(3) = GraphDlg.cbVar4.SelectedIndex
                        'userVar1())
                        mSettings.mUserVarGD(0).YIndex = GraphDlg.cbG1Y.SelectedIndex
                        ' YMax, YMin, XMax and XMin are assigned straight from Text, relying on
                        ' Option Strict Off for any conversion. XSpanIndex goes through CInt,
                        ' which throws InvalidCastException on blank or non-numeric text and
                        ' rounds halves to even, e.g. "2.5" becomes 2.
                        mSettings.mUserVarGD(0).YMax = GraphDlg.tbG1YMax.Text
                        mSettings.mUserVarGD(0).YMin = GraphDlg.tbG1YMin.Text
                        mSettings.mUserVarGD(0).XIndex = GraphDlg.cbG1X.SelectedIndex
                        mSettings.mUserVarGD(0).XMax = GraphDlg.tbG1XMax.Text
                        mSettings.mUserVarGD(0).XMin = GraphDlg.tbG1XMin.Text
                        mSettings.mUserVarGD(0).XSpanIndex = CInt(GraphDlg.tbG1XSpan.Text)
                        'userVar2())
                        mSettings.mUserVarGD(1).YIndex = GraphDlg.cbG2Y.SelectedIndex
                        mSettings.mUserVarGD(1).YMax = GraphDlg.tbG2YMax.Text
                        mSettings.mUserVarGD(1).YMin = GraphDlg.tbG2YMin.Text
                        mSettings.mUserVarGD(1).XIndex = GraphDlg.cbG2X.SelectedIndex
                        mSettings.mUserVarGD(1).XMax = GraphDlg.tbG2XMax.Text
                        mSettings.mUserVarGD(1).XMin = GraphDlg.tbG2XMin.Text
                        mSettings.mUserVarGD(1).XSpanIndex = CInt(GraphDlg.tbG2XSpan.Text)
                        'userVar3())
                        mSettings.mUserVarGD(2).YIndex = GraphDlg.cbG3Y.SelectedIndex
                        mSettings.mUserVarGD(2).YMax = GraphDlg.tbG3YMax.Text
                        mSettings.mUserVarGD(2).YMin = GraphDlg.tbG3YMin.Text
                        mSettings.mUserVarGD(2).XIndex = GraphDlg.cbG3X.SelectedIndex
                        mSettings.mUserVarGD(2).XMax = GraphDlg.tbG3XMax.Text
                        mSettings.mUserVarGD(2).XMin = GraphDlg.tbG3XMin.Text
                        mSettings.mUserVarGD(2).XSpanIndex = CInt(GraphDlg.tbG3XSpan.Text)
                    End If
                End If
                GraphDlg.Dispose()
            Case Keys.F5 'Set custom variables
                ' Custom variables are offered only when AccessoryId lies in the range 5 to 499 or
                ' is one of the three single-file CFM ids; any other accessory falls to Case Else,
                ' nothing opens, and bVal still reports the key as handled.
                Select Case mSettings.AccessoryId
                    Case 5 To 499, CirasLcsSettings.EAccId.e18CFM, CirasLcsSettings.EAccId.e18x25CFM, CirasLcsSettings.EAccId.e7x25CFM
                        ' If numeric entries not validated exit button click
                        If Not FormValidated() Then
                            Return bVal
                        End If
                        ' The custom-variable dialog receives mSettings and, on OK, its twenty
                        ' combos are copied into mCustomVarNI.
                        CustomDlg = New SetCustomVarsDlg(mSettings)

                        If CustomDlg.ShowDialog = Windows.Forms.DialogResult.OK Then
                            'to see if anything changed
                            CustomDlg.Modified = True
                            If CustomDlg.Modified = True Then
                                mSettings.Modified = True
                                lblTitle.Text = "Settings Modified"
                                'update all modified custom variables when hit ok button on set custom variables
                                mSettings.mCustomVarNI(0) = CustomDlg.cbDisp11.SelectedIndex
                                mSettings.mCustomVarNI(1) = CustomDlg.cbDisp12.SelectedIndex
                                mSettings.mCustomVarNI(2) = CustomDlg.cbDisp13.SelectedIndex
                                mSettings.mCustomVarNI(3) = CustomDlg.cbDisp14.SelectedIndex
                                mSettings.mCustomVarNI(4) = CustomDlg.cbDisp15.SelectedIndex
                                mSettings.mCustomVarNI(5) = CustomDlg.cbDisp21.SelectedIndex
                                mSettings.mCustomVarNI(6) = CustomDlg.cbDisp22.SelectedIndex
                                mSettings.mCustomVarNI(7) = CustomDlg.cbDisp23.SelectedIndex
                                mSettings.mCustomVarNI(8) = CustomDlg.cbDisp24.SelectedIndex
                                mSettings.mCustomVarNI(9) = CustomDlg.cbDisp25.SelectedIndex
                                mSettings.mCustomVarNI(10) = CustomDlg.cbDisp31.SelectedIndex
                                mSettings.mCustomVarNI(11) = CustomDlg.cbDisp32.SelectedIndex
                                mSettings.mCustomVarNI(12) = CustomDlg.cbDisp33.SelectedIndex
                                mSettings.mCustomVarNI(13) = CustomDlg.cbDisp34.SelectedIndex
                                mSettings.mCustomVarNI(14) = CustomDlg.cbDisp35.SelectedIndex
                                mSettings.mCustomVarNI(15) = CustomDlg.cbDisp41.SelectedIndex
                                mSettings.mCustomVarNI(16) = CustomDlg.cbDisp42.SelectedIndex
                                mSettings.mCustomVarNI(17) = CustomDlg.cbDisp43.SelectedIndex
                                mSettings.mCustomVarNI(18) = CustomDlg.cbDisp44.SelectedIndex
                                mSettings.mCustomVarNI(19) = CustomDlg.cbDisp45.SelectedIndex
                            End If
                        End If
                        CustomDlg.Dispose()
                    Case Else
                        'Do nothing
                End Select
            Case Keys.F7 'File setting
                Select Case mSettings.AccessoryId
                    ' CFM settings are offered only for the nine CFM accessory ids listed; any
                    ' other accessory does nothing here.
                    Case CirasLcsSettings.EAccId.e18CFM, CirasLcsSettings.EAccId.e18x25CFM, CirasLcsSettings.EAccId.e7x25CFM, CirasLcsSettings.EAccId.eCFM, _
                         CirasLcsSettings.EAccId.ePLC318CFM, CirasLcsSettings.EAccId.ePLC318x25CFM, CirasLcsSettings.EAccId.ePLC37x25CFM, CirasLcsSettings.EAccId.ePLC3B18x25CFM, _
                         CirasLcsSettings.EAccId.ePLC3B7x25CFM
                        ' If numeric entries not validated exit button click
                        If (Not FormValidated()) Then
                            Return bVal
                        End If
                        CfmDlg = New SetCFMDlg()
                        ' The dialog gets Settings.Clone rather than Settings itself, and its
                        ' visible fields are then pre-filled from Settings. Values reach Settings
                        ' only through the assignments that follow an OK result.
                        CfmDlg.mSettings = Settings.Clone

                        'Check if we need to save a file
                        If Settings.SaveRawCfm Then
                            CfmDlg.chkbxCfmRaw.Checked = True
                        End If

                        ' The four non-PLC CFM ids hide the photosynthesis and
                        ' repeated-calculation controls. The PLC CFM ids show them and tick
                        ' photosynthesis when SavePhotosynthesis is set.
                        Select Case Settings.AccessoryId
                            Case CirasLcsSettings.EAccId.e18CFM, CirasLcsSettings.EAccId.e18x25CFM, CirasLcsSettings.EAccId.e7x25CFM, CirasLcsSettings.EAccId.eCFM
                                CfmDlg.chkbxPhotosynth.Visible = False
                                CfmDlg.lblRepeated.Visible = False
                                CfmDlg.cbRepeatedCfm.Visible = False
                            Case Else
                                CfmDlg.chkbxPhotosynth.Visible = True
                                CfmDlg.lblRepeated.Visible = True
                                CfmDlg.cbRepeatedCfm.Visible = True
                                If CBool(Settings.SavePhotosynthesis) Then
                                    CfmDlg.chkbxPhotosynth.Checked = True
                                End If
                        End Select

                        'Initial
                        CfmDlg.cbInitialCfm.SelectedIndex = Settings.CfmInitialCalc
                        ' The dark period is loaded both into the dialog's mDarkPeriod field and
                        ' into its text box.
                        CfmDlg.mDarkPeriod = Settings.CfmDarkPeriod
                        CfmDlg.tbDarkPeriod.Text = Settings.CfmDarkPeriod

                        'Repeated
                        Select Case mSettings.AccessoryId
                            ' For the three single-file models the repeated combo is left unset,
                            ' because their CfmRepeatedCalc is derived from the initial choice
                            ' when the dialog returns OK.
                            Case CirasLcsSettings.EAccId.e18CFM, CirasLcsSettings.EAccId.e18x25CFM, CirasLcsSettings.EAccId.e7x25CFM
                                'Do nothing
                            Case Else
                                CfmDlg.cbRepeatedCfm.SelectedIndex = Settings.CfmRepeatedCalc
                        End Select

                        'Terminal
                        CfmDlg.cbTerminalCfm.SelectedIndex = Settings.CfmTerminalCalc
                        ' The terminal dark period is loaded the same two ways as the initial one,
                        ' into mTerminalDarkPeriod and the text box.
                        CfmDlg.mTerminalDarkPeriod = Settings.CfmTerminalDarkPeriod
                        CfmDlg.tbTerminalDarkPeriod.Text = Settings.CfmTerminalDarkPeriod

                        'Option Fields
                        CfmDlg.tbSatPulseDuration.Text = Settings.CfmSatPulseDuration
                        CfmDlg.tbSatPulseIntensity.Text = Settings.CfmSatPulseIntensity
                        CfmDlg.tbModLightGainPc.Text = Settings.CfmModGain
                        CfmDlg.tbModLightLevel.Text = Settings.CfmModLevel
                        CfmDlg.tbMultiDuration.Text = Settings.CfmMultiPulseDuration
                        'Multiple Pulse Char
                        CfmDlg.tbMultiStep1Intensity.Text = Settings.CfmMultiPulseIntensity(0)
                        CfmDlg.tbMultiStep2Intensity.Text = Settings.CfmMultiPulseIntensity(1)
                        CfmDlg.tbMultiStep3Intensity.Text = Settings.CfmMultiPulseIntensity(2)
                        If Settings.CfmMultiPulseIntensity(3) = 0 Then
                            CfmDlg.tbMultiStep4Intensity.Text = ""
                        Else
                            CfmDlg.tbMultiStep4Intensity.Text = Settings.CfmMultiPulseIntensity(3)
                        End If
                        If Settings.CfmMultiPulseIntensity(4) = 0 Then
                            CfmDlg.tbMultiStep5Intensity.Text = ""
                        Else
                            CfmDlg.tbMultiStep5Intensity.Text = Settings.CfmMultiPulseIntensity(4)
                        End If
                        ' Any OK result marks the settings modified, whether or not a value
                        ' actually changed in the CFM dialog.
                        If CfmDlg.ShowDialog = System.Windows.Forms.DialogResult.OK Then
                            'Check for changes
                            mSettings.Modified = True
                            lblTitle.Text = "Settings Modified"
                            'Deal with CFM save files
                            Settings.SaveCalcCfm = CfmDlg.chkbxCfmCalc.Checked
                            Settings.SaveRawCfm = CfmDlg.chkbxCfmRaw.Checked
                            Settings.SavePhotosynthesis = CfmDlg.chkbxPhotosynth.Checked
                            'Initial
                            Settings.CfmInitialCalc = CfmDlg.cbInitialCfm.SelectedIndex
                            ' A blank dark-period box keeps the stored value. Non-numeric text
                            ' makes Double.Parse throw FormatException, and the parse uses the
                            ' current culture's decimal separator.
                            If CfmDlg.tbDarkPeriod.Text <> "" Then
                                Settings.CfmDarkPeriod = Double.Parse(CfmDlg.tbDarkPeriod.Text)
                            End If

                            'Repeated
                            Select Case mSettings.AccessoryId
                                Case CirasLcsSettings.EAccId.e18CFM, CirasLcsSettings.EAccId.e18x25CFM, CirasLcsSettings.EAccId.e7x25CFM
                                    'Fixed based on how many files they want to save for the single file models
                                    Select Case CfmDlg.cbInitialCfm.SelectedIndex
                                        Case 0
                                            Settings.CfmRepeatedCalc = 1
                                        Case 1
                                            Settings.CfmRepeatedCalc = 2
                                        Case 2
                                            Settings.CfmRepeatedCalc = 3
                                    End Select
                                Case Else
                                    ' The other CFM models take the repeated combo's index
                                    ' directly.
                                    Settings.CfmRepeatedCalc = CfmDlg.cbRepeatedCfm.SelectedIndex
                            End Select

                            'Terminal
                            Settings.CfmTerminalCalc = CfmDlg.cbTerminalCfm.SelectedIndex
                            ' The terminal dark period follows the same rule: a blank box keeps
                            ' the stored value.
                            If CfmDlg.tbTerminalDarkPeriod.Text <> "" Then
                                Settings.CfmTerminalDarkPeriod = Double.Parse(CfmDlg.tbTerminalDarkPeriod.Text)
                            End If

                            'Option Fields
                            Settings.CfmModGain = CDbl(CfmDlg.tbModLightGainPc.Text)
                            Settings.CfmModLevel = CInt(CfmDlg.tbModLightLevel.Text)
                            Settings.CfmSatPulseDuration = CDbl(CfmDlg.tbSatPulseDuration.Text)
                            Settings.CfmSatPulseIntensity = CInt(CfmDlg.tbSatPulseIntensity.Text)
                            Settings.CfmMultiPulseDuration = CDbl(CfmDlg.tbMultiDuration.Text)
                            'Multiple Pulse Char                   
                            Settings.CfmMultiPulseIntensity(0) = CfmDlg.mMpIQ.Dequeue
                            Settings.CfmMultiPulseIntensity(1) = CfmDlg.mMpIQ.Dequeue
                            Settings.CfmMultiPulseIntensity(2) = CfmDlg.mMpIQ.Dequeue
                            If CfmDlg.mMpIQ.Count > 0 Then
                                Settings.CfmMultiPulseIntensity(3) = CfmDlg.mMpIQ.Dequeue
                            Else
                                Settings.CfmMultiPulseIntensity(3) = 0
                            End If
                            If CfmDlg.mMpIQ.Count > 0 Then
                                Settings.CfmMultiPulseIntensity(4) = CfmDlg.mMpIQ.Dequeue
                            Else
                                Settings.CfmMultiPulseIntensity(4) = 0
                            End If
                        End If
                        CfmDlg.Dispose()
                    Case Else
                        'do nothing
                End Select
            Case (Keys.F8) ' About display button
                ' The help topic is chosen by accessory family: AO, the plain PLC3 variants, the
                ' PLC CFM variants, the single-file CFM models, CPY and SRC.
                Select Case mSettings.AccessoryId
                    Case CirasLcsSettings.EAccId.eAO
                        HelpDlg = New HelpDlg(HelpDlg.ETopics.eGlobalSettings_AO)
                    Case CirasLcsSettings.EAccId.ePLC318, _
                         CirasLcsSettings.EAccId.ePLC318x25, _
                         CirasLcsSettings.EAccId.ePLC37x25, _
                         CirasLcsSettings.EAccId.ePLC3B18, _
                         CirasLcsSettings.EAccId.ePLC3B18x25, _
                         CirasLcsSettings.EAccId.ePLC3B7x25, _
                         CirasLcsSettings.EAccId.ePLC3C, CirasLcsSettings.EAccId.ePLC3N, _
                         CirasLcsSettings.EAccId.ePLC3WP
                        HelpDlg = New HelpDlg(HelpDlg.ETopics.eGlobalSettings_GE)
                    Case CirasLcsSettings.EAccId.eCFM, _
                         CirasLcsSettings.EAccId.ePLC318CFM, _
                         CirasLcsSettings.EAccId.ePLC318x25CFM, _
                         CirasLcsSettings.EAccId.ePLC37x25CFM, _
                         CirasLcsSettings.EAccId.ePLC3B18x25CFM, _
                         CirasLcsSettings.EAccId.ePLC3B7x25CFM
                        HelpDlg = New HelpDlg(HelpDlg.ETopics.eGlobalSettings_GECF)
                    Case CirasLcsSettings.EAccId.e18CFM, _
                         CirasLcsSettings.EAccId.e18x25CFM, _
                         CirasLcsSettings.EAccId.e7x25CFM
                        HelpDlg = New HelpDlg(HelpDlg.ETopics.eGlobalSettings_CF)
                    Case CirasLcsSettings.EAccId.eCPY4, _
                         CirasLcsSettings.EAccId.eCPY4STP1, _
                         CirasLcsSettings.EAccId.eCPY5
                        HelpDlg = New HelpDlg(HelpDlg.ETopics.eGlobalSettings_CPY)
                    Case CirasLcsSettings.EAccId.eSRC1, _
                         CirasLcsSettings.EAccId.eSRC1STP1, _
                         CirasLcsSettings.EAccId.eSRC2
                        HelpDlg = New HelpDlg(HelpDlg.ETopics.eGlobalSettings_SRC)
                End Select
                ' HelpDlg is a fresh local that starts as Nothing on each call, so an accessory id
                ' not listed above opens no help at all.
                If HelpDlg IsNot Nothing Then
                    HelpDlg.ShowDialog()
                    HelpDlg.Dispose()
                End If
            Case Else
                ' Any other key returns False. The handlers in this file ignore the result.
                bVal = False
        End Select
        Return bVal
    End Function

    ''' <summary>
    ''' Each button routes through AllKeyDown with a fixed function-key code, so the click runs
    ''' exactly the AllKeyDown branch for that key.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        AllKeyDown(Keys.F1)

    End Sub
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        AllKeyDown(Keys.F2)
    End Sub
    Private Sub btnImptSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        AllKeyDown(Keys.F3)
    End Sub

    Private Sub btnSetGraph_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        AllKeyDown(Keys.F4)
    End Sub

    Private Sub btnFive_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        AllKeyDown(Keys.F5)
    End Sub
    Private Sub btnSix_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        AllKeyDown(Keys.F6)
    End Sub
    Private Sub btnSeven_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        AllKeyDown(Keys.F7)
    End Sub
    Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        AllKeyDown(Keys.F8)
    End Sub

    ''' <summary>
    ''' The key is passed on unchanged, modifiers included, so only an unmodified function key
    ''' matches a command.
    ''' </summary>
    Private Sub btnOK_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        AllKeyDown(e.KeyData)
    End Sub

    ' Windows GotFocus function
    ' Windows defines GotFocus to identify people navigating to window or clicking in window

    Private Sub tbCO2rOption_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbCO2rOption.GotFocus
        ' Selecting the whole text on focus means typing replaces the old value instead of being
        ' inserted into it; the handlers below do the same for their own boxes.
        tbCO2rOption.SelectAll()
    End Sub

    Private Sub tbH2OOption_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbH2OOption.GotFocus
        tbH2OOption.SelectAll()
    End Sub

    Private Sub tbLeafArea_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbLeafArea.GotFocus
        tbLeafArea.SelectAll()
    End Sub

    Private Sub tbBR_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbBR.GotFocus
        tbBR.SelectAll()
    End Sub

    Private Sub tbStomata_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbStomata.GotFocus
        tbStomata.SelectAll()
    End Sub

    Private Sub tbLightIntensityOptionCF_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbLightIntensityOptionCF.GotFocus
        tbLightIntensityOptionCF.SelectAll()
    End Sub

    Private Sub tbLightIntensityOption_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbLightIntensityOption.GotFocus
        tbLightIntensityOption.SelectAll()
    End Sub

    Private Sub tbRedPc_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbRedPc.GotFocus
        tbRedPc.SelectAll()
    End Sub

    Private Sub tbGreenPc_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbGreenPc.GotFocus
        tbGreenPc.SelectAll()
    End Sub

    Private Sub tbBluePc_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbBluePc.GotFocus
        tbBluePc.SelectAll()
    End Sub

    Private Sub tbWhitePc_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbWhitePc.GotFocus
        tbWhitePc.SelectAll()
    End Sub

    ''' <summary>
    ''' The handler named for leaf temperature is wired to tbSetTemp and selects that box's text.
    ''' </summary>
    Private Sub tbLeafTpOption_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbSetTemp.GotFocus
        tbSetTemp.SelectAll()
    End Sub

    ''' <summary>
    ''' The handler named tbFlow is wired to tbAnFlow.
    ''' </summary>
    Private Sub tbFlow_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbAnFlow.GotFocus
        tbAnFlow.SelectAll()
    End Sub

    Private Sub tbCO2rOptionAO_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub tbFlowAO_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbAnFlowAO.GotFocus
        tbAnFlowAO.SelectAll()
    End Sub

    Private Sub tbChamberArea_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbChamberArea.GotFocus
        tbChamberArea.SelectAll()
    End Sub

    Private Sub tbChamberVolume_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbChamberVolume.GotFocus
        tbChamberVolume.SelectAll()
    End Sub

    Private Sub tbCollarArea_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbCollarArea.GotFocus
        tbCollarArea.SelectAll()
    End Sub

    Private Sub tbCollarVolume_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbCollarVolume.GotFocus
        tbCollarVolume.SelectAll()
    End Sub

    Private Sub tbDeltaCO2_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbDeltaCO2.GotFocus
        tbDeltaCO2.SelectAll()
    End Sub

    Private Sub tbDeltaTime_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbDeltaTime.GotFocus
        tbDeltaTime.SelectAll()
    End Sub

    Private Sub tbSurfaceTemperature_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbSurfaceTemperature.GotFocus
        tbSurfaceTemperature.SelectAll()
    End Sub

    ''' <summary>
    ''' One shared KeyDown handler gives every numeric text box the function-key commands. e.Handled
    ''' is not set, so the box still receives the key itself.
    ''' </summary>
    Private Sub textBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbAnFlow.KeyDown, tbLeafArea.KeyDown, tbBR.KeyDown, tbStomata.KeyDown, tbSetTemp.KeyDown, _
        tbLightIntensityOption.KeyDown, tbCO2rOption.KeyDown, tbH2OOption.KeyDown, tbRedPc.KeyDown, tbGreenPc.KeyDown, tbBluePc.KeyDown, tbWhitePc.KeyDown, _
        tbAnFlowAO.KeyDown, tbChamberVolume.KeyDown, tbChamberArea.KeyDown, tbCollarArea.KeyDown, tbCollarVolume.KeyDown, tbDeltaTime.KeyDown, tbDeltaCO2.KeyDown, tbSurfaceTemperature.KeyDown, tbCuvFlow.KeyDown, tbCuvFlowIR.KeyDown, _
        tbInsectWgt.KeyDown, tbAnFlowIR.KeyDown, tbH2OrOptionIR.KeyDown, tbCO2rOptionIR.KeyDown, tbNumInsects.KeyDown, tbWhitePcCF.KeyDown, tbBluePcCF.KeyDown, tbGreenPcCF.KeyDown, tbSetTempCF.KeyDown, tbRedPcCF.KeyDown, tbLightIntensityOptionCF.KeyDown, tbLeafAreaCF.KeyDown
        AllKeyDown(e.KeyData)
    End Sub
    ''' <summary>
    ''' The same routing applies to the settings combo boxes, so the commands work from whichever
    ''' control has focus.
    ''' </summary>
    Private Sub cbSettings_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cbApplication.KeyDown, cbZeroMode.KeyDown, cbZeroModeAO.KeyDown, cbZeroModeIR.KeyDown, cbCO2rModeIR.KeyDown, cbH2OrModeIR.KeyDown, cbCO2rMode.KeyDown, cbH2OrMode.KeyDown, cbConfiguration.KeyDown, cbTpSensor.KeyDown, cbTpSensorCF.KeyDown, cbTpControlTypeCF.KeyDown, cbLightSource.KeyDown, cbTpControlType.KeyDown
        AllKeyDown(e.KeyData)
    End Sub

    ' #Region "Setup Controls" ========================================================================================
    ' NOTE: The TextChanged also gets called by TextBox clear() calls 
    Private Sub tb_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbAnFlow.TextChanged, tbAnFlowAO.TextChanged, tbSetTemp.TextChanged, tbStomata.TextChanged, tbBR.TextChanged, tbLightIntensityOption.TextChanged, tbCO2rOption.TextChanged, tbH2OOption.TextChanged, tbRedPc.TextChanged, tbGreenPc.TextChanged, tbBluePc.TextChanged, tbWhitePc.TextChanged,
    tbChamberArea.TextChanged, tbChamberVolume.TextChanged, tbCollarArea.TextChanged, tbCollarVolume.TextChanged, tbDeltaTime.TextChanged, tbDeltaCO2.TextChanged, tbSurfaceTemperature.TextChanged, tbCuvFlow.TextChanged, tbCuvFlowIR.TextChanged,
    tbInsectWgt.TextChanged, tbAnFlowIR.TextChanged, tbH2OrOptionIR.TextChanged, tbCO2rOptionIR.TextChanged, tbNumInsects.TextChanged, tbWhitePcCF.TextChanged, tbBluePcCF.TextChanged, tbGreenPcCF.TextChanged, tbSetTempCF.TextChanged, tbRedPcCF.TextChanged, tbLightIntensityOptionCF.TextChanged, tbLeafAreaCF.TextChanged
        ' Any text change marks the settings modified. There is no mSetupLoading check here, so
        ' programmatic fills and Clear calls also set the flag.
        mSettings.Modified = True
        lblTitle.Text = "Settings Modified"
    End Sub
    ''' <summary>
    ''' tbLeafArea has its own handler, with the same effect as the shared one.
    ''' </summary>
    Private Sub tbLeafArea_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbLeafArea.TextChanged
        mSettings.Modified = True
        lblTitle.Text = "Settings Modified"
    End Sub
    Private Sub rbFCO2zero_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbFCO2zero.CheckedChanged
        ' mSetupLoading keeps check changes made while the controls are being filled from setting
        ' Modified or rewriting unit indices.
        If Not mSetupLoading Then
            If rbFCO2zero.Checked = True Then
                mSettings.Modified = True
                lblTitle.Text = "Settings Modified"
                ' Selecting the zero option writes 0 to AsimRspUnitIndex for the CPY accessories
                ' or to FCO2UnitIndex for the SRC accessories. Any other accessory gets only the
                ' modified flag.
                Select Case mSettings.AccessoryId
                    Case CirasLcsSettings.EAccId.eCPY4, CirasLcsSettings.EAccId.eCPY4STP1, CirasLcsSettings.EAccId.eCPY5
                        mSettings.AsimRspUnitIndex = 0
                    Case CirasLcsSettings.EAccId.eSRC1, CirasLcsSettings.EAccId.eSRC1STP1, CirasLcsSettings.EAccId.eSRC2
                        mSettings.FCO2UnitIndex = 0
                    Case Else
                        'Do Nothing
                End Select
            Else
                ' CheckedChanged also fires on the button that loses its check. That branch
                ' restores the unfocused colours, undoing the highlight a focused radio button
                ' would otherwise keep.
                rbFCO2zero.BackColor = System.Drawing.Color.FromArgb(CType(217, Byte), CType(231, Byte), CType(242, Byte))
                rbFCO2zero.ForeColor = System.Drawing.Color.Black
            End If
        End If
    End Sub
    Private Sub rbFCO2one_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbFCO2one.CheckedChanged
        'True when clicking rbFCO2one -- False when clicking rbFCO2zero
        If Not mSetupLoading Then
            ' This handler mirrors the zero handler and writes index 1 to the same per-family
            ' field when this button becomes checked.
            If rbFCO2one.Checked = True Then
                mSettings.Modified = True
                lblTitle.Text = "Settings Modified"
                Select Case mSettings.AccessoryId
                    Case CirasLcsSettings.EAccId.eCPY4, CirasLcsSettings.EAccId.eCPY4STP1, CirasLcsSettings.EAccId.eCPY5
                        mSettings.AsimRspUnitIndex = 1
                    Case CirasLcsSettings.EAccId.eSRC1, CirasLcsSettings.EAccId.eSRC1STP1, CirasLcsSettings.EAccId.eSRC2
                        mSettings.FCO2UnitIndex = 1
                    Case Else
                        'Do Nothing
                End Select
            Else
                rbFCO2one.BackColor = System.Drawing.Color.FromArgb(CType(217, Byte), CType(231, Byte), CType(242, Byte))
                rbFCO2one.ForeColor = System.Drawing.Color.Black
            End If
        End If
    End Sub

    Private Sub rbSoilUnitone_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbSoilUnitone.CheckedChanged
        'True when clicking rbSoilUnitone -- False when clicking rbSoilUnitzero
        If Not mSetupLoading Then
            If rbSoilUnitone.Checked = True Then
                mSettings.Modified = True
                lblTitle.Text = "Settings Modified"
                ' The soil-unit pair writes TranspirationUnitIndex for the CPY accessories or
                ' SoilEvapIndex for the SRC accessories: 1 here and 0 in the zero handler.
                Select Case mSettings.AccessoryId
                    Case CirasLcsSettings.EAccId.eCPY4, CirasLcsSettings.EAccId.eCPY4STP1, CirasLcsSettings.EAccId.eCPY5
                        mSettings.TranspirationUnitIndex = 1
                    Case CirasLcsSettings.EAccId.eSRC1, CirasLcsSettings.EAccId.eSRC1STP1, CirasLcsSettings.EAccId.eSRC2
                        mSettings.SoilEvapIndex = 1
                    Case Else
                        'Do Nothing
                End Select
            Else
                rbSoilUnitone.BackColor = System.Drawing.Color.FromArgb(CType(217, Byte), CType(231, Byte), CType(242, Byte))
                rbSoilUnitone.ForeColor = System.Drawing.Color.Black
            End If
        End If
    End Sub

    Private Sub rbSoilUnitzero_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbSoilUnitzero.CheckedChanged
        'True when clicking rbSoilUnitzero -- False when clicking rbSoilUnitone
        If Not mSetupLoading Then
            ' Choosing zero sets the same per-family field to 0, so each pair of radio buttons
            ' keeps a single index field in step with the visible choice.
            If rbSoilUnitzero.Checked = True Then
                mSettings.Modified = True
                lblTitle.Text = "Settings Modified"
                Select Case mSettings.AccessoryId
                    Case CirasLcsSettings.EAccId.eCPY4, CirasLcsSettings.EAccId.eCPY4STP1, CirasLcsSettings.EAccId.eCPY5
                        mSettings.TranspirationUnitIndex = 0
                    Case CirasLcsSettings.EAccId.eSRC1, CirasLcsSettings.EAccId.eSRC1STP1, CirasLcsSettings.EAccId.eSRC2
                        mSettings.SoilEvapIndex = 0
                    Case Else
                        'Do Nothing
                End Select
            Else
                rbSoilUnitzero.BackColor = System.Drawing.Color.FromArgb(CType(217, Byte), CType(231, Byte), CType(242, Byte))
                rbSoilUnitzero.ForeColor = System.Drawing.Color.Black
            End If
        End If
    End Sub
    Private Sub rbFCO2one_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles rbFCO2one.KeyDown, rbFCO2zero.KeyDown, rbSoilUnitzero.KeyDown, rbSoilUnitone.KeyDown
        ' The radio buttons route keys to AllKeyDown too, so the function-key commands stay
        ' available while a unit option has focus.
        AllKeyDown(e.KeyData)
    End Sub
    Private Sub TabControl1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TabControl1.KeyDown
        ' With this handler the commands also work while the tab strip itself has focus.
        AllKeyDown(e.KeyData)
    End Sub
    Private Sub tbCuvFlow_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbCuvFlow.GotFocus
        tbCuvFlow.SelectAll()
    End Sub

    Private Sub rbSoilUnitzero_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbSoilUnitzero.GotFocus
        ' The focused unit button is drawn in the caption colour with white text so keyboard focus
        ' is visible. LostFocus, or CheckedChanged when the button is unchecked, puts back the
        ' pale default.
        rbSoilUnitzero.BackColor = System.Drawing.SystemColors.ActiveCaption
        rbSoilUnitzero.ForeColor = System.Drawing.Color.White

    End Sub

    Private Sub rbSoilUnitzero_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbSoilUnitzero.LostFocus
        'Keeps the colors when unit buttons are not focused on
        rbSoilUnitzero.BackColor = System.Drawing.Color.FromArgb(CType(217, Byte), CType(231, Byte), CType(242, Byte))
        rbSoilUnitzero.ForeColor = System.Drawing.Color.Black
    End Sub


    Private Sub rbSoilUnitone_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbSoilUnitone.GotFocus

        ' rbSoilUnitone gets the same focus highlight. Its colours are restored by its
        ' CheckedChanged handler when it becomes unchecked outside setup loading.
        rbSoilUnitone.BackColor = System.Drawing.SystemColors.ActiveCaption
        rbSoilUnitone.ForeColor = System.Drawing.Color.White

    End Sub


End Class
