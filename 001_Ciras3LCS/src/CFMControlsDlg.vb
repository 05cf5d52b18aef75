''' <summary>
''' A dialog for the CFM-3 controls: saturation pulse duration and intensity, modulating light gain
''' and level, and two fractions checked under the names 'a' and 'fII'. Every function key, whether
''' pressed in a text box or passed on by a button handler, goes through AllKeyDown, which calls
''' FormValidated before it acts on any field. F6 and F7 copy the modulating-light fields into the
''' shared gTransientSettings and queue the J2 line it builds on gMainForm, while F1 only validates
''' and closes with OK, copying nothing. Any edit to a watched text box sets Modified, which changes
''' the title.
''' </summary>
Public Class CFMControlsDlg
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Backing field for Modified; it is set by the TextChanged handlers and cleared only in Load.
    ''' </summary>
    Private mModified As Boolean
    Public Property Modified() As Boolean
        Get
            Return mModified
        End Get
        Set(ByVal Value As Boolean)
            mModified = Value
            ' Only a True value changes the title. Setting False leaves the "Modified" title in
            ' place, so Load has to write the plain title itself.
            If mModified Then
                lblTitle.Text = "CFM-3 Controls Modified"
            End If
        End Set
    End Property


    Private Sub CFMControlsDlg_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.ClientSize = New Size(1020, 551)   ' under Mono the Designer's ClientSize comes out 19 px short
        Label16.Text = "Leaf abs. factor  α"
        Label17.Text = "PSII abs. fraction  β"
        ' The flag is cleared before the title is reset, because the setter never restores the
        ' plain title when given False.
        Modified = False
        lblTitle.Text = "CFM-3 Controls"
        ' Puts the caret in the first fraction field so the user can type a value straight away.
        tbJaVal.Focus()
    End Sub
    ''' <summary>
    ''' Shared handler for the function keys. It returns True for F1 to F8, including F4 and F5,
    ''' which do nothing, and False for any other key.
    ''' </summary>
    Private Function AllKeyDown(ByVal aKey As System.Windows.Forms.Keys) As Boolean
        Dim lHandled As Boolean = True

        Select Case aKey
            Case Keys.F1 ' Back
                ' On a failed check FormValidated has already shown the message and moved focus to
                ' the bad field, so the dialog stays open. On success, setting DialogResult closes
                ' the modal form with OK.
                If FormValidated() Then
                    Me.DialogResult = DialogResult.OK
                End If

            Case Keys.F2
                Dim lOKDlg As New OKDlg("Not yet implemented.", "CIRAS-3")
                lOKDlg.ShowDialog()

            Case Keys.F3 ' End dark adaptation
                ' The J3 line is queued only while the main timer runs in dark mode; otherwise the
                ' user only gets a status message.
                If gMainForm.TimerEvent.Enabled AndAlso _
                  gTimerMode = ETimerMode.eDark Then
                    ' was in dark adaptation and change to
                    '   transient
                    gMainForm.QueXmitCmd(gTransientSettings.BuildJ3Line(3))
                    gMainForm.QueStatus("Dark adaptation truncated. Fv/Fm requested", 0)
                Else
                    gMainForm.QueStatus("Dark adaptation not in progress.", 0)
                End If

            Case Keys.F4
            Case Keys.F5

            Case Keys.F6 ' Modulating Light OFF
                ' Every field is checked, including the pulse and fraction fields, even though
                ' this key uses only the gain and level.
                If FormValidated() Then
                    gTransientSettings.CFMModOn = 0
                    ' After FormValidated passes, gain holds an integer from 0 to 99 and level an
                    ' integer from 1 to 4, so CDbl and CInt cannot fail here.
                    gTransientSettings.CfmModGain = CDbl(tbModLightGainPc.Text)
                    gTransientSettings.CfmModLevel = CInt(tbModLightLevel.Text)
                    gMainForm.QueXmitCmd(gTransientSettings.BuildJ2Line)
                End If

            Case Keys.F7 ' Modulating Light ON
                If FormValidated() Then
                    gTransientSettings.CFMModOn = 1
                    gTransientSettings.CfmModGain = CDbl(tbModLightGainPc.Text)
                    gTransientSettings.CfmModLevel = CInt(tbModLightLevel.Text)
                    gMainForm.QueXmitCmd(gTransientSettings.BuildJ2Line)
                End If

            Case Keys.F8 'Help
                ' The help dialog is shown modally and disposed as soon as it closes.
                Dim lHelp As New HelpDlg(HelpDlg.ETopics.eCFMControls)
                lHelp.ShowDialog()
                lHelp.Dispose()


            ' Unhandled keys fall through to here, so typing in the text boxes is unaffected.
            Case Else
                lHandled = False
        End Select

        Return lHandled
    End Function

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Each button handler passes its matching function key, so clicking a button and pressing
        ' the key follow the same path.
        AllKeyDown(Keys.F1)
    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        AllKeyDown(Keys.F2)
    End Sub

    Private Sub btnF3_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        AllKeyDown(Keys.F3)
    End Sub

    Private Sub btnF4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        AllKeyDown(Keys.F4)
    End Sub

    Private Sub btnF5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        AllKeyDown(Keys.F5)
    End Sub

    Private Sub btnF6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        AllKeyDown(Keys.F6)
    End Sub

    Private Sub btnF7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        AllKeyDown(Keys.F7)
    End Sub

    Private Sub btnF8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        AllKeyDown(Keys.F8)
    End Sub

    Private Sub btn_KeyDown( _
      ByVal sender As Object, _
      ByVal e As System.Windows.Forms.KeyEventArgs _
    )

        ' KeyData includes modifier keys, so Shift+F1 does not match Keys.F1 and ends up in Case
        ' Else.
        AllKeyDown(e.KeyData)
    End Sub

    Private Sub tbSatPulseDuration_KeyDown( _
      ByVal sender As Object, _
      ByVal e As System.Windows.Forms.KeyEventArgs _
    ) Handles tbSatPulseDuration.KeyDown

        AllKeyDown(e.KeyData)
    End Sub
    Private Sub tbSatPulseDuration_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbSatPulseDuration.GotFocus
        ' Selecting all the text on focus lets a new value replace the old one as it is typed.
        tbSatPulseDuration.SelectAll()
    End Sub

    Private Sub tbSatPulseIntensity_KeyDown( _
      ByVal sender As Object, _
      ByVal e As System.Windows.Forms.KeyEventArgs _
    ) Handles tbSatPulseIntensity.KeyDown

        AllKeyDown(e.KeyData)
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
    Private Sub tbModLightLevel_KeyDown( _
      ByVal sender As Object, _
      ByVal e As System.Windows.Forms.KeyEventArgs _
    ) Handles tbModLightLevel.KeyDown

        AllKeyDown(e.KeyData)
    End Sub

    Private Sub tbModLightGainPc_KeyDown( _
      ByVal sender As Object, _
      ByVal e As System.Windows.Forms.KeyEventArgs _
    ) Handles tbModLightGainPc.KeyDown

        AllKeyDown(e.KeyData)
    End Sub

    ''' <summary>
    ''' Checks the fields in a fixed order and stops at the first invalid one. For that field it
    ''' shows a message, focuses the box and returns False, so later fields are not checked.
    ''' </summary>
    Private Function FormValidated() As Boolean
        Dim lValidated As Boolean = True
        Dim lIntVal As Integer = 0
        Dim lDblVal As Double = 0

        Try
            ' Double.Parse uses the current culture's number format. Text that will not parse
            ' becomes -1, which is outside the allowed range.
            lDblVal = Double.Parse(tbSatPulseDuration.Text)
        Catch lEx As Exception
            lDblVal = -1
        End Try

        ' Allows 0.3 to 2.0 inclusive, so 0.25 is rejected and 2.0 is accepted.
        If (lDblVal < 0.3 OrElse lDblVal > 2.0) Then
            Dim lOKDlg As New OKDlg("Duration must be between 0.3 to 2.", "CIRAS-3")
            lOKDlg.ShowDialog()
            tbSatPulseDuration.Focus()
            tbSatPulseDuration.SelectAll()
            lValidated = False
        End If

        If lValidated Then
            Try
                lIntVal = Integer.Parse(tbSatPulseIntensity.Text)
            Catch lEx As Exception
                lIntVal = -1
            End Try

            ' Allows 0 to 10000 inclusive, so both the integer check and the range check apply.
            ' "12.5" fails Integer.Parse and becomes -1, so it is rejected.
            If (lIntVal < 0 OrElse lIntVal > 10000) Then
                Dim lOKDlg As New OKDlg("Intensity must be between 0 and 10000.", "CIRAS-3")
                lOKDlg.ShowDialog()
                tbSatPulseIntensity.Focus()
                tbSatPulseIntensity.SelectAll()
                lValidated = False
            End If
        End If

        If lValidated Then
            Try
                lIntVal = Integer.Parse(tbModLightGainPc.Text)
            Catch lEx As Exception
                lIntVal = -1
            End Try

            ' Allows 0 to 99, so 100 is rejected even though the field is a percentage.
            If (lIntVal < 0 OrElse lIntVal > 99) Then
                Dim lOKDlg As New OKDlg("Gain must be between 0 and 99%.", "CIRAS-3")
                lOKDlg.ShowDialog()
                tbModLightGainPc.Focus()
                tbModLightGainPc.SelectAll()
                lValidated = False
            End If
        End If

        If lValidated Then
            Try
                lIntVal = Integer.Parse(tbModLightLevel.Text)
            Catch lEx As Exception
                ' A parse failure gives 0 here rather than -1. Since 0 is below 1, it is still
                ' rejected.
                lIntVal = 0
            End Try

            ' Only the whole numbers 1 to 4 pass, so "5" and an empty box are both rejected.
            If (lIntVal < 1 OrElse lIntVal > 4) Then
                Dim lOKDlg As New OKDlg("Level must be 1, 2, 3 or 4.", "CIRAS-3")
                lOKDlg.ShowDialog()
                tbModLightLevel.Focus()
                tbModLightLevel.SelectAll()
                lValidated = False
            End If
        End If

        If lValidated Then
            Try
                lDblVal = Double.Parse(tbJaVal.Text)
            Catch lEx As Exception
                lDblVal = -1
            End Try

            ' Allows 0 to 1 inclusive. This field and the next get focus but do not have their
            ' text selected, although the focus handlers select it when the focus actually moves
            ' there.
            If (lDblVal < 0.0 OrElse lDblVal > 1.0) Then
                Dim lOKDlg As New OKDlg("'a' must be between 0 and 1.", "CIRAS-3")
                lOKDlg.ShowDialog()
                tbJaVal.Focus()
                lValidated = False
            End If
        End If
        If lValidated Then
            Try
                lDblVal = Double.Parse(tbJfIIVal.Text)
            Catch lEx As Exception
                lDblVal = -1
            End Try

            If (lDblVal < 0.0 OrElse lDblVal > 1.0) Then
                Dim lOKDlg As New OKDlg("'fII' must be between 0 and 1.", "CIRAS-3")
                lOKDlg.ShowDialog()
                tbJfIIVal.Focus()
                lValidated = False
            End If
        End If

        ' Returns True only if every field parsed and fell within its range.
        Return lValidated
    End Function

