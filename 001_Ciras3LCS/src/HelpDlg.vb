''' <summary>
''' Shows the instrument's HTML help pages in an embedded browser, picking the page set from a
''' topic, and doubles as a viewer for the status log and an About box. The Topic setter fixes how
''' many pages a topic has. The Load handler then maps the topic to a file-name root and opens the
''' first page. After that, AllKeyDown uses the same root and page count for F3/F4 paging, F5
''' switches between help and the queued status messages, F2 builds the version report, and F1
''' closes the dialog. Topic must be set before the form loads, because Load reads both the topic
''' and the page count only once.
''' </summary>
Public Class HelpDlg
    ''' <summary>
    ''' Values run from 0 in declaration order. A new value needs a case in the Topic setter, or it
    ''' gets one page, and a case in the Load handler, or it opens the welcome page.
    ''' </summary>
    Enum ETopics
        eDefault = 0                'default is eHelp
        eWelcome
        eStdData                    'not to be used
        eStdData_AO
        eStdData_I                  'not used
        eStdData_GE                 'Gas Exchange
        eStdData_GE_INS             'Gas Exchange the instant number display numbers are highlighted
        eStdData_CF
        eStdData_CPY
        eStdData_SRC
        eCustom
        eGraph
        eCalibrations
        eControlOptions             'control options from LH menu
        eControlOptions_SRC_CPY     'Source and Copy Chamber Control
        eGlobalSettings             'not to be used
        eGlobalSettings_AO          'air ozone settings
        eGlobalSettings_GE          'gas exchange settings
        eGlobalSettings_GECF        'gas exchange & chamber flux
        eGlobalSettings_CF          'chamber flux settings
        eGlobalSettings_CPY
        eGlobalSettings_SRC
        eOperations		            'overview file to be used
        eCheckCal
        eMidC
        eMaxC
        eDiags
        eRecal
        eRecording
        eSetGraph                   'changing settings on the graph display
        eSetCustom
        '
        'the following topics have been added or modified for CIRAS-3 software
        '
        eViewSavedData             'navigated via the operations ltrr icons
        eClockSet                  'same as operations ltrr icon
        eCFMSettings_CF            'CFM Record Chamber Flux settings dlg
        eCFMSettings_GECF          'CFM Record Gas Exch & Chamber Flux settings dlg
        '
        eCFMControls               'NEW Topic 2010-11-10
        eHelp                      'Added for ReadMe, etc. pages
        eScripts                   'Added 2011-03-24
        eTransferFiles             'Added 2011-03-24
        eStoredDB                  'Added 2011-06-21
        eFwUpgrade                 'Added 2012-09-24
        eLEDCalibration            'Added 2014-07-18
        ePARCalibration            'Added 2014-09-11
    End Enum
    ''' <summary>
    ''' One-based index of the page on show. Load resets it to 1, and F3/F4 keep it between 1 and
    ''' mPages.
    ''' </summary>
    Private mCurrentPage As Integer
    ''' <summary>
    ''' Number of pages for the current topic. When it is 1, the file is opened by its root name
    ''' with no page suffix, and the paging buttons are hidden.
    ''' </summary>
    Private mPages As Integer = 1
    Private mTopic As ETopics
    ''' <summary>
    ''' Setting the topic only records it and its page count. The page is chosen and opened in the
    ''' Load handler, so changing Topic after the form has loaded does not change what is shown.
    ''' </summary>
    Public Property Topic() As ETopics
        Get
            Return mTopic
        End Get
        Set(ByVal pNewValue As ETopics)
            mTopic = pNewValue
            ' Any topic not listed here, for example eDiags-free ones such as eCheckCal, counts as
            ' a single page. Listed topics get numbered files from _1 up to the count given.
            Select Case mTopic
                Case ETopics.eDiags
                    mPages = 12
                Case ETopics.eCFMSettings_GECF, _
                ETopics.eScripts
                    mPages = 4
                Case ETopics.eCalibrations, _
                ETopics.eRecal, _
                ETopics.eStoredDB
                    mPages = 3
                Case ETopics.eStdData, _
                ETopics.eGlobalSettings_CF, _
                ETopics.eSetGraph, _
                ETopics.eCFMSettings_CF
                    mPages = 2
                Case ETopics.eRecording, _
                ETopics.eTransferFiles, _
                ETopics.ePARCalibration
                    mPages = 2
                Case ETopics.eGlobalSettings_GE, _
                ETopics.eGlobalSettings_GECF
                    mPages = 6
                Case ETopics.eDefault, _
                ETopics.eFwUpgrade
                    mPages = 1
                Case Else
                    mPages = 1
            End Select
        End Set
    End Property
    ''' <summary>
    ''' Placed between gAppPath and the file name to build the full path, e.g. gAppPath &amp;
    ''' "\Help\" &amp; "CIRAS3_Diagnostics_1" &amp; ".htm".
    ''' </summary>
    Private Const mHelpsubpath As String = "\Help\"
    ''' <summary>
    ''' Set by the Load handler and reused by F3/F4, which append "_" and the page number to it.
    ''' </summary>
    Private mHelpfilenameRoot As String = ""
    ''' <summary>
    ''' True while the help browser is showing and False while the log list is showing. F5 flips it.
    ''' </summary>
    Private mToggleHelp As Boolean = True
    ''' <summary>
    ''' Uses the default topic, which has one page and opens the welcome file.
    ''' </summary>
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Topic = ETopics.eDefault

    End Sub
    ''' <summary>
    ''' Sets the topic through the property, so the page count is fixed before Load runs.
    ''' </summary>
    Public Sub New(ByVal aTopic As ETopics)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Topic = aTopic
    End Sub

    Private Sub HelpDlg_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim lHelpfilename As String = ""
        Dim lHelpFullPath As String = ""
        ' The browser takes no focus and no shortcuts, so pages change only through F3 and F4.
        Me.WebBrowser1.TabStop = False
        Me.WebBrowser1.WebBrowserShortcutsEnabled = False
        ' The designed list runs 33 px past the form's bottom, which would hide its last lines.
        Me.lbLog.Height = Me.ClientSize.Height - Me.lbLog.Top

        ' Some roots already end in "_1" but have one page. For example, eControlOptions opens
        ' CIRAS3_Controls_1.htm, and F3/F4 are hidden for it.
        Select Case mTopic
            Case ETopics.eCalibrations
                mHelpfilenameRoot = "CIRAS3_Operations_Cal"
            Case ETopics.eCheckCal
                mHelpfilenameRoot = "CIRAS3_CheckCalibration"
            Case ETopics.eControlOptions
                mHelpfilenameRoot = "CIRAS3_Controls_1"
            Case ETopics.eControlOptions_SRC_CPY
                mHelpfilenameRoot = "CIRAS3_Controls_SRC_CPY_1"
            Case ETopics.eDiags
                mHelpfilenameRoot = "CIRAS3_Diagnostics"
            Case ETopics.eGlobalSettings
                mHelpfilenameRoot = "CIRAS3_Settings"
            Case ETopics.eGlobalSettings_AO
                mHelpfilenameRoot = "CIRAS3_Settings_AO_1"
            Case ETopics.eGlobalSettings_GE
                mHelpfilenameRoot = "CIRAS3_Settings_GE"
            Case ETopics.eGlobalSettings_GECF
                mHelpfilenameRoot = "CIRAS3_Settings_GECF"
            Case ETopics.eGlobalSettings_CF
                mHelpfilenameRoot = "CIRAS3_Settings_CF"
            Case ETopics.eGlobalSettings_CPY
                mHelpfilenameRoot = "CIRAS3_Settings_Closed_CPY_1"
            Case ETopics.eGlobalSettings_SRC
                mHelpfilenameRoot = "CIRAS3_Settings_Closed_SRC_1"
            Case ETopics.eMaxC
                mHelpfilenameRoot = "CIRAS3_MaxCCalibration"
            Case ETopics.eMidC
                mHelpfilenameRoot = "CIRAS3_MidCCalibration"
            Case ETopics.eOperations
                mHelpfilenameRoot = "CIRAS3_Operations_1"
            Case ETopics.eRecal
                mHelpfilenameRoot = "CIRAS3_ReCalibration"
            Case ETopics.eRecording
                mHelpfilenameRoot = "CIRAS3_Operations_Rec"
            Case ETopics.eStdData
                mHelpfilenameRoot = "CIRAS3_NumericView"
            Case ETopics.eStdData_AO
                mHelpfilenameRoot = "CIRAS3_NumView_AO_1"
            Case ETopics.eStdData_I
                mHelpfilenameRoot = "CIRAS3_NumericView"
            Case ETopics.eStdData_GE
                mHelpfilenameRoot = "CIRAS3_NumView_GE_1"
            Case ETopics.eStdData_GE_INS
                mHelpfilenameRoot = "CIRAS3_NumView_IR_1"
            Case ETopics.eStdData_CF
                mHelpfilenameRoot = "CIRAS3_NumView_CF_1"
            Case ETopics.eStdData_CPY
                mHelpfilenameRoot = "CIRAS3_NumView_CPY_1"
            Case ETopics.eStdData_SRC
                mHelpfilenameRoot = "CIRAS3_NumView_SRC_1"
            Case ETopics.eCustom
                mHelpfilenameRoot = "CIRAS3_Custom_1"
            Case ETopics.eGraph
                mHelpfilenameRoot = "CIRAS3_Graph_1"

            Case ETopics.eSetGraph
                mHelpfilenameRoot = "CIRAS3_GraphSet"
            Case ETopics.eSetCustom
                mHelpfilenameRoot = "CIRAS3_SetCustom_1"
            Case ETopics.eWelcome
                mHelpfilenameRoot = "CIRAS3_Welcome"
                '
                'new topics, 2009-02-24
                '
            Case ETopics.eViewSavedData
                mHelpfilenameRoot = "CIRAS3_Operations_VS_1"
            Case ETopics.eClockSet
                mHelpfilenameRoot = "CIRAS3_Operations_Clock_1"
            Case ETopics.eCFMSettings_CF
                mHelpfilenameRoot = "CIRAS3_Settings_CFM_Rec_CF"
            Case ETopics.eCFMSettings_GECF
                mHelpfilenameRoot = "CIRAS3_Settings_CFM_Rec_GECF"
                '
                'new topics, 2010-11-09
                '
            Case ETopics.eCFMControls
                mHelpfilenameRoot = "CIRAS3_CFMControls"
                '
                'new topics, 2011-03-24
                '
            Case ETopics.eScripts
                mHelpfilenameRoot = "CIRAS3_ResponseScripts"
            Case ETopics.eTransferFiles
                mHelpfilenameRoot = "CIRAS3_TransferFiles"
                '
                'new topics, 2011-06-21
                '
            Case ETopics.eStoredDB
                mHelpfilenameRoot = "CIRAS3_StoredDB"
            Case ETopics.eFwUpgrade
                mHelpfilenameRoot = "CIRAS3_UpgradeFW"
            Case ETopics.eLEDCalibration
                mHelpfilenameRoot = "CIRAS3_LEDCal"
            Case ETopics.ePARCalibration
                mHelpfilenameRoot = "CIRAS3_PARCal"
            Case ETopics.eHelp, ETopics.eDefault
                mHelpfilenameRoot = "CIRAS3_Welcome"
            Case Else
                mHelpfilenameRoot = "CIRAS3_Welcome"
        End Select
        ' A multi-page topic starts at its first file. For example, eDiags has 12 pages and opens
        ' CIRAS3_Diagnostics_1.htm, while eCheckCal has 1 page and opens
        ' CIRAS3_CheckCalibration.htm.
        lHelpfilename = mHelpfilenameRoot
        If mPages > 1 Then lHelpfilename &= "_1"

        ' Building the Uri throws when the path cannot be parsed as an absolute URI. The error is
        ' logged and queued as a status message instead of stopping the dialog.
        Try
            lHelpFullPath = gAppPath & mHelpsubpath & lHelpfilename & ".htm"
            Me.WebBrowser1.Navigate(New System.Uri(lHelpFullPath))
        Catch ex As Exception
            LogFile.DebugLogWriteLine("HelpDlg.Load: exception " & ex.Message, ETrace.eShowErrors)
            gMainForm.QueStatus("Problem with help file " & lHelpFullPath, 0)
        End Try

        ' The F3/F4 buttons appear only when there is more than one page to move through.
        If mPages > 1 Then
            btnF3.Visible = True
            btnF4.Visible = True
        Else
            btnF3.Visible = False
            btnF4.Visible = False
        End If
        ' Focus goes to the hidden log list so that key presses reach the form's handlers rather
        ' than the browser.
        mCurrentPage = 1
        lbLog.Focus()
        ' Sends a single "v" character to the instrument when the main form's serial port is open.
        ' Nothing here reads a reply.
        If gMainForm.SerialPort1.IsOpen Then
            gMainForm.SerialPort1.Write("v")
            LogFile.DebugLogWriteLine("sending raw v", ETrace.eShowAll)
        End If
    End Sub
    ''' <summary>
    ''' The form previews every key (KeyPreview) and handles the function keys, so they work once whichever
    ''' control has focus; the other keys go on to the log list.
    ''' </summary>
    Private Sub HelpDlg_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' KeyData includes modifier bits, so Shift+F3 or Ctrl+F4 falls outside F1 to F8. Such keys
        ' are not marked handled, and AllKeyDown matches no case for them.
        e.Handled = e.KeyData >= Keys.F1 AndAlso e.KeyData <= Keys.F8
        AllKeyDown(e.KeyData)
    End Sub
    ''' <summary>
    ''' The list only receives keys the form left unhandled. These reach AllKeyDown a second time
    ''' but match none of its cases.
    ''' </summary>
    Private Sub lbLog_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lbLog.KeyDown
        AllKeyDown(e.KeyData)
    End Sub
    ''' <summary>
    ''' Every key action runs here, whether it came from the form preview or from the log list.
    ''' </summary>
    Private Sub AllKeyDown(ByVal aKey As System.Windows.Forms.Keys)
        Select Case aKey
            Case Keys.F1
                ' Setting DialogResult closes the form when it was opened with ShowDialog.
                Me.DialogResult = Windows.Forms.DialogResult.Cancel
            Case Keys.F2
                ' Serial numbers are padded to four digits, so a firmware serial of 27 shows as
                ' "C30027".
                Dim lSerInfo As String = ""
                lSerInfo = "SW Version Number:" & vbTab & "2.00" & vbCrLf
                lSerInfo &= "FW Version:" & vbTab & vbTab & gFwVersion & vbCrLf
                lSerInfo &= "Console Serial Number:" & vbTab & "C3" & gFwSN.ToString("D4") & vbCrLf
                lSerInfo &= vbCrLf
                lSerInfo &= "Air Version:" & vbTab & vbTab & gAirVersion & vbCrLf
                lSerInfo &= "Air Serial Number:" & vbTab & "C3F" & gAirSN.ToString("D4") & vbCrLf
                lSerInfo &= "IRGA Version:" & vbTab & vbTab & gIrgaVersion & vbCrLf
                lSerInfo &= "IRGA Serial Number:" & vbTab & "C3IE" & gIrgaSN.ToString("D4") & vbCrLf
                ' Accessory IDs 5 to 499 and the three CFM accessories report PLC details. Every
                ' other ID reports the PLC as not in use.
                Select Case gPersistantSettings.AccessoryId
                    Case 5 To 499, _
                        CirasLcsSettings.EAccId.e18CFM, _
                        CirasLcsSettings.EAccId.e18x25CFM, _
                        CirasLcsSettings.EAccId.e7x25CFM
                        lSerInfo &= "PLC Version:" & vbTab & vbTab & gPlcVersion & vbCrLf
                        lSerInfo &= "PLC Serial Number:" & vbTab & "PLC3" & gPlcSN.ToString("D4") & vbCrLf
                    Case Else
                        lSerInfo &= "PLC Version:" & vbTab & vbTab & "not in use" & vbCrLf
                        lSerInfo &= "PLC Serial Number:" & vbTab & "not in use" & vbCrLf
                End Select
                lSerInfo &= vbCrLf
                lSerInfo &= "Example Instruments, Springfield, USA"
                Dim lAboutDlg As New AboutDlg(lSerInfo, "About CIRAS-3")
                lAboutDlg.ShowDialog()
            Case Keys.F3
                ' Stops at page 1, so repeated F3 presses on the first page do nothing.
                If mPages > 1 AndAlso mCurrentPage > 1 Then
                    mCurrentPage -= 1
                    Dim lHelpfilename As String = ""
                    Dim lHelpFullPath As String = ""
                    ' The page number is appended to the root. For example, going back from page 3
                    ' of CIRAS3_StoredDB opens CIRAS3_StoredDB_2.htm.
                    lHelpfilename = String.Format("{0}_{1}", mHelpfilenameRoot, mCurrentPage)
                    Try
                        lHelpFullPath = gAppPath & mHelpsubpath & lHelpfilename & ".htm"
                        Me.WebBrowser1.Navigate(New System.Uri(lHelpFullPath))
                    Catch ex As Exception
                        LogFile.DebugLogWriteLine("HelpDlg.PageUp: exception " & ex.Message, ETrace.eShowErrors)
                        gMainForm.QueStatus("Problem with help file " & lHelpFullPath, 0)
                    End Try
                End If
            Case Keys.F4
                ' Stops at the last page. With 6 pages for eGlobalSettings_GE, F4 on page 6 is
                ' ignored.
                If mPages > 1 AndAlso mCurrentPage < mPages Then
                    mCurrentPage += 1
                    Dim lHelpfilename As String = ""
                    Dim lHelpFullPath As String = ""
                    lHelpfilename = String.Format("{0}_{1}", mHelpfilenameRoot, mCurrentPage)
                    Try
                        lHelpFullPath = gAppPath & mHelpsubpath & lHelpfilename & ".htm"
                        Me.WebBrowser1.Navigate(New System.Uri(lHelpFullPath))
                    Catch ex As Exception
                        LogFile.DebugLogWriteLine("HelpDlg.PageDn: exception " & ex.Message, ETrace.eShowErrors)
                        gMainForm.QueStatus("Problem with help file " & lHelpFullPath, 0)
                    End Try
                End If
            Case Keys.F5   'if we add logger, main form KeyPointer was not changing
                ' Switches to the log view. The browser is hidden rather than reset, so the help
                ' page and current page number are kept for the return.
                If mToggleHelp Then
                    mToggleHelp = False
                    Me.Label1.Text = "Log"
                    Me.btn5.Text = "Display Help>"
                    Dim lLogText As String = ""
                    Dim lLogItems() As String
                    ' The log list is a snapshot of the status queue taken when F5 is pressed.
                    ' Messages queued later appear only after toggling away and back.
                    lLogItems = gStatusQue.ToArray
                    For Each lLogString As String In lLogItems
                        lLogText &= lLogString & vbCrLf
                    Next
                    Me.WebBrowser1.Visible = False
                    Me.lbLog.Visible = True
                    Me.lbLog.Items.Clear()
                    For Each lLogString As String In lLogItems
                        Me.lbLog.Items.Add(lLogString)
                    Next
                    ' Selects the newest entry so that it scrolls into view. With an empty queue
                    ' this sets -1, which leaves nothing selected.
                    Me.lbLog.SelectedIndex = Me.lbLog.Items.Count - 1
                    Me.lbLog.Focus()

                Else
                    mToggleHelp = True
                    Me.Label1.Text = "Help"
                    Me.btn5.Text = "Display Log>"
                    Me.lbLog.Visible = False
                    Me.WebBrowser1.Visible = True
                    Me.lbLog.Focus()
                End If

            ' The remaining function keys have no action here and only give the standard beep.
            Case Keys.F6, Keys.F7, Keys.F8
                NativeAPI.MessageBeep(-1)
        End Select
    End Sub

    Private Sub btnOK_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)

    End Sub

End Class
