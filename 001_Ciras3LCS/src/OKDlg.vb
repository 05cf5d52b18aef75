Public Class OKDlg

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Public Sub New(ByVal msg As String, ByVal cap As String)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        lblCaption.Text = cap
        lblMsg.Text = msg

    End Sub

    Private Sub OKDlg_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim rectF As RectangleF = New RectangleF(0.0F, 0.0F, 1020.0F, 550.0F)
        ' Centres on a fixed 1020x550 area, not the actual screen; for example, a form 500 high
        ' gets Top 25.
        Me.Top = (rectF.Height - Me.Height) / 2
        Me.Left = (rectF.Width - Me.Width) / 2
        ImageButton1.Focus()
    End Sub

    Private Sub ImageButton1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ImageButton1.KeyDown
        ' Any key closes the dialog, even Tab, because setting DialogResult ends ShowDialog.
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub ImageButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImageButton1.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub
End Class
