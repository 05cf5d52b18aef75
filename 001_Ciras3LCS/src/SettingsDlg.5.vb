' Fills the settings dialog from the current settings object. When asked to, it rescans the
' settings folder for qualifying XML files, reloads the settings file, and rebuilds the
' application and configuration lists. On every call it then loads the accessory-specific input
' controls and shows one tab page that matches mSettings.AccessoryId. The accessory id drives
' three Select Case blocks in turn, so an id has to be handled consistently in all three for its
' list, controls and page to agree. Option Strict Off lets numeric settings and Object values from
' combo boxes be assigned to Text properties and string fields without explicit conversion.
Option Strict Off
Option Explicit On
Imports System
Partial Public Class SettingsDlg
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' With aUseFile True the full reload runs: the folder scan, the file read, and the application
    ''' and configuration lists. With False those steps are skipped, and only the per-accessory
    ''' controls and the tab page are refreshed from whatever mSettings already holds, so the caller
    ''' must have set AccessoryId and the related values first. Several branches also write back
    ''' into mSettings (Description, LightSourceMode, TpSensorMode, TpControlMode, ProbeType), so
    ''' calling this method can change the settings, not only display them.
    ''' </summary>
    Private Sub SetupControls(ByVal aUseFile As Boolean)

        ' Set per file during the scan and becomes True only when both expected elements are found
        ' in that file.
        Dim lAbbnormalEnd As Boolean = False
        ' Reset to a non-empty text before each file is read, so the non-empty test at the listing
        ' step passes whenever lAbbnormalEnd is True.
        Dim lException As String = ""
        ' Raised before any control is touched and lowered at the final statement, so it stays
        ' True while every list, selection and text below is being assigned; an exception leaving
        ' the method early skips the lowering.
        mSetupLoading = True
        ' Only ever sets the title; when Modified is False the label keeps whatever text it
        ' already had.
        If mSettings.Modified Then
            lblTitle.Text = "Settings Modified"
        End If
        If aUseFile Then
            ' The backing list and the combo are both emptied before the rescan, so entries are
            ' not duplicated across calls and their indexes are rebuilt in step.
            mSetInfoList.Clear()
            cbApplication.Items.Clear()
            ' Fallback scan folder, used when deriving or preparing the settings folder throws.
            Dim lDirectory As String = gAppPath
            Try
                ' The scan folder is the folder that holds the current settings file, so only
                ' files beside it are offered.
                lDirectory = System.IO.Path.GetDirectoryName(mSettings.SettingsFilePath)
                ' When that folder is missing it is created and a default settings file is written
                ' into it, so the scan and ReadSettingsFile below find at least that file.
                If Not System.IO.Directory.Exists(lDirectory) Then
                    'we have no files and the install didn't work because of permissions.
                    System.IO.Directory.CreateDirectory(lDirectory)
                    ' AccessoryId is set before ApplyDefaults and WriteSettingFile run, so both
                    ' act on the analyzer-only id eAO and the written file carries it.
                    mSettings.AccessoryId = CirasLcsSettings.EAccId.eAO
                    mSettings.ApplyDefaults()
                    mSettings.WriteSettingFile()
                End If
            Catch ex As Exception
                ' Any failure while creating the folder or writing the defaults is swallowed here;
                ' only the scan location changes to gAppPath, and SettingsFilePath stays as it
                ' was.
                lDirectory = gAppPath
            End Try

            ' GetFiles searches only the top level of the folder; subfolders are not scanned.
            Dim lFiles As String() = IO.Directory.GetFiles(lDirectory, "*.xml")
            ' Sorting the full paths fixes the order of mSetInfoList and therefore of the combo.
            ' All the paths share the same folder prefix, so the result is an order by file name
            ' under the default string comparer, for example A.xml before B.xml.
            Array.Sort(lFiles)
            For Each lFile As String In lFiles
                ' Both flags are reset for each file so that a result from the previous file
                ' cannot carry over.
                lAbbnormalEnd = False
                lException = "unexpected"
                Try
                    ' The reader reads only until the two elements are found, and the Using block
                    ' closes it before the entry is added, even when reading throws.
                    Using lRead As Xml.XmlReader = Xml.XmlReader.Create(lFile)
                        ' A file is listed only when it has a PelreZoCiras3 element with a
                        ' Ciras3Settings element inside it. Other XML files in the folder are
                        ' ignored.
                        If lRead.ReadToDescendant("PelreZoCiras3") Then
                            If lRead.ReadToDescendant("Ciras3Settings") Then
                                lAbbnormalEnd = True
                            End If
                        End If
                    End Using
                    ' An entry is added only for a file that passed the element check; a file that
                    ' was read but lacks the elements is skipped without logging.
                    If lAbbnormalEnd AndAlso lException <> "" Then
                        ' Location keeps the path exactly as GetFiles returned it; the matching
                        ' step below compares it only after GetFullPath.
                        Dim lDescFileInfo As New DescFileInfo
                        lDescFileInfo.Location = lFile
                        ' The display text is the bare file name, so a file named Leaf.xml is
                        ' listed as "Leaf".
                        lDescFileInfo.Description = System.IO.Path.GetFileNameWithoutExtension(lFile)
                        mSetInfoList.Add(lDescFileInfo)
                    End If
                Catch ex As Exception
                    ' A file that is not well-formed XML or cannot be opened throws inside the
                    ' Try. It is logged with its path and the loop moves on, so one bad file does
                    ' not stop the listing.
                    LogFile.DebugLogWriteLineTS("Exp " & ex.Message & " for file " & lFile, Globals.ETrace.eShowErrors)
                End Try
            Next

            ' Descriptions are added in list order, so combo index N refers to mSetInfoList item
            ' N; the selection loop below depends on that.
            For Each lDescFileInfo As DescFileInfo In mSetInfoList
                cbApplication.Items.Add(lDescFileInfo.Description)
            Next

            ' The settings are reloaded after the scan, so AccessoryId and every value used in the
            ' rest of the method come from the file when the read succeeds. On failure the problem
            ' is logged and shown in a modal dialog, and setup continues with whatever mSettings
            ' then holds.
            If Not mSettings.ReadSettingsFile(mSettings.SettingsFilePath) Then
                Dim lMessageString As String = "Problem with settings file: " & mSettings.SettingsFilePath
                LogFile.DebugLogWriteLine(lMessageString, Globals.ETrace.eShowErrors)
                ' ShowDialog blocks until the user closes the warning, so the rest of the setup
                ' waits for it.
                Dim aOKDlg As New OKDlg(lMessageString, "CIRAS-3 Warning")
                aOKDlg.ShowDialog()
            End If
            ' The match is an exact, case-sensitive comparison of the full paths. If no listed file
            ' matches, the selection and Description are left as they were.
            For lDx As Integer = 0 To mSetInfoList.Count - 1
                Dim lDescFileInfo As DescFileInfo = mSetInfoList.Item(lDx)
                ' GetFullPath is applied to both sides, so a relative form and an absolute form of
                ' the same path resolve to the same text before they are compared.
                If IO.Path.GetFullPath(lDescFileInfo.Location) = IO.Path.GetFullPath(mSettings.SettingsFilePath) Then
                    cbApplication.SelectedIndex = lDx
                    ' Description is overwritten with the file-name text of the matched entry,
                    ' which keeps the settings description in step with the selected combo entry.
                    mSettings.Description = CType(mSetInfoList.Item(lDx), DescFileInfo).Description
                End If
            Next

            ' The configuration list is rebuilt from scratch on each full reload. The outer Select
            ' picks the accessory family and the inner Select picks which member is preselected.
            ' Within a family every branch adds the same entries in the same order, and the
            ' selected index is the position of the current id in that order.
            cbConfiguration.Items.Clear()
            ' An id that no case below covers, such as the probe range, leaves the configuration
            ' combo empty with nothing selected.
            Select Case mSettings.AccessoryId
                Case CirasLcsSettings.EAccId.eAO
                    ' The analyzer-only family has a single entry, so index 0 is the only choice.
                    Select Case mSettings.AccessoryId
                        Case CirasLcsSettings.EAccId.eAO
                            cbConfiguration.Items.Add(New AccessoryObject("CIRAS-3 CO2/H2O Gas Analyzer", CirasLcsSettings.EAccId.eAO))
                            cbConfiguration.SelectedIndex = 0
                    End Select
                ' Worked case: for e18x25CFM the three window entries are added and index 1
                ' selects the second one, which carries that same id.
                Case CirasLcsSettings.EAccId.e18CFM, CirasLcsSettings.EAccId.e18x25CFM, CirasLcsSettings.EAccId.e7x25CFM
                    Select Case mSettings.AccessoryId
                        Case CirasLcsSettings.EAccId.e18CFM
                            cbConfiguration.Items.Add(New AccessoryObject("CFM-3 Measurement Only, 18 mm Window", CirasLcsSettings.EAccId.e18CFM))
                            cbConfiguration.Items.Add(New AccessoryObject("CFM-3 Measurement Only, 18x25 mm Window", CirasLcsSettings.EAccId.e18x25CFM))
                            cbConfiguration.Items.Add(New AccessoryObject("CFM-3 Measurement Only, 7x25 mm Window", CirasLcsSettings.EAccId.e7x25CFM))
                            cbConfiguration.SelectedIndex = 0
                        Case CirasLcsSettings.EAccId.e18x25CFM
                            cbConfiguration.Items.Add(New AccessoryObject("CFM-3 Measurement Only, 18 mm Window", CirasLcsSettings.EAccId.e18CFM))
                            cbConfiguration.Items.Add(New AccessoryObject("CFM-3 Measurement Only, 18x25 mm Window", CirasLcsSettings.EAccId.e18x25CFM))
                            cbConfiguration.Items.Add(New AccessoryObject("CFM-3 Measurement Only, 7x25 mm Window", CirasLcsSettings.EAccId.e7x25CFM))
                            cbConfiguration.SelectedIndex = 1
                        Case CirasLcsSettings.EAccId.e7x25CFM
                            cbConfiguration.Items.Add(New AccessoryObject("CFM-3 Measurement Only, 18 mm Window", CirasLcsSettings.EAccId.e18CFM))
                            cbConfiguration.Items.Add(New AccessoryObject("CFM-3 Measurement Only, 18x25 mm Window", CirasLcsSettings.EAccId.e18x25CFM))
                            cbConfiguration.Items.Add(New AccessoryObject("CFM-3 Measurement Only, 7x25 mm Window", CirasLcsSettings.EAccId.e7x25CFM))
                            cbConfiguration.SelectedIndex = 2
                    End Select
                ' Six entries: the three canopy ids, then the three soil ids. For eSRC1 the
                ' selected index is 3, the fourth entry.
                Case CirasLcsSettings.EAccId.eCPY4, CirasLcsSettings.EAccId.eCPY4STP1, CirasLcsSettings.EAccId.eCPY5, CirasLcsSettings.EAccId.eSRC1, CirasLcsSettings.EAccId.eSRC1STP1, CirasLcsSettings.EAccId.eSRC2
                    Select Case mSettings.AccessoryId
                        Case CirasLcsSettings.EAccId.eCPY4
                            cbConfiguration.Items.Add(New AccessoryObject("CPY-4 Canopy Assimilation Chamber", CirasLcsSettings.EAccId.eCPY4))
                            cbConfiguration.Items.Add(New AccessoryObject("CPY-4 Canopy Assimilation Chamber, STP-1", CirasLcsSettings.EAccId.eCPY4STP1))
                            cbConfiguration.Items.Add(New AccessoryObject("CPY-5 Canopy Assimilation Chamber", CirasLcsSettings.EAccId.eCPY5))
                            cbConfiguration.Items.Add(New AccessoryObject("SRC-1 Soil Respiration Chamber", CirasLcsSettings.EAccId.eSRC1))
                            cbConfiguration.Items.Add(New AccessoryObject("SRC-1 Soil Respiration Chamber, STP-1", CirasLcsSettings.EAccId.eSRC1STP1))
                            cbConfiguration.Items.Add(New AccessoryObject("SRC-2 Soil Respiration Chamber", CirasLcsSettings.EAccId.eSRC2))
                            cbConfiguration.SelectedIndex = 0
                        Case CirasLcsSettings.EAccId.eCPY4STP1
                            cbConfiguration.Items.Add(New AccessoryObject("CPY-4 Canopy Assimilation Chamber", CirasLcsSettings.EAccId.eCPY4))
                            cbConfiguration.Items.Add(New AccessoryObject("CPY-4 Canopy Assimilation Chamber, STP-1", CirasLcsSettings.EAccId.eCPY4STP1))
                            cbConfiguration.Items.Add(New AccessoryObject("CPY-5 Canopy Assimilation Chamber", CirasLcsSettings.EAccId.eCPY5))
                            cbConfiguration.Items.Add(New AccessoryObject("SRC-1 Soil Respiration Chamber", CirasLcsSettings.EAccId.eSRC1))
                            cbConfiguration.Items.Add(New AccessoryObject("SRC-1 Soil Respiration Chamber, STP-1", CirasLcsSettings.EAccId.eSRC1STP1))
                            cbConfiguration.Items.Add(New AccessoryObject("SRC-2 Soil Respiration Chamber", CirasLcsSettings.EAccId.eSRC2))
                            cbConfiguration.SelectedIndex = 1
                        Case CirasLcsSettings.EAccId.eCPY5
                            cbConfiguration.Items.Add(New AccessoryObject("CPY-4 Canopy Assimilation Chamber", CirasLcsSettings.EAccId.eCPY4))
                            cbConfiguration.Items.Add(New AccessoryObject("CPY-4 Canopy Assimilation Chamber, STP-1", CirasLcsSettings.EAccId.eCPY4STP1))
                            cbConfiguration.Items.Add(New AccessoryObject("CPY-5 Canopy Assimilation Chamber", CirasLcsSettings.EAccId.eCPY5))
                            cbConfiguration.Items.Add(New AccessoryObject("SRC-1 Soil Respiration Chamber", CirasLcsSettings.EAccId.eSRC1))
                            cbConfiguration.Items.Add(New AccessoryObject("SRC-1 Soil Respiration Chamber, STP-1", CirasLcsSettings.EAccId.eSRC1STP1))
                            cbConfiguration.Items.Add(New AccessoryObject("SRC-2 Soil Respiration Chamber", CirasLcsSettings.EAccId.eSRC2))
                            cbConfiguration.SelectedIndex = 2
                        Case CirasLcsSettings.EAccId.eSRC1
                            cbConfiguration.Items.Add(New AccessoryObject("CPY-4 Canopy Assimilation Chamber", CirasLcsSettings.EAccId.eCPY4))
                            cbConfiguration.Items.Add(New AccessoryObject("CPY-4 Canopy Assimilation Chamber, STP-1", CirasLcsSettings.EAccId.eCPY4STP1))
                            cbConfiguration.Items.Add(New AccessoryObject("CPY-5 Canopy Assimilation Chamber", CirasLcsSettings.EAccId.eCPY5))
                            cbConfiguration.Items.Add(New AccessoryObject("SRC-1 Soil Respiration Chamber", CirasLcsSettings.EAccId.eSRC1))
                            cbConfiguration.Items.Add(New AccessoryObject("SRC-1 Soil Respiration Chamber, STP-1", CirasLcsSettings.EAccId.eSRC1STP1))
                            cbConfiguration.Items.Add(New AccessoryObject("SRC-2 Soil Respiration Chamber", CirasLcsSettings.EAccId.eSRC2))
                            cbConfiguration.SelectedIndex = 3
                        Case CirasLcsSettings.EAccId.eSRC1STP1
                            cbConfiguration.Items.Add(New AccessoryObject("CPY-4 Canopy Assimilation Chamber", CirasLcsSettings.EAccId.eCPY4))
                            cbConfiguration.Items.Add(New AccessoryObject("CPY-4 Canopy Assimilation Chamber, STP-1", CirasLcsSettings.EAccId.eCPY4STP1))
                            cbConfiguration.Items.Add(New AccessoryObject("CPY-5 Canopy Assimilation Chamber", CirasLcsSettings.EAccId.eCPY5))
                            cbConfiguration.Items.Add(New AccessoryObject("SRC-1 Soil Respiration Chamber", CirasLcsSettings.EAccId.eSRC1))
                            cbConfiguration.Items.Add(New AccessoryObject("SRC-1 Soil Respiration Chamber, STP-1", CirasLcsSettings.EAccId.eSRC1STP1))
                            cbConfiguration.Items.Add(New AccessoryObject("SRC-2 Soil Respiration Chamber", CirasLcsSettings.EAccId.eSRC2))
                            cbConfiguration.SelectedIndex = 4
                        Case CirasLcsSettings.EAccId.eSRC2
                            cbConfiguration.Items.Add(New AccessoryObject("CPY-4 Canopy Assimilation Chamber", CirasLcsSettings.EAccId.eCPY4))
                            cbConfiguration.Items.Add(New AccessoryObject("CPY-4 Canopy Assimilation Chamber, STP-1", CirasLcsSettings.EAccId.eCPY4STP1))
                            cbConfiguration.Items.Add(New AccessoryObject("CPY-5 Canopy Assimilation Chamber", CirasLcsSettings.EAccId.eCPY5))
                            cbConfiguration.Items.Add(New AccessoryObject("SRC-1 Soil Respiration Chamber", CirasLcsSettings.EAccId.eSRC1))
                            cbConfiguration.Items.Add(New AccessoryObject("SRC-1 Soil Respiration Chamber, STP-1", CirasLcsSettings.EAccId.eSRC1STP1))
                            cbConfiguration.Items.Add(New AccessoryObject("SRC-2 Soil Respiration Chamber", CirasLcsSettings.EAccId.eSRC2))
                            cbConfiguration.SelectedIndex = 5
                    End Select
                ' eCFM is accepted by the outer case but has no inner case, so for eCFM the list
                ' stays empty and nothing is selected. Each of the six other ids selects its own
                ' position, from 0 to 5.
                Case CirasLcsSettings.EAccId.eCFM, CirasLcsSettings.EAccId.ePLC318CFM, CirasLcsSettings.EAccId.ePLC318x25CFM, CirasLcsSettings.EAccId.ePLC37x25CFM, CirasLcsSettings.EAccId.ePLC3B18x25CFM, CirasLcsSettings.EAccId.ePLC3B7x25CFM, CirasLcsSettings.EAccId.ePLC3B18CFM
                    Select Case mSettings.AccessoryId
                        Case CirasLcsSettings.EAccId.ePLC318CFM
                            cbConfiguration.Items.Add(New AccessoryObject("PLC3 Universal Leaf Cuvette, 18 mm Window, CFM-3", CirasLcsSettings.EAccId.ePLC318CFM))
                            cbConfiguration.Items.Add(New AccessoryObject("PLC3 Universal Leaf Cuvette, 18x25 mm Window, CFM-3", CirasLcsSettings.EAccId.ePLC318x25CFM))
                            cbConfiguration.Items.Add(New AccessoryObject("PLC3 Universal Leaf Cuvette, 7x25 mm Window, CFM-3", CirasLcsSettings.EAccId.ePLC37x25CFM))
                            cbConfiguration.Items.Add(New AccessoryObject("PLC3 Universal/Bryophyte Leaf Cuvette, 18 mm Window, CFM-3", CirasLcsSettings.EAccId.ePLC3B18CFM))
                            cbConfiguration.Items.Add(New AccessoryObject("PLC3 Universal/Bryophyte Leaf Cuvette, 18x25 mm Window, CFM-3", CirasLcsSettings.EAccId.ePLC3B18x25CFM))
                            cbConfiguration.Items.Add(New AccessoryObject("PLC3 Universal/Bryophyte Leaf Cuvette, 7x25 mm Window, CFM-3", CirasLcsSettings.EAccId.ePLC3B7x25CFM))
                            cbConfiguration.SelectedIndex = 0
                        Case CirasLcsSettings.EAccId.ePLC318x25CFM
                            cbConfiguration.Items.Add(New AccessoryObject("PLC3 Universal Leaf Cuvette, 18 mm Window, CFM-3", CirasLcsSettings.EAccId.ePLC318CFM))
                            cbConfiguration.Items.Add(New AccessoryObject("PLC3 Universal Leaf Cuvette, 18x25 mm Window, CFM-3", CirasLcsSettings.EAccId.ePLC318x25CFM))
                            cbConfiguration.Items.Add(New AccessoryObject("PLC3 Universal Leaf Cuvette, 7x25 mm Window, CFM-3", CirasLcsSettings.EAccId.ePLC37x25CFM))
                            cbConfiguration.Items.Add(New AccessoryObject("PLC3 Universal/Bryophyte Leaf Cuvette, 18 mm Window, CFM-3", CirasLcsSettings.EAccId.ePLC3B18CFM))
                            cbConfiguration.Items.Add(New AccessoryObject("PLC3 Universal/Bryophyte Leaf Cuvette, 18x25 mm Window, CFM-3", CirasLcsSettings.EAccId.ePLC3B18x25CFM))
                            cbConfiguration.Items.Add(New AccessoryObject("PLC3 Universal/Bryophyte Leaf Cuvette, 7x25 mm Window, CFM-3", CirasLcsSettings.EAccId.ePLC3B7x25CFM))
                            cbConfiguration.SelectedIndex = 1
                        Case CirasLcsSettings.EAccId.ePLC37x25CFM
                            cbConfiguration.Items.Add(New AccessoryObject("PLC3 Universal Leaf Cuvette, 18 mm Window, CFM-3", CirasLcsSettings.EAccId.ePLC318CFM))
                            cbConfiguration.Items.Add(New AccessoryObject("PLC3 Universal Leaf Cuvette, 18x25 mm Window, CFM-3", CirasLcsSettings.EAccId.ePLC318x25CFM))
                            cbConfiguration.Items.Add(New AccessoryObject("PLC3 Universal Leaf Cuvette, 7x25 mm Window, CFM-3", CirasLcsSettings.EAccId.ePLC37x25CFM))
                            cbConfiguration.Items.Add(New AccessoryObject("PLC3 Universal/Bryophyte Leaf Cuvette, 18 mm Window, CFM-3", CirasLcsSettings.EAccId.ePLC3B18CFM))
                            cbConfiguration.Items.Add(New AccessoryObject("PLC3 Universal/Bryophyte Leaf Cuvette, 18x25 mm Window, CFM-3", CirasLcsSettings.EAccId.ePLC3B18x25CFM))
                            cbConfiguration.Items.Add(New AccessoryObject("PLC3 Universal/Bryophyte Leaf Cuvette, 7x25 mm Window, CFM-3", CirasLcsSettings.EAccId.ePLC3B7x25CFM))
                            cbConfiguration.SelectedIndex = 2
                        Case CirasLcsSettings.EAccId.ePLC3B18CFM
                            cbConfiguration.Items.Add(New AccessoryObject("PLC3 Universal Leaf Cuvette, 18 mm Window, CFM-3", CirasLcsSettings.EAccId.ePLC318CFM))
                            cbConfiguration.Items.Add(New AccessoryObject("PLC3 Universal Leaf Cuvette, 18x25 mm Window, CFM-3", CirasLcsSettings.EAccId.ePLC318x25CFM))
                            cbConfiguration.Items.Add(New AccessoryObject("PLC3 Universal Leaf Cuvette, 7x25 mm Window, CFM-3", CirasLcsSettings.EAccId.ePLC37x25CFM))
                            cbConfiguration.Items.Add(New AccessoryObject("PLC3 Universal/Bryophyte Leaf Cuvette, 18 mm Window, CFM-3", CirasLcsSettings.EAccId.ePLC3B18CFM))
                            cbConfiguration.Items.Add(New AccessoryObject("PLC3 Universal/Bryophyte Leaf Cuvette, 18x25 mm Window, CFM-3", CirasLcsSettings.EAccId.ePLC3B18x25CFM))
                            cbConfiguration.Items.Add(New AccessoryObject("PLC3 Universal/Bryophyte Leaf Cuvette, 7x25 mm Window, CFM-3", CirasLcsSettings.EAccId.ePLC3B7x25CFM))
                            cbConfiguration.SelectedIndex = 3
                        Case CirasLcsSettings.EAccId.ePLC3B18x25CFM
                            cbConfiguration.Items.Add(New AccessoryObject("PLC3 Universal Leaf Cuvette, 18 mm Window, CFM-3", CirasLcsSettings.EAccId.ePLC318CFM))
                            cbConfiguration.Items.Add(New AccessoryObject("PLC3 Universal Leaf Cuvette, 18x25 mm Window, CFM-3", CirasLcsSettings.EAccId.ePLC318x25CFM))
                            cbConfiguration.Items.Add(New AccessoryObject("PLC3 Universal Leaf Cuvette, 7x25 mm Window, CFM-3", CirasLcsSettings.EAccId.ePLC37x25CFM))
                            cbConfiguration.Items.Add(New AccessoryObject("PLC3 Universal/Bryophyte Leaf Cuvette, 18 mm Window, CFM-3", CirasLcsSettings.EAccId.ePLC3B18CFM))
                            cbConfiguration.Items.Add(New AccessoryObject("PLC3 Universal/Bryophyte Leaf Cuvette, 18x25 mm Window, CFM-3", CirasLcsSettings.EAccId.ePLC3B18x25CFM))
                            cbConfiguration.Items.Add(New AccessoryObject("PLC3 Universal/Bryophyte Leaf Cuvette, 7x25 mm Window, CFM-3", CirasLcsSettings.EAccId.ePLC3B7x25CFM))
                            cbConfiguration.SelectedIndex = 4
                        Case CirasLcsSettings.EAccId.ePLC3B7x25CFM
                            cbConfiguration.Items.Add(New AccessoryObject("PLC3 Universal Leaf Cuvette, 18 mm Window, CFM-3", CirasLcsSettings.EAccId.ePLC318CFM))
                            cbConfiguration.Items.Add(New AccessoryObject("PLC3 Universal Leaf Cuvette, 18x25 mm Window, CFM-3", CirasLcsSettings.EAccId.ePLC318x25CFM))
                            cbConfiguration.Items.Add(New AccessoryObject("PLC3 Universal Leaf Cuvette, 7x25 mm Window, CFM-3", CirasLcsSettings.EAccId.ePLC37x25CFM))
                            cbConfiguration.Items.Add(New AccessoryObject("PLC3 Universal/Bryophyte Leaf Cuvette, 18 mm Window, CFM-3", CirasLcsSettings.EAccId.ePLC3B18CFM))
                            cbConfiguration.Items.Add(New AccessoryObject("PLC3 Universal/Bryophyte Leaf Cuvette, 18x25 mm Window, CFM-3", CirasLcsSettings.EAccId.ePLC3B18x25CFM))
                            cbConfiguration.Items.Add(New AccessoryObject("PLC3 Universal/Bryophyte Leaf Cuvette, 7x25 mm Window, CFM-3", CirasLcsSettings.EAccId.ePLC3B7x25CFM))
                            cbConfiguration.SelectedIndex = 5
                    End Select
                ' This family has ten entries, with eInsectChamber first and ePLC3WP last. Worked
                ' case: ePLC3B18 is the seventh entry, so its branch selects index 6, and ePLC3WP
                ' selects index 9.
                Case CirasLcsSettings.EAccId.ePLC318, CirasLcsSettings.EAccId.ePLC318x25, CirasLcsSettings.EAccId.ePLC37x25, CirasLcsSettings.EAccId.ePLC3B18, CirasLcsSettings.EAccId.ePLC3B18x25, CirasLcsSettings.EAccId.ePLC3B7x25, CirasLcsSettings.EAccId.ePLC3C, CirasLcsSettings.EAccId.ePLC3N, CirasLcsSettings.EAccId.ePLC3WP, CirasLcsSettings.EAccId.eInsectChamber
                    Select Case mSettings.AccessoryId
                        Case CirasLcsSettings.EAccId.eInsectChamber
                            cbConfiguration.Items.Add(New AccessoryObject("Insect Respiration", CirasLcsSettings.EAccId.eInsectChamber))
                            cbConfiguration.Items.Add(New AccessoryObject("PLC3 Conifer Leaf Cuvette", CirasLcsSettings.EAccId.ePLC3C))
                            cbConfiguration.Items.Add(New AccessoryObject("PLC3 Narrow Leaf Cuvette", CirasLcsSettings.EAccId.ePLC3N))
                            cbConfiguration.Items.Add(New AccessoryObject("PLC3 Universal Leaf Cuvette, 18 mm Window", CirasLcsSettings.EAccId.ePLC318))
                            cbConfiguration.Items.Add(New AccessoryObject("PLC3 Universal Leaf Cuvette, 18x25 mm Window", CirasLcsSettings.EAccId.ePLC318x25))
                            cbConfiguration.Items.Add(New AccessoryObject("PLC3 Universal Leaf Cuvette, 7x25 mm Window", CirasLcsSettings.EAccId.ePLC37x25))
                            cbConfiguration.Items.Add(New AccessoryObject("PLC3 Universal/Bryophyte Leaf Cuvette, 18 mm Window", CirasLcsSettings.EAccId.ePLC3B18))
                            cbConfiguration.Items.Add(New AccessoryObject("PLC3 Universal/Bryophyte Leaf Cuvette, 18x25 mm Window", CirasLcsSettings.EAccId.ePLC3B18x25))
                            cbConfiguration.Items.Add(New AccessoryObject("PLC3 Universal/Bryophyte Leaf Cuvette, 7x25 mm Window", CirasLcsSettings.EAccId.ePLC3B7x25))
                            cbConfiguration.Items.Add(New AccessoryObject("PLC3 Whole Plant Cuvette", CirasLcsSettings.EAccId.ePLC3WP))
                            cbConfiguration.SelectedIndex = 0
                        Case CirasLcsSettings.EAccId.ePLC3C
                            cbConfiguration.Items.Add(New AccessoryObject("Insect Respiration", CirasLcsSettings.EAccId.eInsectChamber))
                            cbConfiguration.Items.Add(New AccessoryObject("PLC3 Conifer Leaf Cuvette", CirasLcsSettings.EAccId.ePLC3C))
                            cbConfiguration.Items.Add(New AccessoryObject("PLC3 Narrow Leaf Cuvette", CirasLcsSettings.EAccId.ePLC3N))
                            cbConfiguration.Items.Add(New AccessoryObject("PLC3 Universal Leaf Cuvette, 18 mm Window", CirasLcsSettings.EAccId.ePLC318))
                            cbConfiguration.Items.Add(New AccessoryObject("PLC3 Universal Leaf Cuvette, 18x25 mm Window", CirasLcsSettings.EAccId.ePLC318x25))
                            cbConfiguration.Items.Add(New AccessoryObject("PLC3 Universal Leaf Cuvette, 7x25 mm Window", CirasLcsSettings.EAccId.ePLC37x25))
                            cbConfiguration.Items.Add(New AccessoryObject("PLC3 Universal/Bryophyte Leaf Cuvette, 18 mm Window", CirasLcsSettings.EAccId.ePLC3B18))
                            cbConfiguration.Items.Add(New AccessoryObject("PLC3 Universal/Bryophyte Leaf Cuvette, 18x25 mm Window", CirasLcsSettings.EAccId.ePLC3B18x25))
                            cbConfiguration.Items.Add(New AccessoryObject("PLC3 Universal/Bryophyte Leaf Cuvette, 7x25 mm Window", CirasLcsSettings.EAccId.ePLC3B7x25))
                            cbConfiguration.Items.Add(New AccessoryObject("PLC3 Whole Plant Cuvette", CirasLcsSettings.EAccId.ePLC3WP))
                            cbConfiguration.SelectedIndex = 1
                        Case CirasLcsSettings.EAccId.ePLC3N
                            cbConfiguration.Items.Add(New AccessoryObject("Insect Respiration", CirasLcsSettings.EAccId.eInsectChamber))
                            cbConfiguration.Items.Add(New AccessoryObject("PLC3 Conifer Leaf Cuvette", CirasLcsSettings.EAccId.ePLC3C))
                            cbConfiguration.Items.Add(New AccessoryObject("PLC3 Narrow Leaf Cuvette", CirasLcsSettings.EAccId.ePLC3N))
                            cbConfiguration.Items.Add(New AccessoryObject("PLC3 Universal Leaf Cuvette, 18 mm Window", CirasLcsSettings.EAccId.ePLC318))
                            cbConfiguration.Items.Add(New AccessoryObject("PLC3 Universal Leaf Cuvette, 18x25 mm Window", CirasLcsSettings.EAccId.ePLC318x25))
                            cbConfiguration.Items.Add(New AccessoryObject("PLC3 Universal Leaf Cuvette, 7x25 mm Window", CirasLcsSettings.EAccId.ePLC37x25))
                            cbConfiguration.Items.Add(New AccessoryObject("PLC3 Universal/Bryophyte Leaf Cuvette, 18 mm Window", CirasLcsSettings.EAccId.ePLC3B18))
                            cbConfiguration.Items.Add(New AccessoryObject("PLC3 Universal/Bryophyte Leaf Cuvette, 18x25 mm Window", CirasLcsSettings.EAccId.ePLC3B18x25))
                            cbConfiguration.Items.Add(New AccessoryObject("PLC3 Universal/Bryophyte Leaf Cuvette, 7x25 mm Window", CirasLcsSettings.EAccId.ePLC3B7x25))
                            cbConfiguration.Items.Add(New AccessoryObject("PLC3 Whole Plant Cuvette", CirasLcsSettings.EAccId.ePLC3WP))
                            cbConfiguration.SelectedIndex = 2
                        Case CirasLcsSettings.EAccId.ePLC318
                            cbConfiguration.Items.Add(New AccessoryObject("Insect Respiration", CirasLcsSettings.EAccId.eInsectChamber))
                            cbConfiguration.Items.Add(New AccessoryObject("PLC3 Conifer Leaf Cuvette", CirasLcsSettings.EAccId.ePLC3C))
                            cbConfiguration.Items.Add(New AccessoryObject("PLC3 Narrow Leaf Cuvette", CirasLcsSettings.EAccId.ePLC3N))
                            cbConfiguration.Items.Add(New AccessoryObject("PLC3 Universal Leaf Cuvette, 18 mm Window", CirasLcsSettings.EAccId.ePLC318))
                            cbConfiguration.Items.Add(New AccessoryObject("PLC3 Universal Leaf Cuvette, 18x25 mm Window", CirasLcsSettings.EAccId.ePLC318x25))
                            cbConfiguration.Items.Add(New AccessoryObject("PLC3 Universal Leaf Cuvette, 7x25 mm Window", CirasLcsSettings.EAccId.ePLC37x25))
                            cbConfiguration.Items.Add(New AccessoryObject("PLC3 Universal/Bryophyte Leaf Cuvette, 18 mm Window", CirasLcsSettings.EAccId.ePLC3B18))
                            cbConfiguration.Items.Add(New AccessoryObject("PLC3 Universal/Bryophyte Leaf Cuvette, 18x25 mm Window", CirasLcsSettings.EAccId.ePLC3B18x25))
                            cbConfiguration.Items.Add(New AccessoryObject("PLC3 Universal/Bryophyte Leaf Cuvette, 7x25 mm Window", CirasLcsSettings.EAccId.ePLC3B7x25))
                            cbConfiguration.Items.Add(New AccessoryObject("PLC3 Whole Plant Cuvette", CirasLcsSettings.EAccId.ePLC3WP))
                            cbConfiguration.SelectedIndex = 3
                        Case CirasLcsSettings.EAccId.ePLC318x25
                            cbConfiguration.Items.Add(New AccessoryObject("Insect Respiration", CirasLcsSettings.EAccId.eInsectChamber))
                            cbConfiguration.Items.Add(New AccessoryObject("PLC3 Conifer Leaf Cuvette", CirasLcsSettings.EAccId.ePLC3C))
                            cbConfiguration.Items.Add(New AccessoryObject("PLC3 Narrow Leaf Cuvette", CirasLcsSettings.EAccId.ePLC3N))
                            cbConfiguration.Items.Add(New AccessoryObject("PLC3 Universal Leaf Cuvette, 18 mm Window", CirasLcsSettings.EAccId.ePLC318))
                            cbConfiguration.Items.Add(New AccessoryObject("PLC3 Universal Leaf Cuvette, 18x25 mm Window", CirasLcsSettings.EAccId.ePLC318x25))
                            cbConfiguration.Items.Add(New AccessoryObject("PLC3 Universal Leaf Cuvette, 7x25 mm Window", CirasLcsSettings.EAccId.ePLC37x25))
                            cbConfiguration.Items.Add(New AccessoryObject("PLC3 Universal/Bryophyte Leaf Cuvette, 18 mm Window", CirasLcsSettings.EAccId.ePLC3B18))
                            cbConfiguration.Items.Add(New AccessoryObject("PLC3 Universal/Bryophyte Leaf Cuvette, 18x25 mm Window", CirasLcsSettings.EAccId.ePLC3B18x25))
                            cbConfiguration.Items.Add(New AccessoryObject("PLC3 Universal/Bryophyte Leaf Cuvette, 7x25 mm Window", CirasLcsSettings.EAccId.ePLC3B7x25))
                            cbConfiguration.Items.Add(New AccessoryObject("PLC3 Whole Plant Cuvette", CirasLcsSettings.EAccId.ePLC3WP))
                            cbConfiguration.SelectedIndex = 4
                        Case CirasLcsSettings.EAccId.ePLC37x25
                            cbConfiguration.Items.Add(New AccessoryObject("Insect Respiration", CirasLcsSettings.EAccId.eInsectChamber))
                            cbConfiguration.Items.Add(New AccessoryObject("PLC3 Conifer Leaf Cuvette", CirasLcsSettings.EAccId.ePLC3C))
                            cbConfiguration.Items.Add(New AccessoryObject("PLC3 Narrow Leaf Cuvette", CirasLcsSettings.EAccId.ePLC3N))
                            cbConfiguration.Items.Add(New AccessoryObject("PLC3 Universal Leaf Cuvette, 18 mm Window", CirasLcsSettings.EAccId.ePLC318))
                            cbConfiguration.Items.Add(New AccessoryObject("PLC3 Universal Leaf Cuvette, 18x25 mm Window", CirasLcsSettings.EAccId.ePLC318x25))
                            cbConfiguration.Items.Add(New AccessoryObject("PLC3 Universal Leaf Cuvette, 7x25 mm Window", CirasLcsSettings.EAccId.ePLC37x25))
                            cbConfiguration.Items.Add(New AccessoryObject("PLC3 Universal/Bryophyte Leaf Cuvette, 18 mm Window", CirasLcsSettings.EAccId.ePLC3B18))
                            cbConfiguration.Items.Add(New AccessoryObject("PLC3 Universal/Bryophyte Leaf Cuvette, 18x25 mm Window", CirasLcsSettings.EAccId.ePLC3B18x25))
                            cbConfiguration.Items.Add(New AccessoryObject("PLC3 Universal/Bryophyte Leaf Cuvette, 7x25 mm Window", CirasLcsSettings.EAccId.ePLC3B7x25))
                            cbConfiguration.Items.Add(New AccessoryObject("PLC3 Whole Plant Cuvette", CirasLcsSettings.EAccId.ePLC3WP))
                            cbConfiguration.SelectedIndex = 5
                        Case CirasLcsSettings.EAccId.ePLC3B18
                            cbConfiguration.Items.Add(New AccessoryObject("Insect Respiration", CirasLcsSettings.EAccId.eInsectChamber))
                            cbConfiguration.Items.Add(New AccessoryObject("PLC3 Conifer Leaf Cuvette", CirasLcsSettings.EAccId.ePLC3C))
                            cbConfiguration.Items.Add(New AccessoryObject("PLC3 Narrow Leaf Cuvette", CirasLcsSettings.EAccId.ePLC3N))
                            cbConfiguration.Items.Add(New AccessoryObject("PLC3 Universal Leaf Cuvette, 18 mm Window", CirasLcsSettings.EAccId.ePLC318))
                            cbConfiguration.Items.Add(New AccessoryObject("PLC3 Universal Leaf Cuvette, 18x25 mm Window", CirasLcsSettings.EAccId.ePLC318x25))
                            cbConfiguration.Items.Add(New AccessoryObject("PLC3 Universal Leaf Cuvette, 7x25 mm Window", CirasLcsSettings.EAccId.ePLC37x25))
                            cbConfiguration.Items.Add(New AccessoryObject("PLC3 Universal/Bryophyte Leaf Cuvette, 18 mm Window", CirasLcsSettings.EAccId.ePLC3B18))
                            cbConfiguration.Items.Add(New AccessoryObject("PLC3 Universal/Bryophyte Leaf Cuvette, 18x25 mm Window", CirasLcsSettings.EAccId.ePLC3B18x25))
                            cbConfiguration.Items.Add(New AccessoryObject("PLC3 Universal/Bryophyte Leaf Cuvette, 7x25 mm Window", CirasLcsSettings.EAccId.ePLC3B7x25))
                            cbConfiguration.Items.Add(New AccessoryObject("PLC3 Whole Plant Cuvette", CirasLcsSettings.EAccId.ePLC3WP))
                            cbConfiguration.SelectedIndex = 6
                        Case CirasLcsSettings.EAccId.ePLC3B18x25
                            cbConfiguration.Items.Add(New AccessoryObject("Insect Respiration", CirasLcsSettings.EAccId.eInsectChamber))
                            cbConfiguration.Items.Add(New AccessoryObject("PLC3 Conifer Leaf Cuvette", CirasLcsSettings.EAccId.ePLC3C))
                            cbConfiguration.Items.Add(New AccessoryObject("PLC3 Narrow Leaf Cuvette", CirasLcsSettings.EAccId.ePLC3N))
                            cbConfiguration.Items.Add(New AccessoryObject("PLC3 Universal Leaf Cuvette, 18 mm Window", CirasLcsSettings.EAccId.ePLC318))
                            cbConfiguration.Items.Add(New AccessoryObject("PLC3 Universal Leaf Cuvette, 18x25 mm Window", CirasLcsSettings.EAccId.ePLC318x25))
                            cbConfiguration.Items.Add(New AccessoryObject("PLC3 Universal Leaf Cuvette, 7x25 mm Window", CirasLcsSettings.EAccId.ePLC37x25))
                            cbConfiguration.Items.Add(New AccessoryObject("PLC3 Universal/Bryophyte Leaf Cuvette, 18 mm Window", CirasLcsSettings.EAccId.ePLC3B18))
                            cbConfiguration.Items.Add(New AccessoryObject("PLC3 Universal/Bryophyte Leaf Cuvette, 18x25 mm Window", CirasLcsSettings.EAccId.ePLC3B18x25))
                            cbConfiguration.Items.Add(New AccessoryObject("PLC3 Universal/Bryophyte Leaf Cuvette, 7x25 mm Window", CirasLcsSettings.EAccId.ePLC3B7x25))
                            cbConfiguration.Items.Add(New AccessoryObject("PLC3 Whole Plant Cuvette", CirasLcsSettings.EAccId.ePLC3WP))
                            cbConfiguration.SelectedIndex = 7
                        Case CirasLcsSettings.EAccId.ePLC3B7x25
                            cbConfiguration.Items.Add(New AccessoryObject("Insect Respiration", CirasLcsSettings.EAccId.eInsectChamber))
                            cbConfiguration.Items.Add(New AccessoryObject("PLC3 Conifer Leaf Cuvette", CirasLcsSettings.EAccId.ePLC3C))
                            cbConfiguration.Items.Add(New AccessoryObject("PLC3 Narrow Leaf Cuvette", CirasLcsSettings.EAccId.ePLC3N))
                            cbConfiguration.Items.Add(New AccessoryObject("PLC3 Universal Leaf Cuvette, 18 mm Window", CirasLcsSettings.EAccId.ePLC318))
                            cbConfiguration.Items.Add(New AccessoryObject("PLC3 Universal Leaf Cuvette, 18x25 mm Window", CirasLcsSettings.EAccId.ePLC318x25))
                            cbConfiguration.Items.Add(New AccessoryObject("PLC3 Universal Leaf Cuvette, 7x25 mm Window", CirasLcsSettings.EAccId.ePLC37x25))
                            cbConfiguration.Items.Add(New AccessoryObject("PLC3 Universal/Bryophyte Leaf Cuvette, 18 mm Window", CirasLcsSettings.EAccId.ePLC3B18))
                            cbConfiguration.Items.Add(New AccessoryObject("PLC3 Universal/Bryophyte Leaf Cuvette, 18x25 mm Window", CirasLcsSettings.EAccId.ePLC3B18x25))
                            cbConfiguration.Items.Add(New AccessoryObject("PLC3 Universal/Bryophyte Leaf Cuvette, 7x25 mm Window", CirasLcsSettings.EAccId.ePLC3B7x25))
                            cbConfiguration.Items.Add(New AccessoryObject("PLC3 Whole Plant Cuvette", CirasLcsSettings.EAccId.ePLC3WP))
                            cbConfiguration.SelectedIndex = 8
                        Case CirasLcsSettings.EAccId.ePLC3WP
                            cbConfiguration.Items.Add(New AccessoryObject("Insect Respiration", CirasLcsSettings.EAccId.eInsectChamber))
                            cbConfiguration.Items.Add(New AccessoryObject("PLC3 Conifer Leaf Cuvette", CirasLcsSettings.EAccId.ePLC3C))
                            cbConfiguration.Items.Add(New AccessoryObject("PLC3 Narrow Leaf Cuvette", CirasLcsSettings.EAccId.ePLC3N))
                            cbConfiguration.Items.Add(New AccessoryObject("PLC3 Universal Leaf Cuvette, 18 mm Window", CirasLcsSettings.EAccId.ePLC318))
                            cbConfiguration.Items.Add(New AccessoryObject("PLC3 Universal Leaf Cuvette, 18x25 mm Window", CirasLcsSettings.EAccId.ePLC318x25))
                            cbConfiguration.Items.Add(New AccessoryObject("PLC3 Universal Leaf Cuvette, 7x25 mm Window", CirasLcsSettings.EAccId.ePLC37x25))
                            cbConfiguration.Items.Add(New AccessoryObject("PLC3 Universal/Bryophyte Leaf Cuvette, 18 mm Window", CirasLcsSettings.EAccId.ePLC3B18))
                            cbConfiguration.Items.Add(New AccessoryObject("PLC3 Universal/Bryophyte Leaf Cuvette, 18x25 mm Window", CirasLcsSettings.EAccId.ePLC3B18x25))
                            cbConfiguration.Items.Add(New AccessoryObject("PLC3 Universal/Bryophyte Leaf Cuvette, 7x25 mm Window", CirasLcsSettings.EAccId.ePLC3B7x25))
                            cbConfiguration.Items.Add(New AccessoryObject("PLC3 Whole Plant Cuvette", CirasLcsSettings.EAccId.ePLC3WP))
                            cbConfiguration.SelectedIndex = 9
                    End Select
            End Select
        End If

        ' Runs on every call, whether or not the file was reloaded, and loads the input controls
        ' for the current accessory. Select Case takes the first case that matches, so an id that
        ' appears in two case lists is handled only by the earlier one.
        Select Case mSettings.AccessoryId

            Case CirasLcsSettings.EAccId.eAO
                ' Assigning SelectedItem selects the entry equal to the saved string; a value that
                ' is not among the items selects no matching entry.
                cbZeroModeAO.SelectedItem = mSettings.ZeroMode
                ' Option Strict Off converts the stored flow value to text for display.
                tbAnFlowAO.Text = mSettings.FlowRateAnalyser

            ' The insect-chamber controls are a separate set with the IR suffix. They are filled
            ' by the same logic as the leaf-cuvette controls further down.
            Case CirasLcsSettings.EAccId.eInsectChamber
                cbZeroModeIR.SelectedItem = mSettings.ZeroMode

                ' The mode list is rebuilt from the options held by mSettings before the saved
                ' mode is selected, so the selection can match only one of those option strings.
                cbCO2rModeIR.Items.Clear()
                For Each lString As String In mSettings.mCO2RefModeOptions
                    cbCO2rModeIR.Items.Add(lString)
                Next
                cbCO2rModeIR.SelectedItem = mSettings.CO2ReferenceMode

                ' The branch is chosen by the saved mode string, not by the combo, so the text
                ' must equal one of these literals exactly. Both reference-air modes show
                ' CO2FixedRefValue, while fixed analysis air shows CO2FixedAValue. A mode text
                ' that matches none of them leaves the box, its enabled state and the units label
                ' as they were.
                Select Case mSettings.CO2ReferenceMode
                    Case "Exact Reference Air", "Approximate Reference Air"
                        tbCO2rOptionIR.Text = mSettings.CO2FixedRefValue
                        tbCO2rOptionIR.Enabled = True
                        lblCO2rUnitsIR.Text = "(μmol mol-1)"


                    Case "Fixed Analysis Air"
                        tbCO2rOptionIR.Enabled = True
                        tbCO2rOptionIR.Text = mSettings.CO2FixedAValue
                        lblCO2rUnitsIR.Text = "(μmol mol-1)"

                    ' The ambient mode takes no numeric input, so the box is blanked and disabled
                    ' and the units label is cleared.
                    Case "Ambient (Remove Chemicals)"
                        tbCO2rOptionIR.Enabled = False
                        tbCO2rOptionIR.Text = ""
                        lblCO2rUnitsIR.Text = ""

                End Select


                ' The same pattern is used for water vapour: rebuild the options, select the saved
                ' mode, then show the value field that belongs to that mode.
                cbH2OrModeIR.Items.Clear()
                For Each lString As String In mSettings.mH2ORefModeOptions
                    cbH2OrModeIR.Items.Add(lString)
                Next
                cbH2OrModeIR.SelectedItem = mSettings.H2OReferenceMode

                ' Each mode maps to its own stored value: the percentage mode to H2OFixedFraction,
                ' the mb mode to H2OFixedMb and the VPD mode to H2OConstantVPD. An unmatched mode
                ' text leaves the box and label untouched.
                Select Case mSettings.H2OReferenceMode
                    Case "Fixed % of Reference"
                        tbH2OrOptionIR.Text = mSettings.H2OFixedFraction
                        tbH2OrOptionIR.Enabled = True
                        lblH2OrUnitsIR.Text = "(%)"

                    Case "Fixed Reference mb"
                        tbH2OrOptionIR.Enabled = True
                        tbH2OrOptionIR.Text = mSettings.H2OFixedMb
                        lblH2OrUnitsIR.Text = "(mb)"

                    Case "Constant VPD"
                        tbH2OrOptionIR.Text = mSettings.H2OConstantVPD
                        tbH2OrOptionIR.Enabled = True
                        lblH2OrUnitsIR.Text = "kPa"

                    Case "Ambient (Remove Chemicals)"
                        tbH2OrOptionIR.Text = ""
                        tbH2OrOptionIR.Enabled = False
                        lblH2OrUnitsIR.Text = ""
                End Select

                ' The flow rates and insect values are copied as they are; nothing is checked
                ' here.
                tbAnFlowIR.Text = mSettings.FlowRateAnalyser
                tbCuvFlowIR.Text = mSettings.FlowRateCuvette
                tbInsectWgt.Text = mSettings.InsectWeight
                tbNumInsects.Text = mSettings.NumInsects

            ' The three measurement-only ids. They also appear in the larger case further down,
            ' but this case matches first, so that later case never runs for them.
            Case CirasLcsSettings.EAccId.e18CFM, CirasLcsSettings.EAccId.e18x25CFM, CirasLcsSettings.EAccId.e7x25CFM
                ' LightSourceMode is forced to "LED" in mSettings every time this branch runs,
                ' whatever the saved value was, and the LED fields are shown enabled.
                mSettings.LightSourceMode = "LED"
                tbLightIntensityOptionCF.Text = mSettings.LEDValue
                tbLightIntensityOptionCF.Enabled = True
                tbRedPcCF.Enabled = True
                tbGreenPcCF.Enabled = True
                tbBluePcCF.Enabled = True
                tbWhitePcCF.Enabled = True
                tbRedPcCF.Text = mSettings.LEDRedValue
                tbGreenPcCF.Text = mSettings.LEDGreenValue
                tbBluePcCF.Text = mSettings.LEDBlueValue
                tbWhitePcCF.Text = mSettings.LEDWhiteValue
                ' "{0:n2}" formats with two decimals and the current culture's group separator, so
                ' 2.5 becomes "2.50" and 1234.5 becomes "1,234.50" under an English culture.
                tbLeafAreaCF.Text = String.Format("{0:n2}", mSettings.LeafArea)

                cbTpSensorCF.Items.Clear()
                For Each lString As String In mSettings.mTpSensorOptions
                    cbTpSensorCF.Items.Add(lString)
                Next

                ' The saved sensor mode is selected and then written back from the combo. The list
                ' was just cleared and refilled, so a saved mode that is not among the options
                ' leaves SelectedItem as Nothing, and TpSensorMode becomes Nothing.
                cbTpSensorCF.SelectedItem = mSettings.TpSensorMode
                ' Option Strict Off lets the Object returned by SelectedItem be assigned to the
                ' string setting.
                mSettings.TpSensorMode = cbTpSensorCF.SelectedItem

                cbTpControlTypeCF.Items.Clear()
                cbTpControlTypeCF.Enabled = True

                ' Inside this branch AccessoryId is always one of the three measurement-only ids,
                ' so the first case is the one taken and all five control types are offered.
                Select Case mSettings.AccessoryId
                    Case CirasLcsSettings.EAccId.e18CFM, CirasLcsSettings.EAccId.e18x25CFM, CirasLcsSettings.EAccId.e7x25CFM, CirasLcsSettings.EAccId.eCFM, CirasLcsSettings.EAccId.ePLC318, CirasLcsSettings.EAccId.ePLC318CFM, CirasLcsSettings.EAccId.ePLC318x25, CirasLcsSettings.EAccId.ePLC318x25CFM, CirasLcsSettings.EAccId.ePLC37x25, CirasLcsSettings.EAccId.ePLC37x25CFM
                        cbTpControlTypeCF.Items.Add("Leaf Temperature")
                        cbTpControlTypeCF.Items.Add("Track Leaf to Ambient")
                        cbTpControlTypeCF.Items.Add("Cuvette Temperature")
                        cbTpControlTypeCF.Items.Add("Track Cuvette to Ambient")
                        cbTpControlTypeCF.Items.Add("Disable Temperature Control")

                    Case CirasLcsSettings.EAccId.ePLC3WP
                        cbTpControlTypeCF.Items.Add("User")
                        cbTpControlTypeCF.Enabled = False

                    Case Else
                        cbTpControlTypeCF.Items.Add("Cuvette Temperature")
                        cbTpControlTypeCF.Items.Add("Track Cuvette to Ambient")
                        cbTpControlTypeCF.Items.Add("Disable Temperature Control")

                End Select

                ' If the saved mode is not in the new list, SelectedIndex stays at -1, because the
                ' list was cleared just before.
                cbTpControlTypeCF.SelectedItem = mSettings.TpControlMode

                ' In the fallback the first option becomes the selection and is stored as
                ' TpControlMode, so an unknown saved mode becomes "Leaf Temperature" here. The
                ' Catch covers an empty list, where setting index 0 throws; in that case an empty
                ' mode is stored.
                If cbTpControlTypeCF.SelectedIndex = -1 Then
                    Try
                        cbTpControlTypeCF.SelectedIndex = 0
                        mSettings.TpControlMode = cbTpControlTypeCF.SelectedItem
                    Catch ex As Exception
                        cbTpControlTypeCF.SelectedIndex = -1
                        mSettings.TpControlMode = ""
                    End Try
                End If

                ' Only the modes that have a target temperature enable the set-point box. For any
                ' other mode the box is blanked and disabled, except for ePLC3WP, where it is left
                ' as it was.
                Select Case mSettings.TpControlMode
                    Case "Leaf Temperature", "Cuvette Temperature"
                        tbSetTempCF.Enabled = True
                        tbSetTempCF.Text = mSettings.SetTpValue

                    Case Else
                        If mSettings.AccessoryId <> CirasLcsSettings.EAccId.ePLC3WP Then
                            tbSetTempCF.Enabled = False
                            tbSetTempCF.Text = ""
                        End If
                End Select
            ' The leaf-cuvette branch. The earlier cases already take e18CFM, e18x25CFM, e7x25CFM
            ' and eInsectChamber, so this branch runs only for eCFM and the ePLC3 ids in the list.
            Case CirasLcsSettings.EAccId.e18CFM, CirasLcsSettings.EAccId.e18x25CFM, CirasLcsSettings.EAccId.e7x25CFM, CirasLcsSettings.EAccId.eCFM, CirasLcsSettings.EAccId.ePLC318, CirasLcsSettings.EAccId.ePLC318CFM, CirasLcsSettings.EAccId.ePLC318x25, CirasLcsSettings.EAccId.ePLC318x25CFM, CirasLcsSettings.EAccId.ePLC37x25, CirasLcsSettings.EAccId.ePLC37x25CFM, CirasLcsSettings.EAccId.ePLC3B18, CirasLcsSettings.EAccId.ePLC3B18CFM, CirasLcsSettings.EAccId.ePLC3B18x25, CirasLcsSettings.EAccId.ePLC3B18x25CFM, CirasLcsSettings.EAccId.ePLC3B7x25, CirasLcsSettings.EAccId.ePLC3B7x25CFM, CirasLcsSettings.EAccId.ePLC3C, CirasLcsSettings.EAccId.ePLC3N, CirasLcsSettings.EAccId.ePLC3WP, CirasLcsSettings.EAccId.eInsectChamber

                ' The same selection rule as the analyzer-only zero mode, applied to the combo on
                ' the cuvette page.
                cbZeroMode.SelectedItem = mSettings.ZeroMode

                cbCO2rMode.Items.Clear()
                For Each lString As String In mSettings.mCO2RefModeOptions
                    cbCO2rMode.Items.Add(lString)
                Next

                cbCO2rMode.SelectedItem = mSettings.CO2ReferenceMode

                ' This mirrors the insect-chamber logic: both reference-air modes show
                ' CO2FixedRefValue, fixed analysis air shows CO2FixedAValue, ambient blanks the
                ' box, and unmatched text changes nothing.
                Select Case mSettings.CO2ReferenceMode
                    Case "Exact Reference Air", "Approximate Reference Air"
                        tbCO2rOption.Text = mSettings.CO2FixedRefValue
                        tbCO2rOption.Enabled = True
                        lblCO2rUnits.Text = "(μmol mol-1)"

                    Case "Fixed Analysis Air"
                        tbCO2rOption.Enabled = True
                        tbCO2rOption.Text = mSettings.CO2FixedAValue
                        lblCO2rUnits.Text = "(μmol mol-1)"

                    Case "Ambient (Remove Chemicals)"
                        tbCO2rOption.Enabled = False
                        tbCO2rOption.Text = ""
                        lblCO2rUnits.Text = ""

                End Select

                cbH2OrMode.Items.Clear()
                For Each lString As String In mSettings.mH2ORefModeOptions
                    cbH2OrMode.Items.Add(lString)
                Next

                cbH2OrMode.SelectedItem = mSettings.H2OReferenceMode

                ' Water-vapour mode to value mapping, with the same unmatched-text behaviour as
                ' the CO2 block above.
                Select Case mSettings.H2OReferenceMode
                    Case "Fixed % of Reference"
                        tbH2OOption.Text = mSettings.H2OFixedFraction
                        tbH2OOption.Enabled = True
                        lblH2OrUnits.Text = "(%)"

                    Case "Fixed Reference mb"
                        tbH2OOption.Enabled = True
                        tbH2OOption.Text = mSettings.H2OFixedMb
                        lblH2OrUnits.Text = "(mb)"

                    Case "Constant VPD"
                        tbH2OOption.Text = mSettings.H2OConstantVPD
                        tbH2OOption.Enabled = True
                        lblH2OrUnits.Text = "kPa"

                    Case "Ambient (Remove Chemicals)"
                        tbH2OOption.Text = ""
                        tbH2OOption.Enabled = False
                        lblH2OrUnits.Text = ""

                End Select

                ' Leaf area and boundary resistance use the two-decimal culture format; the flows
                ' and the stomata value use the default conversion.
                tbAnFlow.Text = mSettings.FlowRateAnalyser
                tbCuvFlow.Text = mSettings.FlowRateCuvette
                tbLeafArea.Text = String.Format("{0:n2}", mSettings.LeafArea)
                tbBR.Text = String.Format("{0:n2}", mSettings.BoundaryResistance)
                tbStomata.Text = mSettings.StomataPc

                ' The light-source entries depend on the id. The ids with a CFM suffix, and eCFM,
                ' get no entries and a disabled combo. ePLC3WP gets only "User", a disabled combo,
                ' and LightSourceMode forced to "User". All other ids offer "Ambient" and "LED"
                ' and keep the saved mode.
                cbLightSource.Items.Clear()
                If mSettings.AccessoryId = CirasLcsSettings.EAccId.eCFM OrElse mSettings.AccessoryId = CirasLcsSettings.EAccId.ePLC318CFM OrElse mSettings.AccessoryId = CirasLcsSettings.EAccId.ePLC318x25CFM OrElse mSettings.AccessoryId = CirasLcsSettings.EAccId.ePLC37x25CFM OrElse mSettings.AccessoryId = CirasLcsSettings.EAccId.ePLC3B18CFM OrElse mSettings.AccessoryId = CirasLcsSettings.EAccId.ePLC3B18x25CFM OrElse mSettings.AccessoryId = CirasLcsSettings.EAccId.ePLC3B7x25CFM Then
                    'Silly just to clear any previous setting
                    mSettings.LightSourceMode = "CFM-3"
                    cbLightSource.Enabled = False
                ElseIf mSettings.AccessoryId = CirasLcsSettings.EAccId.ePLC3WP Then
                    cbLightSource.Items.Add("User")
                    cbLightSource.Enabled = False
                    mSettings.LightSourceMode = "User"
                Else
                    cbLightSource.Items.Add("Ambient")
                    cbLightSource.Items.Add("LED")
                    cbLightSource.Enabled = True
                End If

                ' For the empty CFM list nothing matches, setting index 0 throws, and the Catch
                ' leaves -1. Unlike the temperature combos, the fallback is not stored in
                ' mSettings. A saved mode that is neither "Ambient" nor "LED" therefore makes the
                ' combo show "Ambient" while LightSourceMode keeps its old text.
                cbLightSource.SelectedItem = mSettings.LightSourceMode
                If cbLightSource.SelectedIndex = -1 Then
                    Try
                        cbLightSource.SelectedIndex = 0
                    Catch ex As Exception
                        cbLightSource.SelectedIndex = -1
                    End Try
                End If

                ' The text boxes follow mSettings.LightSourceMode, not the combo. A mode text
                ' outside these cases leaves every light field unchanged.
                Select Case mSettings.LightSourceMode
                    Case "Ambient"
                        tbLightIntensityOption.Enabled = False
                        tbLightIntensityOption.Text = ""
                        lblLightIntensityUnits.Text = ""
                        tbRedPc.Enabled = False
                        tbGreenPc.Enabled = False
                        tbBluePc.Enabled = False
                        tbWhitePc.Enabled = False
                        tbRedPc.Text = ""
                        tbGreenPc.Text = ""
                        tbBluePc.Text = ""
                        tbWhitePc.Text = ""
                    Case "User"
                        tbLightIntensityOption.Text = mSettings.UserPARValue
                        tbLightIntensityOption.Enabled = True
                        lblLightIntensityUnits.Text = "(μmol m-2 s-1)"
                        tbRedPc.Enabled = False
                        tbGreenPc.Enabled = False
                        tbBluePc.Enabled = False
                        tbWhitePc.Enabled = False
                        tbRedPc.Text = ""
                        tbGreenPc.Text = ""
                        tbBluePc.Text = ""
                        tbWhitePc.Text = ""

                    ' "LED" and "CFM-3" share the LED intensity and colour percentages, so forcing
                    ' "CFM-3" above still fills these boxes from the LED settings.
                    Case "LED", "CFM-3"
                        tbLightIntensityOption.Text = mSettings.LEDValue
                        tbLightIntensityOption.Enabled = True
                        lblLightIntensityUnits.Text = "(μmol m-2 s-1)"
                        tbRedPc.Enabled = True
                        tbGreenPc.Enabled = True
                        tbBluePc.Enabled = True
                        tbWhitePc.Enabled = True
                        tbRedPc.Text = mSettings.LEDRedValue
                        tbGreenPc.Text = mSettings.LEDGreenValue
                        tbBluePc.Text = mSettings.LEDBlueValue
                        tbWhitePc.Text = mSettings.LEDWhiteValue

                End Select


                ' The same sensor selection and write-back as in the measurement-only branch: an
                ' unmatched saved mode ends up stored as Nothing.
                cbTpSensor.Items.Clear()
                For Each lString As String In mSettings.mTpSensorOptions
                    cbTpSensor.Items.Add(lString)
                Next

                cbTpSensor.SelectedItem = mSettings.TpSensorMode
                mSettings.TpSensorMode = cbTpSensor.SelectedItem


                cbTpControlType.Items.Clear()
                cbTpControlType.Enabled = True

                ' The five control modes, including the leaf-temperature ones, are offered only
                ' for eCFM and the ePLC318, ePLC318x25 and ePLC37x25 ids, with or without CFM. The
                ' bryophyte, conifer and narrow ids fall to Case Else and get the three cuvette
                ' modes.
                Select Case mSettings.AccessoryId
                    Case CirasLcsSettings.EAccId.eCFM, CirasLcsSettings.EAccId.ePLC318, CirasLcsSettings.EAccId.ePLC318CFM, CirasLcsSettings.EAccId.ePLC318x25, CirasLcsSettings.EAccId.ePLC318x25CFM, CirasLcsSettings.EAccId.ePLC37x25, CirasLcsSettings.EAccId.ePLC37x25CFM
                        cbTpControlType.Items.Add("Leaf Temperature")
                        cbTpControlType.Items.Add("Track Leaf to Ambient")
                        cbTpControlType.Items.Add("Cuvette Temperature")
                        cbTpControlType.Items.Add("Track Cuvette to Ambient")
                        cbTpControlType.Items.Add("Disable Temperature Control")

                    ' ePLC3WP offers the single "User" mode with the combo disabled. If the saved
                    ' mode differs, the fallback below selects "User" and stores it.
                    Case CirasLcsSettings.EAccId.ePLC3WP
                        cbTpControlType.Items.Add("User")
                        cbTpControlType.Enabled = False

                    Case Else
                        cbTpControlType.Items.Add("Cuvette Temperature")
                        cbTpControlType.Items.Add("Track Cuvette to Ambient")
                        cbTpControlType.Items.Add("Disable Temperature Control")

                End Select
                cbTpControlType.SelectedItem = mSettings.TpControlMode

                ' The same fallback as in the measurement-only branch: the first option is chosen
                ' and stored, and an empty list is caught and stores an empty mode.
                If cbTpControlType.SelectedIndex = -1 Then
                    Try
                        cbTpControlType.SelectedIndex = 0
                        mSettings.TpControlMode = cbTpControlType.SelectedItem
                    Catch ex As Exception
                        cbTpControlType.SelectedIndex = -1
                        mSettings.TpControlMode = ""
                    End Try
                End If

                ' Worked case: for ePLC3WP the mode is "User", which falls to Case Else, and the
                ' id check leaves the text and enabled state of tbSetTemp as they were. For other
                ' ids a mode without a target blanks and disables the box.
                Select Case mSettings.TpControlMode
                    Case "Leaf Temperature", "Cuvette Temperature"
                        tbSetTemp.Enabled = True
                        tbSetTemp.Text = mSettings.SetTpValue

                    Case Else
                        If mSettings.AccessoryId <> CirasLcsSettings.EAccId.ePLC3WP Then
                            tbSetTemp.Enabled = False
                            tbSetTemp.Text = ""
                        End If
                End Select

            ' The canopy ids. Every closed-chamber case loads the same six geometry and limit
            ' fields. They differ in the surface-temperature controls, the label texts, and which
            ' stored index picks the unit radio buttons.
            Case CirasLcsSettings.EAccId.eCPY4, CirasLcsSettings.EAccId.eCPY4STP1, CirasLcsSettings.EAccId.eCPY5
                tbChamberVolume.Text = mSettings.ChamberVolume
                tbChamberArea.Text = mSettings.ChamberArea
                tbCollarVolume.Text = mSettings.CollarVolume
                tbCollarArea.Text = mSettings.CollarArea
                tbDeltaCO2.Text = mSettings.MaxDeltaCO2
                tbDeltaTime.Text = mSettings.MaxDeltaTime

                ' Surface temperature is hidden for the canopy chambers. Show and Hide are called
                ' on every pass because these controls are shared with the soil chambers.
                lblSurfaceTemp.Hide()
                lblSurTempUnits.Hide()
                tbSurfaceTemperature.Hide()

                ' The same radio pair is relabelled for each family; here it is captioned for
                ' assimilation, but its texts still come from FCO2Units.
                lblFCO2orAR.Text = "Assimilation Units"
                rbFCO2zero.Text = mSettings.FCO2Units(0)
                rbFCO2one.Text = mSettings.FCO2Units(1)

                ' An index of 0 checks the first button; any other value, including an
                ' out-of-range one, checks the second.
                If mSettings.AsimRspUnitIndex = 0 Then rbFCO2zero.Checked = True Else rbFCO2one.Checked = True

                lblSoilorE.Text = "Evapotranspiration Units"
                rbSoilUnitzero.Text = mSettings.SoilEvapUnits(0)
                rbSoilUnitone.Text = mSettings.SoilEvapUnits(1)

                ' This family reads TranspirationUnitIndex for the second radio pair, while the
                ' soil chambers read SoilEvapIndex for the same pair.
                If mSettings.TranspirationUnitIndex = 0 Then rbSoilUnitzero.Checked = True Else rbSoilUnitone.Checked = True

            ' The soil chambers with surface temperature are the only family that shows and fills
            ' tbSurfaceTemperature.
            Case CirasLcsSettings.EAccId.eSRC1, CirasLcsSettings.EAccId.eSRC1STP1
                tbChamberVolume.Text = mSettings.ChamberVolume
                tbChamberArea.Text = mSettings.ChamberArea
                tbCollarVolume.Text = mSettings.CollarVolume
                tbCollarArea.Text = mSettings.CollarArea
                tbDeltaCO2.Text = mSettings.MaxDeltaCO2
                tbDeltaTime.Text = mSettings.MaxDeltaTime

                lblSurfaceTemp.Show()
                lblSurTempUnits.Show()
                tbSurfaceTemperature.Text = mSettings.TemperatureSurface
                tbSurfaceTemperature.Show()

                lblFCO2orAR.Text = "FCO2 Units"
                rbFCO2zero.Text = mSettings.FCO2Units(0)
                rbFCO2one.Text = mSettings.FCO2Units(1)

                ' FCO2UnitIndex picks the radio here, where the canopy branch uses
                ' AsimRspUnitIndex.
                If mSettings.FCO2UnitIndex = 0 Then rbFCO2zero.Checked = True Else rbFCO2one.Checked = True

                lblSoilorE.Text = "Soil Evaporation Units"
                rbSoilUnitzero.Text = mSettings.SoilEvapUnits(0)
                rbSoilUnitone.Text = mSettings.SoilEvapUnits(1)

                If mSettings.SoilEvapIndex = 0 Then rbSoilUnitzero.Checked = True Else rbSoilUnitone.Checked = True

            ' The same as the soil branch above, except that the surface-temperature controls are
            ' hidden and that field is not filled.
            Case CirasLcsSettings.EAccId.eSRC2
                tbChamberVolume.Text = mSettings.ChamberVolume
                tbChamberArea.Text = mSettings.ChamberArea
                tbCollarVolume.Text = mSettings.CollarVolume
                tbCollarArea.Text = mSettings.CollarArea
                tbDeltaCO2.Text = mSettings.MaxDeltaCO2
                tbDeltaTime.Text = mSettings.MaxDeltaTime

                lblSurfaceTemp.Hide()
                lblSurTempUnits.Hide()
                tbSurfaceTemperature.Hide()

                lblFCO2orAR.Text = "FCO2 Units"
                rbFCO2zero.Text = mSettings.FCO2Units(0)
                rbFCO2one.Text = mSettings.FCO2Units(1)

                If mSettings.FCO2UnitIndex = 0 Then rbFCO2zero.Checked = True Else rbFCO2one.Checked = True

                lblSoilorE.Text = "Soil Evaporation Units"
                rbSoilUnitzero.Text = mSettings.SoilEvapUnits(0)
                rbSoilUnitone.Text = mSettings.SoilEvapUnits(1)

                If mSettings.SoilEvapIndex = 0 Then rbSoilUnitzero.Checked = True Else rbSoilUnitone.Checked = True

            ' A range case: every id whose enum value lies from ePAR through ePROBES_last
            ' inclusive lands here, so it relies on the declared order of those enum members. It
            ' loads no controls and only sets ProbeType to 1.
            Case CirasLcsSettings.EAccId.ePAR To CirasLcsSettings.EAccId.ePROBES_last
                mSettings.ProbeType = 1

        End Select

        ' Every page is removed and at most one is added back, so the dialog shows only the page
        ' for the current accessory. The page objects stay referenced by their fields, so a later
        ' call can add them again.
        TabControl1.TabPages.Clear()
        Select Case mSettings.AccessoryId
            ' The analyzer-only id and the three measurement-only ids share tpAOnly. Each of the
            ' two branches sets the visibility of both control groups, so nothing left over from a
            ' previous call stays visible.
            Case CirasLcsSettings.EAccId.eAO
                TabControl1.TabPages.Add(tpAOnly)
                Label3.Visible = True
                cbZeroModeAO.Visible = True
                Label7.Visible = True
                tbAnFlowAO.Visible = True
                lblAFowUnitsAO.Visible = True
                lblCF.Visible = False
                Label151.Visible = False
                tbLightIntensityOptionCF.Visible = False
                Label154.Visible = False
                Label153.Visible = False
                Label147.Visible = False
                tbRedPcCF.Visible = False
                Label150.Visible = False
                tbGreenPcCF.Visible = False
                Label149.Visible = False
                tbBluePcCF.Visible = False
                Label148.Visible = False
                tbWhitePcCF.Visible = False
                Label146.Visible = False
                Label155.Visible = False
                cbTpSensorCF.Visible = False
                Label144.Visible = False
                cbTpControlTypeCF.Visible = False
                Label145.Visible = False
                tbSetTempCF.Visible = False
                Label152.Visible = False
                tbLeafAreaCF.Visible = False
                Label156.Visible = False
                Label157.Visible = False
            ' The reverse of the branch above: the analyzer-only controls are hidden, and the
            ' CF-suffixed controls and the labels listed here are shown.
            Case CirasLcsSettings.EAccId.e18CFM, CirasLcsSettings.EAccId.e18x25CFM, CirasLcsSettings.EAccId.e7x25CFM
                TabControl1.TabPages.Add(tpAOnly)
                Label3.Visible = False
                cbZeroModeAO.Visible = False
                Label7.Visible = False
                tbAnFlowAO.Visible = False
                lblAFowUnitsAO.Visible = False
                lblCF.Visible = True
                Label151.Visible = True
                tbLightIntensityOptionCF.Visible = True
                Label154.Visible = True
                Label153.Visible = True
                Label147.Visible = True
                tbRedPcCF.Visible = True
                Label150.Visible = True
                tbGreenPcCF.Visible = True
                Label149.Visible = True
                tbBluePcCF.Visible = True
                Label148.Visible = True
                tbWhitePcCF.Visible = True
                Label146.Visible = True
                Label155.Visible = True
                cbTpSensorCF.Visible = True
                Label144.Visible = True
                cbTpControlTypeCF.Visible = True
                Label145.Visible = True
                tbSetTempCF.Visible = True
                Label152.Visible = True
                tbLeafAreaCF.Visible = True
                Label156.Visible = True
                Label157.Visible = True
            ' Only the page is added. Within this Select no other accessory uses tpInsectChamber,
            ' so no visibility switching is needed.
            Case CirasLcsSettings.EAccId.eInsectChamber
                TabControl1.TabPages.Add(tpInsectChamber)
            ' The leaf-cuvette ids with CFM get tpPnCf without the light-source combo. The
            ' intensity box moves left to x 205 and its units label to x 310, which keeps the
            ' 105-pixel gap, and the caption becomes "Light Intensity".
            Case CirasLcsSettings.EAccId.eCFM, CirasLcsSettings.EAccId.ePLC318CFM, CirasLcsSettings.EAccId.ePLC318x25CFM, CirasLcsSettings.EAccId.ePLC37x25CFM, CirasLcsSettings.EAccId.ePLC3B18x25CFM, CirasLcsSettings.EAccId.ePLC3B7x25CFM, CirasLcsSettings.EAccId.ePLC3B18CFM
                TabControl1.TabPages.Add(tpPnCf)
                cbLightSource.Visible = False
                tbLightIntensityOption.Location = New Point(205, 152)
                lblLightSource.Text = "Light Intensity"
                lblLightIntensityUnits.Location = New Point(310, 152)
            ' The other leaf-cuvette ids get the same page with the combo shown again, and the box
            ' and units move back to x 534 and 639. Both branches set the positions explicitly
            ' because the page is shared and keeps whatever layout the previous call left.
            Case CirasLcsSettings.EAccId.ePLC318, CirasLcsSettings.EAccId.ePLC318x25, CirasLcsSettings.EAccId.ePLC37x25, CirasLcsSettings.EAccId.ePLC3B18, CirasLcsSettings.EAccId.ePLC3B18x25, CirasLcsSettings.EAccId.ePLC3B7x25, CirasLcsSettings.EAccId.ePLC3C, CirasLcsSettings.EAccId.ePLC3N, CirasLcsSettings.EAccId.ePLC3WP
                TabControl1.TabPages.Add(tpPnCf)
                cbLightSource.Visible = True
                tbLightIntensityOption.Location = New Point(534, 152)
                lblLightSource.Text = "Light Source"
                lblLightIntensityUnits.Location = New Point(639, 152)
            ' All six closed-chamber ids share tpClosed; the differences between them were already
            ' applied to its controls above.
            Case CirasLcsSettings.EAccId.eCPY4, CirasLcsSettings.EAccId.eCPY4STP1, CirasLcsSettings.EAccId.eCPY5, CirasLcsSettings.EAccId.eSRC1, CirasLcsSettings.EAccId.eSRC1STP1, CirasLcsSettings.EAccId.eSRC2
                TabControl1.TabPages.Add(tpClosed)
            ' The probe ids add no page, so the tab control is left empty; any id not listed in
            ' this Select ends the same way.
            Case CirasLcsSettings.EAccId.ePAR To CirasLcsSettings.EAccId.ePROBES_last
        End Select

        ' Lowered last, after every selection and page change has been made.
        mSetupLoading = False
    End Sub


End Class
