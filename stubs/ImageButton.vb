' Stand-in for the third-party ImageButton control (used by OKDlg): a focusable button that paints its image and centre text.
Namespace Global.ImageButton

    Public Enum ButtonState
        Clear
        Up
        Down
    End Enum

    Public Class ImageButton
        Inherits Control

        Public Property ButtonState As ButtonState
        Public Property CenterText As String
        Public Property CenterText2 As String
        Public Property LeftText As String
        Public Property RightText As String
        Public Property UpImage As Image
        Public Property DownImage As Image
        Public Property RightUpImage As Image
        Public Property RightDownImage As Image
        Public Property UpTextColor As Color = Color.Black
        Public Property DownTextColor As Color = Color.White
        Public Property TransparentColor As Color
        Public Property LeftMargin As Integer
        Public Property RightMargin As Integer
        Public Property Multiline As Boolean
        Public Property SizeMode As PictureBoxSizeMode

        Public Sub New()
            SetStyle(ControlStyles.Selectable Or ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer, True)
            TabStop = True
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            Dim lImage As Image = If(Focused AndAlso DownImage IsNot Nothing, DownImage, UpImage)
            If lImage IsNot Nothing Then e.Graphics.DrawImage(lImage, ClientRectangle)
            Dim lFlags As TextFormatFlags = TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter
            TextRenderer.DrawText(e.Graphics, CenterText, Font, ClientRectangle, If(Focused, DownTextColor, UpTextColor), lFlags)
            If Focused Then ControlPaint.DrawFocusRectangle(e.Graphics, ClientRectangle)
        End Sub

        Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
            Focus()
            MyBase.OnMouseDown(e)
        End Sub

        Protected Overrides Sub OnGotFocus(ByVal e As EventArgs)
            Invalidate()
            MyBase.OnGotFocus(e)
        End Sub

        Protected Overrides Sub OnLostFocus(ByVal e As EventArgs)
            Invalidate()
            MyBase.OnLostFocus(e)
        End Sub

    End Class

End Namespace
