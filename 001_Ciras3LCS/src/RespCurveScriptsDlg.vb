Imports System.IO

''' <summary>
''' Response-curve script editor, opened from RecordDlg's F5. Edits one RspScriptData (levels,
''' description and CFM rows) in three grids and saves it as an .xml file in the folder that
''' RecordDlg lists and the response-curve recording reads. Levels are added and removed with
''' F4/F5, not through the grid's own new row, which Mono commits as a blank row on a click.
''' </summary>
Public Class RespCurveScriptsDlg

    Private mScriptFolder As String = Path.Combine("\Flash Disk", "CIRAS3\Response")
    Private mScript As RspScriptData

    ''' <summary>The script shown in the grids.</summary>
    Public ReadOnly Property Script() As RspScriptData
        Get
            Return mScript
        End Get
    End Property

    Public Sub New()
        InitializeComponent()
        ListScripts()
        NewScript()
    End Sub

    Private Sub RespCurveScriptsDlg_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.ClientSize = New Size(1020, 551)   ' under Mono the Designer's ClientSize comes out 19 px short
    End Sub

    Private Sub ListScripts()
        cbScript.Items.Clear()
        If Directory.Exists(mScriptFolder) Then
            Dim lFiles() As String = Directory.GetFiles(mScriptFolder, "*.xml")
            Array.Sort(lFiles)
            For Each lFile As String In lFiles
                cbScript.Items.Add(Path.GetFileName(lFile))
            Next
        End If
    End Sub

    ''' <summary>
    ''' A new script: RspScriptData's empty tables, with the CFM table's Initial, Repeated and
    ''' Terminal rows named in its When column (RowCfmData order, as SetCfmResponse reads them).
    ''' </summary>
    Private Sub NewScript()
        mScript = New RspScriptData
        mScript.GetCfmDT().Rows.Clear()
        For Each lWhen As String In New String() {"Initial", "Repeated", "Terminal"}
            Dim lRow As DataRow = mScript.GetCfmDT().NewRow()
            lRow(RspScriptData.ColCfmData.eCfmWhen) = lWhen
            mScript.GetCfmDT().Rows.Add(lRow)
        Next
        tbName.Text = ""
        BindGrids()
    End Sub

    ''' <summary>
    ''' Reads a file from the folder. The fresh tables are emptied first, because ReadXml adds the
    ''' file's rows to the rows that RspScriptData starts with.
    ''' </summary>
    Private Sub LoadScript(ByVal aFileName As String)
        mScript = New RspScriptData
        mScript.GetDS().Clear()
        mScript.GetDS().ReadXml(Path.Combine(mScriptFolder, aFileName))
        tbName.Text = Path.GetFileNameWithoutExtension(aFileName)
        BindGrids()
    End Sub

    Private Sub BindGrids()
        dgvDesc.DataSource = mScript.GetDescriptionDT()
        dgvLevels.DataSource = mScript.GetDataDT()
        dgvCfm.DataSource = mScript.GetCfmDT()
    End Sub

    ''' <summary>
    ''' Commits any edit in progress and writes the script to aName.xml in the response folder,
    ''' then lists the folder again with that file chosen (which reads it back into the grids).
    ''' </summary>
    Public Sub SaveScript(ByVal aName As String)
        For Each lGrid As DataGridView In New DataGridView() {dgvDesc, dgvLevels, dgvCfm}
            lGrid.EndEdit()
            BindingContext(lGrid.DataSource).EndCurrentEdit()
        Next
        Directory.CreateDirectory(mScriptFolder)
        mScript.GetDS().WriteXml(Path.Combine(mScriptFolder, aName & ".xml"))
        ListScripts()
        cbScript.SelectedItem = aName & ".xml"
    End Sub

    Private Function AllKeyDown(ByVal aKey As Keys) As Boolean
        Select Case aKey
            Case Keys.F1 'Back
                Me.DialogResult = DialogResult.Cancel
            Case Keys.F2 'New
                cbScript.SelectedIndex = -1
                NewScript()
                tbName.Focus()
            Case Keys.F3 'Save
                If tbName.Text.Trim = "" Then
                    tbName.Focus()
                Else
                    Try
                        SaveScript(tbName.Text.Trim)
                    Catch ex As Exception
                        Dim lDlg As New OKDlg(ex.Message, "Save Script")
                        lDlg.ShowDialog()
                        lDlg.Dispose()
                    End Try
                End If
            Case Keys.F4 'Add Level, numbered after the last one
                dgvLevels.EndEdit()
                mScript.GetDataDT().Rows.Add(New Object() {CStr(mScript.GetDataDT().Rows.Count + 1)})
            Case Keys.F5 'Delete Level
                If dgvLevels.CurrentRow IsNot Nothing Then
                    dgvLevels.EndEdit()
                    mScript.GetDataDT().Rows.Remove(CType(dgvLevels.CurrentRow.DataBoundItem, DataRowView).Row)
                End If
            Case Keys.F8 'Help
                Dim lHelpDlg As New HelpDlg(HelpDlg.ETopics.eScripts)
                lHelpDlg.ShowDialog()
            Case Else
                Return False
        End Select
        Return True
    End Function

    ' Function keys from every control, a grid cell being edited included (under Mono the grid
    ' keeps those keys from KeyPreview and KeyDown).
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
        Return AllKeyDown(keyData) OrElse MyBase.ProcessCmdKey(msg, keyData)
    End Function

    ' btn1..btn8 stand for F1..F8.
    Private Sub btn_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btn1.Click, btn2.Click, btn3.Click, btn4.Click, btn5.Click, btn8.Click
        AllKeyDown(Keys.F1 + CInt(CType(sender, Label).Name.Substring(3)) - 1)
    End Sub

    Private Sub cbScript_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cbScript.SelectedIndexChanged
        If cbScript.SelectedIndex >= 0 Then LoadScript(cbScript.SelectedItem.ToString)
    End Sub

End Class
