Imports System.Runtime.InteropServices   'needed as this class uses unmanaged code banks
Imports System.Threading
Imports System.ComponentModel

Public Class FWUpgradeDlg

#Region "Firmware upgrade callback forward definitions"
    Public Enum CyBootLoaderResetType As Byte
        eRESET = 0
        eDIRECT_CALL = 1
    End Enum

    Public Enum CyBootLoaderStatusCode As Byte
        eSUCCESS = 0
        eERROR_INVALID_COMMAND
        eERROR_FLASH_ARRAY
        eERROR_PACKET_DATA
        eERROR_PACKET_LENGTH
        eERROR_PACKET_CHECKSUM
        eERROR_FLASH_PROTECTION
        eERROR_FLASH_CHECKSUM
    End Enum

    Public Enum CyBtldr_Action
        ePROGRAM = 0
        eERASE
        eVERIFY
    End Enum

    Enum ReturnCodes
        ' Success
        eCYRET_SUCCESS = &H0

        ' Error codes relating to input file
        eCYRET_ERR_FILE = &H1   'invalid file
        eCYRET_ERR_EOF = &H2    'reached EOF prematurely

        ' Error code passed from read and write callback routines
        eCYRET_ERR_LENGTH = &H3
        eCYRET_ERR_DATA = &H4

        ' Error code passed from the Init function indicating the bootloader could not
        ' be started
        eCYRET_ERR_CMD = &H5
        eCYRET_ERR_DEVICE = &H6
        eCYRET_ERR_VERSION = &H7

        ' Error code relating to the checksum after the sync command,
        ' which checks the entire Flash contents
        eCYRET_ERR_CHECKSUM = &H8
        eCYRET_ERR_ARRAY = &H9
        eCYRET_ERR_ROW = &HA

        ' Error code passed from the Init function when a command from the host
        ' is used to place the bootloader into bootloading mode
        eCYRET_ERR_BTLDR = &HB  'the bootloader did not start

        eCYRET_ERR_ACTIVE = &HC
        eCYRET_ERR_UNKNOWN = &HF
        eCYRET_ABORT = &HFF

        eCYRET_ERR_COM_MASK = &H2000
        eCYRET_ERR_BTLDR_MASK = &H4000
    End Enum

