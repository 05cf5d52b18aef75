' Handles keyboard and button input for the settings dialog. Every function key is funnelled into
' AllKeyDown, whether it is pressed in a text box, combo box, radio button, the tab control or a
' button. AllKeyDown then closes the dialog, opens a sub-dialog or shows help. The user variable
' and CFM sub-dialogs are filled from the current settings; on OK their values are copied back,
' mSettings.Modified is set and the title changes to "Settings Modified". Text edits and the unit
' radio buttons mark the settings modified in the same way, and the radio handlers do nothing
' while mSetupLoading is set.
Imports System.Math
Partial Public Class TabSettingsDlg
    Inherits System.Windows.Forms.Form

#Region " Structures "

    ''' <summary>
    ''' Immutable pairing of a display name with an accessory id. ToString returns the name, so a
    ''' list control holding these items shows the name while the id stays available through AccId.
    ''' </summary>
    Private Structure AccessoryObject
        Private mName As String
        Private mAccId As CirasLcsSettings.EAccId
        Public ReadOnly Property Name() As String
            Get
                Return mName
            End Get
        End Property
        Public ReadOnly Property AccId() As CirasLcsSettings.EAccId
            Get
                Return mAccId
            End Get
        End Property
        Public Sub New(ByVal aName As String, ByVal aId As CirasLcsSettings.EAccId)
            mName = aName
            mAccId = aId
        End Sub
        Public Overrides Function ToString() As String
            Return Name
        End Function
    End Structure
    ''' <summary>
    ''' Pairs a location with a description and sorts by Description using String.CompareTo, which
    ''' is culture-sensitive. Comparing against any other type throws ArgumentException. A Nothing
    ''' Description on this side throws NullReferenceException, while a Nothing on the other side
    ''' sorts first.
    ''' </summary>
    Private Structure DescFileInfo
        Implements IComparable
        Private mLocation As String
        Private mDesc As String
        Public Function CompareTo(ByVal obj As Object) As Integer Implements System.IComparable.CompareTo
            If TypeOf obj Is DescFileInfo Then
                Dim other As DescFileInfo = CType(obj, DescFileInfo)
                Return Description.CompareTo(other.Description)
            End If
            Throw New ArgumentException("object is not a DescFileInfo")
        End Function

        Public Property Location() As String
            Get
                Return mLocation
            End Get
            Set(ByVal Value As String)
                mLocation = Value
            End Set
        End Property
        Public Property Description() As String
            Get
                Return mDesc
            End Get
            Set(ByVal Value As String)
                mDesc = Value
            End Set
        End Property
    End Structure

#End Region 'Structures

