''' <summary>
''' Dialog that compares freshly computed CO2 and H2O quadratic coefficients with the ones currently
''' held in gTransientSettings, and shows, for each reference level, the measured offset next to the
''' offset the new coefficients predict. The data-taking constructor copies six points per series
''' into eight-slot arrays and pads both ends with extrapolated reference levels. It then captures
''' the old coefficients and evaluates both quadratics at all eight levels. The Load handler only
''' reads those fields to fill four list views, and does so only when m_DataProvided is True. With
''' the parameterless constructor, or any input shorter than six, the lists are left as designed.
''' btn1 closes the dialog with an OK result.
''' </summary>
Public Class DbCalResDlg
    Private m_DataProvided As Boolean = False

    ''' <summary>
    ''' Slots 1 to 6 hold the caller's six points; slots 0 and 7 of the reference arrays are padding
    ''' levels, and slots 0 and 7 of the offset arrays stay 0.
    ''' </summary>
    Private m_CO2r(7) As Double
    Private m_CO2o(7) As Double
    Private m_H2Or(7) As Double
    Private m_H2Oo(7) As Double
    Private m_AcNew As Double
    Private m_BcNew As Double
    Private m_CcNew As Double
    Private m_AhNew As Double
    Private m_BhNew As Double
    Private m_ChNew As Double

    Private m_AcOld As Double
    Private m_BcOld As Double
    Private m_CcOld As Double
    Private m_AhOld As Double
    Private m_BhOld As Double
    Private m_ChOld As Double

    ''' <summary>
    ''' Offsets predicted by the new coefficients at each of the eight reference levels, filled once
    ''' in the constructor.
    ''' </summary>
    Private m_CalculatedC(7) As Double
    Private m_CalculatedH(7) As Double

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.
        m_DataProvided = False
    End Sub

    ''' <summary>
    ''' aDbFactors is read in the order Ac, Bc, Cc, Ah, Bh, Ch; any elements past index 5 of any
    ''' array are ignored.
    ''' </summary>
    Public Sub New(ByVal aCO2r() As Double, ByVal aCO2o() As Double, ByVal aH2Or() As Double, ByVal aH2Oo() As Double, ByVal aDbFactors() As Double)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.
        If aCO2r.Length >= 6 AndAlso aCO2o.Length >= 6 AndAlso aH2Or.Length >= 6 AndAlso aH2Oo.Length >= 6 _
            AndAlso aDbFactors.Length >= 6 Then
            m_DataProvided = True
            Array.Copy(aCO2r, 0, m_CO2r, 1, 6)
            ' Padding below the first CO2 level is 100, clamped at 0, so a first level of 50 gives
            ' a padded level of 0 rather than -50.
            m_CO2r(0) = m_CO2r(1) - 100
            If m_CO2r(0) < 0 Then
                m_CO2r(0) = 0
            End If
            m_CO2r(7) = m_CO2r(6) + 100
            Array.Copy(aCO2o, 0, m_CO2o, 1, 6)
            Array.Copy(aH2Or, 0, m_H2Or, 1, 6)
            ' H2O levels are padded by 4 instead of 100, with the same clamp at zero.
            m_H2Or(0) = m_H2Or(1) - 4
            If m_H2Or(0) < 0.0 Then
                m_H2Or(0) = 0
            End If
            m_H2Or(7) = m_H2Or(6) + 4
            Array.Copy(aH2Oo, 0, m_H2Oo, 1, 6)

            'new value
            m_AcNew = aDbFactors(0)
            m_BcNew = aDbFactors(1)
            m_CcNew = aDbFactors(2)
            m_AhNew = aDbFactors(3)
            m_BhNew = aDbFactors(4)
            m_ChNew = aDbFactors(5)

            'old value
            m_AcOld = gTransientSettings.Ac
            m_BcOld = gTransientSettings.Bc
            m_CcOld = gTransientSettings.Cc
            m_AhOld = gTransientSettings.Ah
            m_BhOld = gTransientSettings.Bh
            m_ChOld = gTransientSettings.Ch


            For I As Integer = 0 To 7
                ' Evaluates A + B·x + C·x²; for example, Ac=1, Bc=0.01, Cc=0 at x=100 gives 2.
                m_CalculatedC(I) = m_AcNew + (m_BcNew * m_CO2r(I)) + (m_CcNew * Math.Pow(m_CO2r(I), 2))
            Next

            For I As Integer = 0 To 7
                m_CalculatedH(I) = m_AhNew + (m_BhNew * m_H2Or(I)) + (m_ChNew * Math.Pow(m_H2Or(I), 2))
            Next

        End If

    End Sub

    Private Sub DbCalResDlg_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Centres the form horizontally within a fixed 1020-wide area; the vertical position is
        ' not changed.
        Dim r As New RectangleF(0, 0, 1020, 550)
        Me.Left = (r.Width - Me.Width) / 2

        btn1.Focus()

        If m_DataProvided Then

            lvCO2Coeffs.Items.Clear()
            Dim aNewRowView As ListViewItem

            aNewRowView = New ListViewItem("Ac")
            aNewRowView.SubItems.Add(m_AcNew.ToString("#.####E+00"))
            ' The old-value column shows "none" instead of the captured coefficient when no
            ' previous values were stored.
            If gTransientSettings.DiffBalsStored Then
                aNewRowView.SubItems.Add(m_AcOld.ToString("#.####E+00"))
            Else
                aNewRowView.SubItems.Add("none")
            End If
            lvCO2Coeffs.Items.Add(aNewRowView)

            aNewRowView = New ListViewItem("Bc")
            aNewRowView.SubItems.Add(m_BcNew.ToString("#.####E+00"))
            If gTransientSettings.DiffBalsStored Then
                aNewRowView.SubItems.Add(m_BcOld.ToString("#.####E+00"))
            Else
                aNewRowView.SubItems.Add("none")
            End If
            lvCO2Coeffs.Items.Add(aNewRowView)

            aNewRowView = New ListViewItem("Cc")
            aNewRowView.SubItems.Add(m_CcNew.ToString("#.####E+00"))
            If gTransientSettings.DiffBalsStored Then
                aNewRowView.SubItems.Add(m_CcOld.ToString("#.####E+00"))
            Else
                aNewRowView.SubItems.Add("none")
            End If
            lvCO2Coeffs.Items.Add(aNewRowView)

            lvH2OCoeffs.Items.Clear()
            aNewRowView = New ListViewItem("Ah")
            aNewRowView.SubItems.Add(m_AhNew.ToString("#.####E+00"))
            If gTransientSettings.DiffBalsStored Then
                aNewRowView.SubItems.Add(m_AhOld.ToString("#.####E+00"))
            Else
                aNewRowView.SubItems.Add("none")
            End If
            lvH2OCoeffs.Items.Add(aNewRowView)

            aNewRowView = New ListViewItem("Bh")
            aNewRowView.SubItems.Add(m_BhNew.ToString("#.####E+00"))
            If gTransientSettings.DiffBalsStored Then
                aNewRowView.SubItems.Add(m_BhOld.ToString("#.####E+00"))
            Else
                aNewRowView.SubItems.Add("none")
            End If
            lvH2OCoeffs.Items.Add(aNewRowView)

            aNewRowView = New ListViewItem("Ch")
            aNewRowView.SubItems.Add(m_ChNew.ToString("#.####E+00"))
            If gTransientSettings.DiffBalsStored Then
                aNewRowView.SubItems.Add(m_ChOld.ToString("#.####E+00"))
            Else
                aNewRowView.SubItems.Add("none")
            End If
            lvH2OCoeffs.Items.Add(aNewRowView)

            lvCO2Offsets.Items.Clear()
            For i As Integer = 0 To 7
                ' The first column shows the reference level with one decimal place, including the
                ' two padded levels.
                aNewRowView = New ListViewItem(m_CO2r(i).ToString("F1"))


                ' Padded rows have no measured offset, so that cell is left blank while the
                ' predicted offset is still shown.
                If i = 0 OrElse i = 7 Then
                    aNewRowView.SubItems.Add("")
                Else
                    aNewRowView.SubItems.Add(m_CO2o(i).ToString("#.####E+00"))
                End If
                aNewRowView.SubItems.Add(m_CalculatedC(i).ToString("#.####E+00"))
                lvCO2Offsets.Items.Add(aNewRowView)
            Next

            lvH2OOffsets.Items.Clear()
            For i As Integer = 0 To 7
                aNewRowView = New ListViewItem(m_H2Or(i).ToString("F1"))


                If i = 0 OrElse i = 7 Then
                    aNewRowView.SubItems.Add("")
                Else
                    aNewRowView.SubItems.Add(m_H2Oo(i).ToString("#.####E+00"))
                End If
                aNewRowView.SubItems.Add(m_CalculatedH(i).ToString("#.####E+00"))
                lvH2OOffsets.Items.Add(aNewRowView)
            Next

        End If

    End Sub

    Private Sub btn1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn1.GotFocus
    End Sub

    Private Sub btn1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn1.LostFocus
    End Sub

    Private Sub btn1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles btn1.KeyDown
        ' Any key other than Escape accepts the dialog with OK; this handler sets no result for
        ' Escape.
        If e.KeyCode <> Keys.Escape Then
            Me.DialogResult = Windows.Forms.DialogResult.OK
        End If

    End Sub

    Private Sub btn1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn1.Click
        ' Setting DialogResult on a dialog shown modally closes it and returns OK to the caller.
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub
End Class
