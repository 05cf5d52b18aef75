Imports System.IO
Imports System.IO.Ports
Imports System.Threading
Imports System.Diagnostics
Imports Microsoft.VisualBasic

Imports System.Data
Imports System.Collections.Generic

''' <summary>
''' Every field here is one shared value for the whole process. Public members are still only
''' visible inside this assembly because the module is Friend. Field initializers run in declaration
''' order the first time any module member is touched, so a field may only be initialized from
''' fields declared above it.
''' </summary>
Friend Module Globals

#Region "Globals Declarations & Constants"

    'Debug Variable Declarations
    '*************************************************************************************************************************************************************************************************************************************
    Public gDebugLogLevel As ETrace = ETrace.eShowInfo  'Debug Trace Level parameter
    Public gnDebugLogOverwrite As Integer = 1 'Debug Trace Log Overwrite setting 1=true
    ''' <summary>
    ''' Stays Nothing until a log file is opened, so writes before then raise NullReferenceException
    ''' unless guarded.
    ''' </summary>
    Public gswDebugLog As System.IO.StreamWriter        'File System Object for debug log file

    'Application Constants
    '*************************************************************************************************************************************************************************************************************************************
    Public Const gAppName As String = "CIRAS-3 Console"                 'Application Name Literal.  Appears In Form Caps below Menu Bar.
    Public Const gstrVersionNumber As String = "2.00"  'Program Global Version Number
    Public Const gstrCopyrightYear As String = "2017"  'Program Global Copyright Year
    Public gMainForm As MainForm                                        'Program initializes and continuously runs this Global Form
    Public gAppPath As String                                           'Application Directory
    Public Const gIntDrivePrefix As String = "\Flash Disk" 'Prefix of PPC Root Directory
    Public gExtDrivePrefix As String = "\USB Storage" 'Prefix of USB dir on PPC in XP and Vista (allow for localization of dir name)
    ''' <summary>
    ''' Starts at eWelcome. gPriorDisplayState has no initializer and also reads as eWelcome, the
    ''' zero member, until it is assigned.
    ''' </summary>
    Public gDisplayState As EDisplayState = EDisplayState.eWelcome      'Display Screen State
    Public gPriorDisplayState As EDisplayState                          'Display Screen Prior State
    Public gDataView As EDisplayState = EDisplayState.eViewMeasureDisplay  'Gray box on command bar. Preferred Measure Display screen or Custom display screen.
    Public gSetGraphToOrigin As Boolean = True          'Parameter used by Graph Options form. Causes Graph window to show origin when first started.
    Public gInputFlag As Boolean = False                'Flag used to determine if screen input changed, whether to check parameters when a 'Save' occurs (CRC check)
    Public gYesNoDlg_YesDefFlag As Boolean = True       'Command flag that defines which option is the default in the Yes No Dialog
    Public gYesNoDlg_HideSecFlag As Boolean = False     'Command flag that defines whether only the default or both options are shown in the Yes No Dialog.
    ''' <summary>
    ''' Captured when the module is first initialized, which need not be the moment the process
    ''' starts. Holds integer milliseconds.
    ''' </summary>
    Public gStartTickCount As Integer = Environment.TickCount 'Global holds time when app launched. Used in debug file to count elapsed ms.
    Public gSerialDataRxString As String                'All received serial data string rooted here for debug purposes
    Public gAppExitting As Boolean = False              'Used to control ThreadSink exit
    Public gCypressActive As Boolean = False            'This application does not currently use Cypress active
    ''' <summary>
    ''' Queue(Of T) is not synchronized. Every Enqueue and Dequeue from the receive thread and the
    ''' UI must be serialized by the same locking, or the queue's internal state can be corrupted.
    ''' </summary>
    Public gRxQ As New Queue(Of TaggedString)           'Global rcv queue interested "sinks" select from this queue via xactStart/End on CRxQ (CS locking thing)
    Public gTxQ As New Queue(Of String)                 'Global xmt queue
    ''' <summary>
    ''' With no initializer this starts at eBparamters, the enum's only and zero member.
    ''' </summary>
    Public gRequestType As ECirasRequestCmds            'Enum for indicating request type to be transmitted
    Public gPreChar As String = ""                      'Used to clear out noise on power up when initially connected to cpu
    Public gPreCharEcho As Boolean = False              'This boolean is set to true when power up "gPreChar" is echoed back
    Public gNeedToSyncTime As Boolean = True            'This boolean is used to track if the cpu is hooked-up and still has a good clock
    'LiveData Array Structures (used to be a structure)
    '*************************************************************************************************************************************************************************************************************************************
    Public gLiveData(54, 2) As Double 'Array holds 3 digits 0-54 for the Y1-Y4 (3 digits each), 
    'and 7-53 for 47 user variable values, and Time value.  Time is in Double form of SecondsElt

    'Array size is all user variables + time (47+1) So minimum index range to declare is [48]. 
	'Second digit is Y entry [0,1,2] = [Y1,Y2,Y3]
	'First digit 0 = SampleSetId, 3=Comment, 4-50=All User Variables, 51=wTime, 52=wSiteInfo, 
	'53=ReadingIndex, 54=SystemStateMask, 55=SysErrCode.. The latter grouping is ignored
    
	'Y1-Y4 Arrays of type UserVarIds. Used to establish correspondence between user variable positions on the measure
	'display screen and selected ledger variable names
    Public gUVN_Y1() As CirasUserVarNames = {New CirasVarNone, New CirasVarPatm, New CirasVarCO2r, New CirasVarCO2a, New CirasVarCO2d, _
    New CirasVarH2Or, New CirasVarH2Oa, New CirasVarH2Od, New CirasVarTcuv, New CirasVarTleaf, New CirasVarTamb, New CirasVarPARe, New CirasVarPARi, _
    New CirasVarFlowCuvette, New CirasVarRH, New CirasVarA, New CirasVarCi, New CirasVarE, New CirasVarGs, New CirasVarWUE, New CirasVarVPD, _
    New CirasVarF, New CirasVarFo, New CirasVarFm, New CirasVarFv, New CirasVarFvFm, New CirasVarFs, New CirasVarFmP, _
    New CirasVarFvP, New CirasVarPhiPSII, New CirasVarFoP, New CirasVarFvFmP, New CirasVarqP, New CirasVarqNP, New CirasVarNPQ, New CirasVarJ, _
    New CirasVarqL, New CirasVarPhiNO, New CirasVarPhiNPQK, New CirasVarPhifD, New CirasVarPhiNPQG, New CirasVarDeltaCO2, _
    New CirasVarFCO2l, New CirasVarFCO2q, New CirasVarEsoil, New CirasVarAcan, New CirasVarEcan, New CirasVarTsoil, New CirasVarTch, New CirasVarDeltaH2O, New CirasVarDeltaTime, New CirasRespWgt, New CirasRespInd}

    ''' <summary>
    ''' Array.Clone is a shallow copy. Each clone is a separate array, but its elements are the same
    ''' CirasVar objects as in gUVN_Y1, so state changed on an element is seen through every Y
    ''' array. With no As clause the field is Object and calls on it are late-bound. gUVN_Y1 must
    ''' stay declared above these lines, or the clone runs on Nothing during module initialization.
    ''' </summary>
    Public gUVN_Y2 = gUVN_Y1.Clone
    Public gUVN_Y3 = gUVN_Y1.Clone
    Public gUVN_Y4 = gUVN_Y1.Clone
    Public gUVN_Y5 = gUVN_Y1.Clone

    'Y1-Y4 Arrays of type UserVarIds. Used to establish correspondence between user variable positions on the custom 
    'display screen and selected ledger variable names
    Public gUVN_D1() As CirasUserVarNames = {New CirasVarNone, New CirasVarPatm, New CirasVarCO2r, New CirasVarCO2a, New CirasVarCO2d, _
    New CirasVarH2Or, New CirasVarH2Oa, New CirasVarH2Od, New CirasVarTcuv, New CirasVarTleaf, New CirasVarTamb, New CirasVarPARe, New CirasVarPARi, _
    New CirasVarFlowCuvette, New CirasVarRH, New CirasVarA, New CirasVarCi, New CirasVarE, New CirasVarGs, New CirasVarWUE, New CirasVarVPD, _
    New CirasVarF, New CirasVarFo, New CirasVarFm, New CirasVarFv, New CirasVarFvFm, New CirasVarFs, New CirasVarFmP, _
    New CirasVarFvP, New CirasVarPhiPSII, New CirasVarFoP, New CirasVarFvFmP, New CirasVarqP, New CirasVarqNP, New CirasVarNPQ, New CirasVarJ, _
    New CirasVarqL, New CirasVarPhiNO, New CirasVarPhiNPQK, New CirasVarPhifD, New CirasVarPhiNPQG, New CirasVarDeltaCO2, _
    New CirasVarFCO2l, New CirasVarFCO2q, New CirasVarEsoil, New CirasVarAcan, New CirasVarEcan, New CirasVarTsoil, New CirasVarTch, New CirasVarDeltaH2O, New CirasVarDeltaTime, New CirasRespWgt, New CirasRespInd}
    ''' <summary>
    ''' Same shallow-clone rule. The D arrays share element instances with gUVN_D1 only. They do not
    ''' share with the Y arrays, which were built from their own New list.
    ''' </summary>
    Public gUVN_D2 = gUVN_D1.Clone
    Public gUVN_D3 = gUVN_D1.Clone
    Public gUVN_D4 = gUVN_D1.Clone
    Public gUVN_D5 = gUVN_D1.Clone
    Public gUVN_D6 = gUVN_D1.Clone
    Public gUVN_D7 = gUVN_D1.Clone
    Public gUVN_D8 = gUVN_D1.Clone
    Public gUVN_D9 = gUVN_D1.Clone
    Public gUVN_D10 = gUVN_D1.Clone
    Public gUVN_D11 = gUVN_D1.Clone
    Public gUVN_D12 = gUVN_D1.Clone
    Public gUVN_D13 = gUVN_D1.Clone
    Public gUVN_D14 = gUVN_D1.Clone
    Public gUVN_D15 = gUVN_D1.Clone
    Public gUVN_D16 = gUVN_D1.Clone
    Public gUVN_D17 = gUVN_D1.Clone
    Public gUVN_D18 = gUVN_D1.Clone
    Public gUVN_D19 = gUVN_D1.Clone
    Public gUVN_D20 = gUVN_D1.Clone

    'Through Two Graph Variable Groups SET of 3 sets of 10 var slots each
    'G1Y5Y Array slots for Y1,Y2,Y3 GraphVar values, G2Y5Y holds Y4,Y5,Y6 and G3Y5Y holds Y7,Y8,Y9
    Public gUVN_G1Y() As CirasUserVarNames = {New CirasVarNone, New CirasVarPatm, New CirasVarCO2r, New CirasVarCO2a, New CirasVarCO2d, _
    New CirasVarH2Or, New CirasVarH2Oa, New CirasVarH2Od, New CirasVarTcuv, New CirasVarTleaf, New CirasVarTamb, New CirasVarPARe, New CirasVarPARi, _
    New CirasVarFlowCuvette, New CirasVarRH, New CirasVarA, New CirasVarCi, New CirasVarE, New CirasVarGs, New CirasVarWUE, New CirasVarVPD, _
    New CirasVarF, New CirasVarFo, New CirasVarFm, New CirasVarFv, New CirasVarFvFm, New CirasVarFs, New CirasVarFmP, _
    New CirasVarFvP, New CirasVarPhiPSII, New CirasVarFoP, New CirasVarFvFmP, New CirasVarqP, New CirasVarqNP, New CirasVarNPQ, New CirasVarJ, _
    New CirasVarqL, New CirasVarPhiNO, New CirasVarPhiNPQK, New CirasVarPhifD, New CirasVarPhiNPQG, New CirasVarDeltaCO2, _
    New CirasVarFCO2l, New CirasVarFCO2q, New CirasVarEsoil, New CirasVarAcan, New CirasVarEcan, New CirasVarTsoil, New CirasVarTch, New CirasVarDeltaH2O, New CirasVarDeltaTime, New CirasRespWgt, New CirasRespInd}
    ''' <summary>
    ''' The G Y-arrays share element instances with gUVN_G1Y in the same shallow way.
    ''' </summary>
    Public gUVN_G2Y = gUVN_G1Y.Clone
    Public gUVN_G3Y = gUVN_G1Y.Clone

    'Through Two Graph Variable Groups SET of 3 sets of 10 var slots each
    'G1X5Y Array slots for the graph XAxis variables, holds either Ledger time, or the same variables as Y.
    'GT2X5Y holds X8,X9 variables and G3X8Y holds X10 variable.
    Public gUVN_G1X() As CirasUserVarNames = {New CirasVarTimeSpan, New CirasVarPatm, New CirasVarCO2r, New CirasVarCO2a, New CirasVarCO2d, _
    New CirasVarH2Or, New CirasVarH2Oa, New CirasVarH2Od, New CirasVarTcuv, New CirasVarTleaf, New CirasVarTamb, New CirasVarPARe, New CirasVarPARi, _
    New CirasVarFlowCuvette, New CirasVarRH, New CirasVarA, New CirasVarCi, New CirasVarE, New CirasVarGs, New CirasVarWUE, New CirasVarVPD, _
    New CirasVarF, New CirasVarFo, New CirasVarFm, New CirasVarFv, New CirasVarFvFm, New CirasVarFs, New CirasVarFmP, _
    New CirasVarFvP, New CirasVarPhiPSII, New CirasVarFoP, New CirasVarFvFmP, New CirasVarqP, New CirasVarqNP, New CirasVarNPQ, New CirasVarJ, _
    New CirasVarqL, New CirasVarPhiNO, New CirasVarPhiNPQK, New CirasVarPhifD, New CirasVarPhiNPQG, New CirasVarDeltaCO2, _
    New CirasVarFCO2l, New CirasVarFCO2q, New CirasVarEsoil, New CirasVarAcan, New CirasVarEcan, New CirasVarTsoil, New CirasVarTch, New CirasVarDeltaH2O, New CirasVarDeltaTime, New CirasRespWgt, New CirasRespInd}
    ''' <summary>
    ''' The X clones share element instances with gUVN_G1X, including the time entry at slot 0.
    ''' </summary>
    Public gUVN_G2X = gUVN_G1X.Clone
    Public gUVN_G3X = gUVN_G1X.Clone

    'All Other Live Data
    '*************************************************************************************************************************************************************************************************************************************
    Public gRHCurrent As Double                 'Current Relative Humidity from LI-COR 6262 sensor
    Public gLAreaMPacket As Double              'Current Leaf Area Parameter from LI-COR 6262 sensor
    Public gCTpCurrent As Double                'Current Controlled Thermoelectric at Temperature from Peltiers read from LI-COR 6262 Sensor
    Public gCuvFlowCurrent As Double            'Current Cuvette Flow (mL/min) read from LI-COR 6262 sensor
    Public gWUECurrent As Double                'Current Water Use Efficiency (CO2/H2O Watts) read from LI-COR 6262 sensor
    Public gAtPrsCurrent As Double              'Current Atmospheric Pressure read from LI-COR 6262 sensor
    Public gPARe As Double                      'External PAR value read from Bias Light Sensor from senser internal A/D
    Public gAmbTp As Double                     'Ambient temperature value read from Bias Light Sensor from sensor internal A/D
    Public gAuxData As Double = 0               'Auxiliary Data spot not yet defined
    Public gStatus As String                    'Fault Status, Light Status Byte Character
    Public gLUECurrent As Double                'Current Light Use Efficency  computed value for display only
    Public ggmCurrent As Double                 'Current Stomatal Conductance gm computed value of H2O for display only
    Public gJmaxCurrent As Double               'Current Jmax chlorophyll fluorescence parameter computed each time using Hyberbolic function
    'Internally Derived Values - Not as part of Live Data structure
    '*************************************************************************************************************************************************************************************************************************************
    Public gRecordingMode As ERecordingMode = ERecordingMode.eKEYPRESSONLY 'Recording mode is often controled via timer logic. Defaults to Key Press only.
    Public gRecording As Boolean = False        'Boolean value true if saving results/live data records to results file. Determined by recording mode
    Public gRecFolderExternal As Boolean = False 'Flag reflects whether CIRAS-3 Console should save external data file to External or Flash Disk
    Public gDataFileName As String = ""         'Results file currently openned for storing live data records/results file
    Public gDataFilePath As String = ""         'Path for results file selected by user for recording live data records.  
    ''' <summary>
    ''' Nothing whenever no results file is open.
    ''' </summary>
    Public gDataFileStream As System.IO.FileStream = Nothing    'File System object for saving Live Data Records
    Public gDataRecordsAppended As Integer = 0  'Number of Live Data Records currently in buffer
    Public gComments As Boolean = False         'Flag that defaults to false for allowing the data record to have a comment
    Public gCommentValue As String = ""         'String used by the comments posting that is part of the Live Data Record
    Public gSaveNextM As Boolean = False        'Command flag used to save the next available M-3 data packet.
    Public gSecondsTillNextEvent As Long = 0    'Seconds counter that countsdown time between events. Used by Event Timer
    Public gSeqData As Boolean = True           'Sequential data recording is Boolean true. When False, results file record buffer reset to zero
    Public gTimerMode As ETimerMode = ETimerMode.ePhoto 'ETimerMode.eDark generates timer events during dark mode. Some Ops Dialog logic uses the 'eClosedOps 
    Public gEventTimerUserPaused As Boolean = False 'Allows user to pause/resume the run of the data recording timer
    Public gEventTimerZdbPaused As Boolean = False 'Temporary pause of the run of the data recording timer during time between operations

    Public Const gBELOWGRAPH As Double = -4000  'Small value for setting the location of the live data time graph.. Used for average, min, max, avg
    ''' <summary>
    ''' Two independent instances. A change to one is not seen in the other until it is copied
    ''' across explicitly.
    ''' </summary>
    Public gPersistantSettings As New CirasLcsSettings
    Public gTransientSettings As New CirasLcsSettings
    Public gMaxNumberofGraphVars As Integer = 4 'Constrained choice of 4 graph variables is compile-time option

    ''' <summary>
    ''' Without an initializer this is DateTime.MinValue until assigned. An elapsed time computed
    ''' before that spans about two thousand years.
    ''' </summary>
    Public gStartTime As DateTime               'Set to the start time of program. Used to calculate elapsed time
    Public gDiagData2 As New DiagData2
    Public gRecalibrationDlg As RecalibrationDlg
    Public gMidcalibrationDlg As MidcalibrationDlg

    Public gLowC As Double = 0                 'Low Co2 Concentration
    Public gLowH As Double = 0                  'Low H2O Concentration
    Public gHighC As Double = 2000              'High Co2 Concentration
    Public gHighH As Double = 75                'High H20 Concentration
    Public gCDif As Double = 25                 'Limit difference between Low CO2 and gHighC
    Public gHDif As Double = 5                  'Limit difference between Low H20 and gHighH
    Public gCalCO2 As Double = 100              'Value inserted to account for CO2 bottle. 
    Public gCalH2O As Double = 10               'Value inserted to account for CO2 bottle. 
    Public gCheckCalDlg As CheckCalDlg

    'Some Global PacketSink Declarations (many pkts are local to a single window)
    '*************************************************************************************************************************************************************************************************************************************
    Public WithEvents gCPac As New CPacketSink      'CommPacketSink shared between EventTimer and PrepDiagData2 for iWaterVaporCoeffs in dlg window.
    Public WithEvents gMaxCPac As New CPacketSink       'CPacketSink shared between Measure window and Custom window
    Public WithEvents gDPac As New CPacketSink      'CommPacketSink shared between LeditDlgb4 in dlg window and Diagnostic Console window.
    Public WithEvents gMPac As New CPacketSink 'Back Light retrieved from SendBacklight packet and displays on main form. 
    Public WithEvents gYPac As New CPacketSink 'SoundLimit retrieved from SendSoundLimit packet and displays on main form. 
    Public WithEvents gZPac As New CPacketSink 'DesiredBacklight retrieved from SendDesiredBacklight packet and displays on main form. Stores desired Backlight. 
    Public WithEvents gkPac As New CPacketSink 'BLCtrl retrieved from SendBLCtrl packet and displays on main form.
    Public WithEvents gEPac As New CPacketSink 'A2Dsamples retrieved from SendA2Dsamples packet and displays on main form. 

    Public gDesireBacklight As Boolean = True

    ''' <summary>
    ''' 100 is only the initial capacity. Queue grows without limit, so any cap on stored status
    ''' lines must be enforced by the code that enqueues or dequeues.
    ''' </summary>
    Public gStatusQue As New Queue(Of String)(100) 'Queue for collecting status data for displaying and posting to live data record. 
    Public gPacketCount As Integer = 1          'Counter for all packets sent and received. Essential working testing counter.
    Public gResponseScriptFile As String = "" 'File holding the Response Script
    ''' <summary>
    ''' Nothing until a script is loaded, so readers must test for Nothing before touching Rows. The
    ''' same applies to gScriptCfmDT.
    ''' </summary>
    Public gScriptGasDT As DataTable = Nothing
    ''' <summary>
    ''' -1 is not a valid zero-based row or level, so both values start with nothing selected.
    ''' </summary>
    Public gCurrentResponseLevel As Integer = -1
    Public gCurrentResponseRecord As Integer = -1
    Public gScriptCfmDT As DataTable = Nothing
    Public gPlcVersion As Double                'Generated and compiled into the Plc
    Public gPlcSN As Integer                    'Last four digits of Plc Serial number
    Public gIrgaVersion As Double               'From LI-COR 6262 sensor
    Public gIrgaSN As Integer                   'From LI-COR 6262 sensor
    Public gAirVersion As Double                'Generated and compiled into the Plc
    Public gAirSN As Integer                    'Last four digits of Plc software Serial number
    Public gFwVersion As Double                'From LI-COR 6262 sensor
    Public gFwSN As Integer                     'From LI-COR 6262 sensor
    Public gApaVersion As Double                'Detects if unit has APA option and if the APA option HW is installed
    Public gApaSN As Integer                    'APAVersion Serial number from APA device
    Public gCirasModelDetected As Double = 30   'Detects whether Ciras 2 or Ciras 3, analytically derived from other design integrity firmware/software component SNs 
    ''' <summary>
    ''' Kept as a String so leading zeros survive. The Integer serial fields above lose them, e.g.
    ''' "0042" is stored as 42.
    ''' </summary>
    Public gCirasSN As String = "0000"          'Last four digits of Main board serials number

    'Support for the Fluorescence Protocol
    '***************************************************************************************************************************************************************************
    Public gDarkPeriodWaited As Double          'The time that darkness was maintault causing the start of the chl fluor sequence
    ''' <summary>
    ''' No initializer, so it starts at eInitialCfm (0).
    ''' </summary>
    Public gCfmStage As ECfmPhase               'State variable to track whether an Initial or Repeat Confirmation is taking place
    Public gCfmRepeatCount As Integer           'Track the number of repeated confirmations that have taken place
    Public gCfmSavePostData As Boolean = False  'State enviro variable saving post confirm F data
    ''' <summary>
    ''' 30 is the initial capacity only, not a bound on how many F values are kept.
    ''' </summary>
    Public gCfmRawQ As New Queue(Of Integer)(30)  'Queue holds the latest F values from the sensor
    ''' <summary>
    ''' Reads as DateTime.MinValue until the first calculation assigns it.
    ''' </summary>
    Public gCfmCalcedTS As DateTime             'TimeStamp indicating time when chl flour parameters were last calculated
    Public gFv As Double = 0                    'Chlorophyll Fluorescence Fo-Fm
    Public gFvP As Double = 0                   'Chlorophyll Fluorescence Fo'-Fm'
    Public gFa As Double = 0                    'Wavelength Absorbtion value user entered
    Public gEtrPARi As Double = 0               'Electron Transport Rate * PAR
    Public gFvFmValid As Boolean = False        'Chlorophyll Fluorescence state variable tracks when F sequence F0, Fm, Fv, Fv/Fm is valid
    Public gFoPValid As Boolean = False         'Chlorophyll Fluorescence state variable tracks when F sequence Fo' is valid
    Public gPSIIValid As Boolean = False        'Chlorophyll Fluorescence state variable tracks when F sequence PSII is valid
    Public gFsValid As Boolean = False          'Chlorophyll Fluorescence state variable tracks when F sequence Fs is valid
    Public gCalcFoPSet As Boolean = False       'Chlorophyll Fluorescence state variable tracks if calcFoP succeeded and Fo prime set
    Public gClosedOpsStarted As Boolean = False 'Chlorophyll Fluorescence state variable tracks when first Closed Operations loop completed.

    ''' <summary>
    ''' For a DateTime, Nothing means DateTime.MinValue. "Not started" is therefore tested with =
    ''' Nothing or against Date.MinValue; Is Nothing does not compile for this value type.
    ''' </summary>
    Public gSRCStartTime As DateTime = Nothing  'Global var for recording the Static Rate Curve start time.
    Public gAquad As Double
    Public gBquad As Double
    Public gCquad As Double
    Public gAlin As Double
    Public gBlin As Double
    Public gAevap As Double
    Public gBevap As Double
    Public gCevap As Double
    Public gDataPointsCalced As Integer


