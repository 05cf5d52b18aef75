' Event handlers keep the shared mSettings object in step with the dialog's combo boxes. Each
' handler ignores events while mSetupLoading is set and returns when the selection already matches
' the stored value; otherwise it writes the new value, sets Modified and shows "Settings Modified"
' in the title. Several handlers pair a base control with AO, IR or CF variants that write the
' same setting field, and the reference and light handlers also enable, fill or clear the option
' boxes that belong to the chosen mode. Changing the application or accessory reloads or defaults
' the settings and calls SetupControls. FormValidated picks a validator by AccessoryId;
' IRValidated checks the insect-chamber boxes in order and stops at the first bad value.
Partial Public Class SettingsDlg
    Inherits System.Windows.Forms.Form

#Region " Zero mode changed "

    Private Sub cbZeroMode_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbZeroMode.SelectedIndexChanged
        ' While mSetupLoading is True the handler does nothing, so selections set while that flag
        ' is up never mark the settings as changed.
        If mSetupLoading Then Return
        ' SelectedItem is an Object compared with a String, so this is a late-bound string
        ' comparison; reselecting the current mode returns before Modified is touched.
        If cbZeroMode.SelectedItem = mSettings.ZeroMode Then Return
        mSettings.ZeroMode = CType(cbZeroMode.SelectedItem, String)
        mSettings.Modified = True
        lblTitle.Text = "Settings Modified"
    End Sub

    Private Sub cbZeroModeAO_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbZeroModeAO.SelectedIndexChanged
        If mSetupLoading Then Return
        ' The AO combo writes the same ZeroMode field as the base and IR combos, so all three
        ' share one value; the other two combos are not refreshed here.
        If cbZeroModeAO.SelectedItem = mSettings.ZeroMode Then Return
        mSettings.ZeroMode = CType(cbZeroModeAO.SelectedItem, String)
        mSettings.Modified = True
        lblTitle.Text = "Settings Modified"
    End Sub

    Private Sub cbZeroModeIR_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbZeroModeIR.SelectedIndexChanged
        If mSetupLoading Then Return
        ' Same shared ZeroMode field as the base and AO handlers.
        If cbZeroModeIR.SelectedItem = mSettings.ZeroMode Then Return
        mSettings.ZeroMode = CType(cbZeroModeIR.SelectedItem, String)
        mSettings.Modified = True
        lblTitle.Text = "Settings Modified"
    End Sub

#End Region

#Region " CO2 reference mode changed "
    Private Sub cbCO2rMode_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbCO2rMode.SelectedIndexChanged
        If mSetupLoading Then Return
        If cbCO2rMode.SelectedItem = mSettings.CO2ReferenceMode Then
            Return
        End If
        mSettings.CO2ReferenceMode = CType(cbCO2rMode.SelectedItem, String)
        mSettings.Modified = True
        lblTitle.Text = "Settings Modified"
        ' Each mode shows its own stored value: both reference-air modes show CO2FixedRefValue,
        ' "Fixed Analysis Air" shows CO2FixedAValue. For example, switching from "Exact Reference
        ' Air" to "Fixed Analysis Air" replaces the box text with CO2FixedAValue. A mode string
        ' matching no case leaves the box and units label unchanged.
        Select Case mSettings.CO2ReferenceMode
            Case "Exact Reference Air", "Approximate Reference Air"
                tbCO2rOption.Text = mSettings.CO2FixedRefValue
                tbCO2rOption.Enabled = True
                lblCO2rUnits.Text = "(μmol mol-1)"
            Case "Fixed Analysis Air"
                tbCO2rOption.Enabled = True
                tbCO2rOption.Text = mSettings.CO2FixedAValue
                lblCO2rUnits.Text = "(μmol mol-1)"
            ' Ambient has no value to enter, so the box is emptied and disabled; IRValidated skips
            ' the CO2 parse in this mode, so the empty text is never checked.
            Case "Ambient (Remove Chemicals)"
                tbCO2rOption.Enabled = False
                tbCO2rOption.Text = ""
                lblCO2rUnits.Text = ""
        End Select
    End Sub

    Private Sub cbCO2rModeIR_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbCO2rModeIR.SelectedIndexChanged
        If mSetupLoading Then Return
        If cbCO2rModeIR.SelectedItem = mSettings.CO2ReferenceMode Then
            Return
        End If
        mSettings.CO2ReferenceMode = CType(cbCO2rModeIR.SelectedItem, String)
        mSettings.Modified = True
        lblTitle.Text = "Settings Modified"
        ' IR copy of the mapping above, acting on the IR controls; tbCO2rOptionIR is the box
        ' IRValidated later parses and range-checks against 0 to 2000.
        Select Case mSettings.CO2ReferenceMode
            Case "Exact Reference Air", "Approximate Reference Air"
                tbCO2rOptionIR.Text = mSettings.CO2FixedRefValue
                tbCO2rOptionIR.Enabled = True
                lblCO2rUnitsIR.Text = "(μmol mol-1)"
            Case "Fixed Analysis Air"
                tbCO2rOptionIR.Enabled = True
                tbCO2rOptionIR.Text = mSettings.CO2FixedAValue
                lblCO2rUnitsIR.Text = "(μmol mol-1)"
            Case "Ambient (Remove Chemicals)"
                tbCO2rOptionIR.Enabled = False
                tbCO2rOptionIR.Text = ""
                lblCO2rUnitsIR.Text = ""
        End Select
    End Sub

