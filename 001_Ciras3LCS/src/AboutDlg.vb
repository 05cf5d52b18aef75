''' <summary>
''' Shows a modal message with a caption, set through the two-argument constructor, centred on a
''' fixed 1020 by 550 area, and closes with an OK result when its button is clicked or gets any key.
''' </summary>
Public Class AboutDlg
    Private Sub AboutDlg_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim screen As RectangleF
        screen.Height = 550
        screen.Width = 1020
        ' A form 250 high gets Top = (550 - 250) / 2 = 150.
        Top = CInt((screen.Height - Height) / 2)
        Left = CInt((screen.Width - Width) / 2)
        ' Focus lets the first key press reach btn1_KeyDown and close the dialog.
        btn1.Focus()

    End Sub
    Private Sub ImageButton1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        DialogResult = DialogResult.OK

    End Sub

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Public Sub New(ByVal msg As String, ByVal cap As String)
        MyBase.New()
        InitializeComponent()
        lblCaption.Text = cap
        lblMsg.Text = msg
    End Sub

    Private Sub ImageButton1_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        DialogResult = DialogResult.OK

    End Sub

    Private Sub btn1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn1.Click
        DialogResult = DialogResult.OK
    End Sub

    Private Sub btn1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles btn1.KeyDown
        ' Any key closes the dialog, not only Enter.
        DialogResult = DialogResult.OK
    End Sub
End Class
