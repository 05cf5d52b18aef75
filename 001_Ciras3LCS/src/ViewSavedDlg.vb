' Lists saved XML data files from internal flash or an external drive, loads the chosen file on a
' background worker, and shows it as a grid and as a graph of one variable against time of day or
' against another variable. Selecting a file in cbFiles passes only its path to the worker.
' mBW_DoWork reads the XML into a DataTable and adds a Time column, and mBW_RunWorkerCompleted
' binds that table to the grid and calls DoGraph. mUserEdit stays False during Load so that
' filling the combo boxes raises no loads or redraws before the worker exists, and mLoadPending
' queues one reload when the selection changes during a load. Function keys and buttons all go
' through AllKeyDown, where F2 cycles the layout.
Imports System.Data
Imports System.Xml
Imports System.ComponentModel
Imports Mooseworks.Trend

Public Class ViewSavedDlg
    ''' <summary>
    ''' Layouts that F2 cycles through in the order eBoth, eTable, eGraph, then back to eBoth.
    ''' </summary>
    Private Enum EViewMode
        eBoth
        eTable
        eGraph
    End Enum
    Private mViewing As EViewMode = EViewMode.eBoth
    ''' <summary>
    ''' Designer positions and sizes captured in Load. ArrangeScreen restores the split layout from
    ''' them and builds the enlarged single-view sizes from them.
    ''' </summary>
    Private mTableOrigLocation As Point
    Private mTableOrigSize As Size
    Private mPanelOrigLocation As Point
    Private mPanelOrigSize As Size
    ''' <summary>
    ''' Number of entries in cbFiles after the last folder scan. No file is loaded while it is zero.
    ''' </summary>
    Private mFilesFound As Int32 = 0
    Private mdsetData As DataSet
    ''' <summary>
    ''' Table from the last completed load, used as the grid's data source and as DoGraph's input.
    ''' It is Nothing until the first load completes, and DoGraph then only clears the graph.
    ''' </summary>
    Private m_dt As DataTable
    Private m_bw As BackgroundWorker
    ''' <summary>
    ''' Set when a file is selected while the worker is busy. The completion handler then starts one
    ''' more load for whatever is selected at that moment, so several quick changes end in a load of
    ''' the latest file.
    ''' </summary>
    Private mLoadPending As Boolean = False
    ''' <summary>
    ''' False until Load has created the worker and attached its handlers. The SelectedIndexChanged
    ''' and CheckedChanged handlers return at once while it is False, because filling and selecting
    ''' items in Load raises them.
    ''' </summary>
    Private mUserEdit As Boolean = False

    ''' <summary>
    ''' Detaches the two worker handlers that Load attached.
    ''' </summary>
    Private Sub ViewSavedDlg_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Closed
        RemoveHandler m_bw.DoWork, AddressOf mBW_DoWork
        RemoveHandler m_bw.RunWorkerCompleted, AddressOf mBW_RunWorkerCompleted

    End Sub

    Private Sub ViewSavedDlg_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.ClientSize = New Size(1020, 551)   ' under Mono the Designer's ClientSize comes out 19 px short
        Dim dataFolder As String = ""
        Dim fileList() As String = Nothing

        ' Captured before any ArrangeScreen call, because every layout mode is computed from these
        ' values.
        mTableOrigLocation = mDataGrid1.Location
        mTableOrigSize = mDataGrid1.Size
        mPanelOrigLocation = mPanel1.Location
        mPanelOrigSize = mPanel1.Size
        btnF2.Text = "View Table>"
        rbUI.Focus()

        ' Entry 0 goes only into the X list, so X index 0 means time of day, which DoGraph checks.
        ' Y index 0 is entry 1 of gUVN_Y1.
        For i As Int32 = 0 To gUVN_Y1.Length - 1
            If i = 0 Then
                cbXaxis.Items.Add(gUVN_Y1(i).XmlName)
            Else
                cbXaxis.Items.Add(gUVN_Y1(i).XmlName)
                cbYaxis.Items.Add(gUVN_Y1(i).XmlName)
            End If
        Next
        cbXaxis.SelectedIndex = 0
        cbYaxis.SelectedIndex = 0
        ' m_dt is still Nothing here, so the grid stays empty until the first load completes.
        mDataGrid1.DataSource = m_dt

        'check if folder exists, and if not make it
        Try
            ' The internal folder is created if it is missing, so GetFiles below finds an empty
            ' folder instead of throwing.
            dataFolder = "\Flash Disk\Ciras3\Data"
            If Not IO.Directory.Exists(dataFolder) Then
                IO.Directory.CreateDirectory(dataFolder)
            End If

            'find and load xml files
            fileList = IO.Directory.GetFiles(dataFolder, "*.xml")
            ' The list is sorted by path, and the last entry in that order is the one selected by
            ' default.
            Array.Sort(fileList)
            'populate the combobox with all the xml files
            cbFiles.Items.Clear()
            For Each fl As String In fileList
                cbFiles.Items.Add(fl)
            Next
            mFilesFound = cbFiles.Items.Count
        Catch ex As Exception
            LogFile.DebugLogWriteLine("ReloadDataDlg.Load: " & ex.Message, ETrace.eShowErrors)
        End Try
        m_bw = New BackgroundWorker
        AddHandler m_bw.DoWork, AddressOf mBW_DoWork
        AddHandler m_bw.RunWorkerCompleted, AddressOf mBW_RunWorkerCompleted
        ' mUserEdit is enabled before SelectedIndex is set, so that assignment raises
        ' cbFiles_SelectedIndexChanged and starts the first load. For example, with three files
        ' found, index 2 is selected and the last sorted file loads.
        mUserEdit = True
        If mFilesFound > 0 Then
            cbFiles.SelectedIndex = mFilesFound - 1
        End If

    End Sub
    ''' <summary>
    ''' Returns True for F1 to F8 and False for any other key. F3 to F6 do nothing but still count
    ''' as handled. F1 sets DialogResult to OK, which closes the dialog when it is shown modally.
    ''' </summary>
    Private Function AllKeyDown(aKey As Windows.Forms.Keys) As Boolean
        Dim handled As Boolean = True

        Select Case aKey
            Case Keys.F1
                DialogResult = Windows.Forms.DialogResult.OK
            Case Keys.F2
                If mViewing = EViewMode.eBoth Then
                    ArrangeScreen(EViewMode.eTable)
                ElseIf mViewing = EViewMode.eTable Then
                    ArrangeScreen(EViewMode.eGraph)
                Else
                    ArrangeScreen(EViewMode.eBoth)
                End If
            Case Keys.F3
            Case Keys.F4
            Case Keys.F5
            Case Keys.F6
            Case Keys.F7
                Dim dlg As New OKDlg("Scanning not yet implemented.", "CIRAS-3")
                dlg.ShowDialog()
            Case Keys.F8
                Dim dlg2 As New HelpDlg(HelpDlg.ETopics.eViewSavedData)
                dlg2.ShowDialog()
            Case Else
                handled = False
        End Select
        Return handled

    End Function

    ''' <summary>
    ''' Sets control visibility, the F2 button caption and mViewing, then places the visible parts.
    ''' In eBoth the original geometry is restored.
    ''' </summary>
    Private Sub ArrangeScreen(ByVal aMode As EViewMode)
        Dim siz As System.Drawing.Size
        Select Case aMode
            Case EViewMode.eBoth
                mPanel1.Visible = True
                mDataGrid1.Visible = True
                btnF2.Text = "View Table>"
                mViewing = EViewMode.eBoth
                mPanel1.Location = mPanelOrigLocation
                mPanel1.Size = mPanelOrigSize
                mDataGrid1.Location = mTableOrigLocation
                mDataGrid1.Size = mTableOrigSize

            Case EViewMode.eTable
                mPanel1.Visible = False
                mDataGrid1.Visible = True
                btnF2.Text = "View Graph>"
                mViewing = EViewMode.eTable
                mDataGrid1.Location = mTableOrigLocation
                ' In table-only mode the grid keeps its width and grows by the panel's height. For
                ' example, a 300 px grid and a 200 px panel give a 500 px grid.
                siz = New Size(mTableOrigSize.Width, mTableOrigSize.Height + mPanelOrigSize.Height)
                mDataGrid1.Size = siz

            Case EViewMode.eGraph
                mPanel1.Visible = True
                mDataGrid1.Visible = False
                btnF2.Text = "View Both>"
                mViewing = EViewMode.eGraph
                ' In graph-only mode the panel moves to where the grid started and gets the same
                ' combined height.
                mPanel1.Location = mTableOrigLocation
                siz = New Size(mPanelOrigSize.Width, mTableOrigSize.Height + mPanelOrigSize.Height)
                mPanel1.Size = siz

        End Select
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        AllKeyDown(Keys.F1)
    End Sub

    ''' <summary>
    ''' Passes F2, so this handler cycles the layout.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        AllKeyDown(Keys.F2)
    End Sub
    Private Sub btnF3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnF3.Click
        AllKeyDown(Keys.F3)
    End Sub

    Private Sub btnF4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        AllKeyDown(Keys.F4)
    End Sub

    Private Sub btnF5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        AllKeyDown(Keys.F5)
    End Sub

    Private Sub btnF6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        AllKeyDown(Keys.F6)
    End Sub

    Private Sub btnF7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        AllKeyDown(Keys.F7)
    End Sub

    Private Sub btnF8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        AllKeyDown(Keys.F8)
    End Sub
    ''' <summary>
    ''' Forwards the full KeyData. A key with a modifier, such as Shift+F2, matches no case and is
    ''' not acted on.
    ''' </summary>
    Private Sub btn_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles btnF3.KeyDown
        AllKeyDown(e.KeyData)
    End Sub
    ''' <summary>
    ''' Runs both when the button becomes checked and when it becomes unchecked. The unchecked
    ''' branch only restores the colours used by rbUI_LostFocus.
    ''' </summary>
    Private Sub rbUI_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rbUI.CheckedChanged
        Dim dataFolder As String = ""
        Dim fileList() As String = Nothing

        If Not mUserEdit Then Exit Sub

        If rbUI.Checked Then

            ' internal memory
            dataFolder = "\Flash Disk\Ciras3\Data"
            'find and load xml files
            fileList = IO.Directory.GetFiles(dataFolder, "*.xml")
            Array.Sort(fileList)
            'populate the combobox with all the xml files
            cbFiles.Items.Clear()
            For Each fl As String In fileList
                cbFiles.Items.Add(fl)
            Next
            mFilesFound = cbFiles.Items.Count
            If mFilesFound > 0 Then
                ' Clearing the items resets the selection, so setting the index here raises
                ' cbFiles_SelectedIndexChanged and loads the last file.
                cbFiles.SelectedIndex = mFilesFound - 1
            End If
        Else
            'might not come here ever
            rbUI.BackColor = Color.FromArgb(CType(217, Int32), CType(231, Int32), CType(242, Int32))
            rbUI.ForeColor = Color.Black

        End If
    End Sub
    Private Sub rbStorageCard_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rbStorageCard.CheckedChanged
        Dim dataFolder As String = ""
        Dim fileList() As String = Nothing
        If Not mUserEdit Then Exit Sub

        If rbStorageCard.Checked Then
            ' The external drive's data folder is built from gExtDrivePrefix, and unlike the
            ' internal folder it is never created.
            dataFolder = gExtDrivePrefix & "\Ciras3\Data"
            If IO.Directory.Exists(dataFolder) Then
                fileList = IO.Directory.GetFiles(dataFolder, "*.xml")
                Array.Sort(fileList)
                'populate the combobox with all the xml files
                cbFiles.Items.Clear()
                For Each fl As String In fileList
                    cbFiles.Items.Add(fl)
                Next
                mFilesFound = cbFiles.Items.Count
                If mFilesFound > 0 Then
                    cbFiles.SelectedIndex = mFilesFound - 1
                End If
            Else
                ' With no external folder, the list is left unchanged, so the count is taken from
                ' the entries already present and those files stay selectable.
                mFilesFound = cbFiles.Items.Count
                Dim dlg As New OKDlg("USB Flash Drive Not Detected.", "CIRAS-3")
                dlg.ShowDialog()
            End If

        Else
            rbStorageCard.BackColor = Color.FromArgb(CType(217, Int32), CType(231, Int32), CType(242, Int32))
            rbStorageCard.ForeColor = Color.Black
        End If

    End Sub

    Private Sub cbFiles_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles cbFiles.KeyDown, cbXaxis.KeyDown, cbYaxis.KeyDown
        AllKeyDown(e.KeyData)
    End Sub

    Private Sub rbStorageCard_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles rbStorageCard.KeyDown
        AllKeyDown(e.KeyData)
    End Sub

    Private Sub rbUI_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles rbUI.KeyDown
        AllKeyDown(e.KeyData)
    End Sub

    Private Sub m_mwGraph_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles m_mwGraph.KeyDown, mDataGrid1.KeyDown
        AllKeyDown(e.KeyData)
    End Sub

    ''' <summary>
    ''' Starts a background load of the selected path. The grid and graph update later, in
    ''' mBW_RunWorkerCompleted.
    ''' </summary>
    Private Sub cbFiles_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbFiles.SelectedIndexChanged
        Dim ex As Exception

        If Not mUserEdit Then Exit Sub

        If mFilesFound > 0 Then
            Try
                gMainForm.LblStatusBar1.Text = "Please wait...this may take some time."
                mdsetData = New DataSet()
                gMainForm.LblStatusBar1.Text = ""
                ' Only the path string crosses to the worker. If a previous load is still running,
                ' the selected file is loaded when that one completes.
                If m_bw.IsBusy Then
                    mLoadPending = True
                Else
                    ' The selected item is the full path added during the folder scan.
                    m_bw.RunWorkerAsync(cbFiles.SelectedItem.ToString)
                End If

            Catch ex
                LogFile.DebugLogWriteLine("ReloadDataDlg.IndexChange: " & ex.Message, ETrace.eShowErrors)
                mdsetData.Clear()
                gMainForm.LblStatusBar1.Text = "Invalid data file."
            Finally
            End Try
        Else
            ' With no files, only the graph is emptied. The grid keeps any table from an earlier
            ' load.
            mdsetData.Clear()
            m_mwGraph.Clear()

        End If

    End Sub
    ''' <summary>
    ''' Rebuilds the graph from m_dt using the selected axes. -2000 marks min and max as not yet
    ''' set, so the first row seeds both. For example, Y values 5, 12 and 8 give yMin 5 and yMax 12,
    ''' and after the 10-unit margin the axis runs from -5 to 22.
    ''' </summary>
    Private Sub DoGraph()
        Dim ex As Exception
        Dim atRow As DataRow
        Dim aTime As DateTime
        Dim aTimeA(0) As DateTime
        Dim isXTimeVariable As Boolean = False
        Dim aVal As Double
        Dim aValA(0) As Double
        Dim aValX As Double
        Dim aValXA(0) As Double
        ' These defaults apply only when a combo box has no selection.
        Dim yAxisName As String = "CO2r"
        Dim xAxisName As String = "HH:MM:SS"  ' use time of day
        Dim missingYName As Boolean = False
        Dim missingXName As Boolean = False
        Dim yMin As Double = -2000
        Dim yMax As Double = -2000
        Dim xMin As Double = -2000
        Dim xMax As Double = -2000
        Dim atTime As Double

        Try
            If m_dt Is Nothing Then
                m_mwGraph.Clear()
                Exit Sub
            End If
            If cbYaxis.SelectedItem IsNot Nothing Then yAxisName = cbYaxis.SelectedItem.ToString
            If cbXaxis.SelectedItem IsNot Nothing Then
                xAxisName = cbXaxis.SelectedItem.ToString
                ' Any X index other than 0 plots against a variable with a fixed decimal axis.
                ' Index 0 plots against time of day with autoscaling.
                If cbXaxis.SelectedIndex <> 0 Then isXTimeVariable = True
            End If

            With m_mwGraph
                .SuspendLayout()
                .BufferSize = m_dt.Rows.Count
                If isXTimeVariable Then
                    .XAxisAutoScale = False
                    .XAxis.LabelFormat = LabelFormat.Decimal
                Else
                    .XAxisAutoScale = True
                    .XAxis.LabelFormat = LabelFormat.TimeOfDay
                End If

                ' add all the points
                For Each atRow In m_dt.Rows
                    ' take c# excel time from table, convert to DateTime and then to Oa date to cast into graph X
                    atTime = CDbl(atRow.Item("ExcelTime"))
                    ' ExcelTime is an OLE Automation date, which counts days from 30 December 1899
                    ' with the time of day as the fraction. For example, 0.5 is noon on that day.
                    aTime = DateTime.FromOADate(atTime)
                    ' AddPoint is called with one-element arrays, one call per row.
                    aTimeA(0) = aTime
                    Try
                        ' A file without this column makes Item throw. The missing flag is then
                        ' set and the graph is cleared below.
                        aVal = Double.Parse(atRow.Item(yAxisName))
                    Catch ex
                        aVal = 0 ' field not in saved file
                        ' Only a missing column sets the flag. A value that fails to parse is
                        ' plotted as 0, and the loop goes on.
                        If Not m_dt.Columns.Contains(yAxisName) Then missingYName = True
                    End Try
                    If yMin = -2000 Then
                        yMin = aVal
                        yMax = aVal
                    End If
                    If aVal < yMin Then yMin = aVal
                    If aVal > yMax Then yMax = aVal
                    aValA(0) = aVal
                    If isXTimeVariable Then
                        Try
                            aValX = Double.Parse(atRow.Item(xAxisName))
                        Catch ex
                            aValX = 0 ' field not in saved file
                            If Not m_dt.Columns.Contains(xAxisName) Then missingXName = True
                        End Try
                        If xMin = -2000 Then
                            xMin = aValX
                            xMax = aValX
                        End If
                        If aValX < xMin Then xMin = aValX
                        If aValX > xMax Then xMax = aValX
                        aValXA(0) = aValX
                        .AddPoint(aValXA, aValA)
                    Else
                        .AddPoint(aTimeA, aValA)
                    End If


                    ' Once a column is known to be missing, the loop stops at that row, because
                    ' the graph is cleared below anyway.
                    If missingYName Then Exit For
                    If missingXName Then Exit For
                Next
                If missingYName Then
                    gMainForm.LblStatusBar1.Text = "Selected Y variable not in file."
                    .Clear()
                ElseIf missingXName Then
                    gMainForm.LblStatusBar1.Text = "Selected X variable not in file."
                    .Clear()
                Else
                    gMainForm.LblStatusBar1.Text = ""
                    If isXTimeVariable Then
                        ' A margin of 10 units is added on each side. For a time X axis the range
                        ' is left to autoscaling.
                        .XAxis.MinValue = xMin - 10
                        .XAxis.MaxValue = xMax + 10
                    End If
                    .YLeftAxis.MinValue = yMin - 10
                    .YLeftAxis.MaxValue = yMax + 10
                End If
                .ResumeLayout()
            End With
        Catch ex
            LogFile.DebugLogWriteLine("DoGraph: " & ex.Message, ETrace.eShowErrors)
            gMainForm.LblStatusBar1.Text = "Error graphing data file."
        End Try

    End Sub
    ''' <summary>
    ''' Changing an axis redraws from the table already loaded, without reading the file again.
    ''' </summary>
    Private Sub cbYaxis_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbYaxis.SelectedIndexChanged
        If Not mUserEdit Then Exit Sub

        DoGraph()
    End Sub

    Private Sub cbXaxis_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbXaxis.SelectedIndexChanged
        If Not mUserEdit Then Exit Sub
        DoGraph()
    End Sub

    ''' <summary>
    ''' Runs on the UI thread. The pending check comes before the error check, so a newer selection
    ''' is always loaded and the result of the older load is dropped.
    ''' </summary>
    Private Sub mBW_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs)
        If mLoadPending Then
            mLoadPending = False
            If mFilesFound > 0 AndAlso cbFiles.SelectedItem IsNot Nothing Then
                m_bw.RunWorkerAsync(cbFiles.SelectedItem.ToString)
                Exit Sub
            End If
        End If
        ' On failure, m_dt and the grid keep the previous file's data.
        If e.Error IsNot Nothing Then
            gMainForm.LblStatusBar1.Text = "Invalid data file."
            Exit Sub
        End If
        m_dt = CType(e.Result, DataTable)
        mDataGrid1.DataSource = m_dt
        DoGraph()
    End Sub

    ''' <summary>
    ''' Runs on a pool thread and uses only the path argument, never the controls. If ReadXml
    ''' throws, or the file has no Ciras3DataRecord table so dt is Nothing, the exception arrives in
    ''' e.Error.
    ''' </summary>
    Private Sub mBW_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs)
        ' get data from the data file
        Dim mdsetData As DataSet = New DataSet
        Dim dt As DataTable
        Dim aTime As DateTime
        Dim atTime As Double
        Dim file As String = CStr(e.Argument)

        ' Pool threads are reused, and a thread's Name can be assigned only once, so it is set
        ' only while still unnamed.
        If Threading.Thread.CurrentThread.Name Is Nothing Then
            Threading.Thread.CurrentThread.Name = "worker thread"
        End If

        mdsetData.ReadXml(file)
        dt = mdsetData.Tables("Ciras3DataRecord")
        ' Time holds the DateTime form of ExcelTime for the grid. DoGraph converts ExcelTime again
        ' instead of reading this column.
        dt.Columns.Add("Time", Type.GetType("System.DateTime"))   ' add the time column
        Dim row As DataRow

        ' for each row, add the real time
        For Each row In dt.Rows
            atTime = CDbl(row.Item("ExcelTime"))
            aTime = DateTime.FromOADate(atTime)
            row.Item("Time") = aTime
        Next

        e.Result = dt

    End Sub

    Private Sub btnOK_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)

    End Sub

    ''' <summary>
    ''' A focused radio button uses the ActiveCaption colour with white text, and LostFocus restores
    ''' RGB 217, 231, 242 with black text.
    ''' </summary>
    Private Sub rbUI_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbUI.GotFocus
        rbUI.BackColor = SystemColors.ActiveCaption
        rbUI.ForeColor = System.Drawing.Color.White
    End Sub

    Private Sub rbUI_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbUI.LostFocus
        rbUI.BackColor = Color.FromArgb(CType(217, Int32), CType(231, Int32), CType(242, Int32))
        rbUI.ForeColor = Color.Black
    End Sub

    Private Sub rbStorageCard_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbStorageCard.GotFocus
        rbStorageCard.BackColor = SystemColors.ActiveCaption
        rbStorageCard.ForeColor = System.Drawing.Color.White

    End Sub

    Private Sub rbStorageCard_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbStorageCard.LostFocus
        rbStorageCard.BackColor = Color.FromArgb(CType(217, Int32), CType(231, Int32), CType(242, Int32))
        rbStorageCard.ForeColor = System.Drawing.Color.Black

    End Sub
End Class