#End Region

    Enum StatusCodes
        eSUCCESS = &H0
        eERR_KEY = &H1
        eERR_VERIFY = &H2
        eERR_LENGTH = &H3
        eERR_DATA = &H4
        eERR_CMD = &H5
        eERR_DEVICE = &H6
        eERR_VERSION = &H7
        eERR_CHECKSUM = &H8
        eERR_ARRAY = &H9
        eERR_ROW = &HA
        eERR_PROTECT = &HB
        eERR_APP = &HC
        eERR_ACTIVE = &HD
        eERR_UNKNOWN = &HFF
    End Enum

    Private Class FwModule
        Implements System.IComparable

        Public Function CompareTo(ByVal obj As Object) As Integer Implements System.IComparable.CompareTo

            If TypeOf obj Is FwModule Then

                Dim tempFw As FwModule
                tempFw = CType(obj, FwModule)

                If tempFw.Version < Me.Version Then
                    Return -1
                ElseIf tempFw.Version = Me.Version Then
                    Return 0
                Else
                    Return 1
                End If
            Else
                Throw New ArgumentException("object is not a FwModule")
            End If
        End Function

        Private mName As String
        Private mPartNum As String
        Private mVersionString As String
        Private mVersionNum As Double
        Private mPath As String

        Public Property Name() As String
            Get
                Return mName
            End Get
            Set(ByVal Value As String)
                mName = Value
            End Set
        End Property
        Public Property PartNumber() As String
            Get
                Return mPartNum
            End Get
            Set(ByVal Value As String)
                'lookup Name from PN
                mPartNum = Value
                Select Case mPartNum
                    Case "PC117-1"
                        mName = "Console"
                    Case "PC111-1"
                        mName = "Air/Flow"
                    Case "PC114-1"
                        mName = "PLC"
                    Case "PC113-1"
                        mName = "IRGA"
                    Case "PC122-1"
                        mName = "APA"
                    Case Else
                        mName = "unknown"
                End Select
            End Set
        End Property

        Public ReadOnly Property VersionString() As String
            Get
                Return mVersionString
            End Get
        End Property

        Public Property Version() As Double
            Get
                Return mVersionNum
            End Get
            Set(ByVal Value As Double)
                mVersionNum = Value
                If mVersionNum = 0 Then
                    mVersionString = "Not Detected"
                ElseIf mVersionNum > 3 Then
                    'determine if part number and fw version will work
                    If PartNumber = "PC114-1" Then
                        'Development version 3.01 is not upgradeable or useable
                        If mVersionNum > 3.01 Then
                            mVersionString = String.Format("v{0}", mVersionNum)
                        Else
                            mVersionString = String.Format("v{0}, Not Upgradeable", mVersionNum)
                        End If
                    Else
                        mVersionString = String.Format("v{0}", mVersionNum)
                    End If
                Else
                    mVersionString = String.Format("v{0}, Not Upgradeable", mVersionNum)
                End If

            End Set
        End Property
        Public Property Path() As String
            Get
                Return mPath
            End Get
            Set(ByVal Value As String)
                Dim temp, temp2 As String
                Dim tempVer As Double

                mPath = Value

                temp = IO.Path.GetFileNameWithoutExtension(mPath)
                temp2 = temp.Substring(temp.IndexOf("SWR") + 3)
                temp2 = temp2.Replace("_", ".")

                tempVer = 0
                Try
                    tempVer = Double.Parse(temp2)
                Catch ex As Exception
                    tempVer = 0
                End Try

                Version = tempVer
            End Set
        End Property

        Public Sub New(ByVal aPN As String)
            PartNumber = aPN
            Version = 0
        End Sub

    End Class
    Private mLoading As Boolean = True
    Private mConnectionStatus As Boolean = False
    Private mDetectedModules() As FwModule = {New FwModule("PC117-1"), New FwModule("PC111-1"), New FwModule("PC114-1"), New FwModule("PC113-1"), New FwModule("PC122-1")}
    Private mAvailableModules As ArrayList = New ArrayList(5)

    Private mComm_Data As NativeAPI.CyBtldr_CommunicationsData = New NativeAPI.CyBtldr_CommunicationsData()
    Public mUpgradeAttempted As Boolean = False

    Private Const ERR_SUCCESS As Integer = 0
    Private Const ERR_OPEN As Integer = 1
    Private Const ERR_CLOSE As Integer = 2
    Private Const ERR_READ As Integer = 3
    Private Const ERR_WRITE As Integer = 4

    Public Function OpenConnection() As Integer

        Dim lStatus As ReturnCodes
        lStatus = ReturnCodes.eCYRET_SUCCESS

        ' Check whether the connection was already opened.
        If mConnectionStatus = False Then
            Try
                If Globals.gMainForm.SerialPort1.IsOpen = False Then
                    ' Just open the port. Most applications will need to set BaudRate, and some will need to set Parity, DataBits
                    ' and/or StopBits, depending on if the bootloader was built for non-default SCB parameters
                    Globals.gMainForm.SerialPort1.Open()
                End If

                ' Set communication status to connected.
                mConnectionStatus = True

            Catch myException As Exception
                tbStatusLog.Text += "Unable to open serial port." & vbCrLf
                mConnectionStatus = False
                ' Set the return code to something else than eCYRET_SUCCESS to force the bootloader API to exit.
                ' It can be any error code actually. Set it to a value not already defined by the bootloader.
                lStatus = ReturnCodes.eCYRET_ERR_COM_MASK
            End Try
        End If

        Return lStatus

    End Function
    Public Function CloseConnection() As Integer

        Dim lStatus As ReturnCodes
        lStatus = ReturnCodes.eCYRET_SUCCESS

        Try
            ' this may help the serial port to close gracefully
            System.Threading.Thread.Sleep(20)
            Globals.gMainForm.SerialPort1.Close()
            mConnectionStatus = False
        Catch
            tbStatusLog.Text += "Unable to close serial port." & vbCrLf
            ' Set the return code to something else than eCYRET_SUCCESS to force the bootloader API to exit.
            ' It can be any error code actually. Set it to a value not already defined by the bootloader.
            lStatus = ReturnCodes.eCYRET_ERR_COM_MASK
        End Try
        Return lStatus

    End Function
    Public Function ReadData(ByVal buffer As IntPtr, ByVal size As Integer) As Integer
        Dim readBuffer(255) As Byte
        Dim status As CyBootLoaderStatusCode = CyBootLoaderStatusCode.eERROR_PACKET_LENGTH
        Dim Idx As UInt16 = 0
        Dim BaudRate As UInt16
        Dim ByteTime As UInt16 = 20
        BaudRate = Globals.gMainForm.SerialPort1.BaudRate / 9600

        ' Wait for at least one byte
        While (Idx < 1000)
            Idx += 1
            Thread.Sleep(1)
            If (Globals.gMainForm.SerialPort1.BytesToRead <> 0) Then
                Exit While
            End If
        End While

        'wait for at least one packet
        Thread.Sleep((ByteTime / BaudRate) + 1)

        ' Read response, no more than the caller's buffer and the local buffer can hold
        Dim count As Integer = Math.Min(Globals.gMainForm.SerialPort1.BytesToRead, Math.Min(size, readBuffer.Length))

        If (count > 0) Then
            count = Globals.gMainForm.SerialPort1.Read(readBuffer, 0, count)
            status = CyBootLoaderStatusCode.eSUCCESS
        Else
            count = 0
        End If

        If (readBuffer(1) <> CyBootLoaderStatusCode.eSUCCESS) Then
            'First by is preamble        
            tbStatusLog.Text += " Bootload error byte: " & readBuffer(1) & vbCrLf
        End If

        Marshal.Copy(readBuffer, 0, buffer, count)

        Return (status)
    End Function
    Public Function WriteData(ByVal buffer As IntPtr, ByVal size As Integer) As Integer
        Dim writeBuffer(255) As Byte
        Dim status As CyBootLoaderStatusCode = CyBootLoaderStatusCode.eSUCCESS

        ' Clear the input buffer so that we can do error checking on the received data (read)
        Globals.gMainForm.SerialPort1.DiscardInBuffer()
        ' Clear the output buffer as well in order to allow the transmission when OS flow control is enabled.
        Globals.gMainForm.SerialPort1.DiscardOutBuffer()
        Marshal.Copy(buffer, writeBuffer, 0, size)

        Globals.gMainForm.SerialPort1.Write(writeBuffer, 0, size)

        Return CType(status, Integer)

    End Function
    <CLSCompliant(False)> _
    Public Sub ProgressUpdate(ByVal arrayID As Byte, ByVal rowNum As UInt16)
        pbUpgrade.Value = rowNum
    End Sub

