' Checks the control dialog's entries before they are used, and keeps four comment panels in step
' with their Yes/No radio buttons. FormValidated branches on the accessory id: the insect chamber
' checks its own CO2, H2O, flow and insect fields, while the leaf-type range checks CO2, H2O,
' light, LED mix, temperature, flow and leaf area. Each check runs only while every earlier one
' passed, so the first failure shows one message, focuses its field and ends the chain. Several
' checks write parsed values into mSettings as they go, and all comment handlers share
' Globals.gComments and Globals.gCommentValue. CPacketSink forwards a received packet to
' subscribers through an event.
Option Strict Off
Option Explicit On 

Imports System.Timers
Imports Ciras3_LCS.modGeneral
Partial Public Class ControlDlg
	Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Returns True when every check for the current accessory passes. On the first failure it
    ''' shows an OKDlg, moves focus to the offending box (usually selecting its text) and returns
    ''' False. Values already written to mSettings by earlier checks in the same call stay written
    ''' even when a later check fails.
    ''' </summary>
    Private Function FormValidated() As Boolean
        Dim i As Integer
        Dim ni As Integer
        Dim ins As Double
        Dim nins As Double


        ' result doubles as the gate for each block below: once it turns False, no later block
        ' runs and no further dialog appears.
        Dim result As Boolean = True
        i = 0 : ni = 0
        ins = 0 : nins = 0
        ' VB runs only the first Case that matches. Ids matched by the empty cases, and any id
        ' matched by no case, skip every check and return True.
        Select Case mSettings.AccessoryId
            Case Is = CirasLcsSettings.EAccId.eInsectChamber
                If result = True Then
                    Try
                        ' An unparseable entry becomes -1, which fails the i < 0 test below, so
                        ' bad text is rejected like a negative number.
                        i = Integer.Parse(tbCO2Insect.Text)
                    Catch ex As Exception
                        i = -1
                    End Try
                    ' In ambient mode the CO2 entry is ignored entirely: any text, even
                    ' unparseable text, is forced to 0 and passes.
                    If mSettings.CO2ReferenceMode = "Ambient (Remove Chemicals)" Then i = 0
                    If i < 0 Then
                        Dim dlg As New OKDlg("CO2 must be between 0 and ?.", "CIRAS-3")
                        dlg.ShowDialog()
                        tbCO2Insect.Focus()
                        tbCO2Insect.SelectAll()
                        result = False
                    End If
                End If
                If result = True Then
                    Try
                        i = Integer.Parse(tbH2OInsect.Text)
                    Catch ex As Exception
                        i = -1
                    End Try
                    ' af carries the message for the mode in force. The ambient mode and unknown
                    ' modes set neither af nor result, so any H2O text passes there, including
                    ' text that failed to parse. Example: in "Constant VPD", 12 exceeds 10 and
                    ' fails, while 8 passes.
                    Dim af As String = ""
                    Select Case mSettings.H2OReferenceMode
                        Case Is = "Fixed % of Reference"
                            If i < 0 Or i > 100 Then af = "H2O must be between 0 and 100." : result = False
                        Case Is = "Fixed Reference mb"
                            If i < 0 Or i > 70 Then af = "H2O must be between 0 and 70." : result = False
                        Case Is = "Constant VPD"
                            If i < 0 Or i > 10 Then af = "H2O must be between 0 and 10." : result = False
                        Case Is = "Ambient (Remove Chemicals)"
                        Case Else
                    End Select
                    ' result can only be False here because of the H2O select just above, since
                    ' this block was entered with result True.
                    If result = False Then
                        Dim dlg As New OKDlg(af, "CIRAS-3")
                        dlg.ShowDialog()
                        tbH2OInsect.Focus()
                        tbH2OInsect.SelectAll()
                    End If
                End If
                If result = True Then
                    Try
                        ' Unparseable flow becomes 0, which is below the 150 minimum, so it is
                        ' rejected. The accepted range 150 to 500 is inclusive.
                        i = Integer.Parse(tbCuvFlowInsect.Text)
                    Catch ex As Exception
                        i = 0
                    End Try
                    If i < 150 Or i > 500 Then
                        Dim dlg As New OKDlg("Cuvette flow must be between 150 and 500.", "CIRAS-3")
                        dlg.ShowDialog()
                        tbCuvFlowInsect.Focus()
                        tbCuvFlowInsect.SelectAll()
                        result = False
                    End If
                End If
                If result = True Then
                    Try
                        ' Both fields are parsed in one Try, so if either fails both become 0 and
                        ' the both-zero message is shown. Example: weight "2.5" with number "abc"
                        ' is rejected as if both were 0.
                        ins = Double.Parse(tbInsectWeight.Text)
                        nins = Double.Parse(tbNumInsect.Text)
                    Catch ex As Exception
                        ins = 0
                        nins = 0
                    End Try
                    ' Only the pair where both are zero is rejected; one zero with the other
                    ' non-zero passes.
                    If ins = 0 And nins = 0 Then
                        Dim dlg As New OKDlg("Both Insect Weight and Number of Insects cannot be 0. Please make one value a non-zero number.", "CIRAS-3")
                        dlg.ShowDialog()
                        tbInsectWeight.Focus()
                        tbInsectWeight.SelectAll()
                        result = False
                    End If
                End If

            ' These three accessory cases and the one below have empty bodies, so they return True
            ' with no checks.
            Case Is = CirasLcsSettings.EAccId.eAO
            Case Is = CirasLcsSettings.EAccId.e18CFM
            Case Is = CirasLcsSettings.EAccId.e18x25CFM
            Case Is = CirasLcsSettings.EAccId.e7x25CFM
            ' Ids 5 to 499 not matched by an earlier Case get the full leaf-type validation.
            Case 5 To 499
                If result = True Then
                    Try
                        ' An unparseable CO2 entry becomes -1 and fails the i < 0 check unless the
                        ' ambient bypass below resets it.
                        i = Integer.Parse(tbCO2.Text)
                    Catch ex As Exception
                        i = -1
                    End Try
                    ' Bypass validation of CO2 field
                    If mSettings.CO2ReferenceMode = "Ambient (Remove Chemicals)" Then i = 0
                    If i < 0 Then
                        Dim dlg As New OKDlg("CO2 must be between 0 and ?.", "CIRAS-3")

                        dlg.ShowDialog()
                        tbCO2.Focus()
                        tbCO2.SelectAll()
                        result = False
                    End If
                End If
                If result = True Then
                    Try
                        ' Same H2O rules as the insect branch, applied to the leaf-type H2O box.
                        i = Integer.Parse(tbH2O.Text)
                    Catch ex As Exception
                        i = -1
                    End Try
                    Dim af As String = ""
                    Select Case mSettings.H2OReferenceMode
                        Case Is = "Fixed % of Reference"
                            If i < 0 Or i > 100 Then af = "H2O must be between 0 and 100." : result = False
                        Case Is = "Fixed Reference mb"
                            If i < 0 Or i > 70 Then af = "H2O must be between 0 and 70." : result = False
                        Case Is = "Constant VPD"
                            If i < 0 Or i > 10 Then af = "H2O must be between 0 and 10." : result = False
                        Case Is = "Ambient (Remove Chemicals)"
                        Case Else
                    End Select
                    If result = False Then
                        Dim dlg As New OKDlg(af, "CIRAS-3")
                        dlg.ShowDialog()
                        tbH2O.Focus()
                        tbH2O.SelectAll()
                    End If
                End If
                If result = True Then
                    Try
                        ' Unparseable intensity becomes -1 and fails the 0 to 2500 range.
                        i = Integer.Parse(tbPAR.Text)
                    Catch ex As Exception
                        i = -1
                    End Try
                    ' Bypass new range
                    If mSettings.LightSourceMode = "Ambient" Then
                        i = 0
                    End If
                    If i < 0 Or i > 2500 Then
                        Dim dlg As New OKDlg("Intensity must be between 0 and 2500.", "CIRAS-3")

                        dlg.ShowDialog()
                        tbPAR.Focus()
                        tbPAR.SelectAll()
                        result = False
                    End If
                End If
                ' pc is reused for each colour percentage. A parse failure becomes -1 so it falls
                ' outside 0 to 100.
                Dim pc As Double
                pc = 0
                ' The colour mix is checked only for the "LED" and "CFM-3" light modes; other
                ' modes skip all four colours and the sum test.
                If mSettings.LightSourceMode = "LED" OrElse mSettings.LightSourceMode = "CFM-3" Then

                    If result = True Then
                        Try
                            pc = Double.Parse(tbRedPc.Text)
                        Catch ex As Exception
                            pc = -1
                        End Try
                        If pc < 0 Or pc > 100 Then
                            Dim dlg As New OKDlg("Red must be between 0 and 100.", "CIRAS-3")

                            dlg.ShowDialog()
                            tbRedPc.Focus()
                            result = False
                        Else
                            ' Each colour that passes is stored in mSettings at once. If a later
                            ' colour or the sum fails, the earlier colours keep their new values.
                            mSettings.LEDRedValue = pc
                        End If
                    End If
                    If result = True Then
                        Try
                            pc = Double.Parse(tbGreenPc.Text)
                        Catch ex As Exception
                            pc = -1
                        End Try
                        If pc < 0 Or pc > 100 Then
                            Dim dlg As New OKDlg("Green must be between 0 and 100.", "CIRAS-3")

                            dlg.ShowDialog()
                            tbGreenPc.Focus()
                            result = False
                        Else
                            mSettings.LEDGreenValue = pc
                        End If
                    End If
                    If result = True Then
                        Try
                            pc = Double.Parse(tbBluePc.Text)
                        Catch ex As Exception
                            pc = -1
                        End Try
                        If pc < 0 Or pc > 100 Then
                            Dim dlg As New OKDlg("Blue must be between 0 and 100.", "CIRAS-3")

                            dlg.ShowDialog()
                            tbBluePc.Focus()
                            result = False
                        Else
                            mSettings.LEDBlueValue = pc
                        End If
                    End If
                    If result = True Then
                        Try
                            pc = Double.Parse(tbWhitePc.Text)
                        Catch ex As Exception
                            pc = -1
                        End Try
                        If pc < 0 Or pc > 100 Then
                            Dim dlg As New OKDlg("White must be between 0 and 100.", "CIRAS-3")

                            dlg.ShowDialog()
                            tbWhitePc.Focus()
                            result = False
                        Else
                            mSettings.LEDWhiteValue = pc
                        End If
                    End If
                    ' Reaching here means all four stored values were written by the checks above
                    ' in this call, so the sum reflects the current text. For example, 40, 30, 20
                    ' and 10 pass, while 40, 30, 20 and 5 total 95 and fail.
                    If result = True Then
                        ' The sum is taken in Decimal, so fractional entries that add up to 100
                        ' pass as well as whole numbers such as 25 + 25 + 25 + 25.
                        If (CDec(mSettings.LEDRedValue) + CDec(mSettings.LEDGreenValue) + CDec(mSettings.LEDBlueValue) + CDec(mSettings.LEDWhiteValue)) <> 100D Then
                            Dim dlg As New OKDlg("The sum of red, green, blue and white must equal 100.", "CIRAS-3")

                            dlg.ShowDialog()
                            tbRedPc.Focus()
                            result = False
                        End If
                    End If
                End If

                ' Temperature is checked only while tbSetTp is enabled. The parsed value goes
                ' straight into mSettings.SetTpValue, so a rejected entry, including the -1 from
                ' bad text, remains stored there.
                If result = True AndAlso tbSetTp.Enabled Then
                    Try
                        mSettings.SetTpValue = Double.Parse(tbSetTp.Text)
                    Catch ex As Exception
                        ' Unparseable text becomes -1, which is outside 0 to 45, so bad text here
                        ' is rejected.
                        mSettings.SetTpValue = -1
                    End Try
                    ' The bounds are inclusive: 0 and 45 both pass, while 45.1 fails.
                    If (mSettings.SetTpValue < 0) OrElse (mSettings.SetTpValue > 45) Then
                        Dim dlg As New OKDlg("Temperature must be between 0 and 45.", "CIRAS-3")

                        dlg.ShowDialog()
                        tbSetTp.Focus()
                        tbSetTp.SelectAll()
                        result = False
                    End If
                End If
                If result = True Then
                    Try
                        ' As in the insect branch, unparseable flow becomes 0 and fails the 150 to
                        ' 500 range.
                        i = Integer.Parse(tbCuvFlow.Text)
                    Catch ex As Exception
                        i = 0
                    End Try
                    If i < 150 Or i > 500 Then
                        Dim dlg As New OKDlg("Cuvette flow must be between 150 and 500.", "CIRAS-3")


                        dlg.ShowDialog()
                        tbCuvFlow.Focus()
                        tbCuvFlow.SelectAll()
                        result = False
                    End If
                End If
                If result = True Then
                    Try
                        ' LeafArea is written directly. Bad text stores -1 and is rejected, while
                        ' 0 is accepted.
                        mSettings.LeafArea = Double.Parse(tbLeafArea.Text)
                    Catch ex As Exception
                        mSettings.LeafArea = -1
                    End Try
                    If mSettings.LeafArea < 0 Then
                        Dim dlg As New OKDlg("Leaf area must be between 0 and ?.", "CIRAS-3")


                        dlg.ShowDialog()
                        tbLeafArea.Focus()
                        tbLeafArea.SelectAll()
                        result = False
                    End If
                End If
        End Select
        ' Accessory ids with no checks reach here still True.
        Return result
    End Function
	''' <summary>
	''' The four colour text handlers each mark the settings as modified and then call SetupTitle.
	''' This also happens while typing, before FormValidated has run.
	''' </summary>
	Private Sub tbRedPc_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tbRedPc.TextChanged
		mSettings.Modified = True
		SetupTitle()
	End Sub
	
	Private Sub tbGreenPc_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tbGreenPc.TextChanged
		mSettings.Modified = True
		SetupTitle()
	End Sub
	
	Private Sub tbBluePc_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tbBluePc.TextChanged
		mSettings.Modified = True
		SetupTitle()
	End Sub
	
	Private Sub tbWhitePc_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tbWhitePc.TextChanged
		mSettings.Modified = True
		SetupTitle()
	End Sub
	
	''' <summary>
	''' When the selection moves, both the Yes and No handlers of a pair fire, and they write the
	''' same visibility and flag for a given state, so the result does not depend on which fires
	''' first. Checked shows the box and sets the flag; unchecked hides the box, clears the flag and
	''' drops the focus highlight.
	''' </summary>
	Private Sub rbCommentYes_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles rbCommentYes.CheckedChanged
		If rbCommentYes.Checked Then
			tbComment.Visible = True
            ' Showing the box reloads it from Globals.gCommentValue, replacing whatever text it
            ' held.
            tbComment.Text = Globals.gCommentValue
            Globals.gComments = True
        Else
            tbComment.Visible = False
            Globals.gComments = False
            ' 217,231,242 is the unfocused background used by every comment radio button;
            ' resetting it here clears any highlight left from focus.
            rbCommentYes.BackColor = System.Drawing.Color.FromArgb(217, 231, 242)
            rbCommentYes.ForeColor = System.Drawing.Color.Black
        End If
	End Sub
	
	''' <summary>
	''' Mirror of the Yes handler: when No becomes unchecked (Yes selected), this also shows the
	''' box, reloads its text and sets the flag.
	''' </summary>
	Private Sub rbCommentNo_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles rbCommentNo.CheckedChanged
        If rbCommentNo.Checked Then
            tbComment.Visible = False
            Globals.gComments = False
        Else
            tbComment.Visible = True
            tbComment.Text = Globals.gCommentValue
            Globals.gComments = True
            rbCommentNo.BackColor = System.Drawing.Color.FromArgb(217, 231, 242)
            rbCommentNo.ForeColor = System.Drawing.Color.Black

        End If
	End Sub
	
	''' <summary>
	''' Only the Yes buttons change btn5's caption: focus on Yes shows "Comment&gt;", leaving it
	''' shows "Toggle BL&gt;". The No buttons change only their colours.
	''' </summary>
	Private Sub rbCommentYes_LostFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles rbCommentYes.LostFocus
        btn5.Text = "Toggle BL>"
        rbCommentYes.BackColor = System.Drawing.Color.FromArgb(217, 231, 242)
        rbCommentYes.ForeColor = System.Drawing.Color.Black

	End Sub
	
	''' <summary>
	''' ActiveCaption background with white text marks the focused radio button; the matching
	''' LostFocus handler restores the normal colours.
	''' </summary>
	Private Sub rbCommentYes_GotFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles rbCommentYes.GotFocus
        btn5.Text = "Comment>"
        rbCommentYes.BackColor = System.Drawing.SystemColors.ActiveCaption
        rbCommentYes.ForeColor = System.Drawing.Color.White
    End Sub
	
	''' <summary>
	''' Focus highlight for No, undone by its LostFocus handler below.
	''' </summary>
	Private Sub rbCommentNo_GotFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles rbCommentNo.GotFocus
        rbCommentNo.BackColor = System.Drawing.SystemColors.ActiveCaption
        rbCommentNo.ForeColor = System.Drawing.Color.White
    End Sub
	
	Private Sub rbCommentNo_LostFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles rbCommentNo.LostFocus
        rbCommentNo.BackColor = System.Drawing.Color.FromArgb(217, 231, 242)
        rbCommentNo.ForeColor = System.Drawing.Color.Black

	End Sub
	
	''' <summary>
	''' The insect panel repeats the leaf panel's pattern with its own box, but writes the same
	''' Globals.gComments flag, so a choice on any panel changes the shared flag for all of them.
	''' </summary>
	Private Sub rbCommentYesInsect_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles rbCommentYesInsect.CheckedChanged
		If rbCommentYesInsect.Checked Then
			tbCommentInsect.Visible = True
            tbCommentInsect.Text = Globals.gCommentValue
            Globals.gComments = True
        Else
            tbCommentInsect.Visible = False
            Globals.gComments = False
            rbCommentYesInsect.BackColor = System.Drawing.Color.FromArgb(217, 231, 242)
            rbCommentYesInsect.ForeColor = System.Drawing.Color.Black
        End If
	End Sub
	
	''' <summary>
	''' Mirror of the insect Yes handler, keeping the box and shared flag consistent whichever
	''' handler fires last.
	''' </summary>
	Private Sub rbCommentNoInsect_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles rbCommentNoInsect.CheckedChanged
		If rbCommentNoInsect.Checked Then
			tbCommentInsect.Visible = False
            Globals.gComments = False
        Else
            tbCommentInsect.Visible = True
            tbCommentInsect.Text = Globals.gCommentValue
            Globals.gComments = True
            rbCommentNoInsect.BackColor = System.Drawing.Color.FromArgb(217, 231, 242)
            rbCommentNoInsect.ForeColor = System.Drawing.Color.Black
        End If
	End Sub
	
	''' <summary>
	''' Restores btn5's caption and the unfocused colours when the insect Yes button loses focus.
	''' </summary>
	Private Sub rbCommentYesInsect_LostFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles rbCommentYesInsect.LostFocus
        btn5.Text = "Toggle BL>"
        rbCommentYesInsect.BackColor = System.Drawing.Color.FromArgb(217, 231, 242)
        rbCommentYesInsect.ForeColor = System.Drawing.Color.Black
    End Sub
	
	Private Sub rbCommentYesInsect_GotFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles rbCommentYesInsect.GotFocus
        btn5.Text = "Comment>"
        rbCommentYesInsect.BackColor = System.Drawing.SystemColors.ActiveCaption
        rbCommentYesInsect.ForeColor = System.Drawing.Color.White

	End Sub
	
	Private Sub rbCommentNoInsect_GotFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles rbCommentNoInsect.GotFocus
        rbCommentNoInsect.BackColor = System.Drawing.SystemColors.ActiveCaption
        rbCommentNoInsect.ForeColor = System.Drawing.Color.White
	End Sub
	
	Private Sub rbCommentNoInsect_LostFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles rbCommentNoInsect.LostFocus
        rbCommentNoInsect.BackColor = System.Drawing.Color.FromArgb(217, 231, 242)
        rbCommentNoInsect.ForeColor = System.Drawing.Color.Black
	End Sub
	
	''' <summary>
	''' The closed panel uses the same show/hide and shared-flag logic, with tbCommentClosed as its
	''' box.
	''' </summary>
	Private Sub rbCommentYesClosed_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles rbCommentYesClosed.CheckedChanged
		If rbCommentYesClosed.Checked Then
			tbCommentClosed.Visible = True
            tbCommentClosed.Text = Globals.gCommentValue
            Globals.gComments = True
        Else
            tbCommentClosed.Visible = False
            Globals.gComments = False
            rbCommentYesClosed.BackColor = System.Drawing.Color.FromArgb(217, 231, 242)
            rbCommentYesClosed.ForeColor = System.Drawing.Color.Black
        End If
	End Sub
	
	''' <summary>
	''' Mirror for the closed panel's No button; unchecking it shows the box and sets the shared
	''' flag.
	''' </summary>
	Private Sub rbCommentNoClosed_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles rbCommentNoClosed.CheckedChanged
		If rbCommentNoClosed.Checked Then
			tbCommentClosed.Visible = False
            Globals.gComments = False
        Else
            tbCommentClosed.Visible = True
            tbCommentClosed.Text = Globals.gCommentValue
            Globals.gComments = True
            rbCommentNoClosed.BackColor = System.Drawing.Color.FromArgb(217, 231, 242)
            rbCommentNoClosed.ForeColor = System.Drawing.Color.Black
        End If
	End Sub
	
	''' <summary>
	''' Same caption and colour restore as the other Yes buttons, for the closed panel.
	''' </summary>
	Private Sub rbCommentYesClosed_LostFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles rbCommentYesClosed.LostFocus
        btn5.Text = "Toggle BL>"
        rbCommentYesClosed.BackColor = System.Drawing.Color.FromArgb(217, 231, 242)
        rbCommentYesClosed.ForeColor = System.Drawing.Color.Black

	End Sub
	
	Private Sub rbCommentYesClosed_GotFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles rbCommentYesClosed.GotFocus
        btn5.Text = "Comment>"
        rbCommentYesClosed.BackColor = System.Drawing.SystemColors.ActiveCaption
        rbCommentYesClosed.ForeColor = System.Drawing.Color.White
	End Sub
	
	Private Sub rbCommentNoClosed_GotFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles rbCommentNoClosed.GotFocus
        rbCommentNoClosed.BackColor = System.Drawing.SystemColors.ActiveCaption
        rbCommentNoClosed.ForeColor = System.Drawing.Color.White
    End Sub
	
	Private Sub rbCommentNoClosed_LostFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles rbCommentNoClosed.LostFocus
        rbCommentNoClosed.BackColor = System.Drawing.Color.FromArgb(217, 231, 242)
        rbCommentNoClosed.ForeColor = System.Drawing.Color.Black
    End Sub
	
	''' <summary>
	''' The CF panel applies the same pattern to tbCommentCF, again sharing Globals.gComments and
	''' Globals.gCommentValue with the other panels.
	''' </summary>
	Private Sub rbCommentYesCF_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles rbCommentYesCF.CheckedChanged
		If rbCommentYesCF.Checked Then
			tbCommentCF.Visible = True
            tbCommentCF.Text = Globals.gCommentValue
            Globals.gComments = True
        Else
            tbCommentCF.Visible = False
            Globals.gComments = False
            rbCommentYesCF.BackColor = System.Drawing.Color.FromArgb(217, 231, 242)
            rbCommentYesCF.ForeColor = System.Drawing.Color.Black
        End If
	End Sub
	
	''' <summary>
	''' Mirror for the CF panel's No button.
	''' </summary>
	Private Sub rbCommentNoCF_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles rbCommentNoCF.CheckedChanged
		If rbCommentNoCF.Checked Then
			tbCommentCF.Visible = False
            Globals.gComments = False
        Else
            tbCommentCF.Visible = True
            tbCommentCF.Text = Globals.gCommentValue
            Globals.gComments = True
            rbCommentNoCF.BackColor = System.Drawing.Color.FromArgb(217, 231, 242)
            rbCommentNoCF.ForeColor = System.Drawing.Color.Black
        End If
	End Sub
	
	''' <summary>
	''' Restores btn5's caption and colours when the CF Yes button loses focus.
	''' </summary>
	Private Sub rbCommentYesCF_LostFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles rbCommentYesCF.LostFocus
        btn5.Text = "Toggle BL>"
        rbCommentYesCF.BackColor = System.Drawing.Color.FromArgb(217, 231, 242)
        rbCommentYesCF.ForeColor = System.Drawing.Color.Black
	End Sub
	
	Private Sub rbCommentYesCF_GotFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles rbCommentYesCF.GotFocus
        btn5.Text = "Comment>"
        rbCommentYesCF.BackColor = System.Drawing.SystemColors.ActiveCaption
        rbCommentYesCF.ForeColor = System.Drawing.Color.White


    End Sub
	
	Private Sub rbCommentNoCF_GotFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles rbCommentNoCF.GotFocus
        rbCommentNoCF.BackColor = System.Drawing.SystemColors.ActiveCaption
        rbCommentNoCF.ForeColor = System.Drawing.Color.White
	End Sub
	
	Private Sub rbCommentNoCF_LostFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles rbCommentNoCF.LostFocus
        rbCommentNoCF.BackColor = System.Drawing.Color.FromArgb(217, 231, 242)
        rbCommentNoCF.ForeColor = System.Drawing.Color.Black
    End Sub


End Class

	''' <summary>
	''' Passes packets to subscribers: RaiseRx raises CPacketRxed, which runs the handlers one after
	''' another on the caller's thread. If nothing has subscribed, the call does nothing.
	''' </summary>
	Public Class CPacketSink
        ''' <summary>
        ''' Handlers receive the same packet object passed to RaiseRx.
        ''' </summary>
        Public Event CPacketRxed(ByVal packet As CirasTxPacket)
		
		Sub RaiseRx(ByVal aPac As CirasTxPacket)
			RaiseEvent CPacketRxed(aPac)
		End Sub
	End Class