#End Region

#Region "Enumerations"

    Public Enum ECfmPhase As Integer
        eInitialCfm = 0
        eRepeatCfm = 1
        eTermCfm = 2
    End Enum

    Public Enum ECirasRequestCmds As Integer
        eBparamters = 0
    End Enum

    Public Enum EDisplayState As Integer
        eWelcome = 0
        eViewOldDisplay = 1
        eViewGraph = 2
        eViewMeasureDisplay = 3
        eViewFluorescence = 4
        eViewCustom = 5
        eViewOperations = 6
        eViewCalibrations = 7
        eViewDiagnostics = 8
        eHelp = 9
    End Enum

    Public Enum EFileType As Integer
        eData = 0
        eSettings = 1
        eScripts = 2
    End Enum

    Public Enum ERecordingMode As Integer
        eALL = 0
        e10Sec = 1
        e20Sec = 2
        e30Sec = 3
        e1Min = 4
        e2Min = 5
        e3Min = 6
        e4Min = 7
        e5Min = 8
        e10Min = 9
        e20Min = 10
        e30Min = 11
        eKEYPRESSONLY = 12
        eRSPCURVE = 13
    End Enum

    Public Enum ETimerMode As Integer
        ePhoto = 0
        eDark = 1
        eCfmTO = 2
        eClosed = 3
    End Enum

    Public Enum ETrace As Integer
        eShowErrors = 0
        eShowInfo = 1
        eShowAll = 2
    End Enum

    ''' <summary>
    ''' Values 0 to 52 equal the slot index of each entry in every gUVN_ initializer list. Slot 0 is
    ''' None, or TimeSpan in the X list, and slot 52 is RespInd. Adding a variable means inserting
    ''' it at the same position here and in all four lists. e_Comment and e_LastEVar have no list
    ''' entry. e_LastEVar, 54, equals the upper bound of gLiveData's first dimension.
    ''' </summary>
    Public Enum EVars As Integer
        eNoneTime = 0
        e_AtPr = 1
        e_CO2r = 2
        e_CO2a = 3
        e_CO2d = 4
        e_H2Or = 5
        e_H2Oa = 6
        e_H2Od = 7
        e_TpCuv = 8
        e_TpLeaf = 9
        e_TpAmb = 10
        e_PARe = 11
        e_PARi = 12
        e_FlowCuv = 13
        e_RH = 14
        e_A = 15
        e_CO2i = 16
        e_E = 17
        e_gs = 18
        e_WUE = 19
        e_VPD = 20
        e_F = 21
        e_Fo = 22
        e_Fm = 23
        e_Fv = 24
        e_FvFm = 25
        e_Fs = 26
        e_FmP = 27
        e_FvP = 28
        e_phiPSII = 29
        e_FoP = 30
        e_FvPFmP = 31
        e_qP = 32
        e_qNP = 33
        e_NPQ = 34
        e_ETR = 35
        e_qL = 36
        e_phiNO = 37
        e_phiNPQK = 38
        e_phifD = 39
        e_phiNPQG = 40
        e_deltaCO2 = 41
        e_FCO2l = 42
        e_FCO2q = 43
        e_SoilEvap = 44
        e_Acan = 45
        e_Ecan = 46
        e_TpSoil = 47
        e_TpChamber = 48
        e_deltaH2O = 49
        e_SRCTime = 50
        e_RspWgt = 51
        e_RspInd = 52
        e_Comment = 53
        e_LastEVar = 54
    End Enum

#End Region

End Module
