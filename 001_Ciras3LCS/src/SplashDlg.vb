''' <summary>
''' On KeyDown, sets an OK DialogResult, which closes the form when it is shown modally.
''' </summary>
Public Class SplashDlg

    Private Sub SplashDlg_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles _
        MyBase.KeyDown

        DialogResult = DialogResult.OK

    End Sub
End Class