#Region " Settings, Properties, and member variables "


    ''' <summary>
    ''' Central dispatcher for the dialog's function keys, shared by every button click and KeyDown
    ''' handler below. Assigning to the function name makes True the default result, so every listed
    ''' key reports as handled, including F4 and F6, which do nothing; only unlisted keys return
    ''' False. aKey is compared whole, so KeyData for Shift+F2 carries the modifier bits, matches no
    ''' case and returns False.
    ''' </summary>
    Private Function AllKeyDown(ByVal aKey As Keys) As Boolean
        AllKeyDown = True
        Select Case aKey


            ' The dialog closes with OK only when FormValidated passes; otherwise it stays open
            ' and gSeqData is left untouched.
            Case Keys.F2  ' OK
                If FormValidated() Then
                    Me.DialogResult = Windows.Forms.DialogResult.OK
                    Me.Close()
                    gSeqData = False
                End If
            ' Cancel closes without validating and without touching gSeqData.
            Case Keys.F1  ' Cancel
                Me.DialogResult = Windows.Forms.DialogResult.Cancel
                Me.Close()
            Case Keys.F3
                ' Retrieving settings through the transfer dialog can change what the controls
                ' should show, so SetupControls(True) reloads them whatever the dialog returned.
                Dim dlg As New TransferFileDialog(TransferFileDialog.ETransfer.eRetrieve)
                dlg.ShowDialog()
                dlg.Dispose()
                SetupControls(True)
            Case Keys.F4
            Case Keys.F5
                ' Validation runs before the user variables dialog opens, so an invalid entry on
                ' this form keeps it from opening.
                If FormValidated() Then
                    Dim dlg As New UserVarsDlg(mSettings)
                    Dim status As System.Windows.Forms.DialogResult = dlg.ShowDialog()
                    If status = Windows.Forms.DialogResult.OK Then
                        dlg.Modified = True
                        If dlg.Modified Then
                            mSettings.Modified = True
                            Me.lblTitle.Text = "Settings Modified"
                            ' On OK the five variable selections go to mUserVarNI(0) to (4). Three
                            ' graph definitions go to mUserVarGD(0) to (2), one row of dialog
                            ' controls per graph.
                            mSettings.mUserVarNI(0) = dlg.cbVar1.SelectedIndex
                            mSettings.mUserVarNI(1) = dlg.cbVar2.SelectedIndex
                            mSettings.mUserVarNI(2) = dlg.cbVar3.SelectedIndex
                            mSettings.mUserVarNI(3) = dlg.cbVar4.SelectedIndex
                            mSettings.mUserVarNI(4) = dlg.cbVar5.SelectedIndex
                            mSettings.mUserVarGD(0).YIndex = dlg.cbG1Y.SelectedIndex
                            mSettings.mUserVarGD(0).YMax = dlg.tbG1YMax.Text
                            mSettings.mUserVarGD(0).YMin = dlg.tbG1YMin.Text
                            mSettings.mUserVarGD(0).XIndex = dlg.cbG1X.SelectedIndex
                            mSettings.mUserVarGD(0).XMax = dlg.tbG1XMax.Text
                            mSettings.mUserVarGD(0).XMin = dlg.tbG1XMin.Text
                            ' The min and max text is assigned as typed, but the X span goes
                            ' through CInt. CInt throws InvalidCastException on non-numeric text,
                            ' and the fields above in this block have already been written when it
                            ' does.
                            mSettings.mUserVarGD(0).XSpanIndex = CInt(dlg.tbG1XSpan.Text)
                            mSettings.mUserVarGD(1).YIndex = dlg.cbG2Y.SelectedIndex
                            mSettings.mUserVarGD(1).YMax = dlg.tbG2YMax.Text
                            mSettings.mUserVarGD(1).YMin = dlg.tbG2YMin.Text
                            mSettings.mUserVarGD(1).XIndex = dlg.cbG2X.SelectedIndex
                            mSettings.mUserVarGD(1).XMax = dlg.tbG2XMax.Text
                            mSettings.mUserVarGD(1).XMin = dlg.tbG2XMin.Text
                            mSettings.mUserVarGD(1).XSpanIndex = CInt(dlg.tbG2XSpan.Text)
                            mSettings.mUserVarGD(2).YIndex = dlg.cbG3Y.SelectedIndex
                            mSettings.mUserVarGD(2).YMax = dlg.tbG3YMax.Text
                            mSettings.mUserVarGD(2).YMin = dlg.tbG3YMin.Text
                            mSettings.mUserVarGD(2).XIndex = dlg.cbG3X.SelectedIndex
                            mSettings.mUserVarGD(2).XMax = dlg.tbG3XMax.Text
                            mSettings.mUserVarGD(2).XMin = dlg.tbG3XMin.Text
                            mSettings.mUserVarGD(2).XSpanIndex = CInt(dlg.tbG3XSpan.Text)
                        End If
                    End If
                    ' The dialog is disposed whether it returned OK or not.
                    dlg.Dispose()
                End If
                ' User Variables
            Case Keys.F6
            Case Keys.F7
                ' The CFM dialog opens only while mSettings.SaveCalcCfm is True; otherwise a
                ' message is shown and no settings change.
                If Not mSettings.SaveCalcCfm Then
                    Dim CfmWarningDlg1 As New MsgDlg("This function is not available based on selected Accessory.", "CIRAS-3")
                    CfmWarningDlg1.ShowDialog()
                    CfmWarningDlg1.Dispose()
                Else
                    If FormValidated() Then
                        Dim cfmDlg As New CFMSettingsDialog
                        Dim status As System.Windows.Forms.DialogResult
                        ' Checkboxes are only ever set to True here, so a False setting leaves the
                        ' dialog's own initial state.
                        If Settings.SaveCalcCfm Then
                            cfmDlg.chkbxCfmCalc.Checked = True
                        End If
                        If Settings.SaveRawCfm Then
                            cfmDlg.chkbxCfmRaw.Checked = True
                        End If
                        ' For the eCFM accessory the photosynthesis box is unchecked and disabled.
                        ' Other accessories enable it and show the saved flag.
                        If Settings.AccessoryId = CirasLcsSettings.EAccId.eCFM Then
                            cfmDlg.chkbxPhotosynth.Checked = False
                            cfmDlg.chkbxPhotosynth.Enabled = False
                        Else
                            cfmDlg.chkbxPhotosynth.Enabled = True
                            If Settings.SavePhotosynthesis Then
                                cfmDlg.chkbxPhotosynth.Checked = True
                            End If
                        End If


                        cfmDlg.cbInitialCfm.SelectedIndex = Settings.CfmInitialCalc
                        ' Each dark period goes both to a dialog field and to its text box.
                        cfmDlg.mDarkPeriod = Settings.CfmDarkPeriod
                        cfmDlg.tbDarkPeriod.Text = Settings.CfmDarkPeriod

                        cfmDlg.cbRepeatedCfm.SelectedIndex = Settings.CfmRepeatedCalc

                        cfmDlg.cbTerminalCfm.SelectedIndex = Settings.CfmTerminalCalc

                        cfmDlg.mTerminalDarkPeriod = Settings.CfmTerminalDarkPeriod
                        cfmDlg.tbTerminalDarkPeriod.Text = Settings.CfmTerminalDarkPeriod

                        cfmDlg.tbSatPulseDuration.Text = Settings.CfmSatPulseDuration
                        cfmDlg.tbSatPulseIntensity.Text = Settings.CfmSatPulseIntensity

                        cfmDlg.tbModLightGainPc.Text = Settings.CfmModGain

                        cfmDlg.tbModLightLevel.Text = Settings.CfmModLevel




                        cfmDlg.tbMultiDuration.Text = Settings.CfmMultiPulseDuration


                        ' Step intensities come from Settings.Item(0) to (4), and steps 4 and 5
                        ' are optional. A stored 0 is shown as an empty box, so Item(3) = 0 gives
                        ' a blank step 4 field.
                        cfmDlg.tbMultiStep1Intensity.Text = Settings.Item(0)
                        cfmDlg.tbMultiStep2Intensity.Text = Settings.Item(1)
                        cfmDlg.tbMultiStep3Intensity.Text = Settings.Item(2)
                        If Settings.Item(3) = 0 Then
                            cfmDlg.tbMultiStep4Intensity.Text = ""
                        Else
                            cfmDlg.tbMultiStep4Intensity.Text = Settings.Item(3)
                        End If

                        If Settings.Item(4) = 0 Then
                            cfmDlg.tbMultiStep5Intensity.Text = ""
                        Else
                            cfmDlg.tbMultiStep5Intensity.Text = Settings.Item(4)
                        End If

                        status = cfmDlg.ShowDialog()
                        If status = Windows.Forms.DialogResult.OK Then
                            mSettings.Modified = True
                            Me.lblTitle.Text = "Settings Modified"
                            Settings.SaveCalcCfm = cfmDlg.chkbxCfmCalc.Checked


                            Settings.SaveRawCfm = cfmDlg.chkbxCfmRaw.Checked

                            Settings.SavePhotosynthesis = cfmDlg.chkbxPhotosynth.Checked


                            Settings.CfmInitialCalc = cfmDlg.cbInitialCfm.SelectedIndex
                            ' An empty dark period box keeps the stored value. Otherwise the text
                            ' goes through Double.Parse, which throws FormatException if the text
                            ' is not a number.
                            If (cfmDlg.tbDarkPeriod.Text <> "") Then
                                Settings.CfmDarkPeriod = Double.Parse(cfmDlg.tbDarkPeriod.Text)
                            End If

                            Settings.CfmRepeatedCalc = cfmDlg.cbRepeatedCfm.SelectedIndex
                            Settings.CfmTerminalCalc = cfmDlg.cbTerminalCfm.SelectedIndex


                            If (cfmDlg.tbTerminalDarkPeriod.Text <> "") Then
                                Settings.CfmTerminalDarkPeriod = Double.Parse(cfmDlg.tbTerminalDarkPeriod.Text)
                            End If

                            ' These fields have no empty check, so CDbl and CInt throw
                            ' InvalidCastException on empty or non-numeric text after the settings
                            ' above are already written.
                            Settings.CfmModGain = CDbl(cfmDlg.tbModLightGainPc.Text)

                            Settings.CfmModLevel = CInt(cfmDlg.tbModLightLevel.Text)

                            Settings.CfmSatPulseDuration = CDbl(cfmDlg.tbSatPulseDuration.Text)
                            Settings.CfmSatPulseIntensity = CInt(cfmDlg.tbSatPulseIntensity.Text)

                            Settings.CfmMultiPulseDuration = CDbl(cfmDlg.tbMultiDuration.Text)
                            ' Step intensities are read from the dialog's mMpIQ queue, not from
                            ' the text boxes. The first three are taken unconditionally, so the
                            ' queue must hold at least three values.
                            Settings.Item(0) = cfmDlg.mMpIQ.Dequeue
                            Settings.Item(1) = cfmDlg.mMpIQ.Dequeue
                            Settings.Item(2) = cfmDlg.mMpIQ.Dequeue
                            ' Steps 4 and 5 fall back to 0 when the queue runs out, the same value
                            ' the loading code above turns back into an empty box. A queue of four
                            ' values, for example, sets Item(3) from the fourth value and Item(4)
                            ' to 0.
                            If cfmDlg.mMpIQ.Count > 0 Then
                                Settings.Item(3) = cfmDlg.mMpIQ.Dequeue
                            Else
                                Settings.Item(3) = 0
                            End If

                            If cfmDlg.mMpIQ.Count > 0 Then
                                Settings.Item(4) = cfmDlg.mMpIQ.Dequeue
                            Else
                                Settings.Item(4) = 0
                            End If
                        End If
                        ' Disposed on both OK and Cancel; all values are copied out before this
                        ' point.
                        cfmDlg.Dispose()
                    End If
                End If
                ' CIRAS-3 PAM Settings
            Case Keys.F8
                ' Opens help on the global settings topic.
                Dim HDialog As New HelpDlg(HelpDlg.ETopics.eGlobalSettings)
                HDialog.ShowDialog()
                HDialog.Dispose()
            Case Else
                ' Keys outside the list are reported as unhandled.
                Return False
        End Select
    End Function
    ''' <summary>
    ''' Each button click passes the fixed key of its slot, with btn1 to btn8 mapping to F1 to F8.
    ''' So btn1 runs the F1 cancel path and btn2 the F2 validate-and-OK path.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn1.Click
        AllKeyDown(Keys.F1)
    End Sub
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn2.Click
        AllKeyDown(Keys.F2)
    End Sub

    Private Sub btnImptSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn3.Click
        AllKeyDown(Keys.F3)

    End Sub
    Private Sub btnSetUserVars_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn4.Click
        AllKeyDown(Keys.F4)
    End Sub
    Private Sub btnFive_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn5.Click
        AllKeyDown(Keys.F5)
    End Sub
    Private Sub btnSix_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn6.Click
        AllKeyDown(Keys.F6)
    End Sub
    Private Sub btnSeven_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn7.Click
        AllKeyDown(Keys.F7)
    End Sub
    Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn8.Click
        AllKeyDown(Keys.F8)
    End Sub
    ''' <summary>
    ''' Pressing a function key while any of the eight buttons has focus acts like clicking the
    ''' matching button. The event is never marked handled here.
    ''' </summary>
    Private Sub btnOK_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles btn1.KeyDown, btn2.KeyDown, btn3.KeyDown, btn4.KeyDown, btn5.KeyDown, btn6.KeyDown, btn7.KeyDown, btn8.KeyDown
        AllKeyDown(e.KeyData)
    End Sub
    ''' <summary>
    ''' Selecting all text on focus means a typed value replaces the old one rather than being
    ''' inserted into it; the handlers below repeat this for each numeric box.
    ''' </summary>
    Private Sub tbCO2rOption_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbCO2rOption.GotFocus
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

    Private Sub tbLeafTpOption_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbSetTemp.GotFocus
        tbSetTemp.SelectAll()
    End Sub


    Private Sub tbFlow_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbAnFlow.GotFocus
        tbAnFlow.SelectAll()
    End Sub

    Private Sub tbCO2rOptionAO_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbCO2rOptionAO.GotFocus
        tbCO2rOptionAO.SelectAll()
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