#End Region

#Region " H2O reference mode changed "

    Private Sub cbH2OrMode_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbH2OrMode.SelectedIndexChanged
        If mSetupLoading Then Return
        If cbH2OrMode.SelectedItem = mSettings.H2OReferenceMode Then
            Return
        End If
        mSettings.H2OReferenceMode = CType(cbH2OrMode.SelectedItem, String)
        mSettings.Modified = True
        lblTitle.Text = "Settings Modified"
        ' Each H2O mode loads its own stored value and units: percent uses H2OFixedFraction, mb
        ' uses H2OFixedMb, and Constant VPD uses H2OConstantVPD in kPa.
        Select Case mSettings.H2OReferenceMode
            Case "Fixed % of Reference"
                tbH2OOption.Text = mSettings.H2OFixedFraction
                tbH2OOption.Enabled = True
                lblH2OrUnits.Text = "(%)"
            Case "Fixed Reference mb"
                tbH2OOption.Enabled = True
                tbH2OOption.Text = mSettings.H2OFixedMb
                lblH2OrUnits.Text = "(mb)"
            Case "Constant VPD"
                tbH2OOption.Text = mSettings.H2OConstantVPD
                tbH2OOption.Enabled = True
                lblH2OrUnits.Text = "kPa"
            ' Ambient clears and disables the option box because no H2O value applies.
            Case "Ambient (Remove Chemicals)"
                tbH2OOption.Text = ""
                tbH2OOption.Enabled = False
                lblH2OrUnits.Text = ""
        End Select
    End Sub

    Private Sub cbH2OrModeIR_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbH2OrModeIR.SelectedIndexChanged
        If mSetupLoading Then Return
        If cbH2OrModeIR.SelectedItem = mSettings.H2OReferenceMode Then
            Return
        End If
        mSettings.H2OReferenceMode = CType(cbH2OrModeIR.SelectedItem, String)
        mSettings.Modified = True
        lblTitle.Text = "Settings Modified"
        ' Same mapping on the IR controls; IRValidated later limits these values to 0 to 100 for
        ' percent, 0 to 70 for mb and 0 to 10 for VPD.
        Select Case mSettings.H2OReferenceMode
            Case "Fixed % of Reference"
                tbH2OrOptionIR.Text = mSettings.H2OFixedFraction
                tbH2OrOptionIR.Enabled = True
                lblH2OrUnitsIR.Text = "(%)"
            Case "Fixed Reference mb"
                tbH2OrOptionIR.Enabled = True
                tbH2OrOptionIR.Text = mSettings.H2OFixedMb
                lblH2OrUnitsIR.Text = "(mb)"
            Case "Constant VPD"
                tbH2OrOptionIR.Text = mSettings.H2OConstantVPD
                tbH2OrOptionIR.Enabled = True
                lblH2OrUnitsIR.Text = "kPa"
            Case "Ambient (Remove Chemicals)"
                tbH2OrOptionIR.Text = ""
                tbH2OrOptionIR.Enabled = False
                lblH2OrUnitsIR.Text = ""
        End Select
    End Sub

    Private Sub cbH2OrModeAO_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

