' Lists saved XML data logs from the internal flash folder or the external drive, loads the chosen
' file on a BackgroundWorker and shows it as both a grid and a trend graph. Load records control
' geometry, fills the axis lists, lists the files and creates the worker, and only then sets
' mUserEdit, so the selection handlers stay idle until setup is done. Selecting a file starts
' mBW_DoWork, which parses the file into a DataTable on the worker thread. mBW_RunWorkerCompleted
' stores that table in m_dt, binds the grid and calls DoGraph, which redraws from m_dt whenever an
' axis choice changes. Every key press and F-button goes through AllKeyDown.
Imports System.Threading
Imports System.ComponentModel
Imports System.IO
Imports System.Xml

Public Class ReLoadDataDlg

    ''' <summary>
    ''' Current layout; F2 cycles it eBoth -&gt; eTable -&gt; eGraph -&gt; eBoth through
    ''' ArrangeScreen.
    ''' </summary>
    Private mViewing As EViewMode = EViewMode.eBoth
    ''' <summary>
    ''' These four are captured once in Load, before any layout change, and ArrangeScreen restores
    ''' or combines them for every mode.
    ''' </summary>
    Private mTableOrigLocation As Point
    Private mTableOrigSize As Size
    Private mPanelOrigLocation As Point
    Private mPanelOrigSize As Size
    ''' <summary>
    ''' Number of real files in cbFiles; kept at 0 when the only item is the "no drive" message, so
    ''' cbFiles_SelectedIndexChanged never tries to load that text as a path.
    ''' </summary>
    Private mFilesFound As Integer = 0
    Private mdsetData As DataSet
    ''' <summary>
    ''' Table from the last successful load; Nothing until then, in which case DoGraph just clears
    ''' the graph.
    ''' </summary>
    Private m_dt As DataTable
    Private m_bw As BackgroundWorker
    ''' <summary>
    ''' False while Load fills the lists and sets selections, so those changes do not start loads or
    ''' graphs; set True near the end of Load.
    ''' </summary>
    Private mUserEdit As Boolean = False
    ''' <summary>
    ''' File chosen while the worker was still busy; a later choice overwrites an earlier one, so
    ''' only the newest waiting file is loaded.
    ''' </summary>
    Private mPendingFile As String = Nothing


    Private Enum EViewMode
        eBoth
        eTable
        eGraph
    End Enum

    Private Sub ReLoadDataDlg_Closed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Closed

        ' Detaches the handlers attached in Load.
        RemoveHandler m_bw.DoWork, AddressOf Me.mBW_DoWork
        RemoveHandler m_bw.RunWorkerCompleted, AddressOf Me.mBW_RunWorkerCompleted
        
    End Sub

    Private Sub ReLoadDataDlg_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim zDirectory As String = ""
        Dim zFiles() As String = Nothing
        Dim zFileName As String
        Dim i As Integer
        Dim zException As Exception

        ' Must run before any ArrangeScreen call, since the table-only and graph-only layouts are
        ' sized from these originals.
        mTableOrigLocation = mDataGrid1.Location
        mTableOrigSize = mDataGrid1.Size

        mPanelOrigLocation = mPanel1.Location
        mPanelOrigSize = mPanel1.Size

        btnF2.Text = "View Table--->"
        rbUI.Focus()

        ' Entry 0 of gUVN_Y1 goes only into the X list, so X index 0 is the time axis that DoGraph
        ' treats specially, and Y index 0 is gUVN_Y1(1).
        For i = 0 To gUVN_Y1.Length - 1
            If i = 0 Then
                cbXaxis.Items.Add(gUVN_Y1(i).XmlName)
            Else
                cbXaxis.Items.Add(gUVN_Y1(i).XmlName)
                cbYaxis.Items.Add(gUVN_Y1(i).XmlName)
            End If
        Next

        cbXaxis.SelectedIndex = 0
        cbYaxis.SelectedIndex = 0

        ' m_dt is still Nothing here; the grid is bound again when a load completes.
        mDataGrid1.DataSource = m_dt

        ' make sure the root data logging dir exists
        Try
            ' Creating the folder lets GetFiles succeed on a device that has never logged data.
            zDirectory = "\Flash Disk\Ciras3\Data"
            If (Directory.Exists(zDirectory) = False) Then
                Directory.CreateDirectory(zDirectory)
            End If

            zFiles = Directory.GetFiles(zDirectory, "*.xml")

            ' Full paths are sorted as strings, so the last entry selected below is the one that
            ' sorts last by name.
            Array.Sort(zFiles)

            cbFiles.Items.Clear()
            For Each zFileName In zFiles
                cbFiles.Items.Add(zFileName)
            Next
            mFilesFound = cbFiles.Items.Count

        Catch zException
            ' On failure the list may be empty and mFilesFound stays 0, so no load is started.
            DebugLogWriteLine("ReloadDataDlg.Load: " & zException.Message, ETrace.eShowErrors)

        End Try

        ' set up another thread to handle reading in the data
        m_bw = New BackgroundWorker

        AddHandler m_bw.DoWork, AddressOf Me.mBW_DoWork
        AddHandler m_bw.RunWorkerCompleted, AddressOf Me.mBW_RunWorkerCompleted

        ' From here on selection changes in the lists trigger loads and redraws.
        mUserEdit = True

        ' select the last item in the list
        If mFilesFound > 0 Then
            ' Setting the index raises cbFiles_SelectedIndexChanged, which starts the first
            ' background load.
            cbFiles.SelectedIndex = mFilesFound - 1
        End If

    End Sub

    '  User is pressing one of the standardized keys or has clicked a standardized 
    '  button on the UI
    Private Function AllKeyDown(ByVal aKey As System.Windows.Forms.Keys) As Boolean
        Dim zDlg As MsgDlg
        Dim zHelpDlg As HelpDlg

        AllKeyDown = True

        Select Case aKey
            Case Keys.F1
                Me.DialogResult = Windows.Forms.DialogResult.OK
            Case Keys.F2
                ' toggle between the 3 views of this screen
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
                zDlg = New MsgDlg("Scanning not yet implemented", "CIRAS-3")
                zDlg.ShowDialog()
            Case Keys.F8
                zHelpDlg = New HelpDlg(HelpDlg.ETopics.eViewSavedData)
                zHelpDlg.ShowDialog()
            Case Else
                ' e.KeyData carries modifier flags, so a combination such as Shift+F2 lands here
                ' and does nothing.
                AllKeyDown = False
        End Select

    End Function

    ''' <summary>
    ''' The button text names the mode the next F2 press will switch to. In the single-view modes
    ''' the visible control takes the table's original position and the combined height: with a
    ''' 200-high table and a 100-high panel, the grid or panel becomes 300 high.
    ''' </summary>
    Private Sub ArrangeScreen(ByVal aMode As EViewMode)

        Select Case aMode
            Case EViewMode.eBoth
                mPanel1.Visible = True
                mDataGrid1.Visible = True
                btnF2.Text = "View Table-->"
                mViewing = EViewMode.eBoth
                mPanel1.Location = mPanelOrigLocation
                mPanel1.Size = mPanelOrigSize
                mDataGrid1.Location = mTableOrigLocation
                mDataGrid1.Size = mTableOrigSize

            Case EViewMode.eTable
                mPanel1.Visible = False
                mDataGrid1.Visible = True
                btnF2.Text = "View Graph-->"
                mViewing = EViewMode.eTable
                mDataGrid1.Location = mTableOrigLocation
                mDataGrid1.Size = New Size(mTableOrigSize.Width, mTableOrigSize.Height + mPanelOrigSize.Height)

            Case EViewMode.eGraph
                mPanel1.Visible = True
                mDataGrid1.Visible = False
                btnF2.Text = "View Both-->"
                mViewing = EViewMode.eGraph
                mPanel1.Location = mTableOrigLocation
                mPanel1.Size = New Size(mPanelOrigSize.Width, mTableOrigSize.Height + mPanelOrigSize.Height)
        End Select

    End Sub


    ''' <summary>
    ''' Each F-button click maps to the key of the same number, whatever the handler is named.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnF1.Click
        AllKeyDown(Keys.F1)
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnF2.Click
        AllKeyDown(Keys.F2)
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

    Private Sub btnF8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnF8.Click
        AllKeyDown(Keys.F8)
    End Sub

    ''' <summary>
    ''' Key presses on a focused F-button are passed on unchanged, so keyboard F-keys behave the
    ''' same as the clicks.
    ''' </summary>
    Private Sub btn_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles btnF1.KeyDown, _
                    btnF2.KeyDown, btnF3.KeyDown, btnF4.KeyDown, btnF5.KeyDown, btnF6.KeyDown, btnF7.KeyDown, _
                    btnF8.KeyDown

        AllKeyDown(e.KeyData)
    End Sub

    ''' <summary>
    ''' CheckedChanged fires for both the newly checked and the unchecked button, so only the
    ''' checked one rebuilds the list. This path does not check that the folder exists and relies on
    ''' Load having created it.
    ''' </summary>
    Private Sub rbUI_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbUI.CheckedChanged
        Dim zDirectory As String = ""
        Dim zFiles() As String = Nothing
        Dim zFileName As String

        If mUserEdit Then
            If rbUI.Checked Then
                zDirectory = "\Flash Disk\Ciras3\Data"
                zFiles = Directory.GetFiles(zDirectory, "*.xml")

                Array.Sort(zFiles)

                cbFiles.Items.Clear()
                For Each zFileName In zFiles
                    cbFiles.Items.Add(zFileName)
                Next
                mFilesFound = cbFiles.Items.Count
                If mFilesFound > 0 Then
                    ' Selecting the last entry raises cbFiles_SelectedIndexChanged, which loads
                    ' it.
                    cbFiles.SelectedIndex = mFilesFound - 1
                End If

            End If
        End If

    End Sub

    Private Sub rbStorageCard_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbStorageCard.CheckedChanged
        Dim zDirectory As String = ""
        Dim zFiles() As String = Nothing
        Dim zFileName As String

        If mUserEdit Then
            If rbStorageCard.Checked Then
                ' The data folder on the external drive sits under the drive prefix held in
                ' gExtDrivePrefix.
                zDirectory = gExtDrivePrefix & "\Ciras3\Data"
                If (Directory.Exists(zDirectory)) Then
                    zFiles = Directory.GetFiles(zDirectory, "*.xml")

                    Array.Sort(zFiles)


                    cbFiles.Items.Clear()
                    For Each zFileName In zFiles
                        cbFiles.Items.Add(zFileName)
                    Next
                    mFilesFound = cbFiles.Items.Count
                    If mFilesFound > 0 Then
                        cbFiles.SelectedIndex = mFilesFound - 1
                    End If
                Else
                    ' mFilesFound must be 0 before the message is selected, so the selection
                    ' handler takes its clear branch instead of loading the message as a file.
                    mFilesFound = 0
                    cbFiles.Items.Clear()
                    cbFiles.Items.Add("No USB thumb drive present!")
                    cbFiles.SelectedIndex = 0
                End If
            End If
        End If
    End Sub
    Private Sub cbFiles_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cbFiles.KeyDown, _
                    cbXaxis.KeyDown, cbYaxis.KeyDown
        AllKeyDown(e.KeyData)
    End Sub

    Private Sub rbStorageCard_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles rbStorageCard.KeyDown
        AllKeyDown(e.KeyData)
    End Sub

    Private Sub rbUI_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles rbUI.KeyDown
        AllKeyDown(e.KeyData)
    End Sub

    Private Sub m_mwGraph_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles m_mwGraph.KeyDown, _
                      mDataGrid1.KeyDown
        AllKeyDown(e.KeyData)
    End Sub

    ''' <summary>
    ''' Starts a background load of the selected path, or queues it in mPendingFile if a load is
    ''' running. With no real files it clears the graph but leaves m_dt and the grid as they were.
    ''' </summary>
    Private Sub cbFiles_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbFiles.SelectedIndexChanged
        Dim zException As Exception

        If mUserEdit Then
            If mFilesFound > 0 Then
                Try
                    gMainForm.StatusBar1.Text = "Please wait...this may take some time."
                    mdsetData = New DataSet
                    gMainForm.StatusBar1.Text = ""

                    ' set the worker thread to work on it
                    If m_bw.IsBusy Then
                        ' Only one load runs at a time; mBW_RunWorkerCompleted picks this up when
                        ' the current load finishes.
                        mPendingFile = cbFiles.SelectedItem.ToString
                    Else
                        m_bw.RunWorkerAsync(cbFiles.SelectedItem.ToString)
                    End If

                Catch zException
                    DebugLogWriteLine("ReloadDataDlg.IndexChange: " & zException.Message, ETrace.eShowErrors)
                    mdsetData.Clear()
                    gMainForm.StatusBar1.Text = "Invalid data file"
                Finally

                End Try
            Else
                ' mdsetData is still Nothing if no file was ever selected.
                If mdsetData IsNot Nothing Then mdsetData.Clear()
                m_mwGraph.Clear()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Plots one series from m_dt: the chosen Y column against either each row's ExcelTime (X index
    ''' 0) or another numeric column. It tracks min and max while adding points and then pads each
    ''' manual axis range by 10. For example, Y values 5, 12 and 8 give a left axis from -5 to 22.
    ''' </summary>
    Private Sub DoGraph()
        Dim Row As DataRow
        Dim dt As DateTime
        ' One-element arrays, reused for every row, hold the single point passed to AddPoint.
        Dim zTime(0) As DateTime
        Dim bStringX As Boolean = False
        Dim dValX As Double
        Dim zValsX(0) As Double
        Dim dValY As Double
        Dim zValsY(0) As Double
        Dim zYaxis As String = "CO2r"
        Dim zXaxis As String = "HH:MM:SS"
        Dim zShowErrorY As Boolean = False
        Dim zShowErrorX As Boolean = False
        Dim dMinY As Double
        Dim dMaxY As Double
        Dim dMinX As Double
        Dim dMaxX As Double

        Dim zExcelTime As Double
        Dim zException As Exception


        Try
            If Not m_dt Is Nothing Then

                If Not (cbYaxis.SelectedItem Is Nothing) Then
                    zYaxis = cbYaxis.SelectedItem.ToString
                End If
                If Not cbXaxis.SelectedItem Is Nothing Then
                    zXaxis = cbXaxis.SelectedItem.ToString
                    ' Any X choice other than index 0 is a numeric column plotted on a fixed,
                    ' manually ranged axis.
                    If cbXaxis.SelectedIndex <> 0 Then
                        bStringX = True
                    End If
                End If


                With m_mwGraph

                    .SuspendLayout()

                    ' Set the Buffer Size to the dataset size
                    .BufferSize = m_dt.Rows.Count

                    If bStringX Then
                        .XAxisAutoScale = False
                        .XAxis.LabelFormat = Mooseworks.Trend.LabelFormat.Numeric
                    Else
                        .XAxisAutoScale = True
                        .XAxis.LabelFormat = Mooseworks.Trend.LabelFormat.Time
                    End If

                    ' -2000 marks "no value yet"; the first row seeds both min and max.
                    dMaxY = -2000.0
                    dMinY = -2000.0
                    dMaxX = -2000.0
                    dMinX = -2000.0

                    For Each Row In m_dt.Rows

                        ' Compute the time used
                        zExcelTime = CType(Row.Item("ExcelTime"), Double)
                        ' ExcelTime is an OLE Automation date, counted in days from 30 December
                        ' 1899 with the fraction as time of day, so 1.5 is noon on 31 December
                        ' 1899.
                        dt = DateTime.FromOADate(zExcelTime)
                        zTime(0) = dt
                        Try
                            ' A missing column stops the plot and reports the Y variable as not
                            ' in the file; an empty or unparseable value plots as 0. Double.Parse
                            ' uses the current culture.
                            dValY = Double.Parse(CType(Row.Item(zYaxis), String))

                        Catch zException
                            dValY = 0.0#
                            ' Only a missing column counts as an error; a bad value in an existing
                            ' column just plots as 0.
                            If Not m_dt.Columns.Contains(zYaxis) Then zShowErrorY = True
                        End Try

                        If dMinY = -2000.0 Then
                            dMinY = dValY
                            dMaxY = dValY
                        End If
                        If dValY < dMinY Then dMinY = dValY
                        If dValY > dMaxY Then dMaxY = dValY

                        zValsY(0) = dValY


                        If bStringX Then                    ' if we have a string X variable
                            Try
                                ' Values arrive as strings because the file is read without a
                                ' schema, hence the parse.
                                dValX = Double.Parse(CType(Row.Item(zXaxis), String))

                            Catch zException
                                dValX = 0.0#
                                If Not m_dt.Columns.Contains(zXaxis) Then zShowErrorX = True
                            End Try

                            If dMinX = -2000.0 Then
                                dMinX = dValX
                                dMaxX = dValX
                            End If
                            If dValX < dMinX Then dMinX = dValX
                            If dValX > dMaxX Then dMaxX = dValX

                            zValsX(0) = dValX

                            .AddPoint(zValsX, zValsY)

                        Else
                            .AddPoint(zTime, zValsY)
                        End If

                        ' A missing column stops the loop after the first row, and the partial
                        ' graph is cleared below.
                        If zShowErrorY Then Exit For
                        If zShowErrorX Then Exit For
                    Next

                    If zShowErrorY Then
                        gMainForm.StatusBar1.Text = "selected Y variable not in file"
                        .Clear()
                    ElseIf zShowErrorX Then
                        gMainForm.StatusBar1.Text = "selected X variable not in file"
                        .Clear()
                    Else
                        gMainForm.StatusBar1.Text = ""

                        If bStringX Then
                            ' The time axis scales itself, so a manual X range is set only for a
                            ' numeric X.
                            .XAxis.MinValue = dMinX - 10.0
                            .XAxis.MaxValue = dMaxX + 10.0
                        End If

                        .YLeftAxis.MinValue = dMinY - 10.0
                        .YLeftAxis.MaxValue = dMaxY + 10.0
                    End If

                    .ResumeLayout()

                End With
            Else
                ' With no table loaded, any earlier plot is removed.
                m_mwGraph.Clear()
            End If

        Catch zException

            DebugLogWriteLine("DoGraph: " & zException.Message, ETrace.eShowErrors)
            gMainForm.StatusBar1.Text = "Error graphing data file"
        End Try

    End Sub

    Private Sub cbYaxis_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbYaxis.SelectedIndexChanged
        ' Checked so that setting SelectedIndex during Load does not graph an empty table.
        If mUserEdit Then
            DoGraph()
        End If

    End Sub

    Private Sub cbXaxis_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbXaxis.SelectedIndexChanged
        If mUserEdit Then
            DoGraph()
        End If
    End Sub

    ''' <summary>
    ''' A queued file takes priority, so the finished load's result or error is discarded and the
    ''' newest selection is loaded instead. Restarting from here works because the worker is no
    ''' longer busy once this event is raised.
    ''' </summary>
    Private Sub mBW_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs)
        If mPendingFile IsNot Nothing Then
            Dim zNext As String = mPendingFile
            mPendingFile = Nothing
            m_bw.RunWorkerAsync(zNext)
            Exit Sub
        End If
        ' On failure m_dt, the grid and the graph keep showing the previous file.
        If e.Error IsNot Nothing Then
            DebugLogWriteLine("ReloadDataDlg.Completed: " & e.Error.Message, ETrace.eShowErrors)
            gMainForm.StatusBar1.Text = "Invalid data file"
            Exit Sub
        End If
        ' e.Result is an Object and is converted to DataTable on assignment.
        m_dt = e.Result
        mDataGrid1.DataSource = m_dt
        DoGraph()
    End Sub

    ''' <summary>
    ''' Runs on the worker thread and touches no controls. It reads the XML into a DataSet, takes
    ''' the Ciras3DataRecord table and adds a Time column. Any exception, including a missing table
    ''' or ExcelTime column, ends up in e.Error for the completion handler.
    ''' </summary>
    Private Sub mBW_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs)
        Dim zFilePath As String
        Dim zExcelTime As Double
        Dim zTime As DateTime
        Dim zDataSet As DataSet = New DataSet
        Dim zRow As DataRow
        Dim pdtInput As DataTable
        Dim zSettings As New XmlReaderSettings


        zFilePath = CType(e.Argument, String)
        ' A thread's Name can be set only once, so a reused worker thread keeps its earlier name.
        If Thread.CurrentThread.Name Is Nothing Then
            Thread.CurrentThread.Name = "worker thread"
        End If

        ' The reader rejects DTDs and, with no resolver, fetches no external resources.
        zSettings.DtdProcessing = DtdProcessing.Prohibit
        zSettings.XmlResolver = Nothing
        Using zReader As XmlReader = XmlReader.Create(zFilePath, zSettings)
            zDataSet.ReadXml(zReader)
        End Using
        pdtInput = zDataSet.Tables("Ciras3DataRecord")

        ' A DateTime copy of ExcelTime for the grid; DoGraph still works from ExcelTime itself.
        pdtInput.Columns.Add("Time", System.Type.GetType("System.DateTime"))

        For Each zRow In pdtInput.Rows
            ' ExcelTime is inferred as a string column, so this converts the text to a Double
            ' before the OA-date conversion.
            zExcelTime = CType(zRow.Item("ExcelTime"), Double)
            zTime = DateTime.FromOADate(zExcelTime)
            zRow.Item("Time") = zTime
        Next
        e.Result = pdtInput

    End Sub


End Class
