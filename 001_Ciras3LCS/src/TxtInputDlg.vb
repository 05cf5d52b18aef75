Public Class TxtInputDlg

    Public Sub New(ByVal aText As String, ByVal aCaption As String)
        InitializeComponent()
        lblTitle.Text = aCaption
        tbInput.Text = aText
    End Sub

    Private Sub TxtInputDlg_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.ClientSize = New Size(1020, 551)   ' under Mono the Designer's ClientSize comes out 19 px short
    End Sub

    ''' <summary>
    ''' F1 cancels and leaves gCommentValue as it was; F2 accepts and stores the text in it.
    ''' </summary>
    Private Function AllKeyDown(ByVal aKey As System.Windows.Forms.Keys) As Boolean
        Dim bRet = True
        Select Case aKey
            Case Windows.Forms.Keys.F1 'Cancel
                Me.DialogResult = DialogResult.Cancel
            Case Windows.Forms.Keys.F2, Windows.Forms.Keys.Enter 'Accept
                Globals.gCommentValue = tbInput.Text
                Me.DialogResult = DialogResult.OK
            Case Else
                bRet = False
        End Select
        Return bRet
    End Function

    Private Sub tbInput_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbInput.KeyDown
        e.Handled = AllKeyDown(e.KeyData)
    End Sub

    Private Sub btn1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn1.Click
        Call AllKeyDown(Windows.Forms.Keys.F1)
    End Sub

    Private Sub btn2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn2.Click
        Call AllKeyDown(Windows.Forms.Keys.F2)
    End Sub
End Class
