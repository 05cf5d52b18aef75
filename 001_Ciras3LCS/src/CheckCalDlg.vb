''' <summary>
''' Dialog that runs a calibration check through the main form's serial port: loading it writes "G"
''' to start the cycle, and F1 writes "Q" and cancels the dialog. Button clicks and key presses all
''' pass through AllKeyDown, which handles only function keys. Callers feed readings in through
''' UpdateGraph, which plots four series against a running sample counter and puts an OK or BAD
''' verdict in the graph title.
''' </summary>
Public Class CheckCalDlg

    Private Sub btnF2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnF2.Click
        AllKeyDown(Keys.F2)
    End Sub

    Private Sub btnF1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnF1.Click
        AllKeyDown(Keys.F1)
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

    ''' <summary>
    ''' Passes the full KeyData, modifiers included, so Shift+F1 does not equal Keys.F1 and is
    ''' ignored by AllKeyDown.
    ''' </summary>
    Private Sub btnF1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles btnF1.KeyDown, btnF8.KeyDown
        AllKeyDown(e.KeyData)
    End Sub

    Private Sub btnF8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnF8.Click
        AllKeyDown(Keys.F8)
    End Sub


    Private Sub CheckCalDlg_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        AllKeyDown(e.KeyData)
    End Sub

    Private Sub CheckCalDlg_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.ClientSize = New Size(1020, 551)   ' under Mono the Designer's ClientSize comes out 19 px short
        ' start the cycle
        gMainForm.SerialPort1.Write("G")
        DebugLogWriteLine("starting cal check (G)", ETrace.eShowErrors)
    End Sub


    Private Sub AllKeyDown(ByVal aKey As Keys)
        Dim lDlg As HelpDlg

        Select Case aKey
            Case Keys.F1   'Escape
                ' Setting DialogResult closes a form shown with ShowDialog; "Q" is still written
                ' on the same key press.
                Me.DialogResult = DialogResult.Cancel
                gMainForm.SerialPort1.Write("Q")
                DebugLogWriteLine("Quit check calib sent(Q)", ETrace.eShowErrors)

            Case Keys.F8   'Help
                lDlg = New HelpDlg(HelpDlg.ETopics.eCheckCal)
                lDlg.ShowDialog()

            ' F2 to F7 only beep, and any other key falls through with no effect.
            Case Keys.F2, Keys.F3, Keys.F4, Keys.F5, Keys.F6, Keys.F7
                MessageBeep(-1)
        End Select

    End Sub

    Public Sub UpdateGraph(ByVal aCE As Double, ByVal aCR As Double, ByVal aCA As Double, ByVal aHE As Double, ByVal aHR As Double, ByVal aHA As Double)
        ' A Static local in an instance method keeps one counter per dialog, so successive calls
        ' plot at x = 1, 2, 3 and so on.
        Static bsCount As Double = 0
        Dim TitleStr As String
        Dim lTolerance As Double
        bsCount += 1
        ' All four values share one x position, so each call adds one column of points.
        Dim lUnits() As Double = {bsCount, bsCount, bsCount, bsCount}
        Dim lValues() As Double = {aCR, aCA, aHR, aHA}

        ' An aHE below 99.9 selects the H2O check, otherwise the CO2 check; for example aHE 20,
        ' aHR 20.3, aHA 19.4 gives BAD, since 0.6 exceeds 0.5.
        If aHE < 99.9 Then   ' H2O cal under way
            lTolerance = 0.5
            If Math.Abs(aHE - aHR) > lTolerance OrElse Math.Abs(aHE - aHA) > lTolerance Then
                TitleStr = String.Format("H2O calibration BAD, H2Or {0}  H2Oa {1}  expected {2}", aHR, aHA, aHE)
            Else
                TitleStr = String.Format("H2O calibration OK, H2Or {0}  H2Oa {1}  expected {2}", aHR, aHA, aHE)
            End If
        Else

            ' For example aCE 400, aCR 415, aCA 385 is OK, since both differ by 15.
            lTolerance = 20
            If Math.Abs(aCE - aCR) > lTolerance OrElse Math.Abs(aCE - aCA) > lTolerance Then
                TitleStr = String.Format("CO2 calibration BAD,  CO2r {0}  CO2a {1}  expected {2}", aCR, aCA, aCE)
            Else
                TitleStr = String.Format("CO2 calibration OK,  CO2r {0}  CO2a {1}  expected {2}", aCR, aCA, aCE)
            End If
        End If
        Me.Graph1.SuspendLayout()
        Graph1.AddPoint(lUnits, lValues)
        Graph1.Title.Text = TitleStr
        ' Scrolls the x window once the counter reaches its end; with a maximum of 100, call 100
        ' shifts the axis to 100 to 200.
        If bsCount >= Graph1.XAxis.MaxValue Then
            Graph1.XAxis.MinValue = bsCount
            Graph1.XAxis.MaxValue = bsCount + 100.0
        End If
        Me.Graph1.ResumeLayout()

    End Sub

    Private Sub btnOK_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)

    End Sub
End Class