#Region "standard button handling"

    Private Sub FWUpgradeDlg_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        mLoading = True
        Me.ClientSize = New Size(1020, 551)   ' under Mono the Designer's ClientSize comes out 19 px short, which hides pbUpgrade

        SetupDetectedLV()
        SetupAvailableLV()
        pbUpgrade.Value = 0

        'temporary
        lvAvailable.Focus()

        mLoading = False
    End Sub
    Private Sub SetupDetectedLV()
        mLoading = True
        lvDetected.Items.Clear()

        'set console     
        mDetectedModules(0).Version = gFwVersion
        'set airflow module
        mDetectedModules(1).Version = gAirVersion
        'set PLC version
        mDetectedModules(2).Version = gPlcVersion
        'set Irga version
        mDetectedModules(3).Version = gIrgaVersion
        'set chamber version
        mDetectedModules(4).Version = gApaVersion


        'update lview with detected modules
        Dim item As ListViewItem
        For Each aModule As FwModule In mDetectedModules
            item = New ListViewItem()
            item.Text = aModule.Name
            item.SubItems.Add(aModule.VersionString)
            item.SubItems.Add(aModule.PartNumber)
            lvDetected.Items.Add(item)
        Next
        mLoading = False
    End Sub
    Private Sub SetupAvailableLV(Optional ByVal bShowAll As Boolean = False)
        mLoading = True

        lvAvailable.Items.Clear()

        Dim searchPath As String = "\USB Storage\Ciras3\Firmware\"
        Dim bAddModule As Boolean = False

        If IO.Directory.Exists("\USB Storage") Then
            If IO.Directory.Exists(searchPath) Then
                For i As Integer = 0 To 4
                    If i <> 2 Then
                        If (mDetectedModules(i).Version >= 3.01) OrElse bShowAll Then
                            bAddModule = True
                        Else
                            bAddModule = False
                        End If
                    Else
                        'PLC version dev 3.01 wont erase or verify
                        If (mDetectedModules(i).Version >= 3.02) OrElse bShowAll Then
                            bAddModule = True
                        Else
                            bAddModule = False
                        End If
                    End If

                    If bAddModule Then
                        Try
                            mAvailableModules.Clear()

                            'search for appropriate module
                            Dim searchFor As String
                            searchFor = mDetectedModules(i).PartNumber & "SWR*.cyacd"
                            Dim foundFiles() As String = IO.Directory.GetFiles(searchPath, searchFor)
                            For Each foundFile As String In foundFiles
                                Dim newFiles As FwModule = New FwModule(mDetectedModules(i).PartNumber)
                                newFiles.Path = foundFile
                                mAvailableModules.Add(newFiles)
                            Next

                            'sort them
                            mAvailableModules.Sort()

                            Dim alistItem As ListViewItem
                            Dim name As String
                            For Each file As FwModule In mAvailableModules
                                alistItem = New ListViewItem()
                                alistItem.Text = file.Name
                                alistItem.SubItems.Add(file.VersionString)
                                name = IO.Path.GetFileName(file.Path)
                                alistItem.SubItems.Add(name)
                                lvAvailable.Items.Add(alistItem)
                            Next
                        Catch ex As Exception
                            tbStatusLog.Text += "Error searching for module: " & ex.Message & vbCrLf
                        End Try
                    End If

                Next
            Else
                tbStatusLog.Text += "No firmware folder on USB flash drive." & vbCrLf
            End If
        Else
            tbStatusLog.Text += "USB flash drive not found." & vbCrLf
        End If

        If lvAvailable.Items.Count > 0 Then
            lvAvailable.Items(0).Selected = True
            lvAvailable.Items(0).Focused = True
        End If
        mLoading = False
    End Sub
    Private Function AllKeyDown(ByVal aKey As Keys) As Boolean
        AllKeyDown = True
        Select Case aKey
            Case Keys.F1
                Me.DialogResult = 1

            Case Keys.F2
                'cancel button - included in case we ever need it

            Case Keys.F3
                UpgradeSingle()

            Case Keys.F4
                'non upgrade all

            Case Keys.F5
                Dim sSource As String = "The Advanced button may be of assistance if a firmware upgrade"
                sSource += " is unsuccessful and a known module reports as Not Detected."
                sSource += vbCrLf & "These modules may be recovered by selecting the appropriate file"
                sSource += " from the available firmware versions and selecting Upgrade."
                gYesNoDlg_YesDefFlag = False
                gYesNoDlg_HideSecFlag = False
                Dim tdlg As YesNoDlg = New YesNoDlg(sSource, "Continue", "Back")

                If tdlg.ShowDialog() = DialogResult.Yes Then
                    SetupAvailableLV(True)
                    tbStatusLog.Text += "Done scanning USB." & vbCrLf
                End If
            Case Keys.F6
            Case Keys.F7
                'rescan
                SetupAvailableLV(False)
                tbStatusLog.Text += "Done scanning USB." & vbCrLf
            Case Keys.F8
                Dim firmwareUpgradeHelp As HelpDlg = New HelpDlg(HelpDlg.ETopics.eFwUpgrade)
                firmwareUpgradeHelp.ShowDialog()

            Case Else
                ' Support for other bits as needed...
                AllKeyDown = False
        End Select

    End Function

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        AllKeyDown(Keys.F1)
    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        AllKeyDown(Keys.F2)
    End Sub

    Private Sub btnF3_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        AllKeyDown(Keys.F3)
    End Sub

    Private Sub btnF4_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        AllKeyDown(Keys.F4)
    End Sub

    Private Sub btnF5_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        AllKeyDown(Keys.F5)
    End Sub

    Private Sub btnF6_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        AllKeyDown(Keys.F6)
    End Sub
    Private Sub btnF7_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        AllKeyDown(Keys.F7)
    End Sub

    Private Sub btnF8_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        AllKeyDown(Keys.F8)
    End Sub

    Private Sub FWUpgradeDlg_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        AllKeyDown(e.KeyData)
    End Sub