#End Region ' methods

    ''' <summary>
    ''' Function keys pressed in any of these text boxes reach the same dispatcher, so the shortcuts
    ''' work from whichever field has focus.
    ''' </summary>
    Private Sub tbCO2rOption_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbCO2rOption.KeyDown, tbH2OOption.KeyDown, tbLeafArea.KeyDown, tbBR.KeyDown, tbStomata.KeyDown, tbLightIntensityOption.KeyDown, tbSetTemp.KeyDown, tbCO2rOptionAO.KeyDown, tbH2OrOptionAO.KeyDown, tbAnFlowAO.KeyDown, tbAnFlow.KeyDown, tbRedPc.KeyDown, tbGreenPc.KeyDown, tbBluePc.KeyDown, tbWhitePc.KeyDown, tbChamberVolume.KeyDown, tbChamberArea.KeyDown, tbCollarArea.KeyDown, tbCollarVolume.KeyDown, tbDeltaTime.KeyDown, tbDeltaCO2.KeyDown, tbCuvFlow.KeyDown, tbSurfaceTemperature.KeyDown

        AllKeyDown(e.KeyData)

    End Sub

    ''' <summary>
    ''' The combo boxes forward their keys the same way.
    ''' </summary>
    Private Sub cbSettings_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cbAccessories.KeyDown, cbH2OrMode.KeyDown, cbZeroMode.KeyDown, cbCO2rMode.KeyDown, cbTpSensor.KeyDown, cbSettings.KeyDown _
    , cbLightSource.KeyDown, cbZeroModeAO.KeyDown, cbCO2rModeAO.KeyDown, cbH2OrModeAO.KeyDown, cbTpControlType.KeyDown

        AllKeyDown(e.KeyData)

    End Sub

    ''' <summary>
    ''' Any edit in these boxes flags the settings as modified and retitles the form. There is no
    ''' mSetupLoading check here, so text set from code also triggers it.
    ''' </summary>
    Private Sub tb_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbCO2rOption.TextChanged, tbH2OOption.TextChanged, tbRedPc.TextChanged, tbGreenPc.TextChanged, tbBluePc.TextChanged, tbWhitePc.TextChanged, tbAnFlow.TextChanged, tbBR.TextChanged, tbStomata.TextChanged, tbLightIntensityOption.TextChanged, tbSetTemp.TextChanged, tbH2OrOptionAO.TextChanged, tbCO2rOptionAO.TextChanged, tbAnFlowAO.TextChanged, tbChamberVolume.TextChanged, tbChamberArea.TextChanged, tbCollarArea.TextChanged, tbCollarVolume.TextChanged, tbDeltaTime.TextChanged, tbDeltaCO2.TextChanged, tbCuvFlow.TextChanged, tbSurfaceTemperature.TextChanged
        mSettings.Modified = True
        Me.lblTitle.Text = "Settings Modified"
    End Sub

    ''' <summary>
    ''' tbLeafArea has its own handler, with the same effect as tb_TextChanged.
    ''' </summary>
    Private Sub tbLeafArea_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbLeafArea.TextChanged
        mSettings.Modified = True
        Me.lblTitle.Text = "Settings Modified"
    End Sub

    ''' <summary>
    ''' CheckedChanged fires for the button losing its check as well as the one gaining it, so the
    ''' Checked test lets only the newly selected button act. mSetupLoading keeps the initial setup
    ''' from marking the settings modified. Index 0 goes to AsimRspUnitIndex for eCPY4, eCPY4STP1
    ''' and eCPY5, and to FCO2UnitIndex for eSRC1, eSRC1STP1 and eSRC2. For any other accessory only
    ''' the modified flag changes.
    ''' </summary>
    Private Sub rbFCO2zero_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbFCO2zero.CheckedChanged
        If Not mSetupLoading AndAlso rbFCO2zero.Checked Then
            mSettings.Modified = True
            Me.lblTitle.Text = "Settings Modified"
            Select Case mSettings.AccessoryId
                Case CirasLcsSettings.EAccId.eCPY4, CirasLcsSettings.EAccId.eCPY4STP1, CirasLcsSettings.EAccId.eCPY5
                    mSettings.AsimRspUnitIndex = 0
                Case CirasLcsSettings.EAccId.eSRC1, CirasLcsSettings.EAccId.eSRC1STP1, CirasLcsSettings.EAccId.eSRC2
                    mSettings.FCO2UnitIndex = 0
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Partner of rbFCO2zero that stores index 1 in the same accessory-dependent setting. With
    ''' eSRC2 selected, for example, FCO2UnitIndex becomes 1.
    ''' </summary>
    Private Sub rbFCO2one_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbFCO2one.CheckedChanged
        If Not mSetupLoading AndAlso rbFCO2one.Checked Then
            mSettings.Modified = True
            Me.lblTitle.Text = "Settings Modified"
            Select Case mSettings.AccessoryId
                Case CirasLcsSettings.EAccId.eCPY4, CirasLcsSettings.EAccId.eCPY4STP1, CirasLcsSettings.EAccId.eCPY5
                    mSettings.AsimRspUnitIndex = 1
                Case CirasLcsSettings.EAccId.eSRC1, CirasLcsSettings.EAccId.eSRC1STP1, CirasLcsSettings.EAccId.eSRC2
                    mSettings.FCO2UnitIndex = 1
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Same pattern for the second unit pair. Index 1 goes to TranspirationUnitIndex for the eCPY4
    ''' group and to SoilEvapIndex for the eSRC1 group.
    ''' </summary>
    Private Sub rbSoilUnitone_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbSoilUnitone.CheckedChanged
        If Not mSetupLoading AndAlso rbSoilUnitone.Checked Then
            mSettings.Modified = True
            Me.lblTitle.Text = "Settings Modified"
            Select Case mSettings.AccessoryId
                Case CirasLcsSettings.EAccId.eCPY4, CirasLcsSettings.EAccId.eCPY4STP1, CirasLcsSettings.EAccId.eCPY5
                    mSettings.TranspirationUnitIndex = 1
                Case CirasLcsSettings.EAccId.eSRC1, CirasLcsSettings.EAccId.eSRC1STP1, CirasLcsSettings.EAccId.eSRC2
                    mSettings.SoilEvapIndex = 1
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Partner of rbSoilUnitone that stores index 0 in the same setting.
    ''' </summary>
    Private Sub rbSoilUnitzero_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbSoilUnitzero.CheckedChanged
        If Not mSetupLoading AndAlso rbSoilUnitzero.Checked Then
            mSettings.Modified = True
            Me.lblTitle.Text = "Settings Modified"
            Select Case mSettings.AccessoryId
                Case CirasLcsSettings.EAccId.eCPY4, CirasLcsSettings.EAccId.eCPY4STP1, CirasLcsSettings.EAccId.eCPY5
                    mSettings.TranspirationUnitIndex = 0
                Case CirasLcsSettings.EAccId.eSRC1, CirasLcsSettings.EAccId.eSRC1STP1, CirasLcsSettings.EAccId.eSRC2
                    mSettings.SoilEvapIndex = 0
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Radio buttons forward function keys to the dispatcher so the shortcuts still work while one
    ''' has focus.
    ''' </summary>
    Private Sub rbFCO2one_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles rbFCO2one.KeyDown, rbFCO2zero.KeyDown, rbSoilUnitone.KeyDown, rbSoilUnitzero.KeyDown

        AllKeyDown(e.KeyData)

    End Sub


    ''' <summary>
    ''' The tab control forwards its keys too, covering the moment when a tab header has focus.
    ''' </summary>
    Private Sub TabControl1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TabControl1.KeyDown
        AllKeyDown(e.KeyData)


    End Sub


    ''' <summary>
    ''' tbCuvFlow already shares the common KeyDown and TextChanged handlers; this adds the same
    ''' select-all on focus.
    ''' </summary>
    Private Sub tbCuvFlow_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbCuvFlow.GotFocus
        tbCuvFlow.SelectAll()
    End Sub

End Class
