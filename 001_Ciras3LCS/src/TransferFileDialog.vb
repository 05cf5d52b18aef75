''' <summary>
''' Lists the *.xml files of one type in internal memory and on the USB flash drive, keyed by base
''' file name. Function keys copy, delete, rescan and open help.
''' </summary>
Public Class TransferFileDialog

    ''' <summary>
    ''' The title follows mCurrentFileType, which the constructor sets before Load runs.
    ''' </summary>
    Private Sub TransferFileDialog_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.ClientSize = New Size(1020, 551)   ' under Mono the Designer's ClientSize comes out 19 px short

        ' -- For file type, label and browse default path
        Select Case mCurrentFileType

            Case Globals.EFileType.eData

                lblTitle.Text = "Transfer Files: Data"

            Case Globals.EFileType.eScripts

                lblTitle.Text = "Transfer Files: Response Scripts"

            Case Globals.EFileType.eSettings

                lblTitle.Text = "Transfer Files: Settings"

            Case Else

                lblTitle.Text = "Transfer Files: Unknown File Type"

        End Select

        ' -- Refresh file listings
        ' -- Note - for now no refresh, once acquired no new files added in managecomputer screen
        RefreshInternalFiles()
        RefreshExternalFiles()
        ShowConflicts()

        ' -- Set the focus on the list view
        Me.lvInternalFiles.Focus()

        ' -- Initialize checked file size 
        lblExtSpace.Text = CStr(mExternalFilesCheckedSize / 1E6)
        lblIntSpace.Text = CStr(mInternalFilesCheckedSize / 1E6)

        ' -- Initialize free space
        Try

            ' If the first query throws, the second is skipped and both labels keep their earlier
            ' text.
            NativeAPI.GetDiskFreeSpaceEx(mIntDrivePrefix, mIntFreeSpaceCaller, mIntTotalSpace, mIntFreeSpace)
            NativeAPI.GetDiskFreeSpaceEx(mExtDrivePrefix, mExtFreeSpaceCaller, mExtTotalSpace, mExtFreeSpace)
            Me.lblExtFreeSpace.Text = CStr(mExtFreeSpace / 1.0E6)
            Me.lblIntFreeSpace.Text = CStr(mIntFreeSpace / 1.0E6)

        Catch ex As Exception
            LogFile.DebugLogWriteLine("TransferFileDlgLoad: Exception getting disk free space.", Globals.ETrace.eShowErrors)
        End Try

    End Sub

#Region "Member Variables"

    ' -- Holds the paths to external files using base file name as key
    Private mInternalMemoryPaths As New SortedList(Of String, String)
    ''' <summary>
    ''' Key is the base file name, value the full path. Keys stay sorted, which the list views and
    ''' ShowConflicts rely on.
    ''' </summary>
    Private mExternalMemoryPaths As New SortedList(Of String, String)

    ' -- The cumulative size of file in each listview box
    Private mInternalFilesCheckedSize As Long = 0
    ''' <summary>
    ''' Running byte totals of the checked rows. The ItemCheck handlers keep them, and each refresh
    ''' resets them to 0.
    ''' </summary>
    Private mExternalFilesCheckedSize As Long = 0

    ' -- Needed to check that the files selected can be deleted from memory
    Private mIntFreeSpaceCaller As Long
    Private mIntTotalSpace As Long
    Private mIntFreeSpace As Long
    Private mExtFreeSpaceCaller As Long
    Private mExtTotalSpace As Long
    Private mExtFreeSpace As Long

    ' -- Enum indicating current browsing file type
    Private mCurrentFileType As Globals.EFileType = Globals.EFileType.eData

    Private mIntDrivePrefix As String = "\Flash Disk"
    Private mExtDrivePrefix As String = Globals.gExtDrivePrefix

    ''' <summary>
    ''' Starts and ends with a backslash and is appended directly to a drive prefix; "\Flash Disk"
    ''' gives "\Flash Disk\CIRAS3\Data\".
    ''' </summary>
    Private mFilePath As String = "\CIRAS3\Data\"

#End Region

#Region "File Management Functions"

    Private Sub RefreshExternalFiles()

        ' -- Declare local variables
        Dim sDrivePrefix As String
        Dim saBuferArray() As String = Nothing
        Dim lviCurItem As ListViewItem

        Try

            ' -- Clear out viewer and data structure
            Me.lvExternalFiles.Items.Clear()
            Me.mExternalMemoryPaths.Clear()
            ' The tally restarts with the rows, so it only counts rows now shown.
            mExternalFilesCheckedSize = 0
            Me.lblExtSpace.Text = 0

            ' -- Acquire the file paths
            sDrivePrefix = mExtDrivePrefix
            saBuferArray = GetDataFileList(sDrivePrefix)

            Dim sFilePath As String

            ' Only Nothing produces the placeholder row; an empty array leaves the list empty.
            If Not saBuferArray Is Nothing Then
                ' -- Add the files in the SortedList object
                Dim sBaseFileName As String
                For Each sFilePath In saBuferArray

                    Try
                        ' Strip off the base file name
                        sBaseFileName = System.IO.Path.GetFileName(sFilePath)

                        ' Add to the sorted list
                        mExternalMemoryPaths.Add(sBaseFileName, sFilePath)
                    Catch ex As Exception
                    End Try

                Next

                ' -- Display the list of files
                Dim slFileNames As IList(Of String)
                Dim sFileName As String
                slFileNames = mExternalMemoryPaths.Keys
                For Each sFileName In slFileNames
                    lviCurItem = New ListViewItem
                    lviCurItem.Text = sFileName
                    lviCurItem.SubItems.Add("")
                    Me.lvExternalFiles.Items.Add(lviCurItem)
                Next

            Else

                lviCurItem = New ListViewItem
                ' This row has no entry in mExternalMemoryPaths. Checking it fails the key lookup
                ' in lvExternalFiles_ItemCheck, whose exception is swallowed, so the tally stays
                ' unchanged.
                lviCurItem.Text = "No Files Detected"
                lviCurItem.SubItems.Add("")
                Me.lvExternalFiles.Items.Add(lviCurItem)

            End If

            ' -- Set the first file to be selected
            If lvExternalFiles.Items.Count > 0 Then
                With Me.lvExternalFiles.Items
                    .Item(0).Selected = True
                    .Item(0).Focused = True
                End With
            End If

        Catch ex As Exception
            ' -- Print error message
            LogFile.DebugLogWriteLine("TransferFilesDlg.RefreshExternalFiles: " & ex.Message, _
                                        Globals.ETrace.eShowErrors)
        End Try

    End Sub

    Private Sub RefreshInternalFiles()

        ' -- Declare local variables
        Dim saBuferArray() As String = Nothing

        Try

            ' -- Acquire the file paths
            Dim sDrivePrefix As String
            sDrivePrefix = mIntDrivePrefix
            saBuferArray = GetDataFileList(sDrivePrefix)

            ' -- Clear out viewer and data structure
            Me.lvInternalFiles.Items.Clear()
            Me.mInternalMemoryPaths.Clear()
            mInternalFilesCheckedSize = 0
            Me.lblIntSpace.Text = 0

            ' -- Loop through the file path array
            '      adding to the ListView box
            Dim sFilePath As String

            If Not saBuferArray Is Nothing Then

                ' -- Add the files in the SortedList object
                Dim sBaseFileName As String
                For Each sFilePath In saBuferArray

                    Try
                        ' Strip off the base file name
                        sBaseFileName = System.IO.Path.GetFileName(sFilePath)

                        ' Add to the sorted list
                        mInternalMemoryPaths.Add(sBaseFileName, sFilePath)
                    Catch ex As Exception
                    End Try

                Next

                ' -- Display the list of files
                Dim lviCurItem As ListViewItem
                Dim slFileNames As IList(Of String)
                Dim sFileName As String
                slFileNames = mInternalMemoryPaths.Keys
                ' -- Note that SortedList already performs a sort
                For Each sFileName In slFileNames
                    lviCurItem = New ListViewItem
                    lviCurItem.Text = sFileName
                    lviCurItem.SubItems.Add("")
                    Me.lvInternalFiles.Items.Add(lviCurItem)
                Next

            End If

            ' -- Set the first file to be selected
            If lvInternalFiles.Items.Count > 0 Then
                With Me.lvInternalFiles.Items
                    .Item(0).Selected = True
                    .Item(0).Focused = True
                End With
            End If

        Catch ex As Exception
            ' -- Print error message
            LogFile.DebugLogWriteLine("TransferFilesDlg.RefreshInternalFiles: " & _
                                        ex.Message, Globals.ETrace.eShowErrors)
        End Try

    End Sub

    ''' <summary>
    ''' Must run after the lists are refreshed. External markers are only set here, never cleared;
    ''' they start empty because each refresh rebuilds the rows with an empty second column.
    ''' </summary>
    Private Sub ShowConflicts()

        ' -- Declare local variables
        Dim sCurFileName As String
        Dim iExtFileIndex As Integer

        ' -- Loop through each file and update the listboxes
        For Index As Integer = 0 To Me.mInternalMemoryPaths.Count - 1 Step 1

            ' -- Acquire current file name, search for the 
            '      current filename in the other listbox
            sCurFileName = mInternalMemoryPaths.Keys(Index)
            ' -- If file is present in both memory locations
            '      indicate by putting an "*".  Otherwise make
            '      sure the indicator is empty
            If mExternalMemoryPaths.ContainsKey(sCurFileName) Then

                ' Row index equals key index here because both list views are filled from the
                ' SortedList keys in order. Sorting or inserting rows in the list views would put
                ' the marker on the wrong file.
                Me.lvInternalFiles.Items(Index).SubItems(1).Text = "*"
                iExtFileIndex = mExternalMemoryPaths.IndexOfKey(sCurFileName)
                Me.lvExternalFiles.Items(iExtFileIndex).SubItems(1).Text = "*"

            Else

                Me.lvInternalFiles.Items(Index).SubItems(1).Text = ""

            End If

        Next


    End Sub


    ''' <summary>
    ''' Returns the full paths of *.xml files in aDrivePrefix &amp; mFilePath and in its direct
    ''' subfolders, no deeper. Returns Nothing when the prefix does not exist or any listing throws,
    ''' for example when the drive is present but the folder is not. An existing but empty folder
    ''' gives an empty array.
    ''' </summary>
    Public Function GetDataFileList(ByVal aDrivePrefix As String) As String()

        ' -- Declare local variables
        Dim sFilePaths() As String = Nothing
        Dim slAllFilePathsInDir As New List(Of String)
        Dim sFolderPaths() As String = Nothing
        Dim sAllFilePathsInCurFolder() As String = Nothing
        Dim sDirectoryName As String = ""

        ' -- Now add header for results
        Try
            ' -- Check if directory exists
            If System.IO.Directory.Exists(aDrivePrefix) Then

                ' -- Add in first level of files
                sDirectoryName = aDrivePrefix & mFilePath
                sAllFilePathsInCurFolder = System.IO.Directory.GetFiles(sDirectoryName, "*.xml")

                ' -- Add to the global list
                For Each sFilePath As String In sAllFilePathsInCurFolder
                    slAllFilePathsInDir.Add(System.IO.Path.GetFullPath(sFilePath))
                Next

                ' -- Add in folder 1 level down
                sFolderPaths = System.IO.Directory.GetDirectories(sDirectoryName)

                ' -- For each folder in directory, also add the files
                For Each sFolderPath As String In sFolderPaths

                    ' -- Add in the files that match the search pattern
                    sAllFilePathsInCurFolder = System.IO.Directory.GetFiles(sFolderPath, "*.xml")

                    ' -- Add to the the global list
                    For Each sFilePath As String In sAllFilePathsInCurFolder
                        slAllFilePathsInDir.Add(System.IO.Path.GetFullPath(sFilePath))
                    Next

                Next

                ' -- Build file path array
                sFilePaths = slAllFilePathsInDir.ToArray()

            End If

        Catch ex As Exception
            ' -- Print error message
            LogFile.DebugLogWriteLine("TransferFilesDlg.GetDataFileList: " & ex.Message, _
                                        Globals.ETrace.eShowAll)
        End Try

        Return sFilePaths

    End Function

    Private Sub CopyFilesTo()

        ' -- Declare local variables
        Dim sPath As String = ""
        Dim extPath As String = mExtDrivePrefix & mFilePath

        Try

            'Check for folder and any files checked to be added to external memory
            If mInternalFilesCheckedSize = 0 Then

                Dim OKPopup As New OKDlg("No internal files checked." & Chr(13) &
                                         Chr(10) & "No files copied.", "CIRAS-3")
                OKPopup.ShowDialog()
                Exit Sub

            Else


            End If

            'Check to see if there is enough room on the USB flash drive for the files to be imported
            '   and that the USB flash drive is there
            If NativeAPI.GetDiskFreeSpaceEx(mExtDrivePrefix, mExtFreeSpaceCaller, mExtTotalSpace, mExtFreeSpace) <> 0 Then

                ' Only the total of checked files is compared, and strictly: 5,000,000 bytes
                ' checked against exactly 5,000,000 bytes free is refused.
                If (mInternalFilesCheckedSize < mExtFreeSpace) Then

                    ' -- Create export directory if it doesn't exist
                    If Not IO.Directory.Exists(extPath) Then
                        IO.Directory.CreateDirectory(extPath)
                    End If


                    ' An exception on any file ends the loop. Files already copied stay, and the
                    ' error is only logged.
                    For Each li As ListViewItem In lvInternalFiles.Items

                        If li.Checked Then

                            Dim i As Integer = 0
                            Dim destName As String
                            'Assume the file on the USB flash drive is named the same as on CIRAS-3
                            Dim sourceName As String = li.SubItems(0).Text
                            ' If the name is taken at the destination, it becomes "<base>
                            ' Copy0.xml", then "Copy1" and so on until free, so existing files are
                            ' never overwritten. With Run.xml and Run Copy0.xml already on the
                            ' drive, the copy is written as Run Copy1.xml.
                            destName = sourceName
                            ' The row text is the key. The stored path may lie in a subfolder, but
                            ' the copy always lands directly in extPath.
                            sPath = mInternalMemoryPaths.Item(sourceName)
                            'Get a FileInfo object associated with the checked files on the CIRAS-3
                            Dim fi As New IO.FileInfo(sPath)

                            'Check to see if the file name on CIRAS-3 that is being copied already
                            '   exists in the USB flash drive.

                            ' -- If so, change the name on the USB flash drive so the file on
                            '       CIRAS-3 does not overwrite file on flash drive.
                            While IO.File.Exists(extPath & "\" & destName)

                                'Append " Copy i" to the original file name until a name is found
                                '   that does not already exist in the USB flash drive.
                                destName = IO.Path.GetFileNameWithoutExtension(sPath) _
                                            & " Copy" _
                                            & i.ToString & ".xml"
                                i += 1

                            End While

                            'Copy the file to the USB flash drive
                            fi.CopyTo(extPath & "\" & destName)

                        End If

                    Next

                Else

                    Dim OKPopup As New OKDlg("Too many internal files checked." & Chr(13) & _
                                             Chr(10) & "No files copied." & Chr(13) & _
                                             Chr(10) & "Please make room on USB flash drive.", "CIRAS-3")
                    OKPopup.ShowDialog()

                End If

            Else

                Me.lblExtFreeSpace.Text = 0
                Dim OKPopup As New OKDlg("No USB flash drive detected." & Chr(13) & _
                                         Chr(10) & "Please insert drive and press F2.", "CIRAS-3")
                OKPopup.ShowDialog()

            End If

        Catch ex As Exception

            LogFile.DebugLogWriteLine("TransferFilesDlg: CopyFiles exception - " & ex.Message, Globals.ETrace.eShowErrors)

        End Try

    End Sub

    Private Sub CopyFilesFrom()

        ' -- Declare local variables
        Dim sPath As String = ""
        Dim intPath As String = mIntDrivePrefix & mFilePath

        Try

            ' -- First check that any files are checked
            If mExternalFilesCheckedSize = 0 Then

                Dim OKPopup As New OKDlg("No external files checked." & Chr(13) & _
                                         Chr(10) & "No files copied.", "CIRAS-3")
                OKPopup.ShowDialog()
                Exit Sub

            Else


            End If

            ' -- Check if there is room on internal memory
            ' -- Check that the internal drives exists
            '      If flash disk not found - clear out the visible free space
            If NativeAPI.GetDiskFreeSpaceEx(mIntDrivePrefix, mIntFreeSpaceCaller, mIntTotalSpace, mIntFreeSpace) <> 0 Then

                ' Same strict comparison as for export: a total equal to the free space is
                ' refused.
                If mExternalFilesCheckedSize < mIntFreeSpace Then

                    ' -- Create import directory if it doesn't exist
                    If Not IO.Directory.Exists(intPath) Then
                        IO.Directory.CreateDirectory(intPath)
                    End If

                    ' An exception on any file ends the loop. Earlier copies stay, and the error
                    ' is only logged.
                    For Each li As ListViewItem In lvExternalFiles.Items

                        If li.Checked Then
                            Dim i As Integer = 0
                            Dim destName As String
                            Dim sourceName As String = li.SubItems(0).Text
                            ' Same renaming as in CopyFilesTo: "<base> Copy0.xml", "<base>
                            ' Copy1.xml" and so on until the name is free in internal memory.
                            destName = sourceName
                            ' The source may lie in a subfolder, but the copy always lands
                            ' directly in intPath.
                            sPath = mExternalMemoryPaths.Item(sourceName)
                            Dim fi As New IO.FileInfo(sPath)

                            While IO.File.Exists(intPath & "\" & destName)

                                destName = IO.Path.GetFileNameWithoutExtension(sPath) _
                                            & " Copy" _
                                            & i.ToString & ".xml"
                                i += 1

                            End While

                            fi.CopyTo(intPath & "\" & destName)

                        End If

                    Next

                Else

                    Dim OKPopup As New OKDlg("Too many external files checked." & Chr(13) &
                                             Chr(10) & "No files copied." & Chr(13) &
                                             Chr(10) & "Please make room on CIRAS-3.", "CIRAS-3")
                    OKPopup.ShowDialog()

                End If

            Else

                Me.lblIntFreeSpace.Text = 0
                Dim OKPopup As New OKDlg("No internal memory detected." & Chr(13) &
                                         Chr(10) & "Please contact PelreZo.", "ERROR")
                OKPopup.ShowDialog()
                LogFile.DebugLogWriteLineTS("TransferFileDlg.CopyFilesFrom: Flash drive not found!", Globals.ETrace.eShowErrors)

            End If

        Catch ex As Exception
            LogFile.DebugLogWriteLine("TransferFilesDlg.CopyFilesFrom: " & ex.Message, Globals.ETrace.eShowErrors)
        End Try

    End Sub

    ''' <summary>
    ''' No confirmation or empty check here; the F6 case does both before calling.
    ''' </summary>
    Private Sub DeleteInternalFiles()

        Dim sPath As String
        Dim sName As String

        For Each li As ListViewItem In lvInternalFiles.Items

            If li.Checked Then
                Try

                    ' -- Get the file path
                    sName = li.SubItems(0).Text
                    sPath = mInternalMemoryPaths.Item(sName)

                    ' -- Get a FileInfo object associated with the file
                    Dim fi As New System.IO.FileInfo(sPath)

                    ' -- Delete the file from the CIRAS-3
                    fi.Delete()

                    ' The matching row in the other list is found by key index, which equals its row
                    ' index.
                    If li.SubItems(1).Text = "*" Then
                        ' -- Delete the * in the external memory box
                        Dim iIndex As Integer = mExternalMemoryPaths.IndexOfKey(sName)
                        lvExternalFiles.Items(iIndex).SubItems(1).Text = ""
                    End If

                Catch ex As Exception
                    LogFile.DebugLogWriteLine("TransferFilesDlg.DeleteInternalFiles: " & ex.Message, Globals.ETrace.eShowErrors)
                End Try
            End If

        Next

    End Sub

    Private Sub DeleteExternalFiles()

        ' -- Declare local variables
        Dim sPath As String
        Dim sName As String

        Try

            ' -- Need to check if anything has been selected, if nothing
            '       return
            If mExternalFilesCheckedSize = 0 Then

                Dim OKPopup As New OKDlg("No files checked. " & _
                                         "Please select desired external file(s) to be deleted.", "CIRAS-3")
                OKPopup.ShowDialog()
                Exit Sub

            Else


            End If

            Globals.gYesNoDlg_YesDefFlag = False
            Globals.gYesNoDlg_HideSecFlag = False

            Dim YesNoPopup As YesNoDlg = New YesNoDlg("Are you sure you would like to delete the selected file(s)?", _
                                                      "Yes", "No")
            Dim result As DialogResult = YesNoPopup.ShowDialog()

            If result = Windows.Forms.DialogResult.Yes Then

                ' -- Check that the USB flash drive exists
                If NativeAPI.GetDiskFreeSpaceEx(mExtDrivePrefix, mExtFreeSpaceCaller, mExtTotalSpace, mExtFreeSpace) <> 0 Then

                    For Each li As ListViewItem In lvExternalFiles.Items

                        If li.Checked Then

                            ' -- Get the file path
                            sName = li.SubItems(0).Text
                            sPath = mExternalMemoryPaths.Item(sName)

                            ' -- Get a FileInfo object associated with the file
                            Dim fi As IO.FileInfo = New IO.FileInfo(sPath)
                            ' -- Determine how much space is freed
                            mExternalFilesCheckedSize -= fi.Length
                            Me.lblExtSpace.Text = CStr(mExternalFilesCheckedSize / 1E6)
                            ' -- Delete the file from the USB flash drive
                            fi.Delete()

                            ' The matching internal row is found by key index, which equals its
                            ' row index.
                            If li.SubItems(1).Text = "*" Then
                                ' -- Delete the * in the internal memory box
                                Dim iIndex As Integer = mInternalMemoryPaths.IndexOfKey(sName)
                                lvInternalFiles.Items(iIndex).SubItems(1).Text = ""
                            End If

                        End If

                    Next

                Else

                    Me.lblExtFreeSpace.Text = 0
                    Dim OKPopup As New OKDlg("No USB flash drive detected." & Chr(13) & _
                                             Chr(10) & "Please insert drive and press F2.", "CIRAS-3")
                    OKPopup.ShowDialog()

                End If
            Else

            End If

        Catch ex As Exception

            LogFile.DebugLogWriteLine("TransferFilesDlg: DeleteExtFiles exception - " & ex.Message, Globals.ETrace.eShowErrors)

        End Try

    End Sub