#End Region

#Region " Light source changed "

    Private Sub cbLightSource_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbLightSource.SelectedIndexChanged
        If mSetupLoading Then Return
        If cbLightSource.SelectedItem = mSettings.LightSourceMode Then
            Return
        End If
        ' The Object from SelectedItem is stored without CType, relying on implicit conversion to
        ' the setting's type.
        mSettings.LightSourceMode = cbLightSource.SelectedItem
        mSettings.Modified = True
        lblTitle.Text = "Settings Modified"
        ' LED and CFM-3 enable the intensity box and all four colour-percentage boxes; "User"
        ' keeps only intensity and empties the percentages; "Ambient" disables and empties
        ' everything. Enabling a box does not refill its text from settings.
        Select Case mSettings.LightSourceMode
            Case "LED", "CFM-3"
                tbLightIntensityOption.Enabled = True
                lblLightIntensityUnits.Text = "(μmol m-2 s-1)"
                tbRedPc.Enabled = True
                tbGreenPc.Enabled = True
                tbBluePc.Enabled = True
                tbWhitePc.Enabled = True
            Case "User"
                tbLightIntensityOption.Enabled = True
                lblLightIntensityUnits.Text = "(μmol m-2 s-1)"
                tbRedPc.Enabled = False
                tbGreenPc.Enabled = False
                tbBluePc.Enabled = False
                tbWhitePc.Enabled = False
                tbRedPc.Text = ""
                tbGreenPc.Text = ""
                tbBluePc.Text = ""
                tbWhitePc.Text = ""

            Case "Ambient"
                tbLightIntensityOption.Enabled = False
                tbLightIntensityOption.Text = ""
                lblLightIntensityUnits.Text = ""
                tbRedPc.Enabled = False
                tbGreenPc.Enabled = False
                tbBluePc.Enabled = False
                tbWhitePc.Enabled = False
                tbRedPc.Text = ""
                tbGreenPc.Text = ""
                tbBluePc.Text = ""
                tbWhitePc.Text = ""
        End Select
    End Sub

#End Region

#Region " Tp Sensor mode changed "

    Private Sub cbTpSensor_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbTpSensor.SelectedIndexChanged
        If mSetupLoading Then Return
        ' Uses the inverse test instead of an early Return, with the same effect: only a different
        ' selection writes TpSensorMode and flags the change.
        If cbTpSensor.SelectedItem <> mSettings.TpSensorMode Then
            mSettings.TpSensorMode = CType(cbTpSensor.SelectedItem, String)
            mSettings.Modified = True
            lblTitle.Text = "Settings Modified"
        End If
    End Sub

#End Region

#Region " Tp Control mode changed "

    Private Sub cbTpControlType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbTpControlType.SelectedIndexChanged
        If mSetupLoading Then Return
        If cbTpControlType.SelectedItem = mSettings.TpControlMode Then Return
        mSettings.TpControlMode = cbTpControlType.SelectedItem
        mSettings.Modified = True
        lblTitle.Text = "Settings Modified"
        ' A setpoint applies only when controlling leaf or cuvette temperature, so only those
        ' modes enable the box and refill it from SetTpValue; any other mode disables and empties
        ' it.
        If mSettings.TpControlMode = "Leaf Temperature" OrElse mSettings.TpControlMode = "Cuvette Temperature" Then
            tbSetTemp.Enabled = True
            tbSetTemp.Text = mSettings.SetTpValue
        Else
            tbSetTemp.Enabled = False
            tbSetTemp.Text = ""
        End If
    End Sub

#End Region

#Region " Tp Sensor mode changed "

    Private Sub cbTpSensorCF_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbTpSensorCF.SelectedIndexChanged
        If mSetupLoading Then Return
        ' The CF combo writes the same TpSensorMode field as cbTpSensor.
        If cbTpSensorCF.SelectedItem <> mSettings.TpSensorMode Then
            mSettings.TpSensorMode = CType(cbTpSensorCF.SelectedItem, String)
            mSettings.Modified = True
            lblTitle.Text = "Settings Modified"
        End If
    End Sub
#End Region

