' Handles the settings dialog's drop-down changes and validates the AO accessory page. Each
' selection handler does nothing while mSetupLoading is set. Otherwise it copies the chosen item
' into the matching mSettings property, but only when the value differs, then marks the settings
' Modified and titles the form "Settings Modified". Mode handlers also enable or blank the related
' option box, refill it from the stored value and set its units label. The settings-file and
' accessory pickers rebuild the form through SetupControls, and FormValidated sends validation to
' a checker chosen by accessory id.
#Region "Imports"
#End Region

Partial Public Class TabSettingsDlg
    Inherits System.Windows.Forms.Form

#Region "Declarations"
#End Region

#Region "Control Handlers"

    ''' <summary>
    ''' Zero-mode choice on the main page; it writes the same ZeroMode property as cbZeroModeAO, so
    ''' the last combo changed decides the stored mode.
    ''' </summary>
    Private Sub cbZeroMode_SelectedIndexChanged(ByVal sender As System.Object, _
                                             ByVal e As System.EventArgs) Handles cbZeroMode.SelectedIndexChanged
        ' mSetupLoading is set while the form fills its controls, so selections made by code are
        ' not treated as user edits.
        If (Not Me.mSetupLoading) Then
            ' Comparing with the stored value stops a choice already recorded (for example via the
            ' AO combo) from flagging the settings as modified again.
            If (Me.cbZeroMode.SelectedItem <> _
            Me.mSettings.ZeroMode) Then
                Me.mSettings.ZeroMode = CType(Me.cbZeroMode.SelectedItem, String)
                Me.mSettings.Modified = True
                Me.lblTitle.Text = "Settings Modified"
            End If
        End If
    End Sub

    ''' <summary>
    ''' AO-page copy of the zero-mode handler; it updates the shared ZeroMode property but does not
    ''' touch cbZeroMode.
    ''' </summary>
    Private Sub cbZeroModeAO_SelectedIndexChanged(ByVal sender As System.Object, _
                                             ByVal e As System.EventArgs) Handles cbZeroModeAO.SelectedIndexChanged
        If (Not Me.mSetupLoading) Then
            If (Me.cbZeroModeAO.SelectedItem <> _
            Me.mSettings.ZeroMode) Then
                Me.mSettings.ZeroMode = CType(Me.cbZeroModeAO.SelectedItem, String)
                Me.mSettings.Modified = True
                Me.lblTitle.Text = "Settings Modified"
            End If
        End If
    End Sub

    ''' <summary>
    ''' CO2 reference mode on the main page; besides storing the mode it swaps which stored number
    ''' the option box shows.
    ''' </summary>
    Private Sub cbCO2rMode_SelectedIndexChanged(ByVal sender As System.Object, _
                                             ByVal e As System.EventArgs) Handles cbCO2rMode.SelectedIndexChanged
        If (Not Me.mSetupLoading) Then
            If (Me.cbCO2rMode.SelectedItem <> _
            Me.mSettings.CO2ReferenceMode) Then
                Me.mSettings.CO2ReferenceMode = CType(Me.cbCO2rMode.SelectedItem, String)
                Me.mSettings.Modified = True
                Me.lblTitle.Text = "Settings Modified"
                ' Both reference-air modes share CO2FixedRefValue, "Fixed analysis air" uses
                ' CO2FixedAValue, and ambient disables and blanks the box; any other mode string
                ' leaves the box and label as they were.
                Select Case mSettings.CO2ReferenceMode
                    Case "Exact reference air", "Approximate reference air"
                        Me.tbCO2rOption.Text = mSettings.CO2FixedRefValue
                        Me.tbCO2rOption.Enabled = True
                        Me.lblCO2rUnits.Text = "(umol mol-1)"
                    Case "Fixed analysis air"
                        Me.tbCO2rOption.Enabled = True
                        Me.tbCO2rOption.Text = mSettings.CO2FixedAValue
                        Me.lblCO2rUnits.Text = "(umol mol-1)"
                    Case "Ambient (remove chemicals)"
                        Me.tbCO2rOption.Enabled = False
                        Me.tbCO2rOption.Text = ""
                        Me.lblCO2rUnits.Text = ""
                End Select
            End If
        End If
    End Sub

    ''' <summary>
    ''' AO-page version of the CO2 reference handler; it refreshes only the AO option box and label,
    ''' although it writes the same CO2ReferenceMode property.
    ''' </summary>
    Private Sub cbCO2rModeAO_SelectedIndexChanged(ByVal sender As System.Object, _
                                             ByVal e As System.EventArgs) Handles cbCO2rModeAO.SelectedIndexChanged
        If (Not Me.mSetupLoading) Then
            If (Me.cbCO2rModeAO.SelectedItem <> _
            Me.mSettings.CO2ReferenceMode) Then
                Me.mSettings.CO2ReferenceMode = CType(Me.cbCO2rModeAO.SelectedItem, String)
                Me.mSettings.Modified = True
                Me.lblTitle.Text = "Settings Modified"
                Select Case mSettings.CO2ReferenceMode
                    Case "Exact reference air", "Approximate reference air"
                        Me.tbCO2rOptionAO.Text = mSettings.CO2FixedRefValue
                        Me.tbCO2rOptionAO.Enabled = True
                        Me.lblCO2rUnitsAO.Text = "(umol mol-1)"
                    Case "Fixed analysis air"
                        Me.tbCO2rOptionAO.Enabled = True
                        Me.tbCO2rOptionAO.Text = mSettings.CO2FixedAValue
                        Me.lblCO2rUnitsAO.Text = "(umol mol-1)"
                    Case "Ambient (remove chemicals)"
                        Me.tbCO2rOptionAO.Enabled = False
                        Me.tbCO2rOptionAO.Text = ""
                        Me.lblCO2rUnitsAO.Text = ""
                End Select
            End If
        End If
    End Sub

    ''' <summary>
    ''' H2O reference mode on the main page; each mode has its own stored value and unit, so
    ''' switching modes reloads the box instead of reusing the typed number.
    ''' </summary>
    Private Sub cbH2OrMode_SelectedIndexChanged(ByVal sender As System.Object, _
                                             ByVal e As System.EventArgs) Handles cbH2OrMode.SelectedIndexChanged
        If (Not Me.mSetupLoading) Then
            If (Me.cbH2OrMode.SelectedItem <> _
            Me.mSettings.H2OReferenceMode) Then
                Me.mSettings.H2OReferenceMode = CType(Me.cbH2OrMode.SelectedItem, String)
                Me.mSettings.Modified = True
                Me.lblTitle.Text = "Settings Modified"
                ' Fraction is shown as %, fixed reference as mb and constant VPD as kPa; ambient
                ' disables the box and clears both text and units.
                Select Case mSettings.H2OReferenceMode
                    Case "Fixed % of reference"
                        Me.tbH2OOption.Text = mSettings.H2OFixedFraction
                        Me.tbH2OOption.Enabled = True
                        Me.lblH2OrUnits.Text = "(%)"
                    Case "Fixed reference mb"
                        Me.tbH2OOption.Enabled = True
                        Me.tbH2OOption.Text = mSettings.H2OFixedMb
                        Me.lblH2OrUnits.Text = "(mb)"
                    Case "Constant VPD"
                        Me.tbH2OOption.Text = mSettings.H2OConstantVPD
                        Me.tbH2OOption.Enabled = True
                        Me.lblH2OrUnits.Text = "kPa"
                    Case "Ambient (remove chemicals)"
                        Me.tbH2OOption.Text = ""
                        Me.tbH2OOption.Enabled = False
                        Me.lblH2OrUnits.Text = ""
                End Select
            End If
        End If
    End Sub

    ''' <summary>
    ''' When the AO H2O mode combo gains focus, the text in the AO H2O option box is selected, not
    ''' the combo's own text.
    ''' </summary>
    Private Sub cbH2OrModeAO_GotFocus(ByVal sender As Object, _
                                 ByVal e As System.EventArgs) Handles cbH2OrModeAO.GotFocus
        Me.tbH2OrOptionAO.SelectAll()

    End Sub

    ''' <summary>
    ''' AO-page H2O reference handler; same mapping of mode to stored value and unit as the
    ''' main-page handler, applied to the AO controls.
    ''' </summary>
    Private Sub cbH2OrModeAO_SelectedIndexChanged(ByVal sender As System.Object, _
                                             ByVal e As System.EventArgs) Handles cbH2OrModeAO.SelectedIndexChanged
        If (Not Me.mSetupLoading) Then
            If (Me.cbH2OrModeAO.SelectedItem <> _
            Me.mSettings.H2OReferenceMode) Then
                Me.mSettings.H2OReferenceMode = CType(Me.cbH2OrModeAO.SelectedItem, String)
                Me.mSettings.Modified = True
                Me.lblTitle.Text = "Settings Modified"
                Select Case mSettings.H2OReferenceMode
                    Case "Fixed % of reference"
                        Me.tbH2OrOptionAO.Text = mSettings.H2OFixedFraction
                        Me.tbH2OrOptionAO.Enabled = True
                        Me.lblH2OrUnitsAO.Text = "(%)"
                    Case "Fixed reference mb"
                        Me.tbH2OrOptionAO.Enabled = True
                        Me.tbH2OrOptionAO.Text = mSettings.H2OFixedMb
                        Me.lblH2OrUnitsAO.Text = "(mb)"
                    Case "Constant VPD"
                        Me.tbH2OrOptionAO.Text = mSettings.H2OConstantVPD
                        Me.tbH2OrOptionAO.Enabled = True
                        Me.lblH2OrUnitsAO.Text = "kPa"
                    Case "Ambient (remove chemicals)"
                        Me.tbH2OrOptionAO.Text = ""
                        Me.tbH2OrOptionAO.Enabled = False
                        Me.lblH2OrUnitsAO.Text = ""
                End Select
            End If
        End If
    End Sub

    ''' <summary>
    ''' Light source choice decides which light inputs are editable: LED and CFM-3 enable intensity
    ''' and all four colour percentages, "User" enables intensity only, and "Ambient" disables
    ''' everything.
    ''' </summary>
    Private Sub cbLightSource_SelectedIndexChanged(ByVal sender As System.Object, _
                                             ByVal e As System.EventArgs) Handles cbLightSource.SelectedIndexChanged
        If (Not Me.mSetupLoading) Then
            If (Me.cbLightSource.SelectedItem <> _
            Me.mSettings.LightSourceMode) Then
                Me.mSettings.LightSourceMode = CType(Me.cbLightSource.SelectedItem, String)
                Me.mSettings.Modified = True
                Me.lblTitle.Text = "Settings Modified"
                Select Case mSettings.LightSourceMode()
                    Case "LED", "CFM-3"
                        Me.tbLightIntensityOption.Enabled = True
                        Me.lblLightIntensityUnits.Text = "(umol m-2 s-1)"
                        Me.tbRedPc.Enabled = True
                        Me.tbGreenPc.Enabled = True
                        Me.tbBluePc.Enabled = True
                        Me.tbWhitePc.Enabled = True
                    ' Colour percentage boxes are emptied when disabled, so stale percentages are
                    ' not left showing; the intensity text is kept.
                    Case "User"
                        Me.tbLightIntensityOption.Enabled = True
                        Me.lblLightIntensityUnits.Text = "(umol m-2 s-1)"
                        Me.tbRedPc.Enabled = False
                        Me.tbGreenPc.Enabled = False
                        Me.tbBluePc.Enabled = False
                        Me.tbWhitePc.Enabled = False
                        tbRedPc.Text = ""
                        tbGreenPc.Text = ""
                        tbBluePc.Text = ""
                        tbWhitePc.Text = ""
                    ' Ambient light clears the intensity box and its units as well as the colour
                    ' boxes.
                    Case "Ambient"
                        Me.tbLightIntensityOption.Enabled = False
                        Me.tbLightIntensityOption.Text = ""
                        Me.lblLightIntensityUnits.Text = ""
                        Me.tbRedPc.Enabled = False
                        Me.tbGreenPc.Enabled = False
                        Me.tbBluePc.Enabled = False
                        Me.tbWhitePc.Enabled = False
                        tbRedPc.Text = ""
                        tbGreenPc.Text = ""
                        tbBluePc.Text = ""
                        tbWhitePc.Text = ""
                End Select
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sensor choice is only recorded; no other control depends on it here.
    ''' </summary>
    Private Sub cbTpSensor_SelectedIndexChanged(ByVal sender As System.Object, _
                                             ByVal e As System.EventArgs) Handles cbTpSensor.SelectedIndexChanged
        If (Not Me.mSetupLoading) Then
            If (Me.cbTpSensor.SelectedItem <> _
            Me.mSettings.TpSensorMode) Then
                Me.mSettings.TpSensorMode = CType(Me.cbTpSensor.SelectedItem, String)
                Me.mSettings.Modified = True
                Me.lblTitle.Text = "Settings Modified"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Temperature control mode; a set-point box is needed only for the two target-temperature
    ''' modes.
    ''' </summary>
    Private Sub cbTpControlType_SelectedIndexChanged(ByVal sender As System.Object, _
                                             ByVal e As System.EventArgs) Handles cbTpControlType.SelectedIndexChanged
        If (Not Me.mSetupLoading) Then
            If (Me.cbTpControlType.SelectedItem <> Me.mSettings.TpControlMode) Then
                Me.mSettings.TpControlMode = CType(Me.cbTpControlType.SelectedItem, String)
                Me.mSettings.Modified = True
                Me.lblTitle.Text = "Settings Modified"
                ' For leaf or cuvette temperature the box is enabled and refilled from SetTpValue;
                ' any other mode disables and empties it.
                If mSettings.TpControlMode = "Leaf temperature" OrElse mSettings.TpControlMode = "Cuvette temperature" Then
                    Me.tbSetTemp.Enabled = True
                    Me.tbSetTemp.Text = mSettings.SetTpValue
                Else
                    Me.tbSetTemp.Enabled = False
                    Me.tbSetTemp.Text = ""
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Picking a different settings file records its path and rebuilds every control from it.
    ''' </summary>
    Private Sub cbSettings_SelectedIndexChanged(ByVal sender As System.Object, _
                                         ByVal e As System.EventArgs) Handles cbSettings.SelectedIndexChanged
        ' SelectedIndex is -1 when nothing is selected; skipping that case keeps the index into
        ' mSetInfoList valid, since the list is read by the combo's index.
        If (Not Me.mSetupLoading AndAlso Me.cbSettings.SelectedIndex <> -1) Then
            If (Me.mSettings.SettingsFilePath <> CType(Me.mSetInfoList(Me.cbSettings.SelectedIndex), DescFileInfo).Location) Then
                Me.mSettings.Modified = True
                Me.mSettings.SettingsFilePath = _
                    CType(Me.mSetInfoList(Me.cbSettings.SelectedIndex), DescFileInfo).Location
                ' The title label is not set here; SetupControls(True) refreshes the form for the
                ' newly chosen file.
                Me.SetupControls(True)
            End If
        End If
    End Sub

    Private Sub cbAccessories_SelectedIndexChanged(ByVal sender As System.Object, _
                                         ByVal e As System.EventArgs) Handles cbAccessories.SelectedIndexChanged
        If (Not Me.mSetupLoading AndAlso Me.cbAccessories.SelectedIndex <> -1) Then
            ' Combo items are AccessoryObject instances, so the selected item carries the
            ' accessory id directly.
            Dim resAcc As AccessoryObject = CType(Me.cbAccessories.SelectedItem, AccessoryObject)
            If (resAcc.AccId <> Me.mSettings.AccessoryId) Then
                Me.mSettings.Modified = True
                Me.mSettings.AccessoryId = resAcc.AccId
                ' Defaults for the new accessory are applied before SetupControls, so the rebuilt
                ' controls show those defaults rather than values left from the previous
                ' accessory.
                Me.mSettings.ApplyDefaults()
                Me.SetupControls(False)
            End If
        End If
    End Sub
#End Region

#Region "Validation"
    ''' <summary>
    ''' Picks the validator by accessory id: eAO first, then 1–499 plant, 500–599 closed and 600–699
    ''' probe validators. For example, id 550 goes to ClosedValidated. Ids outside these ranges pass
    ''' with no checks.
    ''' </summary>
    Private Function FormValidated() As Boolean
        Dim result As Boolean = True

        Select Case mSettings.AccessoryId
            ' Select Case tests cases in order, so eAO takes precedence if its value also lies in
            ' one of the numeric ranges below.
            Case CirasLcsSettings.EAccId.eAO
                result = Me.AoValidated
            Case 1 To 499
                result = Me.PlcValidated
            Case 500 To 599
                result = Me.ClosedValidated
            Case 600 To 699
                result = Me.ProbeValidated
            Case Else
                result = True
        End Select

        Return result
    End Function

    ''' <summary>
    ''' Checks the AO page's CO2, H2O and flow boxes in turn, writing each valid number into
    ''' mSettings. After the first failure the later checks are skipped, because each block runs
    ''' only while result is still True.
    ''' </summary>
    Private Function AoValidated() As Boolean
        Dim result As Boolean = True
        Dim dblValue As Double = 0
        Dim strError As String


        If (result) Then
            ' In ambient CO2 mode the box is blank and disabled, so it is neither parsed nor
            ' checked.
            If mSettings.CO2ReferenceMode <> "Ambient (remove chemicals)" Then
                Try
                    ' Any parse failure is mapped to -1, which always fails the range test; for
                    ' example "abc" becomes -1 and is rejected, while "2000" passes because both
                    ' limits are inclusive.
                    dblValue = Double.Parse(Me.tbCO2rOptionAO.Text)
                Catch ex As Exception
                    dblValue = -1
                End Try
                If (dblValue < 0 OrElse dblValue > 2000) Then
                    ' The message dialog is shown modally and disposed straight after; focus then
                    ' returns to the box that failed.
                    Dim dlg As New MsgDlg("CO2 value must be between 0 and 2000", "CIRAS-3")
                    dlg.ShowDialog()
                    dlg.Dispose()
                    Me.tbCO2rOptionAO.Focus()
                    result = False
                Else
                    ' Only after the range check passes is the number stored, in the field that
                    ' matches the current mode, the same pairing the combo handlers use when
                    ' refilling the box.
                    Select Case Me.mSettings.CO2ReferenceMode
                        Case "Exact reference air", "Approximate reference air"
                            Me.mSettings.CO2FixedRefValue = dblValue
                        Case "Fixed analysis air"
                            Me.mSettings.CO2FixedAValue = dblValue
                    End Select
                End If
            End If
        End If

        If (result) Then
            Try
                ' The H2O box is parsed even in ambient mode, but the Select below ignores the
                ' value in that case.
                dblValue = Double.Parse(Me.tbH2OrOptionAO.Text)
            Catch ex As Exception
                dblValue = -1
            End Try
            ' Limits depend on the mode and are inclusive: 0–100 for fraction, 0–70 for fixed mb,
            ' 0–10 for VPD. For example, 75 passes as a percentage but fails as mb.
            Select Case Me.mSettings.H2OReferenceMode
                Case "Fixed % of reference"
                    If (dblValue >= 0 AndAlso dblValue <= 100) Then
                        Me.mSettings.H2OFixedFraction = dblValue
                    Else
                        Dim dlg As New MsgDlg("H2O percent must be between 0 and 100", "CIRAS-3")
                        dlg.ShowDialog()
                        dlg.Dispose()
                        Me.tbH2OrOptionAO.Focus()
                        result = False
                    End If
                Case "Fixed reference mb"
                    If (dblValue >= 0 AndAlso dblValue <= 70) Then
                        Me.mSettings.H2OFixedMb = dblValue
                    Else
                        Dim dlg As New MsgDlg("H2O reference must be between 0 and 70", "CIRAS-3")
                        dlg.ShowDialog()
                        dlg.Dispose()
                        Me.tbH2OrOptionAO.Focus()
                        result = False
                    End If
                Case "Constant VPD"
                    If (dblValue >= 0 AndAlso dblValue <= 10) Then
                        Me.mSettings.H2OConstantVPD = dblValue
                    Else
                        Dim dlg As New MsgDlg("VPD must be between 0 and 10", "CIRAS-3")
                        dlg.ShowDialog()
                        dlg.Dispose()
                        Me.tbH2OrOptionAO.Focus()
                        result = False
                    End If
                ' Ambient mode keeps whatever H2O values are already stored.
                Case "Ambient (remove chemicals)" ' leave value alone
            End Select
        End If

        If (result) Then
            Try
                dblValue = Double.Parse(Me.tbAnFlowAO.Text)
            Catch ex As Exception
                dblValue = -1
            End Try
            ' ProbeType 0 allows 0–100, and any other probe type needs at least 50. For example,
            ' 40 is accepted with type 0 but rejected with type 1.
            Select Case Me.mSettings.ProbeType
                Case 0
                    If (dblValue >= 0 AndAlso dblValue <= 100) Then
                        Me.mSettings.FlowRateAnalyser = dblValue
                    Else
                        Dim dlg As New MsgDlg("Analyzer flow must be between 0 and 100", "CIRAS-3")
                        dlg.ShowDialog()
                        dlg.Dispose()
                        Me.tbAnFlowAO.Focus()
                        result = False
                    End If
                Case Else
                    If (dblValue >= 50 AndAlso dblValue <= 100) Then
                        Me.mSettings.FlowRateAnalyser = dblValue
                    Else
                        Dim dlg As New MsgDlg("Analyzer flow must be between 50 and 100", "CIRAS-3")
                        dlg.ShowDialog()
                        dlg.Dispose()
                        Me.tbAnFlowAO.Focus()
                        result = False
                    End If
            End Select
        End If

        ' warn if Diff Bal calibration has not been done.
        If Settings.ZeroMode = "Auto zero, stored Diff Bal" AndAlso Not Settings.DiffBalsStored Then
            ' This warning runs whether or not the earlier checks passed and never changes result,
            ' so the dialog can still close with the Diff Bal calibration outstanding.
            strError = "Warning: Diff Bal coefficients not yet determined."
            strError += vbCrLf
            strError += "Please go to Operations>Calibration>Store Diff Bal and perform Diff Bal Calibration."
            Dim dlg As New MsgDlg(strError, "CIRAS-3")
            dlg.ShowDialog()
            dlg.Dispose()
        End If
        ' True only if every check that ran accepted its value; the caller is expected to keep the
        ' dialog open on False.
        Return result
    End Function
#End Region

End Class
