' Lets the user edit a date and a time in two pickers, and sends every function key, whether
' pressed on the form or triggered by a button, to a single dispatcher. F1 closes the dialog with
' Cancel, F2 closes it with OK, and F8 opens the clock-setting help topic. A change to either
' picker sets the public mModified flag and retitles the dialog, and a caller can read that flag
' after the dialog closes.
Option Strict Off

Public Class SetClockDlg

    ''' <summary>
    ''' Set to True by either picker's ValueChanged handler and never cleared in this class, so it
    ''' stays True even if a value is changed back.
    ''' </summary>
    Public mModified As Boolean = False

    Private Sub SetClockDlg_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.ClientSize = New Size(1020, 551)   ' under Mono the Designer's ClientSize comes out 19 px short
    End Sub
    Private Function AllKeyDown(ByVal aKey As System.Windows.Forms.Keys) As Boolean

        ' Starts True, so F1 through F8 all count as handled, including F3 to F7, which do
        ' nothing. Only unlisted keys return False. Because KeyData carries modifier bits,
        ' Shift+F1 or Ctrl+F8 falls to Case Else.
        AllKeyDown = True
        Select Case aKey
            Case Keys.F1 'Cancel
                Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
                Me.Close()
                Exit Function
            Case Keys.F2 '"Accept"
                Me.DialogResult = System.Windows.Forms.DialogResult.OK
                Me.Close()
                Exit Function
            Case Keys.F3
                'put nothing here
            Case Keys.F4
                'Nothing

            Case Keys.F5
            Case Keys.F6
            Case Keys.F7

            Case Keys.F8
                ' Help opens modally, so the clock dialog stays open underneath it.
                Dim hD As New HelpDlg(HelpDlg.ETopics.eClockSet)
                hD.ShowDialog()

            Case Else
                AllKeyDown = False
        End Select

    End Function

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Call AllKeyDown(Keys.F1)
    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Call AllKeyDown(Keys.F2)
    End Sub


    Private Sub btnF3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call AllKeyDown(Keys.F3)
    End Sub

    Private Sub btnF4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call AllKeyDown(Keys.F4)
    End Sub

    Private Sub btnF5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call AllKeyDown(Keys.F5)
    End Sub

    Private Sub btnF6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call AllKeyDown(Keys.F6)
    End Sub

    Private Sub btnF7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call AllKeyDown(Keys.F7)
    End Sub

    Private Sub btnF8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call AllKeyDown(Keys.F8)
    End Sub

    Private Sub btn_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        Call AllKeyDown(e.KeyData)
    End Sub

    Private Sub SetClockDlg_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Call AllKeyDown(e.KeyData)
    End Sub



    Private Sub Date1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Date1.ValueChanged
        ' Both pickers set the same title and flag, so keep the two handlers in step.
        lblTitle.Text = "System Time Modified"
        mModified = True

    End Sub

    Private Sub Time1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Time1.ValueChanged
        lblTitle.Text = "System Time Modified"
        mModified = True

    End Sub

    Private Sub btnOK_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)

    End Sub
End Class