#Region " Tp Control mode changed "

    Private Sub cbTpControlTypeCF_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbTpControlTypeCF.SelectedIndexChanged
        If mSetupLoading Then Return
        If cbTpControlTypeCF.SelectedItem = mSettings.TpControlMode Then Return
        mSettings.TpControlMode = cbTpControlTypeCF.SelectedItem
        mSettings.Modified = True
        lblTitle.Text = "Settings Modified"
        ' Same setpoint rule as cbTpControlType, applied to the CF setpoint box.
        If mSettings.TpControlMode = "Leaf Temperature" OrElse mSettings.TpControlMode = "Cuvette Temperature" Then
            tbSetTempCF.Enabled = True
            tbSetTempCF.Text = mSettings.SetTpValue
        Else
            tbSetTempCF.Enabled = False
            tbSetTempCF.Text = ""
        End If
    End Sub
#End Region

#Region " Settings or accessory changed "
    Private Sub cbSettings_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbApplication.SelectedIndexChanged

        ' Settings are switched only outside loading and only when an item is selected;
        ' SelectedIndex -1 means nothing is selected.
        If Not mSetupLoading Then
            'Settings changed
            If cbApplication.SelectedIndex <> -1 Then
                ' mSetInfoList is indexed by the combo's SelectedIndex, so its entries must stay
                ' in the same order as the combo items. Only a Location different from the current
                ' SettingsFilePath counts as a change.
                If mSettings.SettingsFilePath <> DirectCast(mSetInfoList(cbApplication.SelectedIndex), DescFileInfo).Location Then
                    mSettings.Modified = True
                    mSettings.SettingsFilePath = DirectCast(mSetInfoList(cbApplication.SelectedIndex), DescFileInfo).Location
                    SetupControls(True)
                End If
            End If
        End If
        ' This runs even during loading, so btn7 and btn5 visibility always follows the current
        ' AccessoryId when the event fires. The listed CFM ids show both buttons, the listed
        ' insect and PLC ids show btn5 only, and any other id hides both.
        Select Case mSettings.AccessoryId
            Case CirasLcsSettings.EAccId.e18CFM, CirasLcsSettings.EAccId.e18x25CFM, CirasLcsSettings.EAccId.e7x25CFM, CirasLcsSettings.EAccId.eCFM, CirasLcsSettings.EAccId.ePLC318CFM, CirasLcsSettings.EAccId.ePLC318x25CFM, CirasLcsSettings.EAccId.ePLC37x25CFM, CirasLcsSettings.EAccId.ePLC3B18x25CFM, CirasLcsSettings.EAccId.ePLC3B7x25CFM
                btn7.Visible = True
                btn5.Visible = True
            Case CirasLcsSettings.EAccId.eInsectChamber, CirasLcsSettings.EAccId.ePLC3C, CirasLcsSettings.EAccId.ePLC3N, CirasLcsSettings.EAccId.ePLC318, CirasLcsSettings.EAccId.ePLC318x25, CirasLcsSettings.EAccId.ePLC37x25, CirasLcsSettings.EAccId.ePLC3B18, CirasLcsSettings.EAccId.ePLC3B18x25, CirasLcsSettings.EAccId.ePLC3B7x25, CirasLcsSettings.EAccId.ePLC3WP
                btn7.Visible = False
                btn5.Visible = True
            Case Else
                btn7.Visible = False
                btn5.Visible = False
        End Select
    End Sub
    Private Sub cbConfiguration_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbConfiguration.SelectedIndexChanged
        If Not mSetupLoading AndAlso cbConfiguration.SelectedIndex <> -1 Then
            Dim acc As AccessoryObject = Nothing
            Dim obj As Object = cbConfiguration.SelectedItem
            ' DirectCast requires every item in cbConfiguration to be an AccessoryObject; any
            ' other item type throws InvalidCastException here.
            acc = DirectCast(obj, AccessoryObject)
            ' Reselecting the current accessory exits before ApplyDefaults, so values the user
            ' already edited are kept.
            If acc.AccId = mSettings.AccessoryId Then Exit Sub       'no change

            mSettings.Modified = True
            mSettings.AccessoryId = acc.AccId
            ' Defaults are applied before SetupControls so the controls are rebuilt from the new
            ' accessory's default values.
            mSettings.ApplyDefaults()
            SetupControls(False)        'setup controls for this accessory
        End If
    End Sub