#End Region

    Private Sub lvAvailable_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles lvAvailable.ItemCheck
        Dim loopListItem As ListViewItem

        If mLoading = False Then
            'uncheck all other items
            mLoading = True
            For Each loopListItem In lvAvailable.Items
                loopListItem.Checked = False
            Next
            mLoading = False
        End If

    End Sub

    Private Sub UpgradeSingle()

        'Find fw version to upgrade with
        Dim index As Integer
        Dim aFile As String = ""
        Dim lvItem As ListViewItem

        ' Set open connection callback
        mComm_Data.OpenConnection = New NativeAPI.OpenConnection_UART(AddressOf OpenConnection)
        ' Set close connection callback
        mComm_Data.CloseConnection = New NativeAPI.CloseConnection_UART(AddressOf CloseConnection)
        ' Set read callback 
        mComm_Data.ReadData = New NativeAPI.ReadData_UART(AddressOf ReadData)
        ' Set write callback
        mComm_Data.WriteData = New NativeAPI.WriteData_UART(AddressOf WriteData)
        ' Set the Transfer Size used by the component
        mComm_Data.MaxTransferSize = 64


        Try
            For Each lvItem In lvAvailable.Items
                If lvItem.Checked Then
                    aFile = lvItem.SubItems(2).Text
                    Exit For
                End If
            Next

            If aFile.Length = 0 Then
                tbStatusLog.Text += "No module checked." & vbCrLf
            Else
                index = UpgradeFw(aFile)
                If index = StatusCodes.eSUCCESS Then
                    tbStatusLog.Text += "Upgrade completed." & vbCrLf
                    pbUpgrade.Value = 0
                Else
                    tbStatusLog.Text += "Upgrade failed! Error Code= " & index & vbCrLf
                    DebugLogWriteLine("Upgrade failed!", ETrace.eShowErrors)
                End If

                gCypressActive = False
            End If

            If Globals.gMainForm.SerialPort1.IsOpen = False Then
                Globals.gMainForm.SerialPort1.Open()
                mConnectionStatus = True
            End If


        Catch ex As Exception
            tbStatusLog.Text += "Upgrade error: " & ex.Message & vbCrLf
            DebugLogWriteLine("Upgrade error: " & ex.Message, ETrace.eShowErrors)

        End Try

    End Sub

    Private Function UpgradeFw(ByVal aFilename As String) As Integer

        Dim myStart As String
        Dim bootUpgrade As String
        Dim rkFile As String
        Dim iStatusCode As Integer
        Dim tempPn As String
        Dim myFailMsg As String

        iStatusCode = StatusCodes.eSUCCESS

        ' Set progress update callback
        Dim myCallback As NativeAPI.CyBtldr_ProgressUpdate = New NativeAPI.CyBtldr_ProgressUpdate(AddressOf ProgressUpdate)

        rkFile = System.IO.Path.Combine("\USB Storage\Ciras3\Firmware", aFilename)

        'get start bytes for bootloader
        bootUpgrade = ""
        tempPn = aFilename.Substring(0, 7)

        myFailMsg = ""

        Select Case tempPn
            Case "PC117-1"
                bootUpgrade = "I1"
            Case "PC114-1"
                bootUpgrade = "I2"
            Case "PC111-1"
                bootUpgrade = "I3"
            Case "PC113-1"
                bootUpgrade = "I4"
            Case "PC122-1"
                bootUpgrade = "I5"

            Case Else
                iStatusCode = 1

        End Select

        DebugLogWriteLine("Upgrading with:" & aFilename, ETrace.eShowInfo)

        'Then upgrade module
        If iStatusCode Then
            'unkown module type
            myFailMsg = String.Format("Unknown module type.  Please contact PelreZo.")
            tbStatusLog.Text += myFailMsg & vbCrLf
            DebugLogWriteLine("Unknown module prefix PN", ETrace.eShowErrors)
        Else

            myStart = String.Format("Upgrading with: {0}  Do NOT shut down!", aFilename)
            tbStatusLog.Text += myStart & vbCrLf

            ' Start bootloading sequence for PSoC3
            'bootloader for cypress ends after 5 seconds, so we just used delay, this should be enough
            'put module into bootloading state within reponse of bootloader

            mUpgradeAttempted = True
            If Globals.gMainForm.SerialPort1.IsOpen = False Then
                Globals.gMainForm.SerialPort1.Open()
                mConnectionStatus = True
            End If
            gCypressActive = True

            Thread.Sleep(1000)

            DebugLogWriteLine("Sending: " & bootUpgrade, ETrace.eShowAll)
            Globals.gMainForm.SerialPort1.Write(bootUpgrade)

            'need delay here since cypress boot takes at least 5 seconds
            '(at least a lot more than 5 seconds on the new console)
            Thread.Sleep(1000)

            'within 5 seconds call bootloading function and keep sending data
            'through the port until the function is done or port opened at a different rate.
            Globals.gMainForm.SerialPort1.DiscardInBuffer()

            pbUpgrade.Value = 0
            iStatusCode = NativeAPI.CyBtldr_ProgramRk(rkFile, mComm_Data.OpenConnection, mComm_Data.CloseConnection, _
                                                      mComm_Data.ReadData, mComm_Data.WriteData, myCallback)

            DebugLogWriteLine("Cypress first try returned: " & iStatusCode, ETrace.eShowInfo)

            If (iStatusCode <> ReturnCodes.eCYRET_SUCCESS) Then
                myFailMsg = "First attempt failed. Trying again."
                tbStatusLog.Text += myFailMsg & vbCrLf
                DebugLogWriteLine("2d Upgrade with:" & aFilename, ETrace.eShowInfo)

                If Globals.gMainForm.SerialPort1.IsOpen = False Then
                    Globals.gMainForm.SerialPort1.Open()
                    mConnectionStatus = True
                End If

                gCypressActive = True

                Thread.Sleep(1000)

                DebugLogWriteLine("Sending: " & bootUpgrade, ETrace.eShowAll)
                Globals.gMainForm.SerialPort1.Write(bootUpgrade)

                'need delay here since cypress boot takes at least 5 seconds
                '(at least a lot more than 5 seconds on the new console)
                Thread.Sleep(1000)

                'within 5 seconds call bootloading function and keep sending data
                'through the port until the function is done or port opened at a different rate.
                Globals.gMainForm.SerialPort1.DiscardInBuffer()

                pbUpgrade.Value = 0
                iStatusCode = NativeAPI.CyBtldr_ProgramRk(rkFile, mComm_Data.OpenConnection, mComm_Data.CloseConnection, _
                                                          mComm_Data.ReadData, mComm_Data.WriteData, myCallback)

                DebugLogWriteLine("Cypress second try returned: " & iStatusCode, ETrace.eShowInfo)
            End If

        End If

        Return iStatusCode

    End Function

    Private Sub UpgradeAll()
        tbStatusLog.Text += "Not yet implemented!" & vbCrLf

    End Sub

    Private Sub tbStatusLog_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbStatusLog.TextChanged
        tbStatusLog.Focus()
        tbStatusLog.Select(tbStatusLog.Text.Length, 0)
        tbStatusLog.ScrollToCaret()
        lvAvailable.Focus()
    End Sub

    Private Sub btnOK_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
    End Sub
End Class
