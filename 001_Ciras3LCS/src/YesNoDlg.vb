Public Class YesNoDlg
    Private Sub YesNoDlg_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Centering is measured against a fixed 1020 by 550 area, not the actual screen; for
        ' example, a 400 by 250 form lands at Left 310, Top 150.
        Dim ScreenDimF As New RectangleF(0, 0, 1020, 550)
        Me.Top = CInt((ScreenDimF.Height - Me.Height) / 2)
        Me.Left = CInt((ScreenDimF.Width - Me.Width) / 2)
        ' Initial focus comes from a shared global flag, so callers must set it before showing the
        ' dialog; taking focus also fires the highlight handlers below.
        If gYesNoDlg_YesDefFlag = True Then
            Me.ActiveControl = Me.btn1
        Else
            Me.ActiveControl = Me.btn2
        End If
        ' With the second button hidden, the first button moves to a centred position so the only
        ' choice does not sit off to the left.
        If gYesNoDlg_HideSecFlag = True Then
            Me.btn2.Visible = False
            Me.btn1.Location = New Point(147, 204)
        Else
            Me.btn2.Visible = True
            Me.btn1.Location = New Point(25, 204)
        End If
    End Sub

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' Fills the message label and both button captions; the parameterless constructor keeps the
    ''' designer's default texts.
    ''' </summary>
    Sub New(ByVal aMsg As String, ByVal aBtn1Text As String, _
            ByVal aBtn2text As String)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        lblMsg.Text = aMsg
        btn1.Text = aBtn1Text
        btn2.Text = aBtn2text
    End Sub


    Private Sub btn1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn1.GotFocus
        ' The focused button gets a blue background with white text, and it returns to system
        ' colours on losing focus, so keyboard focus stays visible.
        btn1.BackColor = Color.FromArgb(52, 109, 152)
        btn1.ForeColor = Color.White
    End Sub
    Private Sub btn1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn1.LostFocus
        btn1.BackColor = SystemColors.Control
        btn1.ForeColor = Color.Black
    End Sub

    Private Sub btn1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles btn1.KeyDown
        ' Any key except Escape answers Yes, not just Enter, and Escape gives Cancel; setting
        ' DialogResult closes the form when it is shown modally.
        If e.KeyCode = Keys.Escape Then
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Else
            Me.DialogResult = Windows.Forms.DialogResult.Yes
        End If
    End Sub

    Private Sub btn1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn1.Click
        Me.DialogResult = Windows.Forms.DialogResult.Yes
    End Sub

    Private Sub btn2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn2.GotFocus
        btn2.BackColor = Color.FromArgb(52, 109, 152)
        btn2.ForeColor = Color.White
    End Sub
    Private Sub btn2_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn2.LostFocus
        btn2.BackColor = SystemColors.Control
        btn2.ForeColor = Color.Black
    End Sub

    Private Sub btn2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles btn2.KeyDown
        ' Mirrors the first button's key handling, but keys other than Escape answer No.
        If e.KeyCode = Keys.Escape Then
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Else
            Me.DialogResult = Windows.Forms.DialogResult.No
        End If
    End Sub

    Private Sub btn2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn2.Click
        Me.DialogResult = Windows.Forms.DialogResult.No
    End Sub

End Class