#End Region

#Region " End of form edit items, if invalid prevents closing of form "

    ''' <summary>
    ''' Select Case tests its cases from top to bottom and takes the first match, so eAO and
    ''' eInsectChamber are checked before the numeric ranges, and the CFM case is reached only for
    ''' ids outside 5 to 599. Ids with no case return True.
    ''' </summary>
    Private Function FormValidated() As Boolean
        Dim rc As Boolean = True

        Select Case mSettings.AccessoryId
            Case CirasLcsSettings.EAccId.eAO ' Open atmosphere chamber
                rc = AoValidated()
            Case CirasLcsSettings.EAccId.eInsectChamber ' Insect chamber
                rc = IRValidated()
            Case 5 To 499 ' special chambers
                rc = PlcValidated()
            Case 500 To 599 ' closed chambers
                rc = ClosedValidated()
            Case CirasLcsSettings.EAccId.e18CFM, CirasLcsSettings.EAccId.e18x25CFM, CirasLcsSettings.EAccId.e7x25CFM ' CFM chambers
                rc = CFValidated()
            Case Else         'no validation
                rc = True
        End Select

        Return rc
    End Function

    ''' <summary>
    ''' Checks run in a fixed order: CO2, H2O, analyser flow, cuvette flow, insect weight, number of
    ''' insects. Each runs only while Valid is True, so at most one error dialog appears, and focus
    ''' moves to the failing box. Values that pass are written to mSettings even if a later check
    ''' fails.
    ''' </summary>
    Private Function IRValidated() As Boolean
        'check that the current control settings are in range
        Dim Valid As Boolean = True
        Dim d As Double = 0.0

        'Check CO2 reference
        If Valid AndAlso mSettings.CO2ReferenceMode <> "Ambient (Remove Chemicals)" Then
            ' A parse failure sets d to -1, which the range test below then reports. For example,
            ' "abc" gives -1 and "2500" parses but is not stored; both reach the message.
            Try
                d = Double.Parse(tbCO2rOptionIR.Text)
                If d >= 0.0 AndAlso d <= 2000.0 Then
                    Select Case mSettings.CO2ReferenceMode
                        Case "Exact Reference Air", "Approximate Reference Air"
                            mSettings.CO2FixedRefValue = d
                        Case "Fixed Analysis Air"
                            mSettings.CO2FixedAValue = d
                    End Select
                End If
            Catch ex As Exception
                d = -1
            End Try
            ' The range is tested again outside the Try so that parse failures and out-of-range
            ' numbers share one message and one focus change.
            If d < 0.0 OrElse d > 2000.0 Then
                Dim dlg As New OKDlg("CO2 value must be between 0 and 2000.", "CIRAS-3")
                dlg.ShowDialog()
                tbCO2rOptionIR.Focus()
                Valid = False
            End If
        End If

        If Valid Then
            Try
                ' The H2O box is parsed in every mode; in Ambient the -1 from a failed parse is
                ' ignored because that case checks nothing.
                d = Double.Parse(tbH2OrOptionIR.Text)
            Catch ex As Exception
                d = -1
            End Try

            Select Case mSettings.H2OReferenceMode
                Case "Fixed % of Reference"
                    If d >= 0.0 AndAlso d <= 100.0 Then
                        mSettings.H2OFixedFraction = d
                    Else
                        Dim dlg As New OKDlg("H2O percent must be between 0 and 100.", "CIRAS-3")
                        dlg.ShowDialog()
                        tbH2OrOptionIR.Focus()
                        Valid = False
                    End If
                Case "Fixed Reference mb"
                    If d >= 0.0 AndAlso d <= 70.0 Then
                        mSettings.H2OFixedMb = d
                    Else
                        Dim dlg As New OKDlg("H2O reference must be between 0 and 70.", "CIRAS-3")
                        dlg.ShowDialog()
                        tbH2OrOptionIR.Focus()
                        Valid = False
                    End If
                Case "Constant VPD"
                    If d >= 0.0 AndAlso d <= 10.0 Then
                        mSettings.H2OConstantVPD = d
                    Else
                        Dim dlg As New OKDlg("VPD must be between 0 and 10.", "CIRAS-3")
                        dlg.ShowDialog()
                        tbH2OrOptionIR.Focus()
                        Valid = False
                    End If
                Case "Ambient (Remove Chemicals)"
                    ' nothing to do
            End Select
        End If

        If Valid Then
            Try
                d = Double.Parse(tbAnFlowIR.Text)
            Catch ex As Exception
                d = -1
            End Try
            ' ProbeType 0 accepts 0 to 100 and every other probe type accepts 50 to 100; for
            ' example, 30 is stored for type 0 but rejected for type 1.
            Select Case mSettings.ProbeType
                Case 0
                    If d >= 0.0 AndAlso d <= 100.0 Then
                        mSettings.FlowRateAnalyser = d
                    Else
                        Dim dlg As New OKDlg("Analyzer flow must be between 0 and 100.", "CIRAS-3")
                        dlg.ShowDialog()
                        tbAnFlowIR.Focus()
                        Valid = False
                    End If
                Case Else
                    If d >= 50 AndAlso d <= 100.0 Then
                        mSettings.FlowRateAnalyser = d
                    Else
                        Dim dlg As New OKDlg("Analyzer flow must be between 50 and 100.", "CIRAS-3")
                        dlg.ShowDialog()
                        tbAnFlowIR.Focus()
                        Valid = False
                    End If
            End Select
        End If
        If Valid Then
            Try
                d = Double.Parse(tbCuvFlowIR.Text)
            Catch ex As Exception
                ' A failed parse gives 0, which is below 150, so unreadable cuvette flow text
                ' always fails the check.
                d = 0
            End Try
            If d >= 150.0 AndAlso d <= 500.0 Then
                mSettings.FlowRateCuvette = d
            Else
                Dim dlg As New OKDlg("Cuvette flow must be between 150 and 500.", "CIRAS-3")
                dlg.ShowDialog()
                tbCuvFlowIR.Focus()
                Valid = False
            End If
        End If
        If Valid Then
            Try
                d = Double.Parse(tbCuvFlowIR.Text)
            Catch ex As Exception
                d = 0
            End Try
            If d >= 150.0 AndAlso d <= 500.0 Then
                mSettings.FlowRateCuvette = d
            Else
                Dim dlg As New OKDlg("Cuvette flow must be between 150 and 500.", "CIRAS-3")
                dlg.ShowDialog()
                tbCuvFlowIR.Focus()
                Valid = False
            End If
        End If

        If Valid Then
            Try
                d = Double.Parse(tbInsectWgt.Text)
            Catch ex As Exception
                ' A failed parse gives 0, which is inside the accepted range, so unreadable weight
                ' text is stored as 0 with no message.
                d = 0
            End Try
            If d >= 0.0 AndAlso d <= 5000.0 Then
                mSettings.InsectWeight = d
            Else
                Dim dlg As New OKDlg("Insect weight must be between 0 and 100.", "CIRAS-3")
                dlg.ShowDialog()
                tbInsectWgt.Focus()
                Valid = False
            End If
        End If
        If Valid Then
            Try
                d = Double.Parse(tbNumInsects.Text)
            Catch ex As Exception
                ' As with weight, unreadable text becomes 0 and is accepted; the parsed Double is
                ' assigned to NumInsects.
                d = 0
            End Try
            If d >= 0.0 AndAlso d <= 5000.0 Then
                mSettings.NumInsects = d
            Else
                Dim dlg As New OKDlg("Number of insects must be between 0 and 5000.", "CIRAS-3")
                dlg.ShowDialog()
                tbNumInsects.Focus()
                Valid = False
            End If
        End If

        ' This check reads Settings rather than mSettings. It only shows a warning and never
        ' changes Valid, so the form can still close when Diff Bal coefficients are not stored.
        If Settings.ZeroMode = "Auto Zero/Stored Diff Bal" Then
            If Not Settings.DiffBalsStored Then
                Dim st As String
                st = "Warning: Diff Bal coefficients should be refreshed daily."
                st += vbCrLf
                st += "Please go to Operations>Calibration>Store Diff Bal and perform Diff Bal calibration."
                Dim dlg As New OKDlg(st, "CIRAS-3")
                dlg.ShowDialog()
                dlg.Dispose()
            End If
        End If

        ' False tells the caller that one value failed and its box now has focus.
        Return Valid
    End Function
#End Region
End Class
