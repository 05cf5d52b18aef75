' Maps function keys and their matching buttons onto dialog outcomes. F1 accepts and F2 cancels by
' setting DialogResult, F8 opens a modal help dialog on the welcome topic, and F3–F7 are
' recognised but do nothing. Each button click handler and btn_KeyDown forward their key to
' AllKeyDown, so keyboard and mouse share one path.
Imports Ciras3_LCS.HelpDlg

Public Class Ciras3DialogTemplate

    ''' <summary>
    ''' Returns True for F1–F8 and False for any other key. The callers here ignore the result.
    ''' </summary>
    Private Function AllKeyDown(ByVal aKey As System.Windows.Forms.Keys) As Boolean

        Dim bRet = True

        Select Case aKey
            Case Windows.Forms.Keys.F1 'Accept
                ' Setting DialogResult on a form shown modally closes it with that result.
                Me.DialogResult = DialogResult.OK
            Case Windows.Forms.Keys.F2 'Cancel
                Me.DialogResult = DialogResult.Cancel
            ' VB Case blocks never fall through, so F3–F7 match with empty bodies and only F8
            ' shows help.
            Case Windows.Forms.Keys.F3
            Case Windows.Forms.Keys.F4
            Case Windows.Forms.Keys.F5
            Case Windows.Forms.Keys.F6
            Case Windows.Forms.Keys.F7
            Case Windows.Forms.Keys.F8
                Dim dlg As New HelpDlg(ETopics.eWelcome)
                Call dlg.ShowDialog()
            Case Else
                bRet = False
        End Select
        Return bRet
    End Function

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call AllKeyDown(Windows.Forms.Keys.F1)
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call AllKeyDown(Windows.Forms.Keys.F2)
    End Sub

    Private Sub btnF3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call AllKeyDown(Windows.Forms.Keys.F3)
    End Sub

    Private Sub btnF4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call AllKeyDown(Windows.Forms.Keys.F4)
    End Sub

    Private Sub btnF5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call AllKeyDown(Windows.Forms.Keys.F5)
    End Sub

    Private Sub btnF6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call AllKeyDown(Windows.Forms.Keys.F6)
    End Sub

    Private Sub btnF7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call AllKeyDown(Windows.Forms.Keys.F7)
    End Sub

    Private Sub btnF8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call AllKeyDown(Windows.Forms.Keys.F8)
    End Sub
    Private Sub btn_KeyDown(ByVal sender As Object, ByVal e As _
     System.Windows.Forms.KeyEventArgs)

        ' KeyData includes modifier flags, so Shift+F1 does not equal Keys.F1 and reaches Case
        ' Else.
        AllKeyDown(e.KeyData)
    End Sub

    Private Sub btnOK_KeyDown(ByVal sender As Object, ByVal e As _
     System.Windows.Forms.KeyEventArgs)

    End Sub
End Class
