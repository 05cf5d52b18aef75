' Keeps the dialog's CO2, H2O, light, temperature, flow, insect and leaf-area controls in step
' with the settings object mSettings, in both directions. The Setup routines read mSettings (and,
' for temperature, Globals.gPersistantSettings). They decide which text box is enabled, what it
' shows and which units label appears, and AccessoryId picks the insect-chamber or the standard
' control set. The TextChanged and SelectedValueChanged handlers work the other way: they parse
' the user's input, store it in the mSettings field that matches the current mode, set Modified
' and call SetupTitle. A Setup routine that writes a text box also raises that box's TextChanged
' handler, so each handler compares with the stored value first and does not count an echoed,
' unchanged value as an edit.
#Region "Imports"

Option Explicit On 
Option Infer Off
Imports System.util.Collections
Imports System.Windows.Forms
Imports System.Drawing
Imports System.Runtime.InteropServices

Imports CsInterface
Imports CpuCtrlInterface
#End Region ' Imports

Partial Public Class ControlDlg
	Inherits System.Windows.Forms.Form

#Region "Declarations"

#End Region ' Declarations

#Region "Public Methods"

	''' <summary>
	''' Copy the current setting values onto the dialog window.
	''' </summary>
	Private Sub SetupCO2()

		Dim Value As String
		' Only eInsectChamber uses the ...Insect controls. The three CFM ids, eAO and every id
		' from eCFM through ePLC_last use the standard controls. Any other accessory id leaves
		' both control sets untouched.
		Select Case mSettings.AccessoryId
			Case CirasLcsSettings.EAccId.eInsectChamber
				' A SelectedIndex of -1 means the list has not been filled yet, so it is built
				' from mCO2RefModeOptions and the stored mode is selected. Otherwise the combo box
				' is taken as the source and its choice is copied into mSettings.
				If (cbCO2Insect.SelectedIndex = -1) Then
					cbCO2Insect.Items.Clear()
					For Each Value In mSettings.mCO2RefModeOptions
						cbCO2Insect.Items.Add(Value)
					Next
					cbCO2Insect.SelectedItem = mSettings.CO2ReferenceMode
				Else
					mSettings.CO2ReferenceMode = Me.cbCO2Insect.SelectedItem.ToString
				End If

				' The mode text must match these option strings exactly. A mode not listed here
				' leaves the text box and the units label as they were. Both reference-air modes
				' share CO2FixedRefValue.
				Select Case mSettings.CO2ReferenceMode
					Case "Exact Reference Air", "Approximate Reference Air"
						' Writing Text raises tbCO2Insect_TextChanged. That handler parses the
						' text back and only flags a change when the number differs from
						' CO2FixedRefValue.
						Me.tbCO2Insect.Text = mSettings.CO2FixedRefValue
						Me.tbCO2Insect.Enabled = True
						Me.lblCO2UnitsInsect.Text = "(μmol mol-1)"

					Case "Fixed Analysis Air"
						Me.tbCO2Insect.Enabled = True
						Me.tbCO2Insect.Text = mSettings.CO2FixedAValue
						Me.lblCO2UnitsInsect.Text = "(μmol mol-1)"

					' The box is cleared and disabled. The blank text fails Double.Parse in
					' tbCO2Insect_TextChanged, and the empty Catch ignores it, so the stored CO2
					' values survive the switch to ambient.
					Case "Ambient (Remove Chemicals)"
						Me.tbCO2Insect.Enabled = False
						Me.tbCO2Insect.Text = ""
						Me.lblCO2UnitsInsect.Text = ""

				End Select

			' Same accessory grouping as above, but these ids drive cbCO2, tbCO2 and lblCO2Units.
			Case CirasLcsSettings.EAccId.e18CFM, CirasLcsSettings.EAccId.e18x25CFM, CirasLcsSettings.EAccId.e7x25CFM, _
				CirasLcsSettings.EAccId.eAO, _
				CirasLcsSettings.EAccId.eCFM To CirasLcsSettings.EAccId.ePLC_last

				' Mirrors the insect branch: fill the list on first use, otherwise copy the user's
				' choice into CO2ReferenceMode. cbCO2_SelectedValueChanged relies on this Else
				' path to commit a new selection.
				If (cbCO2.SelectedIndex = -1) Then
					cbCO2.Items.Clear()
					For Each Value In mSettings.mCO2RefModeOptions
						cbCO2.Items.Add(Value)
					Next
					' Selecting the stored mode can raise cbCO2_SelectedValueChanged, but the
					' selection then equals CO2ReferenceMode, so the handler does nothing.
					cbCO2.SelectedItem = mSettings.CO2ReferenceMode
				Else
					mSettings.CO2ReferenceMode = Me.cbCO2.SelectedItem.ToString
				End If

				Select Case mSettings.CO2ReferenceMode
					Case "Exact Reference Air", "Approximate Reference Air"
						Me.tbCO2.Text = mSettings.CO2FixedRefValue
						Me.tbCO2.Enabled = True
						Me.lblCO2Units.Text = "(μmol mol-1)"

					Case "Fixed Analysis Air"
						Me.tbCO2.Enabled = True
						Me.tbCO2.Text = mSettings.CO2FixedAValue
						Me.lblCO2Units.Text = "(μmol mol-1)"

					Case "Ambient (Remove Chemicals)"
						Me.tbCO2.Enabled = False
						Me.tbCO2.Text = ""
						Me.lblCO2Units.Text = ""

				End Select

		End Select

	End Sub

	''' <summary>
	''' Same pattern as SetupCO2, applied to the water-vapour reference mode. Each of the three
	''' non-ambient modes has its own stored value and units label.
	''' </summary>
	Private Sub SetupH2O()
		Dim Value As String
		Select Case mSettings.AccessoryId
			Case CirasLcsSettings.EAccId.eInsectChamber
				If (cbH2OInsect.SelectedIndex = -1) Then
					cbH2OInsect.Items.Clear()
					For Each Value In mSettings.mH2ORefModeOptions
						cbH2OInsect.Items.Add(Value)
					Next
					cbH2OInsect.SelectedItem = mSettings.H2OReferenceMode
				Else
					mSettings.H2OReferenceMode = Me.cbH2OInsect.SelectedItem.ToString
				End If

				' Each mode shows a different field: a percentage in H2OFixedFraction, millibars
				' in H2OFixedMb, or kPa in H2OConstantVPD. The H2O text handlers route input back
				' to the same field for the same mode.
				Select Case mSettings.H2OReferenceMode
					Case "Fixed % of Reference"
						' ToString here and Double.Parse in the handler both use the current
						' culture, so a decimal separator written out is read back the same way.
						Me.tbH2OInsect.Text = mSettings.H2OFixedFraction.ToString
						Me.tbH2OInsect.Enabled = True
						Me.lblH2OUnitsInsect.Text = "(%)"

					Case "Fixed Reference mb"
						Me.tbH2OInsect.Enabled = True
						Me.tbH2OInsect.Text = mSettings.H2OFixedMb.ToString
						Me.lblH2OUnitsInsect.Text = "(mb)"

					Case "Constant VPD"
						Me.tbH2OInsect.Text = mSettings.H2OConstantVPD.ToString
						Me.tbH2OInsect.Enabled = True
						Me.lblH2OUnitsInsect.Text = "kPa"

					' Clearing the box fails the handler's parse, so the three stored H2O values
					' are kept while the mode is ambient.
					Case "Ambient (Remove Chemicals)"
						Me.tbH2OInsect.Text = ""
						Me.tbH2OInsect.Enabled = False
						Me.lblH2OUnitsInsect.Text = ""
				End Select

			Case CirasLcsSettings.EAccId.e18CFM, CirasLcsSettings.EAccId.e18x25CFM, CirasLcsSettings.EAccId.e7x25CFM, _
				CirasLcsSettings.EAccId.eAO, _
				CirasLcsSettings.EAccId.eCFM To CirasLcsSettings.EAccId.ePLC_last

				' Standard-control counterpart of the insect branch: fill on first use, otherwise
				' commit the combo box choice to H2OReferenceMode.
				If (cbH2O.SelectedIndex = -1) Then
					cbH2O.Items.Clear()
					For Each Value In mSettings.mH2ORefModeOptions
						cbH2O.Items.Add(Value)
					Next
					cbH2O.SelectedItem = mSettings.H2OReferenceMode
				Else
					mSettings.H2OReferenceMode = Me.cbH2O.SelectedItem.ToString
				End If

				Select Case mSettings.H2OReferenceMode
					Case "Fixed % of Reference"
						Me.tbH2O.Text = mSettings.H2OFixedFraction.ToString
						Me.tbH2O.Enabled = True
						Me.lblH2OUnits.Text = "(%)"

					Case "Fixed Reference mb"
						Me.tbH2O.Enabled = True
						Me.tbH2O.Text = mSettings.H2OFixedMb.ToString
						Me.lblH2OUnits.Text = "(mb)"

					Case "Constant VPD"
						Me.tbH2O.Text = mSettings.H2OConstantVPD.ToString
						Me.tbH2O.Enabled = True
						Me.lblH2OUnits.Text = "kPa"

					Case "Ambient (Remove Chemicals)"
						Me.tbH2O.Text = ""
						Me.tbH2O.Enabled = False
						Me.lblH2OUnits.Text = ""
				End Select
		End Select
	End Sub

	''' <summary>
	''' Setup the PAR and the GB or RW percentages.
	''' </summary>
	Private Sub SetupPARandRGBW()
		Dim st As String

		' LightSourceMode selects which stored PAR value is shown and edited. A mode not listed
		' below leaves the controls unchanged.
		st = mSettings.LightSourceMode
		Select Case st
			Case "Ambient"
				Me.tbPAR.Enabled = False
				' The word "Ambient" cannot be parsed by tbPAR_TextChanged, so none of the stored
				' PAR values is overwritten while in this mode.
				Me.tbPAR.Text = "Ambient"
				Me.lblPARUnits.Text = ""

				Me.tbRedPc.Enabled = False
				Me.tbGreenPc.Enabled = False
				Me.tbBluePc.Enabled = False
				Me.tbWhitePc.Enabled = False

				' The colour boxes are blanked so that percentages from LED mode are not left on
				' screen while disabled.
				Me.tbRedPc.Text = ""
				Me.tbGreenPc.Text = ""
				Me.tbBluePc.Text = ""
				Me.tbWhitePc.Text = ""

			' LED and CFM-3 share LEDValue, and they are the only modes that enable the red,
			' green, blue and white percentage boxes.
			Case "LED", "CFM-3"
				Me.tbPAR.Text = CStr(mSettings.LEDValue)
				Me.tbPAR.Enabled = True
				Me.lblPARUnits.Text = "(μmol m-2 s-1)"

				Me.tbRedPc.Enabled = True
				Me.tbGreenPc.Enabled = True
				Me.tbBluePc.Enabled = True
				Me.tbWhitePc.Enabled = True

				Me.tbRedPc.Text = CStr(mSettings.LEDRedValue)
				Me.tbGreenPc.Text = CStr(mSettings.LEDGreenValue)
				Me.tbBluePc.Text = CStr(mSettings.LEDBlueValue)
				Me.tbWhitePc.Text = CStr(mSettings.LEDWhiteValue)

			' Halogen keeps its own HalogenValue, so switching between LED and Halogen restores
			' each one's last PAR.
			Case "Halogen"
				Me.tbPAR.Text = CStr(mSettings.HalogenValue)
				Me.tbPAR.Enabled = True
				Me.lblPARUnits.Text = "(μmol m-2 s-1)"

				Me.tbRedPc.Enabled = False
				Me.tbGreenPc.Enabled = False
				Me.tbBluePc.Enabled = False
				Me.tbWhitePc.Enabled = False

                Me.tbRedPc.Text = ""
                Me.tbGreenPc.Text = ""
                Me.tbBluePc.Text = ""
                Me.tbWhitePc.Text = ""

            ' User mode edits UserPARValue and, like Halogen, has no colour mix.
            Case "User"
                Me.tbPAR.Text = CStr(mSettings.UserPARValue)
                Me.tbPAR.Enabled = True
                Me.lblPARUnits.Text = "(μmol m-2 s-1)"

                Me.tbRedPc.Enabled = False
                Me.tbGreenPc.Enabled = False
                Me.tbBluePc.Enabled = False
                Me.tbWhitePc.Enabled = False

                Me.tbRedPc.Text = ""
                Me.tbGreenPc.Text = ""
                Me.tbBluePc.Text = ""
                Me.tbWhitePc.Text = ""
        End Select
    End Sub

    ''' <summary>
    ''' Setup up for the temperature controls
    '''  First check to see if operational mode is set to "track ambient
    '''  If not, then check for "none mode"
    '''  If neither mode, set the controls to "active"
    ''' </summary>
    Private Sub SetupTemperatureSensor()

        ' The mode and accessory are read from Globals.gPersistantSettings, while the setpoint
        ' comes from mSettings. In both tracking modes the box shows "Ambient".
        ' tbSetTp_TextChanged cannot parse that text, so SetTpValue is kept.
        If Globals.gPersistantSettings.TpControlMode = "Track Cuvette to Ambient" OrElse Globals.gPersistantSettings.TpControlMode = "Track Leaf to Ambient" Then
            tbSetTp.Text = "Ambient"
            tbSetTp.Enabled = False
            lblTemperatureUnits.Text = "(°C)"
        ElseIf Globals.gPersistantSettings.TpControlMode = "Disable Temperature Control" AndAlso Globals.gPersistantSettings.AccessoryId <> CirasLcsSettings.EAccId.ePLC3WP Then
            tbSetTp.Text = ""
            tbSetTp.Enabled = False
            lblTemperatureUnits.Text = ""
        Else
            tbSetTp.Enabled = True
            ' Writing the stored setpoint raises tbSetTp_TextChanged, which finds no difference
            ' and leaves Modified alone.
            tbSetTp.Text = CStr(mSettings.SetTpValue)
            lblTemperatureUnits.Text = "(°C)"
        End If
    End Sub

    Private Sub cbCO2_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbCO2.SelectedValueChanged
        ' Guards against the selection echoed during SetupCO2's list fill. On a real change,
        ' SetupCO2 sees a SelectedIndex that is not -1 and copies the new mode into mSettings
        ' before refreshing the box and label.
        If cbCO2.SelectedItem <> mSettings.CO2ReferenceMode Then
            mSettings.Modified = True
            SetupCO2()
            SetupTitle()
        End If
    End Sub

    Private Sub cbH2O_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbH2O.SelectedValueChanged
        ' Same guard for H2O. SetupH2O's Else branch then stores the new mode and swaps the value
        ' and units shown.
        If cbH2O.SelectedItem <> mSettings.H2OReferenceMode Then
            mSettings.Modified = True
            SetupH2O()
            SetupTitle()
        End If
    End Sub

    ''' <summary>
    ''' Runs on every keystroke. Typing 350 stores 3, then 35, then 350, setting Modified on the
    ''' first step. Partial text such as "" or "-" throws inside Double.Parse, and the Catch leaves
    ''' the last good value in place.
    ''' </summary>
    Private Sub tbCO2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbCO2.TextChanged
        Dim value As Double
        Dim changed As Boolean = False
        Try
            value = Double.Parse(tbCO2.Text)
            ' The parsed number goes to the field for the current mode. In ambient mode it is
            ' discarded and changed stays False.
            Select Case mSettings.CO2ReferenceMode
                Case "Exact Reference Air", "Approximate Reference Air"
                    If value <> mSettings.CO2FixedRefValue Then
                        changed = True
                        mSettings.CO2FixedRefValue = value
                    End If

                Case "Fixed Analysis Air"
                    If value <> mSettings.CO2FixedAValue Then
                        changed = True
                        mSettings.CO2FixedAValue = value
                    End If

                Case "Ambient (Remove Chemicals)"
            End Select
            ' Modified is raised only when a stored value actually differed, so a Setup routine
            ' rewriting the same number does not mark the settings as edited.
            If changed = True Then
                mSettings.Modified = True
                SetupTitle()
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Insect-chamber twin of tbCO2_TextChanged. Both boxes write the same CO2FixedRefValue and
    ''' CO2FixedAValue fields.
    ''' </summary>
    Private Sub tbCO2Insect_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbCO2Insect.TextChanged
        Dim value As Double
        Dim changed As Boolean = False
        Try
            value = Double.Parse(tbCO2Insect.Text)
            Select Case mSettings.CO2ReferenceMode
                Case "Exact Reference Air", "Approximate Reference Air"
                    If value <> mSettings.CO2FixedRefValue Then
                        changed = True
                        mSettings.CO2FixedRefValue = value
                    End If

                Case "Fixed Analysis Air"
                    If value <> mSettings.CO2FixedAValue Then
                        changed = True
                        mSettings.CO2FixedAValue = value
                    End If

                Case "Ambient (Remove Chemicals)"
            End Select
            If changed = True Then
                mSettings.Modified = True
                SetupTitle()
            End If
        Catch ex As Exception
        End Try
    End Sub

	Private Sub tbH2O_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbH2O.TextChanged
		Dim value As Double
		Dim changed As Boolean = False
		Try
			' The H2OReferenceMode at the time of typing decides which of the three H2O fields
			' receives the value.
			value = Double.Parse(tbH2O.Text)
			Select Case mSettings.H2OReferenceMode
				Case "Fixed % of Reference"
					If value <> mSettings.H2OFixedFraction Then
						changed = True
						mSettings.H2OFixedFraction = value
					End If

				Case "Fixed Reference mb"
					If value <> mSettings.H2OFixedMb Then
						changed = True
						mSettings.H2OFixedMb = value
					End If

				Case "Constant VPD"
					If value <> mSettings.H2OConstantVPD Then
						changed = True
						mSettings.H2OConstantVPD = value
					End If

				Case "Ambient (Remove Chemicals)"
			End Select
			If changed = True Then
				mSettings.Modified = True
				SetupTitle()
			End If
		Catch ex As Exception
		End Try
	End Sub

	''' <summary>
	''' Insect-chamber twin of tbH2O_TextChanged, writing the same shared H2O fields.
	''' </summary>
	Private Sub tbH2OInsect_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbH2OInsect.TextChanged
		Dim value As Double
		Dim changed As Boolean = False
		Try
			value = Double.Parse(tbH2OInsect.Text)
			Select Case mSettings.H2OReferenceMode
				Case "Fixed % of Reference"
					If value <> mSettings.H2OFixedFraction Then
						changed = True
						mSettings.H2OFixedFraction = value
					End If

				Case "Fixed Reference mb"
					If value <> mSettings.H2OFixedMb Then
						changed = True
						mSettings.H2OFixedMb = value
					End If

				Case "Constant VPD"
					If value <> mSettings.H2OConstantVPD Then
						changed = True
						mSettings.H2OConstantVPD = value
					End If

				Case "Ambient (Remove Chemicals)"
			End Select
			If changed = True Then
				mSettings.Modified = True
				SetupTitle()
			End If
		Catch ex As Exception
		End Try
	End Sub

	Private Sub tbPAR_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbPAR.TextChanged
		Dim changed As Boolean = False
		Try
			' The parsed PAR is routed by LightSourceMode. Input typed in ambient mode is dropped,
			' and the "Ambient" placeholder itself fails to parse.
			Dim value As Double = Double.Parse(tbPAR.Text)
			Select Case mSettings.LightSourceMode
				Case "Ambient"
				Case "LED", "CFM-3"
					If value <> mSettings.LEDValue Then
						changed = True
						mSettings.LEDValue = value
					End If

				Case "Halogen"
					If value <> mSettings.HalogenValue Then
						changed = True
						mSettings.HalogenValue = value
					End If

                Case "User"
                    If value <> mSettings.UserPARValue Then
                        changed = True
                        mSettings.UserPARValue = value
                    End If
            End Select
			If changed = True Then
				mSettings.Modified = True
				SetupTitle()
			End If
		Catch ex As Exception
		End Try
	End Sub

    ''' <summary>
    ''' handle a change in the text of "set tp"
    ''' </summary>
    Private Sub tbSetTp_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbSetTp.TextChanged
        Dim changed As Boolean = False
        Try
            ' The same value and setpoint are used whichever temperature mode is active. Only the
            ' enabled state of the box, set in SetupTemperatureSensor, limits editing.
            Dim value As Double = Double.Parse(tbSetTp.Text)
            If value <> mSettings.SetTpValue Then
                changed = True
                mSettings.SetTpValue = value
            End If

            If changed = True Then
                mSettings.Modified = True
                SetupTitle()
            End If

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' User has changed Cuv flow
    ''' </summary>
    Private Sub tbFlowUnits_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbCuvFlow.TextChanged
        Dim value As Double
        Dim changed As Boolean = False
        Try
            ' Parse failures, including an empty box, keep the previous FlowRateCuvette.
            value = Double.Parse(tbCuvFlow.Text)
            If value <> mSettings.FlowRateCuvette Then
                changed = True
                mSettings.FlowRateCuvette = value
            End If

            If changed = True Then
                mSettings.Modified = True
                SetupTitle()
            End If

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' User has changed Cuv flow for insect chamber
    ''' </summary>
    Private Sub tbFlowInsect_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbCuvFlowInsect.TextChanged
        Dim value As Double
        Dim changed As Boolean = False
        Try
            value = Double.Parse(tbCuvFlowInsect.Text)
            ' The insect box writes the same FlowRateCuvette as tbCuvFlow, so both chamber types
            ' share one cuvette flow setting.
            If value <> mSettings.FlowRateCuvette Then
                changed = True
                mSettings.FlowRateCuvette = value
            End If

            If changed = True Then
                mSettings.Modified = True
                SetupTitle()
            End If

        Catch ex As Exception
        End Try
    End Sub

    Private Sub tbFlowAnInsect_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbAnFlowInsect.TextChanged
        Dim value As Double
        Dim changed As Boolean = False
        Try
            ' Analyser flow is stored in FlowRateAnalyser, using the same compare-then-flag
            ' pattern as the other handlers.
            value = Double.Parse(tbAnFlowInsect.Text)
            If value <> mSettings.FlowRateAnalyser Then
                changed = True
                mSettings.FlowRateAnalyser = value
            End If

            If changed = True Then
                mSettings.Modified = True
                SetupTitle()
            End If

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' handle a change in the text of "insect weight"
    ''' </summary>
    Private Sub tbInsectWeight_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbInsectWeight.TextChanged
        Dim value As Double
        Dim changed As Boolean = False
        Try
            ' Insect weight uses the same compare-then-flag pattern: an unchanged or unparsable
            ' entry leaves Modified untouched.
            value = Double.Parse(tbInsectWeight.Text)
            If value <> mSettings.InsectWeight Then
                changed = True
                mSettings.InsectWeight = value
            End If

            If changed = True Then
                mSettings.Modified = True
                SetupTitle()
            End If

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' handle a change in the text of "# insects"
    ''' </summary>
    Private Sub tbNumInsect_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbNumInsect.TextChanged
        Dim changed As Boolean = False
        Try
            ' The count is parsed as a Double, so text such as 2.5 gets past the parse and is
            ' assigned to NumInsects as it is.
            Dim value As Double = Double.Parse(tbNumInsect.Text)
            If value <> mSettings.NumInsects Then
                changed = True
                mSettings.NumInsects = value
            End If

            If changed = True Then
                mSettings.Modified = True
                SetupTitle()
            End If

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' User changed the leaf area,
    ''' </summary>
    Private Sub tbLeafArea_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbLeafArea.TextChanged
        Dim value As Double
        Dim changed As Boolean = False
        Try
            ' Leaf area follows the same pattern as the other numeric boxes: it is stored only
            ' when it parses and differs, and then SetupTitle is called.
            value = Double.Parse(tbLeafArea.Text)
            If value <> mSettings.LeafArea Then
                changed = True
                mSettings.LeafArea = value
            End If

            If changed = True Then
                mSettings.Modified = True
                SetupTitle()
            End If

        Catch ex As Exception
        End Try
    End Sub

#End Region ' Public Methods

End Class
