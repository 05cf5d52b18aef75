' Shows a dialog for starting, continuing, pausing or stopping a data recording and for choosing
' its mode and storage location. On load it reads global recording state and picks one of two
' layouts. While recording, it shows the active file's folder and offers continue, stop and pause.
' Otherwise it lists existing XML data files on internal or USB storage and proposes the next free
' file name. Key presses on the wired controls and clicks on the wired buttons all go through
' AllKeyDown, where function keys map to actions and the dialog closes by setting DialogResult.
' GetDataFiles is the shared refresh path: it rebuilds the list, sets the folder label that
' FormValidated uses for clash checks, and its result is stored in mRecFolderPresent to gate
' starting.
Imports System.Runtime.InteropServices
Imports System.IO


Public Class RecordDlg

    Private mParent As Control
    ''' <summary>
    ''' True when the selected data folder exists or could be created. F2 refuses to start a new
    ''' recording while it is False, and every GetDataFiles call refreshes it.
    ''' </summary>
    Private mRecFolderPresent As Boolean = False
    Private mResponseFilePath As String = Path.Combine("\Flash Disk", "CIRAS3\Response")
    ''' <summary>
    ''' Name of the chosen response script. It is seeded from gResponseScriptFile on load and kept
    ''' in step with cbRspFile so a rebuilt list can reselect it.
    ''' </summary>
    Private mResponseFile As String = ""


    Public Sub New(ByVal aParent As Control)
        Me.InitializeComponent()
        mParent = aParent
    End Sub

    ''' <summary>
    ''' Configures the form from global state in a fixed order: folder and file list first, then the
    ''' script list, then the mode section. The mode section may force keypress-only mode from the
    ''' accessory ID, and that must happen before the matching radio button is checked.
    ''' </summary>
    Private Sub RecordDlg_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Me.ClientSize = New Size(1020, 551)   ' under Mono the Designer's ClientSize comes out 19 px short
        Dim lDirName As String = ""
        Dim lFile As String
        Dim lAllFiles() As String = Nothing
        Dim lItems As Integer = 0

        ' While a recording runs, the file list comes straight from gDataFilePath and the storage
        ' choice is frozen. Unavailable buttons stay on the form but have their text painted in
        ' the control colour.
        If gRecording Then
            Try
                mRecFolderPresent = True
                lDirName = gDataFilePath
                lbFolderName.Text = lDirName
                ' Only *.xml files are listed, sorted by full path. Any I/O failure is logged and
                ' leaves the list empty or partly filled, while the rest of the layout is still
                ' applied.
                lAllFiles = Directory.GetFiles(lDirName, "*.xml")
                Array.Sort(lAllFiles)
                lboxFiles.Items.Clear()

                For Each lFile In lAllFiles
                    lboxFiles.Items.Add(Path.GetFileName(lFile))
                Next

            Catch ex As Exception
                LogFile.DebugLogWriteLine("RecDlg.Load: " & ex.Message, ETrace.eShowErrors)
            End Try
            lbContinue.Text = "Continue recording file: " & gDataFileName
            lbContinue.Visible = True
            lbStartRec.Visible = False
            tbStartRec.Visible = False
            rbStorageCard.Enabled = False
            rbUI.Enabled = False
            rbStorageCard.Checked = gRecFolderExternal
            btn1.Text = "Continue>"
            btn2.Text = "Stop>"
            btn5.ForeColor = SystemColors.Control
            btn6.ForeColor = SystemColors.Control
            btn7.ForeColor = SystemColors.Control

            ' Pause and resume work by toggling the event timer, so btn3 is offered only for modes
            ' other than keypress-only.
            If gRecordingMode = ERecordingMode.eKEYPRESSONLY Then
                btn3.ForeColor = SystemColors.Control
            Else
                btn3.Enabled = True
                btn3.ForeColor = Color.White
            End If
            ' The title and btn3 caption follow gEventTimerUserPaused, the same flag F3 flips, so
            ' reopening the dialog during a pause shows Resume.
            If gEventTimerUserPaused Then
                lblTitle.Text = "Recording Paused"
                btn3.Text = "Resume>"
            Else
                lblTitle.Text = "Recording in Progress"
                btn3.Text = "Pause>"
            End If
        
        Else ' not recording

            ' Changing Checked fires the radio's CheckedChanged handler, which refreshes the list
            ' when the value actually changes. GetDataFiles is called again below so that
            ' mRecFolderPresent is set even when the radio was already in this state.
            If gRecFolderExternal Then
                rbStorageCard.Checked = True
                btn7.Enabled = True
                btn7.ForeColor = Color.White
            Else
                rbUI.Checked = True
                btn7.ForeColor = SystemColors.Control
            End If
            mRecFolderPresent = GetDataFiles()
            btn1.Text = "Back>"
            btn2.Text = "Start>"
            lbContinue.Visible = False
            lbStartRec.Visible = True
            tbStartRec.Visible = True
            lblTitle.Text = "Recording Not in Progress"
            btn5.Enabled = True
            btn5.ForeColor = Color.White
            btn6.Enabled = True
            btn6.ForeColor = Color.White
            btn3.ForeColor = SystemColors.Control
            btn3.Text = "Pause>"
        End If

        ' With five entries the index set is 4. An empty list is left without a selection rather
        ' than being given index -1.
        lItems = lboxFiles.Items.Count
        ' The last item is selected whenever the list is not empty.
        If lItems > 0 Then
            lboxFiles.SelectedIndex = lItems - 1
        End If

        mResponseFile = gResponseScriptFile
        UpdateResponseScriptCombobox()
        ' Accessory IDs from 500 to 599 force keypress-only mode and disable the curve and timed
        ' choices. This writes the global mode, so the restriction still holds after the dialog
        ' closes.
        If (gPersistantSettings.AccessoryId >= 500) AndAlso (gPersistantSettings.AccessoryId <= 599) Then
            gRecordingMode = ERecordingMode.eKEYPRESSONLY

            rbRspCrv.Enabled = False
            rbTimedOptions.Enabled = False
        End If
        Select Case gRecordingMode
            Case ERecordingMode.eKEYPRESSONLY
                rbManualRecording.Checked = True
                rbManualRecording.Focus()
                cbRspFile.Enabled = False
                cbRecordingInterval.Enabled = False
            Case ERecordingMode.eRSPCURVE
                rbRspCrv.Checked = True
                rbRspCrv.Focus()
                cbRspFile.Enabled = True
                cbRecordingInterval.Enabled = False
            Case Else  ' case eTIMED:
                rbTimedOptions.Checked = True
                rbTimedOptions.Focus()
                ' The mode's numeric value is used directly as the interval list index, so the
                ' timed enum members must stay in the same order as the cbRecordingInterval
                ' entries.
                cbRecordingInterval.SelectedIndex = gRecordingMode
                cbRspFile.Enabled = False
                cbRecordingInterval.Enabled = True
        End Select

        gMainForm.LblStatusBar1.Text = ""



    End Sub


    ''' <summary>
    ''' Rebuilds cbRspFile from every file in the response folder, sorted by full path. If the
    ''' folder cannot be read, the initial one-item array survives and the combo shows only the
    ''' placeholder text. The name in mResponseFile is then reselected. F5 also calls this after the
    ''' script dialog closes, so added or removed scripts appear.
    ''' </summary>
    Private Sub UpdateResponseScriptCombobox()
        Dim lScriptFile As String
        Dim lAllFiles() As String = New String() {"No scripts found"}

        cbRspFile.Items.Clear()

        Try
            lAllFiles = Directory.GetFiles(mResponseFilePath)
            Array.Sort(lAllFiles)

        Catch ex As Exception
            LogFile.DebugLogWriteLine("Not find \Flash Disk\CIRAS3\Response folder", ETrace.eShowErrors)
        End Try

        For Each lScriptFile In lAllFiles
            cbRspFile.Items.Add(Path.GetFileName(lScriptFile))
        Next
        cbRspFile.SelectedItem = mResponseFile
    End Sub

    ''' <summary>
    ''' Puts the caret after the suggested file name, so typing appends to it instead of replacing
    ''' it.
    ''' </summary>
    Private Sub tbStartRec_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles tbStartRec.GotFocus
        tbStartRec.SelectionStart = tbStartRec.Text.Length
    End Sub

    ''' <summary>
    ''' Single command handler for keys and buttons. Setting DialogResult on a modal form closes it
    ''' and hands that value to the caller, so F1 cancels and F2 accepts.
    ''' </summary>
    Private Sub AllKeyDown(ByVal aKey As Keys)
        Select Case aKey
            Case Keys.F1
                Me.DialogResult = Windows.Forms.DialogResult.Cancel
            Case Keys.F2
                ' When idle, F2 starts only if a data folder is available and the typed name
                ' passes FormValidated; a failed check returns focus to the name box. While
                ' recording, F2 closes with OK under the Stop caption.
                If Not gRecording Then
                    If mRecFolderPresent Then
                        If FormValidated() Then
                            Me.DialogResult = Windows.Forms.DialogResult.OK
                        Else
                            tbStartRec.Focus()
                        End If
                    Else
                        Dim lNoDataDlg As OKDlg = New OKDlg("Unable to start. No folder found.", "CIRAS-3")
                        lNoDataDlg.ShowDialog()
                    End If
                Else
                    Me.DialogResult = Windows.Forms.DialogResult.OK
                End If
            Case Keys.F3
                ' The global pause flag and the main form's event timer are flipped together.
                ' Keeping them in step is what lets Load show the right caption the next time the
                ' dialog opens.
                If gRecording AndAlso gRecordingMode <> ERecordingMode.eKEYPRESSONLY Then
                    If gEventTimerUserPaused = True Then
                        gEventTimerUserPaused = False
                        gMainForm.TimerEvent.Enabled = True
                        lblTitle.Text = "Recording in Progress"
                        btn3.Text = "Pause>"
                    Else ' Pause the recording
                        gEventTimerUserPaused = True
                        gMainForm.TimerEvent.Enabled = False
                        lblTitle.Text = "Recording Paused"
                        btn3.Text = "Resume>"
                    End If
                Else
                    gMainForm.QueStatus("Pause and resume disabled.", 0)
                End If
            Case Keys.F4
                ' nothing
            Case Keys.F5
                ' F5 and F6 open other dialogs that can change scripts or data files. Both are
                ' refused during recording, and each refreshes its own list afterwards.
                If gRecording Then
                    Dim lNoStorageDlg As OKDlg = New OKDlg("Function not available during recording.", "Recording in progress")
                    lNoStorageDlg.ShowDialog()
                Else
                    Dim lCurvesDlgs As RespCurveScriptsDlg = New RespCurveScriptsDlg
                    lCurvesDlgs.ShowDialog()
                    UpdateResponseScriptCombobox()
                End If
            Case Keys.F6
                If gRecording Then
                    Dim lNoStorageDlg As OKDlg = New OKDlg("Function not available during recording.", "Recording in progress")
                    lNoStorageDlg.ShowDialog()
                Else
                    DoTransferButton()
                    mRecFolderPresent = GetDataFiles()
                End If

            ' F7 only rescans, and only when USB storage is selected, which lets the user refresh
            ' after inserting a drive.
            Case Keys.F7
                If rbStorageCard.Checked Then
                    mRecFolderPresent = GetDataFiles()
                End If
            Case Keys.F8
                Dim lHelpDlg As HelpDlg = New HelpDlg(HelpDlg.ETopics.eRecording)
                lHelpDlg.ShowDialog()
            Case Else

        End Select
    End Sub

    Private Sub Button1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        AllKeyDown(e.KeyData)
    End Sub
    Private Sub NonButton_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbStartRec.KeyDown, rbUI.KeyDown, rbStorageCard.KeyDown, rbRspCrv.KeyDown, rbManualRecording.KeyDown, rbTimedOptions.KeyDown, lboxFiles.KeyDown
        AllKeyDown(e.KeyData)
    End Sub
    Private Sub cbRecordingInterval_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cbRecordingInterval.KeyDown, cbRspFile.KeyDown
        AllKeyDown(e.KeyData)
    End Sub

    Private Sub btn1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn1.Click
        AllKeyDown(Keys.F1)
    End Sub

    Private Sub btn2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn2.Click
        AllKeyDown(Keys.F2)
    End Sub

    Private Sub btn3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn3.Click
        AllKeyDown(Keys.F3)
    End Sub

    Private Sub btn4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        AllKeyDown(Keys.F4)
    End Sub

    Private Sub btn5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn5.Click
        AllKeyDown(Keys.F5)
    End Sub

    Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        AllKeyDown(Keys.F8)
    End Sub


    ''' <summary>
    ''' A checked radio enables its related combo box. An unchecked one also returns to the
    ''' unfocused colours, so a radio that loses its check while highlighted goes back to the plain
    ''' look.
    ''' </summary>
    Private Sub rbManualRecording_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rbManualRecording.CheckedChanged
        If rbManualRecording.Checked Then
            cbRecordingInterval.Enabled = False
            cbRecordingInterval.Enabled = False
        Else
            rbManualRecording.BackColor = Color.FromArgb(217, 231, 242)
            rbManualRecording.ForeColor = Color.Black
        End If
    End Sub

    Private Sub rbTimedOptions_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rbTimedOptions.CheckedChanged
        If rbTimedOptions.Checked Then
            cbRecordingInterval.Enabled = True
            ' Selecting timed mode with no interval chosen defaults to the first entry, so a
            ' selection is always present.
            If cbRecordingInterval.SelectedIndex = -1 Then
                cbRecordingInterval.SelectedIndex = 0
            End If
        Else
            cbRecordingInterval.Enabled = False
            rbTimedOptions.BackColor = Color.FromArgb(217, 231, 242)
            rbTimedOptions.ForeColor = Color.Black
        End If
    End Sub

    Private Sub rbRspCrv_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rbRspCrv.CheckedChanged
        If rbRspCrv.Checked Then
            cbRspFile.Enabled = True
            ' The first script is picked only when the list has items; setting index 0 on an empty
            ' combo box would throw.
            If cbRspFile.SelectedIndex = -1 AndAlso cbRspFile.Items.Count > 0 Then
                cbRspFile.SelectedIndex = 0
            End If
        Else
            cbRspFile.Enabled = False
            rbRspCrv.BackColor = Color.FromArgb(217, 231, 242)
            rbRspCrv.ForeColor = Color.Black

        End If
    End Sub

    ''' <summary>
    ''' Switching to internal storage re-reads that folder and greys out btn7, whose F7 rescan
    ''' applies only to USB storage.
    ''' </summary>
    Private Sub rbUI_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rbUI.CheckedChanged
        Dim lFolder As String = ""
        If rbUI.Checked Then
            btn7.ForeColor = SystemColors.Control
            mRecFolderPresent = GetDataFiles()
        Else
            rbUI.BackColor = Color.FromArgb(217, 231, 242)
            rbUI.ForeColor = Color.Black
        End If

    End Sub

    ''' <summary>
    ''' Switching to USB storage re-reads its folder, which also tests whether a drive is present.
    ''' It then enables btn7 so the user can rescan with F7.
    ''' </summary>
    Private Sub rbStorageCard_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rbStorageCard.CheckedChanged
        If rbStorageCard.Checked Then
            mRecFolderPresent = GetDataFiles()
            btn7.Enabled = True
            btn7.ForeColor = Color.White
        Else
            rbStorageCard.BackColor = Color.FromArgb(217, 231, 242)
            rbStorageCard.ForeColor = Color.Black

        End If


    End Sub

    ''' <summary>
    ''' Returns False, after telling the user why, when the name box is empty or when folder label
    ''' plus name plus ".xml" already exists. The check relies on lbFolderName.Text ending in a
    ''' backslash, as the folders set by GetDataFiles and GetDataFileList do.
    ''' </summary>
    Private Function FormValidated() As Boolean
        Dim lOk As Boolean = True

        If lOk Then
            Dim lFilename As String = tbStartRec.Text
            If lFilename.Length = 0 Then
                Dim lNoInputDlg As OKDlg = New OKDlg("Unable to start recording. No filename specified.", "CIRAS-3")
                lNoInputDlg.ShowDialog()
                lOk = False
            Else
                Dim lDataFile As String = lFilename & ".xml"
                Dim lIsFilepresent As Boolean
                lIsFilepresent = File.Exists(lbFolderName.Text & lDataFile)
                If lIsFilepresent Then
                    Dim lFileExists As OKDlg = New OKDlg("File: " & lDataFile & vbCrLf & " already exists.  Please select a different number.", "CIRAS-3")
                    lFileExists.ShowDialog()
                    lOk = False
                End If
            End If

        End If
        Return lOk
    End Function

    ''' <summary>
    ''' Works like GetDataFiles but for a given root. It appends the data subfolder, creates it if
    ''' missing, lists its XML files and proposes the next free name. Returns True only when the
    ''' folder exists; any exception is logged and gives False.
    ''' </summary>
    Public Function GetDataFileList(ByVal fp As String) As Boolean
        Dim result As Boolean = False
        Dim allFiles As String() = Nothing

        Try
            Dim lNow As Date = Now

            fp &= "\Ciras3\Data\"
            If Not Directory.Exists(fp) Then
                Directory.CreateDirectory(fp)
            End If

            If Directory.Exists(fp) Then
                allFiles = Directory.GetFiles(fp, "*.xml")
                lbFolderName.Text = fp
                lboxFiles.Items.Clear()

                Array.Sort(allFiles)
                For Each lFileItem In allFiles
                    lboxFiles.Items.Add(Path.GetFileName(lFileItem))

                Next

                Dim extension As Integer = 0
                Dim filename As String = String.Format("C3{0}", gCirasSN)
                ' The proposed name is "C3", the serial, today's date as yyyyMMdd and a two-digit
                ' sequence. The loop raises the sequence until no such .xml file exists, stopping
                ' at 9999. For example, if _00 and _01 exist, the suggestion ends in _02; past 99
                ' the d2 format widens to three digits.
                filename = filename & "_" & lNow.ToString("yyyyMMdd") & "_" & extension.ToString("d2")
                While (File.Exists(String.Concat(fp, filename, ".xml"))) AndAlso (extension < 9999)

                    extension += 1
                    filename = "C3" & gCirasSN & "_" & lNow.ToString("yyyyMMdd") & "_" & extension.ToString("d2")
                End While

                tbStartRec.Text = filename
                result = True
            End If
        Catch lError As Exception
            LogFile.DebugLogWriteLine("Exception populating data list: " & lError.Message, ETrace.eShowErrors)
        End Try
        Return result

    End Function

    ''' <summary>
    ''' Refreshes the list for the selected storage and returns whether its data folder exists or
    ''' was created. It clears the list and name box first, so after a failure they show only an
    ''' explanatory entry. The internal folder is created on demand. For USB, a drive counts as
    ''' present when the native disk-space query reports a non-zero total size; a throwing call
    ''' counts as zero.
    ''' </summary>
    Public Function GetDataFiles() As Boolean
        Dim lDirName As String
        Dim lDataFilePresent As Boolean = False
        Dim allFiles As String() = Nothing

        lboxFiles.Items.Clear()
        tbStartRec.Text = ""

        '' make sure back subfolder is present
        If (rbUI.Checked = True) Then
            lDirName = "\Flash Disk\Ciras3\Data\"
            Try
                If Not Directory.Exists(lDirName) Then
                    Directory.CreateDirectory(lDirName)
                End If
                lDataFilePresent = True
            Catch ex As Exception
                lDataFilePresent = False
            End Try
        Else
            lDirName = gExtDrivePrefix & "\Ciras3\Data\"

            Dim lFreeBytesAvailable As Long
            Dim lTotalNumberOfBytes As Long
            Dim lTotalNumberOfFreeBytes As Long

            Try
                Dim lCurDriveName As String = "\USB Storage"
                NativeAPI.GetDiskFreeSpaceEx(lCurDriveName, lFreeBytesAvailable, lTotalNumberOfBytes, lTotalNumberOfFreeBytes)
            Catch ex As Exception
                lTotalNumberOfBytes = 0
            End Try

            If lTotalNumberOfBytes > 0 Then
                '' make sure back up folder is present
                Try
                    If Not Directory.Exists(lDirName) Then
                        Directory.CreateDirectory(lDirName)
                    End If
                    lDataFilePresent = True
                Catch ex As Exception
                    LogFile.DebugLogWriteLine("Exception creating data folder: " & ex.Message, ETrace.eShowErrors)
                    lboxFiles.Items.Add("Problem creating data folder on USB flash drive")
                    gMainForm.QueStatus("Error: Problem creating data folder on USB flash drive", 2)
                    lDataFilePresent = False
                End Try
            Else
                lboxFiles.Items.Add("USB Flash Drive Not Detected")
                lDataFilePresent = False
            End If
        End If

        ' Placeholder text is added when the folder is empty, so the list always holds at least
        ' one item here and the last one can be selected.
        If lDataFilePresent Then
            lbFolderName.Text = lDirName

            allFiles = Directory.GetFiles(lDirName, "*.xml")
            If allFiles.Length = 0 Then
                lboxFiles.Items.Add("No data files found")
            Else
                Array.Sort(allFiles)

                For Each lFileItem In allFiles
                    lboxFiles.Items.Add(Path.GetFileName(lFileItem))
                Next
            End If
            lboxFiles.SelectedIndex = lboxFiles.Items.Count - 1

            ' Runs the same next-free-name search as GetDataFileList, against the folder just
            ' listed.
            Dim extension As Integer = 0
            Dim filename As String = "C3" & gCirasSN
            Dim lNow As Date = Now()

            filename = filename & "_" & lNow.ToString("yyyyMMdd") & "_" & extension.ToString("d2")
            While (File.Exists(String.Concat(lDirName, filename, ".xml"))) AndAlso (extension < 9999)

                extension += 1
                filename = "C3" & gCirasSN & "_" & lNow.ToString("yyyyMMdd") & "_" & extension.ToString("d2")

            End While

            tbStartRec.Text = filename
        End If

        Return lDataFilePresent
    End Function


    ''' <summary>
    ''' Shows the transfer dialog modally and disposes it once it closes; the F6 caller then rescans
    ''' the data folder.
    ''' </summary>
    Private Sub DoTransferButton()
        Dim result As DialogResult
        Dim lTransDlg As TransferFileDialog

        lTransDlg = New TransferFileDialog()
        result = lTransDlg.ShowDialog()

        If result = Windows.Forms.DialogResult.OK Then
        End If
        lTransDlg.Dispose()
    End Sub


    ''' <summary>
    ''' Keeps mResponseFile in step with the combo box so UpdateResponseScriptCombobox can restore
    ''' the choice after a rebuild.
    ''' </summary>
    Private Sub cbRspFile_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cbRspFile.SelectedIndexChanged
        mResponseFile = cbRspFile.SelectedItem
    End Sub

    Private Sub cbRecordingInterval_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cbRecordingInterval.SelectedIndexChanged

    End Sub


    ''' <summary>
    ''' A focused radio is highlighted with the caption colour and white text. The LostFocus
    ''' handlers below restore the fixed background colour and black text that the CheckedChanged
    ''' handlers also use.
    ''' </summary>
    Private Sub rbManualRecording_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles rbManualRecording.GotFocus
        rbManualRecording.BackColor = SystemColors.ActiveCaption
        rbManualRecording.ForeColor = Color.White
    End Sub

    Private Sub rbTimedOptions_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles rbTimedOptions.GotFocus
        rbTimedOptions.BackColor = SystemColors.ActiveCaption
        rbTimedOptions.ForeColor = Color.White
    End Sub

    Private Sub rbRspCrv_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles rbRspCrv.GotFocus
        rbRspCrv.BackColor = SystemColors.ActiveCaption
        rbRspCrv.ForeColor = Color.White
    End Sub

    Private Sub rbUI_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles rbUI.GotFocus
        rbUI.BackColor = SystemColors.ActiveCaption
        rbUI.ForeColor = Color.White
    End Sub

    Private Sub rbStorageCard_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles rbStorageCard.GotFocus
        rbStorageCard.BackColor = SystemColors.ActiveCaption
        rbStorageCard.ForeColor = Color.White
    End Sub
    Private Sub rbManualRecording_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles rbManualRecording.LostFocus
        rbManualRecording.BackColor = Color.FromArgb(217, 231, 242)
        rbManualRecording.ForeColor = Color.Black
    End Sub

    Private Sub rbTimedOptions_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles rbTimedOptions.LostFocus
        rbTimedOptions.BackColor = Color.FromArgb(217, 231, 242)
        rbTimedOptions.ForeColor = Color.Black
    End Sub

    Private Sub rbRspCrv_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles rbRspCrv.LostFocus
        rbRspCrv.BackColor = Color.FromArgb(217, 231, 242)
        rbRspCrv.ForeColor = Color.Black
    End Sub

    Private Sub rbUI_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles rbUI.LostFocus
        rbUI.BackColor = Color.FromArgb(217, 231, 242)
        rbUI.ForeColor = Color.Black
    End Sub

    Private Sub rbStorageCard_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles rbStorageCard.LostFocus
        rbStorageCard.BackColor = Color.FromArgb(217, 231, 242)
        rbStorageCard.ForeColor = Color.Black
    End Sub
End Class