#End Region

#Region "Control Handlers"

    ''' <summary>
    ''' Shared by the list view KeyDown handler and the button handlers. Returns False for an
    ''' unhandled key or when the free-space query after an action fails.
    ''' </summary>
    Private Function AllKeyDown(ByVal aKey As Windows.Forms.Keys) As Boolean

        Dim isClean As Boolean = True

        Select Case aKey

            ' Setting DialogResult on a form shown with ShowDialog closes it; no files are
            ' touched.
            Case Windows.Forms.Keys.F1

                ' -- Note user has elected to Copy, close form
                ' -- Note it is up to the caller to do copy
                Me.DialogResult = Windows.Forms.DialogResult.OK

            Case Windows.Forms.Keys.F2

                ' -- Note now this is is always copy, cancel
                CopyFilesFrom()
                ' Refresh must come before ShowConflicts, which indexes the rebuilt rows.
                ' Refreshing also drops all checks and resets the tally to 0.
                RefreshInternalFiles()
                ShowConflicts()
                Try
                    isClean = NativeAPI.GetDiskFreeSpaceEx(mIntDrivePrefix, mIntFreeSpaceCaller, mIntTotalSpace, mIntFreeSpace) <> 0
                    If isClean Then
                        Me.lblIntFreeSpace.Text = CStr(mIntFreeSpace / 1.0E6)
                    Else
                        ' A failed query shows 0 MB free instead of the previous figure.
                        mIntFreeSpace = 0
                        Me.lblIntFreeSpace.Text = CStr(mIntFreeSpace / 1.0E6)
                    End If
                Catch ex As Exception
                    LogFile.DebugLogWriteLine("TransferFileDlg.AllKeyDown: Exception getting flash drive free space.", Globals.ETrace.eShowErrors)
                End Try

            Case Windows.Forms.Keys.F3

                ' -- Copy the checked internal files to the USB flash drive
                CopyFilesTo()
                ' Same order as F2: rebuild the rows first, then mark files present on both sides,
                ' then update the free space.
                RefreshExternalFiles()
                ShowConflicts()
                Try
                    isClean = NativeAPI.GetDiskFreeSpaceEx(mExtDrivePrefix, mExtFreeSpaceCaller, mExtTotalSpace, mExtFreeSpace) <> 0
                    If isClean Then
                        Me.lblExtFreeSpace.Text = CStr(mExtFreeSpace / 1.0E6)
                    Else
                        mExtFreeSpace = 0
                        Me.lblExtFreeSpace.Text = CStr(mExtFreeSpace / 1.0E6)
                    End If
                Catch ex As Exception
                    LogFile.DebugLogWriteLine("TransferFileDlg.AllKeyDown: Exception getting USB free space.", Globals.ETrace.eShowErrors)
                End Try

            Case Windows.Forms.Keys.F4

                ' -- Note want to do nothing or if you do should not affect
                ' -- Note also that there is no F4 button at this point

            Case Windows.Forms.Keys.F5

                ' -- Note now this is is always delete external files from USB drive
                DeleteExternalFiles()
                RefreshExternalFiles()
                ShowConflicts()
                Try
                    isClean = NativeAPI.GetDiskFreeSpaceEx(mExtDrivePrefix, mExtFreeSpaceCaller, mExtTotalSpace, mExtFreeSpace) <> 0
                    If isClean Then
                        Me.lblExtFreeSpace.Text = CStr(mExtFreeSpace / 1.0E6)
                    Else
                        mExtFreeSpace = 0
                        Me.lblExtFreeSpace.Text = CStr(mExtFreeSpace / 1.0E6)
                    End If
                Catch ex As Exception
                    LogFile.DebugLogWriteLine("TransferFileDlg.AllKeyDown: Exception getting USB free space.", Globals.ETrace.eShowErrors)
                End Try

            Case Windows.Forms.Keys.F6

                ' -- Note now this is is always delete internal files from ext min
                '  with error checking before run
                Dim checked As Boolean = False

                ' F6 tests the check boxes themselves, so zero-byte files do count as checked
                ' here.
                For Each li As ListViewItem In lvInternalFiles.Items
                    If li.Checked Then
                        checked = True
                    End If
                Next

                If Not checked Then

                    Dim OKPopup As New OKDlg("No files checked. Please select desired internal file(s) to be deleted.", "CIRAS-3")
                    OKPopup.ShowDialog()

                Else


                    Globals.gYesNoDlg_YesDefFlag = False
                    Globals.gYesNoDlg_HideSecFlag = False

                    Dim YesNoPopup As YesNoDlg = New YesNoDlg("Are you sure you would like to delete the selected file(s)?", _
                                                              "Yes", "No")
                    Dim result As DialogResult = YesNoPopup.ShowDialog()

                    If result = Windows.Forms.DialogResult.Yes Then

                        DeleteInternalFiles()
                        RefreshInternalFiles()
                        ShowConflicts()
                        Try
                            isClean = NativeAPI.GetDiskFreeSpaceEx(mIntDrivePrefix, mIntFreeSpaceCaller, mIntTotalSpace, mIntFreeSpace) <> 0
                            If isClean Then
                                Me.lblIntFreeSpace.Text = CStr(mIntFreeSpace / 1.0E6)
                            Else
                                mIntFreeSpace = 0
                                Me.lblIntFreeSpace.Text = CStr(mIntFreeSpace / 1.0E6)
                            End If
                        Catch ex As Exception
                            LogFile.DebugLogWriteLine("TransferFileDlg.AllKeyDown: Exception getting USB free space.", Globals.ETrace.eShowErrors)
                        End Try

                    ElseIf result = Windows.Forms.DialogResult.No Then
                        ' -- Note - abort and do nothing
                    Else

                    End If

                End If

            Case Windows.Forms.Keys.F7

                ' -- Rescan the USB flash drive
                RefreshExternalFiles()
                ShowConflicts()
                Try
                    isClean = NativeAPI.GetDiskFreeSpaceEx(mExtDrivePrefix, mExtFreeSpaceCaller, mExtTotalSpace, mExtFreeSpace) <> 0
                    If isClean Then
                        Me.lblExtFreeSpace.Text = CStr(mExtFreeSpace / 1.0E6)
                    Else
                        mExtFreeSpace = 0
                        Me.lblExtFreeSpace.Text = CStr(mExtFreeSpace / 1.0E6)
                        ' Of the key cases, only F7 reports a missing drive after its free-space
                        ' query fails.
                        Dim OKPopup As New OKDlg("No USB flash drive detected.", "CAUTION")
                        OKPopup.ShowDialog()
                    End If
                Catch ex As Exception
                    LogFile.DebugLogWriteLine("TransferFileDlg.AllKeyDown: Exception getting USB free space.", Globals.ETrace.eShowErrors)
                End Try


            Case Windows.Forms.Keys.F8

                ' -- Bring up the help screen
                'Note: The only file transfer function that is currently in help is TransferFilesDialog
                Dim HelpPopup As New HelpDlg(HelpDlg.ETopics.eTransferFiles)
                HelpPopup.ShowDialog()

            Case Else

                ' -- Unrecognised key - just ignore it
                isClean = False

        End Select

        Return isClean

    End Function

    Private Sub btnOK_Click(ByVal sender As System.Object, _
                            ByVal e As System.EventArgs)

        Call AllKeyDown(Keys.F1)

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, _
                             ByVal e As System.EventArgs)

        Call AllKeyDown(Keys.F2)

    End Sub

    Private Sub btnF3_Click(ByVal sender As System.Object, _
                            ByVal e As System.EventArgs)

        Call AllKeyDown(Keys.F3)

    End Sub

    Private Sub btnF4_Click(ByVal sender As System.Object, _
                                           ByVal e As System.EventArgs)

        Call AllKeyDown(Keys.F4)

    End Sub

    Private Sub btnF5_Click(ByVal sender As System.Object, _
                          ByVal e As System.EventArgs)

        Call AllKeyDown(Keys.F5)

    End Sub

    Private Sub btnF6_Click(ByVal sender As System.Object, _
                          ByVal e As System.EventArgs)

        Call AllKeyDown(Keys.F6)

    End Sub


    Private Sub btnF7_Click(ByVal sender As System.Object, _
                       ByVal e As System.EventArgs)

        Call AllKeyDown(Keys.F7)

    End Sub

    Private Sub btnF8_Click(ByVal sender As System.Object, _
                       ByVal e As System.EventArgs)

        Call AllKeyDown(Keys.F8)

    End Sub

    Private Sub btn_KeyDown(ByVal sender As System.Object, _
                            ByVal e As System.Windows.Forms.KeyEventArgs)

        ' KeyData includes modifiers; only plain function keys match a case.
        Call AllKeyDown(e.KeyData)

    End Sub

    Private Sub lvInternalFiles_ItemCheck(ByVal sender As Object, _
                                          ByVal e As System.Windows.Forms.ItemCheckEventArgs) _
                                          Handles lvInternalFiles.ItemCheck

        ' -- Declare local variables
        Dim sPath As String
        Dim sName As String
        Dim iIndex As Integer = e.Index

        ' -- First read in the size of the file
        ' Get the file path
        sName = lvInternalFiles.Items(iIndex).SubItems(0).Text
        sPath = mInternalMemoryPaths.Item(sName)
        ' -- Get a FileInfo object associated with the file
        Dim fi As New IO.FileInfo(sPath)

        ' ItemCheck fires before the state changes, so CurrentValue holds the old state. An old
        ' state of Unchecked means the file is being checked and its size is added.
        If e.CurrentValue = Windows.Forms.CheckState.Unchecked Then
            mInternalFilesCheckedSize += fi.Length
        ElseIf e.CurrentValue = Windows.Forms.CheckState.Checked Then
            mInternalFilesCheckedSize -= fi.Length
        End If

        Me.lblIntSpace.Text = CStr(mInternalFilesCheckedSize / 1E6)

    End Sub

    Private Sub lvExternalFiles_ItemCheck(ByVal sender As Object, _
                                          ByVal e As System.Windows.Forms.ItemCheckEventArgs) _
                                          Handles lvExternalFiles.ItemCheck

        ' -- Declare local variables
        Dim sPath As String
        Dim sName As String
        Dim iIndex As Integer = e.Index

        Try

            ' -- First read in the size of the file
            ' Get the file path
            sName = lvExternalFiles.Items(iIndex).SubItems(0).Text
            sPath = mExternalMemoryPaths.Item(sName)
            ' Get a FileInfo object associated with the file
            Dim fi As New IO.FileInfo(sPath)

            ' Checking a 2,500,000-byte file with nothing else checked makes the tally 2500000 and
            ' the label 2.5. If the file is gone since the scan, the exception is swallowed and
            ' the tally is left as it was.
            If e.CurrentValue = Windows.Forms.CheckState.Unchecked Then
                mExternalFilesCheckedSize += fi.Length
            ElseIf e.CurrentValue = Windows.Forms.CheckState.Checked Then
                mExternalFilesCheckedSize -= fi.Length
            End If

            Me.lblExtSpace.Text = CStr(mExternalFilesCheckedSize / 1E6)

        Catch ex As Exception

        End Try

    End Sub

    Private Sub lvInternalFiles_KeyDown(ByVal sender As Object, _
                        ByVal e As System.Windows.Forms.KeyEventArgs) _
                        Handles lvExternalFiles.KeyDown, lvInternalFiles.KeyDown

        ' KeyData includes modifier keys, so Shift+F2 and similar combinations fall through to
        ' Case Else.
        Call AllKeyDown(e.KeyData)

    End Sub

#End Region

    ' -- Note - New section added to setup file type
    Public Sub New()
        ' Keeps the defaults: the data folder and eData.
        MyBase.New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Codes 1 to 3 select data, response scripts and settings. Any other value keeps the data
    ''' folder and eData.
    ''' </summary>
    Public Sub New(ByVal aFileType As Integer)
        MyBase.New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        Select Case aFileType

            Case 1

                mFilePath = "\CIRAS3\Data\"
                mCurrentFileType = Globals.EFileType.eData

            Case 2

                mFilePath = "\CIRAS3\Response\"
                mCurrentFileType = Globals.EFileType.eScripts

            Case 3

                mFilePath = "\CIRAS3\Settings\"
                mCurrentFileType = Globals.EFileType.eSettings

        End Select

    End Sub

End Class