#Region "event handlers"
    Private Sub tbJaVal_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbJaVal.GotFocus
        tbJaVal.SelectAll()
    End Sub
    Private Sub tbJaVal_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbJaVal.KeyDown
        AllKeyDown(e.KeyData)
    End Sub
    Private Sub tbJaVal_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbJaVal.TextChanged
        ' Every watched text box sets Modified on any change, even when the new text is invalid.
        Modified = True
    End Sub
    Private Sub tbJfIIVal_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbJfIIVal.GotFocus
        tbJfIIVal.SelectAll()
    End Sub
    Private Sub tbJfIIVal_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbJfIIVal.KeyDown
        AllKeyDown(e.KeyData)
    End Sub
    Private Sub tbJfIIVal_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbJfIIVal.TextChanged
        Modified = True
    End Sub
    Private Sub tbRedPc_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Modified = True
    End Sub

    Private Sub tbBluePc_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Modified = True
    End Sub

    Private Sub tbGreenPc_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Modified = True
    End Sub

    Private Sub tbWhitePc_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Modified = True
    End Sub
    Private Sub tbModLightGainPc_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbModLightGainPc.TextChanged
        Modified = True
    End Sub

    Private Sub tbModLightLevel_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbModLightLevel.TextChanged
        Modified = True
    End Sub

    Private Sub tbSatPulseDuration_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbSatPulseDuration.TextChanged
        Modified = True
    End Sub

    Private Sub tbSatPulseIntensity_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbSatPulseIntensity.TextChanged
        Modified = True
    End Sub

    Private Sub btnOK_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)

    End Sub
#End Region

End Class
