''' <summary>
''' Lets the user edit a date and a time and closes by function key. Every on-screen F-key button
''' click and every key press on the form or its buttons goes through AllKeyDown. F1 closes with
''' Cancel, F2 closes with OK, and F8 opens the clock-set help topic. Changing either picker
''' retitles the dialog and sets mModified, which the caller can read after the dialog closes.
''' </summary>
Public Class ClockDialog

    ''' <summary>
    ''' Public so the caller can tell after ShowDialog whether either picker was changed; nothing
    ''' here resets it to False.
    ''' </summary>
    Public mModified As Boolean = False

    Private Function AllKeyDown(ByVal aKey As Keys) As Boolean
        ' Starts as True so every listed F-key counts as handled even when its case does nothing;
        ' only the Case Else path returns False.
        AllKeyDown = True

        Select Case aKey
            Case Keys.F1
                'Cancel
                Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
                Me.Close()
            Case Keys.F2
                'OK
                Me.DialogResult = System.Windows.Forms.DialogResult.OK
                Me.Close()
            ' VB Case blocks do not fall through, so F3 to F7 take no action but still return
            ' True.
            Case Keys.F3
            Case Keys.F4
            Case Keys.F5
            Case Keys.F6
            Case Keys.F7
            Case Keys.F8
                'Display help
                Dim newHelp As New HelpDlg(HelpDlg.ETopics.eClockSet)
                newHelp.ShowDialog()
            Case Else
                AllKeyDown = False
        End Select
    End Function

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnF1.Click
        ' Routing through the shared key logic means clicking btnF1 cancels, exactly like pressing
        ' F1.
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

    Private Sub btn_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles _
             btnF1.KeyDown, btnF2.KeyDown, _
             btnF3.KeyDown, btnF4.KeyDown, _
             btnF5.KeyDown, btnF6.KeyDown, _
             btnF7.KeyDown, btnF8.KeyDown
        ' KeyData includes modifier bits, so Shift+F2, for example, does not match Keys.F2 and
        ' falls to Case Else.
        AllKeyDown(e.KeyData)
    End Sub

    Private Sub ClockDialog_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        AllKeyDown(e.KeyData)
    End Sub

    Private Sub Date1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Date1.ValueChanged
        ' Any change sets the flag, even one that returns the picker to its starting value.
        lblTitle.Text = "System Time Modified"
        mModified = True
    End Sub

    Private Sub Time1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Time1.ValueChanged
        lblTitle.Text = "System Time Modified"
        mModified = True
    End Sub
End Class
