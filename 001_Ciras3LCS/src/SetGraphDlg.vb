''' <summary>
''' A modal dialog for editing four trace-variable choices and the axis settings of three graphs.
''' Load copies the choices from the CirasLcsSettings passed to the constructor into mGraphVarNI and
''' into clones held in mG1Data to mG3Data, binds each combo box to a global name list, fills the
''' text boxes, and enables or disables controls to match each graph's axis choices. Combo changes
''' go straight into those copies and switch dependent controls on or off. Typed limits and spans
''' only raise Modified until FormValidated, run on F2, checks them, writes them into the copies and
''' closes the dialog with OK. Every function key reaches AllKeyDown through the KeyDown handlers,
''' and this class never writes to the settings object.
''' </summary>
Public Class SetGraphDlg

    ''' <summary>
    ''' Load replaces these three with clones of mGlobalSettings.mUserVarGD(0) to (2), so these New
    ''' instances exist only until the form loads. Every edit made in the dialog lands in the
    ''' clones.
    ''' </summary>
    Public mG1Data As New CirasUserVarGraphData
    Public mG2Data As New CirasUserVarGraphData
    Public mG3Data As New CirasUserVarGraphData
    ''' <summary>
    ''' Declared with upper bound 3, so it has four slots, 0 to 3, one for each cbVar combo. Each
    ''' slot holds the selected position in that combo's bound list.
    ''' </summary>
    Public mGraphVarNI(3) As Integer
    ''' <summary>
    ''' Set by the constructor and read in Load. Nothing in this class assigns back into it.
    ''' </summary>
    Public mGlobalSettings As CirasLcsSettings
    ''' <summary>
    ''' Starts True and is set False when graph 1, 2 or 3 gets a new X variable or a new non-zero Y
    ''' variable. Nothing here sets it back to True, so one such change keeps it False for the life
    ''' of the dialog.
    ''' </summary>
    Public mKeepGraphs As Boolean = True
    Private mModified As Boolean
    ''' <summary>
    ''' Setting True also changes the title label. Setting False leaves the label alone, so Load
    ''' restores the plain title itself.
    ''' </summary>
    Public Property Modified() As Boolean
        Get
            Return mModified
        End Get
        Set(ByVal Value As Boolean)
            mModified = Value
            If mModified = True Then
                lblTitle.Text = "Set Graph Modified"
            End If
        End Set
    End Property
    ''' <summary>
    ''' The settings object must be supplied before the form is shown, because Load reads its
    ''' mGraphVarNI and mUserVarGD entries without any check.
    ''' </summary>
    Public Sub New(ByVal aSettings As CirasLcsSettings)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        mGlobalSettings = aSettings
    End Sub

    ''' <summary>
    ''' The order matters here: bind the lists, copy the stored values, select them in the combos,
    ''' fill the boxes, set enable states, then clear Modified. Filling controls raises their change
    ''' handlers, so the copies must already hold the values being selected.
    ''' </summary>
    Private Sub SetGraphDlg_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.ClientSize = New Size(1020, 551)   ' under Mono the Designer's ClientSize comes out 19 px short

        ' Each combo shows the LongName of the items in its global list. SelectedIndex is then a
        ' position in that list, and that position is what this dialog stores.
        cbVar1.DataSource = gUVN_Y1
        cbVar1.DisplayMember = "LongName"
        cbVar2.DataSource = gUVN_Y2
        cbVar2.DisplayMember = "LongName"
        cbVar3.DataSource = gUVN_Y3
        cbVar3.DisplayMember = "LongName"
        cbVar4.DataSource = gUVN_Y4
        cbVar4.DisplayMember = "LongName"

        cbG1X.DataSource = gUVN_G1X
        cbG1X.DisplayMember = "LongName"
        cbG1Y.DataSource = gUVN_G1Y
        cbG1Y.DisplayMember = "LongName"
        cbG2X.DataSource = gUVN_G2X
        cbG2X.DisplayMember = "LongName"
        cbG2Y.DataSource = gUVN_G2Y
        cbG2Y.DisplayMember = "LongName"
        cbG3X.DataSource = gUVN_G3X
        cbG3X.DisplayMember = "LongName"
        cbG3Y.DataSource = gUVN_G3Y
        cbG3Y.DisplayMember = "LongName"

        ' Copied before the cbVar combos are set, so cbVar1_SelectedIndexChanged to
        ' cbVar4_SelectedIndexChanged find the index unchanged and do nothing.
        mGraphVarNI(0) = mGlobalSettings.mGraphVarNI(0)
        mGraphVarNI(1) = mGlobalSettings.mGraphVarNI(1)
        mGraphVarNI(2) = mGlobalSettings.mGraphVarNI(2)
        mGraphVarNI(3) = mGlobalSettings.mGraphVarNI(3)

        ' Clones are edited so the objects inside the settings stay as they were, even if the
        ' dialog is cancelled.
        mG1Data = mGlobalSettings.mUserVarGD(0).Clone
        mG2Data = mGlobalSettings.mUserVarGD(1).Clone
        mG3Data = mGlobalSettings.mUserVarGD(2).Clone

        ' Each assignment raises SelectedIndexChanged. The stored value already equals the new
        ' index, so the handlers neither raise Modified nor clear mKeepGraphs.
        cbVar1.SelectedIndex = mGraphVarNI(0)
        cbVar2.SelectedIndex = mGraphVarNI(1)
        cbVar3.SelectedIndex = mGraphVarNI(2)
        cbVar4.SelectedIndex = mGraphVarNI(3)

        ' The graph combos follow the same rule as above: the clones already hold these indexes,
        ' so the X and Y handlers return without changes.
        cbG1X.SelectedIndex = mG1Data.XIndex
        cbG1Y.SelectedIndex = mG1Data.YIndex
        cbG2X.SelectedIndex = mG2Data.XIndex
        cbG2Y.SelectedIndex = mG2Data.YIndex
        cbG3X.SelectedIndex = mG3Data.XIndex
        cbG3Y.SelectedIndex = mG3Data.YIndex

        ' The span is an integer count shown as plain text. FormValidated later limits it to the
        ' range 2 to 60.
        tbG1XSpan.Text = CStr(mG1Data.XSpanIndex)
        tbG2XSpan.Text = CStr(mG2Data.XSpanIndex)
        tbG3XSpan.Text = CStr(mG3Data.XSpanIndex)

        ' An empty limit becomes the word Auto in the clone as well as in the box. The Modified
        ' flags raised here are cleared at the end of Load, but the Auto values stay in the copy.
        If mG1Data.YMax = "" Then mG1Data.YMax = "Auto" : Modified = True
        If mG1Data.YMin = "" Then mG1Data.YMin = "Auto" : Modified = True
        If mG1Data.XMax = "" Then mG1Data.XMax = "Auto" : Modified = True
        If mG1Data.XMin = "" Then mG1Data.XMin = "Auto" : Modified = True
        tbG1YMax.Text = mG1Data.YMax
        tbG1YMin.Text = mG1Data.YMin
        tbG1XMax.Text = mG1Data.XMax
        tbG1XMin.Text = mG1Data.XMin

        If mG2Data.YMax = "" Then mG2Data.YMax = "Auto" : Modified = True
        If mG2Data.YMin = "" Then mG2Data.YMin = "Auto" : Modified = True
        If mG2Data.XMax = "" Then mG2Data.XMax = "Auto" : Modified = True
        If mG2Data.XMin = "" Then mG2Data.XMin = "Auto" : Modified = True
        tbG2YMax.Text = mG2Data.YMax
        tbG2YMin.Text = mG2Data.YMin
        tbG2XMax.Text = mG2Data.XMax
        tbG2XMin.Text = mG2Data.XMin

        If mG3Data.YMax = "" Then mG3Data.YMax = "Auto" : Modified = True
        If mG3Data.YMin = "" Then mG3Data.YMin = "Auto" : Modified = True
        If mG3Data.XMax = "" Then mG3Data.XMax = "Auto" : Modified = True
        If mG3Data.XMin = "" Then mG3Data.XMin = "Auto" : Modified = True
        tbG3YMax.Text = mG3Data.YMax
        tbG3YMin.Text = mG3Data.YMin
        tbG3XMax.Text = mG3Data.XMax
        tbG3XMin.Text = mG3Data.XMin

        ' Y index 0 disables all five limit and X controls of graph 1. Otherwise X index 0 enables
        ' only the span box, and any other X index enables only X min and max. For example, Y=3
        ' with X=0 leaves tbG1XSpan as the one enabled X box.
        If (mG1Data.YIndex = 0) Then
            tbG1YMax.Enabled = False
            tbG1YMin.Enabled = False
            cbG1X.Enabled = False
            tbG1XSpan.Enabled = False
            tbG1XMax.Enabled = False
            tbG1XMin.Enabled = False
        Else
            cbG1X.Enabled = True
            If (mG1Data.XIndex = 0) Then
                tbG1XSpan.Enabled = True
                tbG1XMin.Enabled = False
                tbG1XMax.Enabled = False
            Else
                tbG1XSpan.Enabled = False
                tbG1XMin.Enabled = True
                tbG1XMax.Enabled = True
            End If
        End If

        ' Graph 2 follows the same enable rules as graph 1.
        If (mG2Data.YIndex = 0) Then
            tbG2YMax.Enabled = False
            tbG2YMin.Enabled = False
            tbG2XMin.Enabled = False
            cbG2X.Enabled = False
            tbG2XMax.Enabled = False
            tbG2XSpan.Enabled = False
        Else
            cbG2X.Enabled = True
            If (mG2Data.XIndex = 0) Then
                tbG2XSpan.Enabled = True
                tbG2XMin.Enabled = False
                tbG2XMax.Enabled = False
            Else
                tbG2XSpan.Enabled = False
                tbG2XMin.Enabled = True
                tbG2XMax.Enabled = True
            End If
        End If

        ' Graph 3 follows the same enable rules as graph 1.
        If (mG3Data.YIndex = 0) Then
            tbG3YMax.Enabled = False
            tbG3YMin.Enabled = False
            cbG3X.Enabled = False
            tbG3XMax.Enabled = False
            tbG3XSpan.Enabled = False
            tbG3XMin.Enabled = False
        Else
            cbG3X.Enabled = True
            If (mG3Data.XIndex = 0) Then
                tbG3XSpan.Enabled = True
                tbG3XMin.Enabled = False
                tbG3XMax.Enabled = False
            Else
                tbG3XSpan.Enabled = False
                tbG3XMin.Enabled = True
                tbG3XMax.Enabled = True
            End If
        End If

        ' Hidden until one of the twelve min/max boxes gets focus.
        btn3.Visible = False
        ' Setting the texts above raised the TextChanged handlers, which set Modified. This line
        ' clears the flag, and the next line restores the title, because the setter only changes
        ' the title when the flag is set True.
        Modified = False
        lblTitle.Text = "Set Graph"
    End Sub
    ''' <summary>
    ''' Runs only when the index really differs from the stored one, so selections made by Load
    ''' cause no change. It stores the new Y index at once and re-applies the same enable rules Load
    ''' uses.
    ''' </summary>
    Private Sub cbG1Y_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbG1Y.SelectedIndexChanged
        If (mG1Data.YIndex <> cbG1Y.SelectedIndex) Then
            Modified = True
            mG1Data.YIndex = cbG1Y.SelectedIndex
            If (mG1Data.YIndex = 0) Then
                tbG1YMax.Enabled = False
                tbG1YMin.Enabled = False
                cbG1X.Enabled = False
                tbG1XMin.Enabled = False
                tbG1XMax.Enabled = False
                tbG1XSpan.Enabled = False
            Else
                ' Choosing Y index 0 leaves mKeepGraphs as it is. Any other Y index clears it.
                mKeepGraphs = False
                tbG1YMax.Enabled = True
                tbG1YMin.Enabled = True
                cbG1X.Enabled = True
                If (mG1Data.XIndex = 0) Then
                    tbG1XSpan.Enabled = True
                    tbG1XMin.Enabled = False
                    tbG1XMax.Enabled = False
                Else
                    tbG1XSpan.Enabled = False
                    tbG1XMin.Enabled = True
                    tbG1XMax.Enabled = True
                    ' The X min and max boxes are reloaded from the copy. Text typed since the
                    ' last FormValidated is replaced by the stored values.
                    tbG1XMin.Text = mG1Data.XMin
                    tbG1XMax.Text = mG1Data.XMax
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Graph 2 version of cbG1Y_SelectedIndexChanged, with the same index-0 and keep-graphs rules.
    ''' </summary>
    Private Sub cbG2Y_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbG2Y.SelectedIndexChanged
        If (mG2Data.YIndex <> cbG2Y.SelectedIndex) Then
            Modified = True
            mG2Data.YIndex = cbG2Y.SelectedIndex
            If (mG2Data.YIndex = 0) Then
                tbG2YMax.Enabled = False
                tbG2YMin.Enabled = False
                cbG2X.Enabled = False
                tbG2XMin.Enabled = False
                tbG2XMax.Enabled = False
                tbG2XSpan.Enabled = False
            Else
                mKeepGraphs = False
                tbG2YMax.Enabled = True
                tbG2YMin.Enabled = True
                cbG2X.Enabled = True
                If (mG2Data.XIndex = 0) Then
                    tbG2XSpan.Enabled = True
                    tbG2XMin.Enabled = False
                    tbG2XMax.Enabled = False
                Else
                    tbG2XSpan.Enabled = False
                    tbG2XMin.Enabled = True
                    tbG2XMax.Enabled = True
                    tbG2XMin.Text = mG2Data.XMin
                    tbG2XMax.Text = mG2Data.XMax
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Graph 3 version of cbG1Y_SelectedIndexChanged, with the same index-0 and keep-graphs rules.
    ''' </summary>
    Private Sub cbG3Y_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbG3Y.SelectedIndexChanged
        If (mG3Data.YIndex <> cbG3Y.SelectedIndex) Then
            Modified = True
            mG3Data.YIndex = cbG3Y.SelectedIndex
            If (mG3Data.YIndex = 0) Then
                tbG3YMax.Enabled = False
                tbG3YMin.Enabled = False
                cbG3X.Enabled = False
                tbG3XMin.Enabled = False
                tbG3XMax.Enabled = False
                tbG3XSpan.Enabled = False
            Else
                mKeepGraphs = False
                tbG3YMax.Enabled = True
                tbG3YMin.Enabled = True
                cbG3X.Enabled = True
                If (mG3Data.XIndex = 0) Then
                    tbG3XSpan.Enabled = True
                    tbG3XMin.Enabled = False
                    tbG3XMax.Enabled = False
                Else
                    tbG3XSpan.Enabled = False
                    tbG3XMin.Enabled = True
                    tbG3XMax.Enabled = True
                    tbG3XMin.Text = mG3Data.XMin
                    tbG3XMax.Text = mG3Data.XMax
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Any real change of the X variable clears mKeepGraphs, including a change to index 0. X index
    ''' 0 switches graph 1 to span entry, and any other index switches it to min/max entry, refilled
    ''' from the copy.
    ''' </summary>
    Private Sub cbG1X_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbG1X.SelectedIndexChanged
        If (mG1Data.XIndex <> cbG1X.SelectedIndex) Then
            Modified = True
            mKeepGraphs = False
            mG1Data.XIndex = cbG1X.SelectedIndex

            If (mG1Data.XIndex = 0) Then
                tbG1XSpan.Enabled = True
                tbG1XMin.Enabled = False
                tbG1XMax.Enabled = False
            Else
                tbG1XSpan.Enabled = False
                tbG1XMin.Enabled = True
                tbG1XMax.Enabled = True
                tbG1XMin.Text = mG1Data.XMin
                tbG1XMax.Text = mG1Data.XMax
            End If
        End If

    End Sub
    ''' <summary>
    ''' Graph 2 version of the X selection handler above.
    ''' </summary>
    Private Sub cbG2X_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbG2X.SelectedIndexChanged
        If (mG2Data.XIndex <> cbG2X.SelectedIndex) Then
            Modified = True
            mKeepGraphs = False
            mG2Data.XIndex = cbG2X.SelectedIndex
            If (mG2Data.XIndex = 0) Then
                tbG2XSpan.Enabled = True
                tbG2XMin.Enabled = False
                tbG2XMax.Enabled = False
            Else
                tbG2XSpan.Enabled = False
                tbG2XMin.Enabled = True
                tbG2XMax.Enabled = True
                tbG2XMin.Text = mG2Data.XMin
                tbG2XMax.Text = mG2Data.XMax
            End If
        End If
    End Sub
    ''' <summary>
    ''' Graph 3 version of the X selection handler above.
    ''' </summary>
    Private Sub cbG3X_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbG3X.SelectedIndexChanged
        If (mG3Data.XIndex <> cbG3X.SelectedIndex) Then
            Modified = True
            mKeepGraphs = False
            mG3Data.XIndex = cbG3X.SelectedIndex
            If (mG3Data.XIndex = 0) Then
                tbG3XSpan.Enabled = True
                tbG3XMin.Enabled = False
                tbG3XMax.Enabled = False
            Else
                tbG3XSpan.Enabled = False
                tbG3XMin.Enabled = True
                tbG3XMax.Enabled = True
                tbG3XMin.Text = mG3Data.XMin
                tbG3XMax.Text = mG3Data.XMax
            End If
        End If
    End Sub

    ''' <summary>
    ''' Selecting all the text lets the first keystroke replace the old value. Each of the twelve
    ''' min/max boxes also shows btn3 while it has focus.
    ''' </summary>
    Private Sub tbG1XMin_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbG1XMin.GotFocus
        tbG1XMin.SelectAll()
        btn3.Visible = True
    End Sub
    Private Sub tbG2XMin_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbG2XMin.GotFocus
        tbG2XMin.SelectAll()
        btn3.Visible = True
    End Sub
    Private Sub tbG3XMin_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbG3XMin.GotFocus
        tbG3XMin.SelectAll()
        btn3.Visible = True
    End Sub
    Private Sub tbG1XMax_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbG1XMax.GotFocus
        tbG1XMax.SelectAll()
        btn3.Visible = True
    End Sub
    Private Sub tbG2XMax_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbG2XMax.GotFocus
        tbG2XMax.SelectAll()
        btn3.Visible = True
    End Sub
    Private Sub tbG3XMax_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbG3XMax.GotFocus
        tbG3XMax.SelectAll()
        btn3.Visible = True
    End Sub
    Private Sub tbG1YMin_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbG1YMin.GotFocus
        tbG1YMin.SelectAll()
        btn3.Visible = True
    End Sub
    Private Sub tbG2YMin_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbG2YMin.GotFocus
        tbG2YMin.SelectAll()
        btn3.Visible = True
    End Sub
    Private Sub tbG3YMin_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbG3YMin.GotFocus
        tbG3YMin.SelectAll()
        btn3.Visible = True
    End Sub
    Private Sub tbG1YMax_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbG1YMax.GotFocus
        tbG1YMax.SelectAll()
        btn3.Visible = True
    End Sub
    Private Sub tbG2YMax_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbG2YMax.GotFocus
        tbG2YMax.SelectAll()
        btn3.Visible = True
    End Sub
    Private Sub tbG3YMax_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbG3YMax.GotFocus
        tbG3YMax.SelectAll()
        btn3.Visible = True
    End Sub
    ''' <summary>
    ''' The span boxes only select their text and never show btn3.
    ''' </summary>
    Private Sub tbG1XSpan_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbG1XSpan.GotFocus
        tbG1XSpan.SelectAll()
    End Sub
    Private Sub tbG2XSpan_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbG2XSpan.GotFocus
        tbG2XSpan.SelectAll()
    End Sub
    Private Sub tbG3XSpan_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbG3XSpan.GotFocus
        tbG3XSpan.SelectAll()
    End Sub
    ''' <summary>
    ''' Each min/max box hides btn3 again when it loses focus.
    ''' </summary>
    Private Sub tbG1XMin_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbG1XMin.LostFocus
        btn3.Visible = False
    End Sub
    Private Sub tbG2XMin_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbG2XMin.LostFocus
        btn3.Visible = False
    End Sub
    Private Sub tbG3XMin_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbG3XMin.LostFocus
        btn3.Visible = False
    End Sub
    Private Sub tbG1XMax_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbG1XMax.LostFocus
        btn3.Visible = False
    End Sub
    Private Sub tbG2XMax_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbG2XMax.LostFocus
        btn3.Visible = False
    End Sub
    Private Sub tbG3XMax_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbG3XMax.LostFocus
        btn3.Visible = False
    End Sub
    Private Sub tbG1YMin_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbG1YMin.LostFocus
        btn3.Visible = False
    End Sub
    Private Sub tbG2YMin_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbG2YMin.LostFocus
        btn3.Visible = False
    End Sub
    Private Sub tbG3YMin_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbG3YMin.LostFocus
        btn3.Visible = False
    End Sub
    Private Sub tbG1YMax_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbG1YMax.LostFocus
        btn3.Visible = False
    End Sub
    Private Sub tbG2YMax_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbG2YMax.LostFocus
        btn3.Visible = False
    End Sub
    Private Sub tbG3YMax_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbG3YMax.LostFocus
        btn3.Visible = False
    End Sub
    ''' <summary>
    ''' The parse only checks the text, and its result is thrown away. Text that fails becomes Auto:
    ''' "12.5" stays as typed, while "abc", an empty box or Auto itself ends up as Auto.
    ''' Double.Parse follows the current culture's number format. The copy is not updated here; that
    ''' happens in FormValidated.
    ''' </summary>
    Private Sub tbG1YMin_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbG1YMin.Validated
        Try
            Double.Parse(tbG1YMin.Text)
        Catch ex As Exception
            tbG1YMin.Text = "Auto"
        End Try
    End Sub
    Private Sub tbG1YMax_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbG1YMax.Validated
        Try
            Double.Parse(tbG1YMax.Text)
        Catch ex As Exception
            tbG1YMax.Text = "Auto"
        End Try
    End Sub
    Private Sub tbG1XMin_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbG1XMin.Validated
        Try
            Double.Parse(tbG1XMin.Text)
        Catch ex As Exception
            tbG1XMin.Text = "Auto"
        End Try
    End Sub
    Private Sub tbG1XMax_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbG1XMax.Validated
        Try
            Double.Parse(tbG1XMax.Text)
        Catch ex As Exception
            tbG1XMax.Text = "Auto"
        End Try
    End Sub
    ''' <summary>
    ''' The same parse check for graph 2's limit boxes.
    ''' </summary>
    Private Sub tbG2YMin_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbG2YMin.Validated
        Try
            Double.Parse(tbG2YMin.Text)
        Catch ex As Exception
            tbG2YMin.Text = "Auto"
        End Try
    End Sub
    Private Sub tbG2YMax_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbG2YMax.Validated
        Try
            Double.Parse(tbG2YMax.Text)
        Catch ex As Exception
            tbG2YMax.Text = "Auto"
        End Try
    End Sub
    Private Sub tbG2XMin_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbG2XMin.Validated
        Try
            Double.Parse(tbG2XMin.Text)
        Catch ex As Exception
            tbG2XMin.Text = "Auto"
        End Try
    End Sub
    Private Sub tbG2XMax_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbG2XMax.Validated
        Try
            Double.Parse(tbG2XMax.Text)
        Catch ex As Exception
            tbG2XMax.Text = "Auto"
        End Try
    End Sub
    ''' <summary>
    ''' The same parse check for graph 3's limit boxes.
    ''' </summary>
    Private Sub tbG3YMin_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbG3YMin.Validated
        Try
            Double.Parse(tbG3YMin.Text)
        Catch ex As Exception
            tbG3YMin.Text = "Auto"
        End Try
    End Sub
    Private Sub tbG3YMax_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbG3YMax.Validated
        Try
            Double.Parse(tbG3YMax.Text)
        Catch ex As Exception
            tbG3YMax.Text = "Auto"
        End Try
    End Sub
    Private Sub tbG3XMin_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbG3XMin.Validated
        Try
            Double.Parse(tbG3XMin.Text)
        Catch ex As Exception
            tbG3XMin.Text = "Auto"
        End Try
    End Sub
    Private Sub tbG3XMax_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbG3XMax.Validated
        Try
            Double.Parse(tbG3XMax.Text)
        Catch ex As Exception
            tbG3XMax.Text = "Auto"
        End Try
    End Sub
    ''' <summary>
    ''' Stores the new position straight into mGraphVarNI and raises Modified. An unchanged index
    ''' does nothing.
    ''' </summary>
    Private Sub cbVar1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbVar1.SelectedIndexChanged
        If (mGraphVarNI(0) <> cbVar1.SelectedIndex) Then
            mGraphVarNI(0) = cbVar1.SelectedIndex
            Modified = True
        End If
    End Sub
    Private Sub cbVar2_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbVar2.SelectedIndexChanged
        If (mGraphVarNI(1) <> cbVar2.SelectedIndex) Then
            mGraphVarNI(1) = cbVar2.SelectedIndex
            Modified = True
        End If
    End Sub
    Private Sub cbVar3_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbVar3.SelectedIndexChanged
        If (mGraphVarNI(2) <> cbVar3.SelectedIndex) Then
            mGraphVarNI(2) = cbVar3.SelectedIndex
            Modified = True
        End If
    End Sub
    Private Sub cbVar4_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbVar4.SelectedIndexChanged
        If (mGraphVarNI(3) <> cbVar4.SelectedIndex) Then
            mGraphVarNI(3) = cbVar4.SelectedIndex
            Modified = True
        End If
    End Sub
    ''' <summary>
    ''' Shared by the KeyDown handlers. It returns False for keys it does not handle, but those
    ''' handlers ignore the return value.
    ''' </summary>
    Private Function AllKeyDown(ByVal aKey As Keys) As Boolean
        'For ALL key presses EXCEPT numeric data entry
        'Returns TRUE if key was used
        Dim iUsed As Boolean = True
        Select Case aKey
            Case Keys.F2 'Accept
                ' Setting DialogResult on a modal form closes it. F2 closes with OK only when
                ' every check in FormValidated passes. Otherwise the dialog stays open with focus
                ' on the rejected span box.
                If FormValidated() Then DialogResult = Windows.Forms.DialogResult.OK
            Case Keys.F1 'Cancel
                ' F1 closes with Cancel and skips validation. The clones may still hold changes
                ' made through the combos.
                DialogResult = Windows.Forms.DialogResult.Cancel
            ' F3 and F4 are taken with no action here. The sign change for F3 is done by
            ' tbG1XMax_KeyDown after it calls this function.
            Case Keys.F3
            Case Keys.F4
            Case Keys.F5
                ' F5 asks for confirmation inside ClearGraphs. The dialog stays open afterwards.
                ClearGraphs()
            Case Keys.F8
                ' F8 shows the set-graph help topic modally and disposes it once it closes.
                Dim HD As New HelpDlg(HelpDlg.ETopics.eSetGraph)
                HD.ShowDialog()
                HD.Dispose()
            Case Else
                iUsed = False
        End Select
        Return iUsed
    End Function
    ''' <summary>
    ''' Works through graph 1, then 2, then 3. For each graph it checks Y min, Y max, span, X min
    ''' and X max in that order, turns limit text that does not parse into Auto, and writes each
    ''' checked value into the matching clone.
    ''' </summary>
    Private Function FormValidated() As Boolean
        Dim iValue As Double
        Dim iValueI As Integer
        Dim iResult As Boolean = True
        iValueI = 0
        iValue = 0
        ' Every step is guarded by iResult. After a span check fails, all later steps are skipped.
        ' For example, a graph 2 span of 1 leaves graph 1's values already written, while graph
        ' 2's X limits and all of graph 3 stay as before.
        If iResult Then
            Try
                Double.Parse(tbG1YMin.Text)
            Catch ex As Exception
                tbG1YMin.Text = "Auto"
            End Try
            ' The text is written only when it differs from the copy. After the parse check it is
            ' either a number as typed or Auto.
            If mG1Data.YMin <> tbG1YMin.Text Then mG1Data.YMin = tbG1YMin.Text
        End If
        If iResult Then
            Try
                Double.Parse(tbG1YMax.Text)
            Catch ex As Exception
                tbG1YMax.Text = "Auto"
            End Try
            If mG1Data.YMax <> tbG1YMax.Text Then mG1Data.YMax = tbG1YMax.Text
        End If
        ' Integer.Parse rejects decimals, so "2.5" takes the fallback below.
        If iResult Then
            Try
                iValueI = Integer.Parse(tbG1XSpan.Text)
            Catch ex1 As Exception
                ' Text that is not an integer, including an empty box, falls back to 10. That
                ' value lies in range, so it is accepted and written back to the box.
                iValueI = 10
            End Try
            ' The accepted range is 2 to 60 minutes. "1" or "0" gives the minimum message and "75"
            ' gives the maximum message. Either way the result is False and focus goes to the box,
            ' which keeps the text the user typed.
            If iValueI < 2 Then
                iValueI = 2
                Dim OKD As New OKDlg("Minimum span is 2 minutes.", "CIRAS-3")
                OKD.ShowDialog()
                iResult = False
                tbG1XSpan.Focus()
            Else
                If iValueI > 60 Then
                    iValueI = 60
                    Dim OKD As New OKDlg("Maximum span is 60 minutes.", "CIRAS-3")
                    OKD.ShowDialog()
                    iResult = False
                    tbG1XSpan.Focus()
                Else
                    ' The box is rewritten in normal form, so "abc" shows as 10 and " 15 " as 15.
                    ' That number is then stored as XSpanIndex.
                    tbG1XSpan.Text = CStr(iValueI)
                    If mG1Data.XSpanIndex <> CDbl(tbG1XSpan.Text) Then mG1Data.XSpanIndex = CInt(tbG1XSpan.Text)
                End If
            End If
        End If
        If iResult Then
            Try
                Double.Parse(tbG1XMin.Text)
            Catch ex As Exception
                tbG1XMin.Text = "Auto"
            End Try
            If mG1Data.XMin <> tbG1XMin.Text Then mG1Data.XMin = tbG1XMin.Text
        End If
        If iResult Then
            Try
                Double.Parse(tbG1XMax.Text)
            Catch ex As Exception
                tbG1XMax.Text = "Auto"
            End Try
            If mG1Data.XMax <> tbG1XMax.Text Then mG1Data.XMax = tbG1XMax.Text
        End If

        ' Graph 2 goes through the same five checks in the same order.
        If iResult Then
            Try
                Double.Parse(tbG2YMin.Text)
            Catch ex As Exception
                tbG2YMin.Text = "Auto"
            End Try
            If mG2Data.YMin <> tbG2YMin.Text Then mG2Data.YMin = tbG2YMin.Text
        End If
        If iResult Then
            Try
                Double.Parse(tbG2YMax.Text)
            Catch ex As Exception
                tbG2YMax.Text = "Auto"
            End Try
            If mG2Data.YMax <> tbG2YMax.Text Then mG2Data.YMax = tbG2YMax.Text
        End If
        ' Graph 2's span follows the same fallback of 10 and the same 2 to 60 limit as graph 1.
        If iResult Then
            Try
                iValueI = Integer.Parse(tbG2XSpan.Text)
            Catch ex1 As Exception
                iValueI = 10
            End Try
            If iValueI < 2 Then
                iValueI = 2
                Dim OKD As New OKDlg("Minimum span is 2 minutes.", "CIRAS-3")
                OKD.ShowDialog()
                iResult = False
                tbG2XSpan.Focus()
            Else
                If iValueI > 60 Then
                    iValueI = 60
                    Dim OKD As New OKDlg("Maximum span is 60 minutes.", "CIRAS-3")
                    OKD.ShowDialog()
                    iResult = False
                    tbG2XSpan.Focus()
                Else
                    tbG2XSpan.Text = CStr(iValueI)
                    If mG2Data.XSpanIndex <> CDbl(tbG2XSpan.Text) Then mG2Data.XSpanIndex = CInt(tbG2XSpan.Text)
                End If
            End If
        End If
        If iResult Then
            Try
                Double.Parse(tbG2XMin.Text)
            Catch ex As Exception
                tbG2XMin.Text = "Auto"
            End Try
            If mG2Data.XMin <> tbG2XMin.Text Then mG2Data.XMin = tbG2XMin.Text
        End If
        If iResult Then
            Try
                Double.Parse(tbG2XMax.Text)
            Catch ex As Exception
                tbG2XMax.Text = "Auto"
            End Try
            If mG2Data.XMax <> tbG2XMax.Text Then mG2Data.XMax = tbG2XMax.Text
        End If

        ' Graph 3 goes through the same five checks in the same order.
        If iResult Then
            Try
                Double.Parse(tbG3YMin.Text)
            Catch ex As Exception
                tbG3YMin.Text = "Auto"
            End Try
            If mG3Data.YMin <> tbG3YMin.Text Then mG3Data.YMin = tbG3YMin.Text
        End If
        If iResult Then
            Try
                Double.Parse(tbG3YMax.Text)
            Catch ex As Exception
                tbG3YMax.Text = "Auto"
            End Try
            If mG3Data.YMax <> tbG3YMax.Text Then mG3Data.YMax = tbG3YMax.Text
        End If
        ' Graph 3's span follows the same fallback of 10 and the same 2 to 60 limit as graph 1.
        If iResult Then
            Try
                iValueI = Integer.Parse(tbG3XSpan.Text)
            Catch ex1 As Exception
                iValueI = 10
            End Try
            If iValueI < 2 Then
                iValueI = 2
                Dim OKD As New OKDlg("Minimum span is 2 minutes.", "CIRAS-3")
                OKD.ShowDialog()
                iResult = False
                tbG3XSpan.Focus()
            Else
                If iValueI > 60 Then
                    iValueI = 60
                    Dim OKD As New OKDlg("Maximum span is 60 minutes.", "CIRAS-3")
                    OKD.ShowDialog()
                    iResult = False
                    tbG3XSpan.Focus()
                Else
                    tbG3XSpan.Text = CStr(iValueI)
                    If mG3Data.XSpanIndex <> CDbl(tbG3XSpan.Text) Then mG3Data.XSpanIndex = CInt(tbG3XSpan.Text)
                End If
            End If
        End If
        If iResult Then
            Try
                Double.Parse(tbG3XMin.Text)
            Catch ex As Exception
                tbG3XMin.Text = "Auto"
            End Try
            If mG3Data.XMin <> tbG3XMin.Text Then mG3Data.XMin = tbG3XMin.Text
        End If
        If iResult Then
            Try
                Double.Parse(tbG3XMax.Text)
            Catch ex As Exception
                tbG3XMax.Text = "Auto"
            End Try
            If mG3Data.XMax <> tbG3XMax.Text Then mG3Data.XMax = tbG3XMax.Text
        End If

        ' Returns True only when all three span checks passed. A limit that fails to parse never
        ' causes False, because it is turned into Auto instead.
        Return iResult
    End Function

    Private Sub btnOK_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        AllKeyDown(e.KeyData)
    End Sub
    ''' <summary>
    ''' One handler for all twelve min/max boxes. Every key goes to AllKeyDown first, then F3
    ''' negates the box's number.
    ''' </summary>
    Private Sub tbG1XMax_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbG2XMin.KeyDown, tbG2XMax.KeyDown, tbG3XMin.KeyDown, tbG3XMax.KeyDown, tbG1XMin.KeyDown, tbG1XMax.KeyDown, tbG2YMin.KeyDown, tbG2YMax.KeyDown, tbG3YMin.KeyDown, tbG3YMax.KeyDown, tbG1YMin.KeyDown, tbG1YMax.KeyDown
        AllKeyDown(e.KeyData)
        If e.KeyData = (Keys.F3) Then ChangeSign(sender)
    End Sub
    ''' <summary>
    ''' F3 is not passed on from the span boxes, and they have no sign change, so F3 does nothing
    ''' there.
    ''' </summary>
    Private Sub XSpan_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbG1XSpan.KeyDown, tbG2XSpan.KeyDown, tbG3XSpan.KeyDown
        If e.KeyData <> (Keys.F3) Then
            AllKeyDown(e.KeyData)
        End If
    End Sub
    ''' <summary>
    ''' Works on whichever text box raised the key event. Text that does not parse, such as Auto,
    ''' raises an exception that is swallowed, so the box is left as it was.
    ''' </summary>
    Private Sub ChangeSign(ByVal sender As Object)
        Dim iTB As TextBox = Nothing
        Dim iData As Double = 0

        Try
            iTB = CType(sender, TextBox)
            iData = Double.Parse(iTB.Text)
            iData *= -1
            ' For example, "5" becomes "-5" and "-0.25" becomes "0.25". Writing the text raises
            ' TextChanged, which sets Modified.
            iTB.Text = CStr(iData)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The ten combo boxes only pass keys to AllKeyDown. Their selections are handled by the
    ''' SelectedIndexChanged handlers.
    ''' </summary>
    Private Sub cbSettings_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cbG2Y.KeyDown, cbG2X.KeyDown, cbG3Y.KeyDown, cbG3X.KeyDown, cbG1Y.KeyDown, cbG1X.KeyDown, cbVar3.KeyDown, cbVar2.KeyDown, cbVar1.KeyDown, cbVar4.KeyDown
        AllKeyDown(e.KeyData)
    End Sub


    ''' <summary>
    ''' Typing only raises Modified. Text reaches mG1Data, mG2Data or mG3Data only when
    ''' FormValidated runs.
    ''' </summary>
    Private Sub tbG1YMin_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbG1YMin.TextChanged
        Modified = True
    End Sub
    Private Sub tbG1YMax_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbG1YMax.TextChanged
        Modified = True
    End Sub
    Private Sub tbG1XSpan_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbG1XSpan.TextChanged
        Modified = True
    End Sub
    Private Sub tbG1XMin_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbG1XMin.TextChanged
        Modified = True
    End Sub
    Private Sub tbG1XMax_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbG1XMax.TextChanged
        Modified = True
    End Sub

    Private Sub tbG2YMin_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbG2YMin.TextChanged
        Modified = True
    End Sub
    Private Sub tbG2YMax_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbG2YMax.TextChanged
        Modified = True
    End Sub
    Private Sub tbG2XSpan_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbG2XSpan.TextChanged
        Modified = True
    End Sub
    Private Sub tbG2XMin_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbG2XMin.TextChanged
        Modified = True
    End Sub
    Private Sub tbG2XMax_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbG2XMax.TextChanged
        Modified = True
    End Sub

    Private Sub tbG3YMin_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbG3YMin.TextChanged
        Modified = True
    End Sub
    Private Sub tbG3YMax_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbG3YMax.TextChanged
        Modified = True
    End Sub
    Private Sub tbG3XSpan_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbG3XSpan.TextChanged
        Modified = True
    End Sub
    Private Sub tbG3XMin_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbG3XMin.TextChanged
        Modified = True
    End Sub
    Private Sub tbG3XMax_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbG3XMax.TextChanged
        Modified = True
    End Sub

    ''' <summary>
    ''' Asks before clearing and acts only on Yes. It also runs when nothing in the dialog was
    ''' changed.
    ''' </summary>
    Private Sub ClearGraphs()
        ' Both shared flags are reset to False before the dialog is built, so values left by other
        ' callers do not carry into this one.
        gYesNoDlg_YesDefFlag = False
        gYesNoDlg_HideSecFlag = False
        Dim YesNoDlg1 As YesNoDlg = New YesNoDlg("Are you sure you would like to clear the graphs?", "Yes", "No")
        Dim choice As DialogResult = YesNoDlg1.ShowDialog()
        If choice = Windows.Forms.DialogResult.Yes Then
            ' Only a Yes answer reaches gMainForm. No, or closing the question dialog, leaves the
            ' graphs as they are.
            gMainForm.ResetGraphsX()
        End If
    End Sub

End Class
