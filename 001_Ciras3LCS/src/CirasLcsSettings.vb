' Holds one accessory's measurement settings for the analyzer, loads and saves them as an XML
' file, and turns them into short comma-separated instrument command strings that each end in a
' carriage return. Assigning AccessoryId rebuilds the menu option lists, the probe type and the
' timer mode for the accessory's numeric range. ApplyDefaults then fills setpoints by reading
' AccessoryId, so the setter must run first. ReadSettingsFile matches XML elements by name into
' the fields, and WriteSettingFile emits the same element names with the current values and the
' option lists joined by "|". The Build methods map the stored mode strings onto numeric codes;
' SetGasResponse and SetCfmResponse copy one script row from shared global tables into the
' settings; UpdateStdControls shows values on main form labels, and several members also change
' shared globals such as gTimerMode and the main form timer.
Option Explicit On

''' <summary>
''' Most mode values are plain strings compared against the constants below, so each constant's text
''' is at once the value stored in the file, the menu entry and the key every Select Case matches
''' on.
''' </summary>
Public Class CirasLcsSettings
    Implements ICloneable

#Region "Constants =========================================================="
    'Analyzer 
    Public Enum EAccId
        'Leaf Probes
        eAO = 0
        ''' <summary>
        ''' Member names are written to the file by ToString and read back with Enum.Parse, so
        ''' renaming a member makes older files fall back to eAO when read. The numeric values place
        ''' each accessory in a range that AccessoryId and ApplyDefaults test.
        ''' </summary>
        e18CFM = 1
        e18x25CFM = 2
        e7x25CFM = 3
        eInsectChamber = 4
        eCFM = 5
        ePLC3C = 6
        ePLC3N = 7
        ePLC318 = 8
        ePLC318CFM = 9
        ePLC318x25 = 10
        ePLC318x25CFM = 11
        ePLC37x25 = 12
        ePLC37x25CFM = 13
        ePLC3B18 = 14
        ePLC3B18CFM = 15
        ePLC3B18x25 = 16
        ePLC3B18x25CFM = 17
        ePLC3B7x25 = 18
        ePLC3B7x25CFM = 19
        ePLC3WP = 20
        ''' <summary>
        ''' Upper bound of the leaf probe range 0 to 499, not a real accessory; any value up to
        ''' here, named or not, is treated as a leaf probe by AccessoryId and ApplyDefaults.
        ''' </summary>
        ePLC_last = 499
        'Closed Chambers
        eCPY4 = 500
        eCPY4STP1 = 501
        eCPY5 = 502
        eSRC1 = 503
        eSRC1STP1 = 504
        eSRC2 = 505
        ''' <summary>
        ''' Upper bound of the closed chamber range 500 to 599; AccessoryId gives every value in
        ''' this range ProbeType 6 and switches the timer mode to eClosed.
        ''' </summary>
        eCLOSED_last = 599
        'PAR, others
        ePAR = 600
        eSTP1 = 601
        eSTP2 = 602
        eTRP2 = 603
        ''' <summary>
        ''' Upper bound of the PAR and other probes range 600 to 699; values above it match no
        ''' range, so AccessoryId only resets the zero options and the timer mode for them.
        ''' </summary>
        ePROBES_last = 699
    End Enum

    'List is tag value='Automatic|Auto Zero/Stored Diff Bal|Manual|Disabled'
    Public Const kZM0 As String = "Automatic"
    ''' <summary>
    ''' The zero-mode texts are stored verbatim in the file and compared exactly in BuildS1Line,
    ''' which sends kZM2 as 0, kZM0 as 1, kZM1 as 2, kZM3 as 3 and kZM4 as 4; a text matching none
    ''' is sent as 1, so editing a constant changes how older files behave.
    ''' </summary>
    Public Const kZM1 As String = "Auto Zero/Stored Diff Bal"
    Public Const kZM2 As String = "Manual"
    Public Const kZM3 As String = "Disabled"
    ''' <summary>
    ''' Not in the four-entry zero menu that AccessoryId builds; the closed chamber branch of
    ''' AccessoryId assigns it directly.
    ''' </summary>
    Public Const kZM4 As String = "Auto Zero, No Diff Bal"

    'List is tag value='Exact Reference Air|Fixed Analysis Air|Ambient (Remove Chemicals)'
    Public Const kCR0 As String = "Exact Reference Air"
    ''' <summary>
    ''' BuildS4Line sends these as CO2 reference codes: the ambient text as 1 with value 0, kCR0 as
    ''' 2 with the fixed reference value, kCR1 as 3 with the fixed analysis value, kCR3 as 4 with
    ''' the fixed reference value and kCR4 as 5.
    ''' </summary>
    Public Const kCR1 As String = "Fixed Analysis Air"
    Public Const kCR2 As String = "Ambient (Remove Chemicals)"
    ''' <summary>
    ''' Placed first in every CO2 option list that AccessoryId builds; SetGasResponse and
    ''' UpdateStdControls treat it like kCR0 and use the fixed reference value.
    ''' </summary>
    Public Const kCR3 As String = "Approximate Reference Air"
    ''' <summary>
    ''' Never placed in an option list here; when it is set, BuildS4Line sends code 5 with the value
    ''' field left at 0.
    ''' </summary>
    Public Const kCR4 As String = "Find C Max for Approximate Control"

    'List is tag value='Fixed % of Reference|Fixed Reference mb|Constant VPD|Ambient (Remove Chemicals)'
    Public Const kHR0 As String = "Fixed % of Reference"
    ''' <summary>
    ''' BuildS4Line sends kHR0 as code 1 with the percent, kHR1 as 2 with the mb value, kHR2 as 4
    ''' with VPD times 10 and the ambient text as 3 with 0.
    ''' </summary>
    Public Const kHR1 As String = "Fixed Reference mb"
    Public Const kHR2 As String = "Constant VPD"
    ''' <summary>
    ''' Same text as kCR2; BuildS4Line, UpdateStdControls and the option arrays in AccessoryId use
    ''' the literal string instead of either constant, so all of them must stay identical.
    ''' </summary>
    Public Const kHR3 As String = "Ambient (Remove Chemicals)"

    'List is tag value='Ambient|LED|CFM-3|Halogen|User|Constant'
    Public Const kLS0 As String = "Ambient"
    ''' <summary>
    ''' Each light text chooses which intensity is sent: LED and CFM-3 both use LEDValue, Halogen
    ''' uses HalogenValue, User uses UserPARValue and Ambient sends 0.
    ''' </summary>
    Public Const kLS1 As String = "LED"
    ''' <summary>
    ''' Every Build method and SetGasResponse handle this in the same Case as kLS1, so the two
    ''' differ only in which accessories offer them.
    ''' </summary>
    Public Const kLS2 As String = "CFM-3"
    Public Const kLS3 As String = "Halogen"
    Public Const kLS4 As String = "User"

    'List is tag value='Energy Balance|Thermistor|IR Sensor'
    Public Const kTS0 As String = "Energy Balance"
    ''' <summary>
    ''' BuildS2Line sends these as 0, 1 and 2 and TpSensorXmlName maps them to EB, TH and IR; an
    ''' unmatched text is sent as 0.
    ''' </summary>
    Public Const kTS1 As String = "Thermistor"
    Public Const kTS2 As String = "IR Sensor"

    'List is tag value='Disable Temperature Control|Cuvette Temperature|Track Cuvette to Ambient|Leaf Temperature|Track Leaf to Ambient|User'
    Public Const kTC0 As String = "Disable Temperature Control"
    ''' <summary>
    ''' BuildS9Line sends kTC0 to kTC4 as codes 0 to 4 and the User text as 1; UpdateStdControls
    ''' shows the set temperature for kTC1, kTC3 and User.
    ''' </summary>
    Public Const kTC1 As String = "Cuvette Temperature"
    Public Const kTC2 As String = "Track Cuvette to Ambient"
    Public Const kTC3 As String = "Leaf Temperature"
    Public Const kTC4 As String = "Track Leaf to Ambient"
    ''' <summary>
    ''' Same text as kLS4; several Select Case blocks and ApplyDefaults use the literal "User"
    ''' rather than this constant, so the texts must stay equal.
    ''' </summary>
    Public Const kTC5 As String = "User"
#End Region

#Region "Member Variables ==================================================="
    ''' <summary>
    ''' Change flag only; WriteSettingFile clears it after a complete write, and ReadPlcFile sets it
    ''' when it falls back to the default PLC file.
    ''' </summary>
    Private mModified As Boolean
    Private mSettingsFilePath As String
    Private mSettingsDescription As String
    Private mAccessoryFilePath As String
    Private mAccId As EAccId
    ''' <summary>
    ''' The option lists are public and are replaced with new lists by the AccessoryId setter.
    ''' WriteSettingFile joins each with "|" into an options attribute, but reading a file does not
    ''' rebuild them, so they reflect only the last AccessoryId assignment.
    ''' </summary>
    Public mCO2RefModeOptions As New List(Of String)
    Public mH2ORefModeOptions As New List(Of String)
    Public mTpSensorOptions As New List(Of String)
    Public mLightModeOptions As New List(Of String)
    ''' <summary>
    ''' Filled by the AccessoryId setter with kZM0 to kZM3 for every accessory; empty until that
    ''' setter first runs.
    ''' </summary>
    Public mZeroModeOptions As New List(Of String)

    Private mCO2RefMode As String                       'setting
    Private mCO2RefFixedRValue As Double                'setting
    Private mCO2RefFixedAValue As Double                'setting
    Private mH2ORefMode As String                       'setting
    Private mH2ORefFixedFraction As Double              'setting
    Private mH2ORefFixedMb As Double                    'setting
    Private mH2ORefConstantVPD As Double                'setting
    ''' <summary>
    ''' Starts at 50, so a new instance has a nonzero analyzer flow before any defaults;
    ''' ApplyDefaults raises it to 100 for leaf probes.
    ''' </summary>
    Private mFlowRateAnalyser As Double = 50            'setting
    Private mLeafArea As Double                         'setting
    Private mBoundaryResistance As Double               'setting
    Private mStomataPc As Double                        'setting
    Private mZeroMode As String                         'setting
    ''' <summary>
    ''' Four variable numbers, one per Ciras3Var element id 0 to 3; each is an EVars value kept as
    ''' Integer and also serves as the index into gUVN_Y1 when units are written.
    ''' </summary>
    Public mGraphVarNI() As Integer = New Integer(3) {} 'setting
    ''' <summary>
    ''' Twenty variable numbers, written as Ciras3Custom ids 0 to 19; WriteSettingFile uses each as
    ''' an index into gUVN_D1 to look up its units.
    ''' </summary>
    Public mCustomVarNI() As Integer = New Integer(19) {} 'setting
    ''' <summary>
    ''' Three graph slots for the Ciras3Graph elements with ids 0 to 2; each holds the Y and X
    ''' variable numbers, their min and max texts and the X span.
    ''' </summary>
    Public mUserVarGD() As CirasUserVarGraphData = _
        {New CirasUserVarGraphData, _
         New CirasUserVarGraphData, _
         New CirasUserVarGraphData} 'settings
    ''' <summary>
    ''' Set by the AccessoryId setter to 0, 1, 6, 7, 8 or 16 and overwritten by ReadPlcFile;
    ''' BuildS1Line turns 4, 5, 7 or 8 into a flag of 1, and BuildS2Line sends the number itself.
    ''' </summary>
    Private mProbeType As Integer                       'setting
    Private mLightMode As String                        'setting
    Private mLightLED As Double                         'setting
    Private mLEDRedValue As Double                      'setting
    Private mLEDGreenValue As Double                    'setting
    Private mLEDBlueValue As Double                     'setting
    Private mLEDWhiteValue As Double                    'setting
    Private mLightHalogen As Double                     'setting
    Private mLightUser As Double                        'setting

    Private mMultiPulseDuration As Double                               'setting
    ''' <summary>
    ''' Five intensities reached through the Default indexed property, so Me(0) to Me(4) read and
    ''' write these slots; any other index throws IndexOutOfRangeException.
    ''' </summary>
    Private mMultiPulseIntensity() As Integer = New Integer(4) {}       'setting
    Private mSatPulseDuration As Double                                 'setting
    Private mSatPusleIntensity As Integer                               'setting
    Private mModGain As Double                                          'setting
    Private mModLevel As Integer                                        'setting
    Private mCFMmodOn As Integer                                        'setting
    Private mAbsFactor As Double                                        'setting
    Private mAbsFraction As Double                                      'setting
    Private mSaveCalcCfm As Boolean                                     'setting
    Private mSaveRawCfm As Boolean                                      'setting
    Private mSavePhotosynthesis As Boolean                              'setting

    ''' <summary>
    ''' Backs CfmInitialCalc; the values 0, 1 and 2 follow the options text written with the
    ''' Ciras3CfmInitialCalculation element.
    ''' </summary>
    Private mInitialLeafAdaptationIndex As Integer                      'setting
    Private mCfmRecIndex As Integer                                     'setting
    Private mCfmTerminalCalc As Integer                                 'setting
    Private mCfmNthGasRecCount As Integer                               'setting
    Private mCfmTotalRepeatRecords As Integer                           'setting
    Private mCfmDarkPeriod As Double                                    'setting
    Private mCfmTerminalDarkPeriod As Double                            'setting

    ''' <summary>
    ''' Starts at Cuvette Temperature, so BuildS9Line sends code 1 before any file or ApplyDefaults
    ''' call sets a mode.
    ''' </summary>
    Private mTemperatureControl As String = kTC1                        'setting
    Private mTpSensorMode As String                                     'setting
    Private mSetTp As Double                                            'setting

    ''' <summary>
    ''' Kept only in memory: DiffBalsStored and the six coefficients below are neither written nor
    ''' read by the XML methods.
    ''' </summary>
    Private mDiffBalsStored As Boolean = False                          'setting
    Private mAc As Double                                               'setting
    Private mBc As Double                                               'setting
    Private mCc As Double                                               'setting
    Private mAh As Double                                               'setting
    Private mBh As Double                                               'setting
    Private mCh As Double                                               'setting 

    'Chamber    
    Private mChamberVolume As Double                                    'setting
    Private mChamberArea As Double                                      'setting
    Private mCollarVolume As Double                                     'setting
    Private mCollarArea As Double                                       'setting
    Private mDeltaCO2 As Double                                         'setting
    Private mDeltaH2O As Double                                         'setting
    Private mDeltaTime As Integer                                       'setting

    'CPY
    Private mTemperatureSurface As Double                               'setting

    'Units 
    Private mFCO2UnitIndex As Integer                                   'setting 0 or 1
    Private mSoilEvapIndex As Integer
    Private mAsimRspUnitIndex As Integer
    Private mTranspirationUnitIndex As Integer
    ''' <summary>
    ''' Unit text arrays indexed by FCO2UnitIndex and SoilEvapIndex; an index outside 0 to 1 throws
    ''' when used as a subscript.
    ''' </summary>
    Public FCO2Units() As String = {"g m-2 hr-1", "μmol m-2 s-1"}
    Public SoilEvapUnits() As String = {"g m-2 hr-1", "mmol m-2 s-1"}

#End Region

    ''' <summary>
    ''' Satisfies ICloneable by returning the typed Clone as Object.
    ''' </summary>
    Private Function ICloneable_Clone() As Object Implements ICloneable.Clone
        Return Clone()
    End Function

    ''' <summary>
    ''' MemberwiseClone copies every field, so numbers and strings are independent afterwards while
    ''' reference fields start out shared; the three arrays below are then cloned so each copy owns
    ''' its own array. The option lists stay shared, which stays harmless within this class only
    ''' because AccessoryId assigns new lists instead of editing the existing ones.
    ''' </summary>
    Public Function Clone() As CirasLcsSettings
        'Need to recursively copy array of class object
        Dim temp As CirasLcsSettings = DirectCast(MemberwiseClone(), CirasLcsSettings)
        temp.mGraphVarNI = DirectCast(mGraphVarNI.Clone, Integer())
        temp.mCustomVarNI = DirectCast(mCustomVarNI.Clone, Integer())
        ' Array.Clone gives the copy its own three-slot array; if CirasUserVarGraphData is a
        ' class, both arrays still point at the same slot objects, so a change to a slot's fields
        ' is seen by both copies.
        temp.mUserVarGD = DirectCast(mUserVarGD.Clone, CirasUserVarGraphData())
        Return temp

    End Function

#Region "initialization"
    ''' <summary>
    ''' Only the CFM fields and save flags get values here; the accessory, option lists and
    ''' setpoints keep their type defaults until AccessoryId, ApplyDefaults or ReadSettingsFile
    ''' runs. mAccId starts at 0, which is eAO, but the setter has not run, so the option lists are
    ''' still empty.
    ''' </summary>
    Public Sub New()
        'Set defaults, used when build setting does not have value they should have
        SaveCalcCfm = False
        SaveRawCfm = False
        SavePhotosynthesis = True
        CfmInitialCalc = 2
        CfmDarkPeriod = 30.0
        CfmRepeatedCalc = 1
        CfmNthGasRecordCount = 1
        CfmTotalRepeatRecords = 1
        CfmTerminalCalc = 2
        CfmTerminalDarkPeriod = 30.0
        CfmModGain = 50
        CfmModLevel = 4
        CfmSatPulseDuration = 0.3
        CfmSatPulseIntensity = 9000
        CfmMultiPulseDuration = 0.3
        ' Me(index) is the Default property CfmMultiPulseIntensity, so these fill slots 0 to 4
        ' with 6000, 5000, 4000, 0 and 0.
        Me(0) = 6000    'MultiPulseIntensity
        Me(1) = 5000
        Me(2) = 4000
        Me(3) = 0
        Me(4) = 0
        CfmAbsFactor = 0.84
        CfmAbsFraction = 0.5


    End Sub

#End Region

#Region "File"

    Public Property Modified() As Boolean
        Get
            Return mModified
        End Get
        Set(ByVal value As Boolean)
            mModified = value
        End Set
    End Property

    ''' <summary>
    ''' WriteSettingFile creates or overwrites the file at this path; ReadSettingsFile sets the
    ''' backing field directly, so reading a file also redirects later writes to that file.
    ''' </summary>
    Public Property SettingsFilePath() As String
        Get
            Return mSettingsFilePath
        End Get
        Set(ByVal value As String)
            mSettingsFilePath = value

        End Set
    End Property

    Public Property Description() As String
        Get
            Return mSettingsDescription
        End Get
        Set(ByVal value As String)
            mSettingsDescription = value
        End Set
    End Property

    ''' <summary>
    ''' Besides this setter, only ReadPlcFile assigns it, and only when given an empty path; nothing
    ''' in this class reads it back.
    ''' </summary>
    Public Property AccessoryFilePath() As String
        Get
            Return mAccessoryFilePath
        End Get
        Set(ByVal value As String)
            mAccessoryFilePath = value
        End Set
    End Property

    ''' <summary>
    ''' Assigning an id also changes ProbeType, the option lists and gTimerMode and, for closed
    ''' chambers and PAR probes, ZeroMode or LightSourceMode; it never touches numeric setpoints,
    ''' which come from ApplyDefaults or the file.
    ''' </summary>
    Public Property AccessoryId() As EAccId
        Get
            Return mAccId
        End Get
        Set(ByVal value As EAccId)
            ' Runs even when the value equals the current id, so every assignment rebuilds the
            ' lists and resets the timer mode.
            mAccId = value

            'assign listing of selections available for various menus
            Dim tZeroOptions() As String = {kZM0, _
                                            kZM1, _
                                            kZM2, _
                                            kZM3}
            ' A new list on each assignment, so a clone taken earlier keeps its own list; kZM4 is
            ' not among the four entries.
            mZeroModeOptions = New List(Of String)(tZeroOptions)
            ' Every assignment resets the timer mode to ePhoto; only the closed chamber branch
            ' below moves it to eClosed, so setting a leaf probe after a chamber drops the chamber
            ' timer mode.
            gTimerMode = ETimerMode.ePhoto

            ' Range test on the numeric value: 0 to 499 leaf probes, 500 to 599 closed chambers,
            ' 600 to 699 PAR and other probes. A value outside all three, such as 700, leaves
            ' ProbeType and the CO2, H2O, sensor and light lists as they were.
            If mAccId >= EAccId.eAO AndAlso mAccId <= EAccId.ePLC_last Then
                ' The fourth entry is the literal equal to kCR2 and kHR3; kCR3 is put first, so it
                ' heads the CO2 menu.
                Dim tCO2Opts() As String = {kCR3, _
                                            kCR0, _
                                            kCR1, _
                                            "Ambient (Remove Chemicals)"}
                Dim tH2OOpts() As String = {kHR0, _
                                            kHR1, _
                                            kHR2, _
                                            "Ambient (Remove Chemicals)"}
                mCO2RefModeOptions = New List(Of String)(tCO2Opts)
                mH2ORefModeOptions = New List(Of String)(tH2OOpts)

                ' Each Case gives the probe number and the allowed sensor and light modes; for
                ' example e18CFM yields ProbeType 16 with Energy Balance or IR Sensor and CFM-3 as
                ' its only light.
                Select Case mAccId
                    Case EAccId.eAO
                        ' Analyzer only: ProbeType 0, so BuildS1Line sends its probe flag as 0.0,
                        ' and only Energy Balance and Ambient are offered.
                        Me.ProbeType = 0
                        Dim tTpSensOpts() As String = {kTS0}
                        Dim tLightOpts() As String = {kLS0}
                        mTpSensorOptions = New List(Of String)(tTpSensOpts)
                        mLightModeOptions = New List(Of String)(tLightOpts)
                    ' ProbeType 8 with User as the only light option, matching ApplyDefaults,
                    ' which sets this accessory's light mode to User.
                    Case EAccId.ePLC3WP
                        Me.ProbeType = 8
                        Dim tTpSensOpts() As String = {kTS0}
                        Dim tLightOpts() As String = {kLS4}
                        mTpSensorOptions = New List(Of String)(tTpSensOpts)
                        mLightModeOptions = New List(Of String)(tLightOpts)
                    Case EAccId.e18CFM, EAccId.e18x25CFM, EAccId.e7x25CFM
                        Me.ProbeType = 16
                        Dim tTpSensOpts() As String = {kTS0, kTS2}
                        Dim tLightOpts() As String = {kLS2}
                        mTpSensorOptions = New List(Of String)(tTpSensOpts)
                        mLightModeOptions = New List(Of String)(tLightOpts)
                    ' The CFM variants keep ProbeType 7 like the plain probes but are offered
                    ' CFM-3 as the only light.
                    Case EAccId.eCFM, EAccId.ePLC318CFM, _
                        EAccId.ePLC318x25CFM, EAccId.ePLC37x25CFM
                        Me.ProbeType = 7
                        Dim tTpSensOpts() As String = {kTS0, kTS2}
                        Dim tLightOpts() As String = {kLS2}
                        mTpSensorOptions = New List(Of String)(tTpSensOpts)
                        mLightModeOptions = New List(Of String)(tLightOpts)
                    Case EAccId.ePLC3B18CFM, EAccId.ePLC3B18x25CFM, _
                        EAccId.ePLC3B7x25CFM
                        Me.ProbeType = 7
                        Dim tTpSensOpts() As String = {kTS0}
                        Dim tLightOpts() As String = {kLS2}
                        mTpSensorOptions = New List(Of String)(tTpSensOpts)
                        mLightModeOptions = New List(Of String)(tLightOpts)
                    Case EAccId.ePLC3B18, EAccId.ePLC3B18x25, _
                        EAccId.ePLC3B7x25
                        Me.ProbeType = 7
                        Dim tTpSensOpts() As String = {kTS0}
                        Dim tLightOpts() As String = {kLS0, kLS1}
                        mTpSensorOptions = New List(Of String)(tTpSensOpts)
                        mLightModeOptions = New List(Of String)(tLightOpts)
                    Case EAccId.ePLC3C, EAccId.ePLC3N
                        Me.ProbeType = 7
                        Dim tTpSensOpts() As String = {kTS0, kTS1}
                        Dim tLightOpts() As String = {kLS0, kLS1}
                        mTpSensorOptions = New List(Of String)(tTpSensOpts)
                        mLightModeOptions = New List(Of String)(tLightOpts)
                    ' Reached by eInsectChamber, ePLC318, ePLC318x25, ePLC37x25 and any unnamed
                    ' value up to 499: ProbeType 7, Energy Balance or IR Sensor, Ambient or LED.
                    Case Else
                        Me.ProbeType = 7
                        Dim tTpSensOpts() As String = {kTS0, kTS2}
                        Dim tLightOpts() As String = {kLS0, kLS1}
                        mTpSensorOptions = New List(Of String)(tTpSensOpts)
                        mLightModeOptions = New List(Of String)(tLightOpts)
                End Select
            ElseIf mAccId >= EAccId.eCPY4 AndAlso _
            mAccId <= EAccId.eCLOSED_last Then
                ' Closed chambers report ProbeType 6, which BuildS1Line sends as a 0.0 flag
                ' because only 4, 5, 7 and 8 give 1.
                Me.ProbeType = 6 'It has CO2 cart box
                ' kZM4 is set although the zero menu lists only kZM0 to kZM3; ApplyDefaults later
                ' replaces it with kZM3 for every named chamber.
                Me.ZeroMode = kZM4
                Dim tCO2Opts() As String = {kCR3, _
                                            kCR0, _
                                            kCR1, _
                                            "Ambient (Remove Chemicals)"}
                Dim tH2OOpts() As String = {kHR0, _
                                            kHR1, _
                                            kHR2, _
                                            "Ambient (Remove Chemicals)"}
                mCO2RefModeOptions = New List(Of String)(tCO2Opts)
                mH2ORefModeOptions = New List(Of String)(tH2OOpts)
                Dim tTpSensOpts() As String = {kTS0, kTS1}
                mTpSensorOptions = New List(Of String)(tTpSensOpts)
                Dim tLightOpts() As String = {kLS0}
                mLightModeOptions = New List(Of String)(tLightOpts)
                Me.LightSourceMode = kLS0
                ' The only branch that leaves gTimerMode at eClosed instead of ePhoto.
                gTimerMode = ETimerMode.eClosed
            ElseIf mAccId >= EAccId.ePAR AndAlso mAccId <= _
            EAccId.ePROBES_last Then
                ' PAR-range probes get ProbeType 1 with Energy Balance and Ambient light as their
                ' only options.
                Me.ProbeType = 1
                Dim tCO2Opts() As String = {kCR3, _
                                            kCR0, _
                                            kCR1, _
                                            "Ambient (Remove Chemicals)"}
                Dim tH2OOpts() As String = {kHR0, _
                                            kHR1, _
                                            kHR2, _
                                            "Ambient (Remove Chemicals)"}
                mCO2RefModeOptions = New List(Of String)(tCO2Opts)
                mH2ORefModeOptions = New List(Of String)(tH2OOpts)
                Dim TpSensOpts() As String = {kTS0}
                mTpSensorOptions = New List(Of String)(TpSensOpts)
                Dim LightOpts() As String = {kLS0}
                mLightModeOptions = New List(Of String)(LightOpts)
                Me.LightSourceMode = kLS0
                ' eTRP2 alone in this range takes ProbeType 6, the same probe number as the closed
                ' chambers.
                If mAccId = EAccId.eTRP2 Then
                    Me.ProbeType = 6
                End If
            End If

        End Set
    End Property

    ''' <summary>
    ''' Fills setpoints for the current AccessoryId, so AccessoryId must be set first. Fields a
    ''' branch does not name keep their previous values, so running this after a file read leaves
    ''' those file values in place.
    ''' </summary>
    Public Sub ApplyDefaults()
        ' The three save flags are reset for every accessory before the range test; the leaf
        ' branches may set them again.
        SaveCalcCfm = False
        SaveRawCfm = False
        SavePhotosynthesis = True
        Select Case AccessoryId
            ' A range Case, so any value from 0 to 499, named or not, takes the leaf probe path.
            Case EAccId.eAO To EAccId.ePLC_last
                ' The insect chamber gets only gas, flow and insect values; light, temperature,
                ' leaf area and boundary resistance keep what they had.
                If AccessoryId = EAccId.eInsectChamber Then
                    Me.ZeroMode = kZM2
                    Me.CO2ReferenceMode = kCR0
                    Me.H2OReferenceMode = kHR0
                    Me.CO2FixedRefValue = 400.0
                    Me.CO2FixedAValue = 360.0
                    Me.H2OFixedFraction = 100.0
                    Me.H2OFixedMb = 0.0
                    Me.H2OConstantVPD = 0.0
                    Me.FlowRateAnalyser = 100.0
                    Me.FlowRateCuvette = 150.0
                    Me.InsectWeight = 0.0
                    Me.NumInsects = 1
                ElseIf AccessoryId = EAccId.e18CFM Or AccessoryId = EAccId.e18x25CFM _
                    Or AccessoryId = EAccId.e7x25CFM Then
                    ' The three CFM leaf heads: zeroing disabled, approximate reference CO2 at
                    ' 390, LED light with a stored LED intensity of 0, IR sensor tracking leaf to
                    ' ambient at a set temperature of 27.
                    Me.ZeroMode = kZM3
                    Me.CO2ReferenceMode = kCR3
                    Me.H2OReferenceMode = kHR0
                    Me.CO2FixedRefValue = 390.0
                    Me.CO2FixedAValue = 360.0
                    Me.H2OFixedFraction = 100.0
                    Me.H2OFixedMb = 0.0
                    Me.H2OConstantVPD = 0.0
                    Me.FlowRateAnalyser = 100.0
                    ' With the light mode set to LED and LEDValue 0, BuildS4Line and BuildS9Line
                    ' send an intensity of 0 until a value is set.
                    Me.LEDValue = 0.0
                    Me.LEDRedValue = 38.0
                    Me.LEDGreenValue = 37.0
                    Me.LEDBlueValue = 25.0
                    Me.LEDWhiteValue = 0.0
                    Me.HalogenValue = 1650.0
                    Me.UserPARValue = 1200.0
                    Me.TpSensorMode = kTS2
                    Me.TpControlMode = kTC4
                    Me.SetTpValue = 27.0
                    Me.BoundaryResistance = 0.4
                    Me.StomataPc = 50.0
                    Me.LightSourceMode = kLS1
                    Me.SaveCalcCfm = False
                    Me.SaveRawCfm = False
                    Me.SavePhotosynthesis = True
                    ' Leaf area by head: e7x25CFM 1.75, e18CFM 2.5, e18x25CFM 4.5.
                    Select Case AccessoryId
                        Case EAccId.e7x25CFM
                            Me.LeafArea = 1.75
                        Case EAccId.e18CFM
                            Me.LeafArea = 2.5
                        Case EAccId.e18x25CFM
                            Me.LeafArea = 4.5
                        Case Else
                            Me.LeafArea = 2.5
                    End Select
                Else
                    ' All other leaf probes: automatic zeroing, exact reference CO2 at 390, 80
                    ' percent reference humidity and LED at 1200.
                    Me.ZeroMode = kZM0
                    Me.CO2ReferenceMode = kCR0
                    Me.H2OReferenceMode = kHR0
                    Me.CO2FixedRefValue = 390.0
                    Me.CO2FixedAValue = 360.0
                    Me.H2OFixedFraction = 80.0
                    Me.H2OFixedMb = 0.0
                    Me.H2OConstantVPD = 0.0
                    Me.FlowRateAnalyser = 100.0
                    Me.LEDValue = 1200.0
                    Me.LEDRedValue = 38.0
                    Me.LEDGreenValue = 37.0
                    Me.LEDBlueValue = 25.0
                    Me.LEDWhiteValue = 0.0
                    Me.HalogenValue = 1650.0
                    Me.UserPARValue = 1200.0

                    ' Sensor and control defaults by id; eCFM is not named in any Case, so it
                    ' falls to Case Else and gets IR Sensor with Leaf Temperature control.
                    Select Case AccessoryId
                        Case EAccId.eAO
                            Me.TpSensorMode = kTS0
                            Me.TpControlMode = kTC0
                        Case EAccId.ePLC3WP
                            Me.TpSensorMode = kTS0
                            ' The literal equals kTC5, so BuildS9Line sends this as code 1.
                            Me.TpControlMode = "User"
                        Case EAccId.ePLC3B18, EAccId.ePLC3B18CFM, EAccId.ePLC3B18x25, _
                        EAccId.ePLC3B18x25CFM, EAccId.ePLC3B7x25, _
                        EAccId.ePLC3B7x25CFM, EAccId.ePLC3C, EAccId.ePLC3N
                            Me.TpSensorMode = kTS0
                            Me.TpControlMode = kTC2
                        Case EAccId.e18CFM, EAccId.e18x25CFM, _
                        EAccId.e7x25CFM, EAccId.ePLC318, EAccId.ePLC318CFM, _
                        EAccId.ePLC318x25, EAccId.ePLC318x25CFM, _
                        EAccId.ePLC37x25, EAccId.ePLC37x25CFM
                            Me.TpSensorMode = kTS2
                            Me.TpControlMode = kTC4
                        Case Else
                            Me.TpSensorMode = kTS2
                            Me.TpControlMode = kTC3
                    End Select
                    Me.SetTpValue = 27.0
                    Me.BoundaryResistance = 0.4
                    Me.StomataPc = 50.0

                    ' Light mode and save flags by id: CFM heads get CFM-3 light and save
                    ' calculated CFM data, eAO gets Ambient, ePLC3WP gets User and every other id
                    ' reaching here gets LED.
                    Select Case AccessoryId
                        Case EAccId.eAO
                            Me.LightSourceMode = kLS0
                            Me.SaveCalcCfm = False
                            Me.SaveRawCfm = False
                            Me.SavePhotosynthesis = True
                        Case EAccId.ePLC3WP
                            Me.LightSourceMode = "User"
                            Me.SaveCalcCfm = False
                            Me.SaveRawCfm = False
                            Me.SavePhotosynthesis = True
                        Case EAccId.e18CFM, EAccId.e18x25CFM, _
                        EAccId.e7x25CFM, EAccId.eCFM, _
                        EAccId.ePLC318CFM, EAccId.ePLC318x25CFM, _
                        EAccId.ePLC37x25CFM
                            Me.LightSourceMode = kLS2
                            Me.SaveCalcCfm = True
                            Me.SaveRawCfm = False
                            Me.SavePhotosynthesis = True
                        Case EAccId.ePLC3B18CFM, EAccId.ePLC3B18x25CFM, _
                        EAccId.ePLC3B7x25CFM
                            Me.LightSourceMode = kLS2
                            Me.SaveCalcCfm = True
                            Me.SaveRawCfm = False
                            Me.SavePhotosynthesis = True
                        ' For example ePLC318 or ePLC3C end here: LED light, and calculated CFM
                        ' data is not saved.
                        Case Else
                            Me.LightSourceMode = kLS1
                            Me.SaveCalcCfm = False
                            Me.SaveRawCfm = False
                            Me.SavePhotosynthesis = True
                    End Select

                    ' Leaf area by head size, such as 1.75 for the 7x25 heads, 4.5 for the 18x25
                    ' heads and 10.0 for ePLC3C and ePLC3N; unlisted ids get 2.5.
                    Select Case AccessoryId
                        Case EAccId.e7x25CFM, EAccId.ePLC37x25, _
                        EAccId.ePLC37x25CFM, EAccId.ePLC3B7x25, _
                        EAccId.ePLC3B7x25CFM
                            Me.LeafArea = 1.75
                        Case EAccId.e18CFM, EAccId.e18x25CFM, EAccId.eCFM
                            Me.LeafArea = 2.5
                        Case EAccId.ePLC318, EAccId.ePLC318CFM, _
                            EAccId.ePLC3B18, EAccId.ePLC3B18CFM 'inch
                            Me.LeafArea = 2.5
                        Case EAccId.ePLC318x25, EAccId.ePLC318x25CFM, _
                            EAccId.ePLC3B18x25, _
                        EAccId.ePLC3B18x25CFM 'inch
                            Me.LeafArea = 4.5
                        Case EAccId.ePLC3C, EAccId.ePLC3N
                            Me.LeafArea = 10.0
                        Case Else
                            Me.LeafArea = 2.5
                    End Select

                    ' ePLC3C gets a cuvette flow of 400 and every other leaf probe on this branch
                    ' 300; the insect chamber branch sets 150 instead.
                    If AccessoryId = EAccId.ePLC3C Then
                        Me.FlowRateCuvette = 400
                    Else
                        Me.FlowRateCuvette = 300
                    End If
                End If
            ' CPY chambers: zeroing disabled, replacing the kZM4 that AccessoryId set, chamber
            ' volume 2344 and area 167 with collar volume and area zeroed.
            Case EAccId.eCPY4, EAccId.eCPY4STP1, EAccId.eCPY5
                Me.ZeroMode = kZM3
                Me.ChamberVolume = 2344
                Me.ChamberArea = 167
                Me.CollarVolume = 0
                Me.CollarArea = 0
                Me.MaxDeltaCO2 = 50
                Me.MaxDeltaTime = 60
            ' SRC chambers get volume 1171 and area 78.5 with the same zero mode, collar and delta
            ' limits as the CPY chambers.
            Case EAccId.eSRC1, EAccId.eSRC1STP1, EAccId.eSRC2
                Me.ZeroMode = kZM3
                Me.ChamberVolume = 1171
                Me.ChamberArea = 78.5
                Me.CollarVolume = 0
                Me.CollarArea = 0
                Me.MaxDeltaCO2 = 50
                Me.MaxDeltaTime = 60
                ' Only eSRC1 and eSRC1STP1 get a surface temperature of 25; eSRC2 keeps its
                ' previous value, and UpdateStdControls shows "---" for it.
                Select Case AccessoryId
                    Case EAccId.eSRC1, EAccId.eSRC1STP1
                        Me.TemperatureSurface = 25
                End Select
            ' PAR-range probes get only the save flags reset above; unnamed values from 506 to 599
            ' match no Case and also get only those flags.
            Case EAccId.ePAR To EAccId.ePROBES_last
        End Select
    End Sub
#End Region

#Region "Controls"
    ''' <summary>
    ''' Accepts any text without checking it against the option lists; an unmatched text takes each
    ''' Build method's fallback.
    ''' </summary>
    Public Property CO2ReferenceMode() As String
        Get
            Return mCO2RefMode
        End Get
        Set(ByVal value As String)
            mCO2RefMode = value
        End Set
    End Property

    Public Property CO2FixedRefValue() As Double
        Get
            Return mCO2RefFixedRValue
        End Get
        Set(ByVal value As Double)
            mCO2RefFixedRValue = value
        End Set
    End Property

    Public Property CO2FixedAValue() As Double
        Get
            Return mCO2RefFixedAValue
        End Get
        Set(ByVal value As Double)
            mCO2RefFixedAValue = value
        End Set
    End Property

    Public Property H2OReferenceMode() As String
        Get
            Return mH2ORefMode
        End Get
        Set(ByVal value As String)
            mH2ORefMode = value
        End Set
    End Property

    Public Property H2OFixedFraction() As Double
        Get
            Return mH2ORefFixedFraction
        End Get
        Set(ByVal value As Double)
            mH2ORefFixedFraction = value
        End Set
    End Property

    Public Property H2OFixedMb() As Double
        Get
            Return mH2ORefFixedMb
        End Get
        Set(ByVal value As Double)
            mH2ORefFixedMb = value
        End Set
    End Property

    ''' <summary>
    ''' Stored in kPa per the file's units attribute; BuildS4Line sends it times 10, so 1.2 goes out
    ''' as 12.0.
    ''' </summary>
    Public Property H2OConstantVPD() As Double
        Get
            Return mH2ORefConstantVPD
        End Get
        Set(ByVal value As Double)
            mH2ORefConstantVPD = value
        End Set
    End Property

    ''' <summary>
    ''' Sent as the third S1 field without decimals, so 100 is sent as "100" and 50 as " 50".
    ''' </summary>
    Public Property FlowRateAnalyser() As Double
        Get
            Return mFlowRateAnalyser
        End Get
        Set(ByVal value As Double)
            mFlowRateAnalyser = value
        End Set
    End Property

    ''' <summary>
    ''' First S4 field; UpdateStdControls shows it with two decimals, so 2.5 appears as "2.50".
    ''' </summary>
    Public Property LeafArea() As Double
        Get
            Return mLeafArea
        End Get
        Set(ByVal value As Double)
            mLeafArea = value
        End Set
    End Property

    Public Property BoundaryResistance() As Double
        Get
            Return mBoundaryResistance
        End Get
        Set(ByVal value As Double)
            mBoundaryResistance = value
        End Set
    End Property

    ''' <summary>
    ''' A percentage; BuildS2Line divides it by 100, so 50 is sent as 0.50.
    ''' </summary>
    Public Property StomataPc() As Double
        Get
            Return mStomataPc
        End Get
        Set(ByVal value As Double)
            mStomataPc = value
        End Set
    End Property

    Public Property ZeroMode() As String
        Get
            Return mZeroMode
        End Get
        Set(ByVal value As String)
            mZeroMode = value
        End Set
    End Property

    ''' <summary>
    ''' No range check here; see mProbeType for which values change BuildS1Line.
    ''' </summary>
    Public Property ProbeType() As Integer
        Get
            Return mProbeType
        End Get
        Set(ByVal value As Integer)
            mProbeType = value
        End Set
    End Property

    Public Property LightSourceMode() As String
        Get
            Return mLightMode
        End Get
        Set(ByVal value As String)
            mLightMode = value
        End Set
    End Property

    ''' <summary>
    ''' Shared by the LED and CFM-3 light modes; SetGasResponse writes the script intensity here for
    ''' either mode.
    ''' </summary>
    Public Property LEDValue() As Double
        Get
            Return mLightLED
        End Get
        Set(ByVal value As Double)
            mLightLED = value
        End Set
    End Property

    ''' <summary>
    ''' Colour percentages sent by BuildS9Line and BuildJ1Line; SetGasResponse overwrites all four
    ''' from the script's colour code.
    ''' </summary>
    Public Property LEDRedValue() As Double
        Get
            Return mLEDRedValue
        End Get
        Set(ByVal value As Double)
            mLEDRedValue = value
        End Set
    End Property

    Public Property LEDGreenValue() As Double
        Get
            Return mLEDGreenValue
        End Get
        Set(ByVal value As Double)
            mLEDGreenValue = value
        End Set
    End Property

    Public Property LEDBlueValue() As Double
        Get
            Return mLEDBlueValue
        End Get
        Set(ByVal value As Double)
            mLEDBlueValue = value
        End Set
    End Property

    Public Property LEDWhiteValue() As Double
        Get
            Return mLEDWhiteValue
        End Get
        Set(ByVal value As Double)
            mLEDWhiteValue = value
        End Set
    End Property

    ''' <summary>
    ''' SetGasResponse writes it and the Build methods send it only while the light mode is Halogen.
    ''' </summary>
    Public Property HalogenValue() As Double
        Get
            Return mLightHalogen
        End Get
        Set(ByVal value As Double)
            mLightHalogen = value
        End Set
    End Property

    Public Property UserPARValue() As Double
        Get
            Return mLightUser
        End Get
        Set(ByVal value As Double)
            mLightUser = value
        End Set
    End Property
#End Region

#Region "Cfm Settings"

    Public Property CfmMultiPulseDuration() As Double
        Get
            Return mMultiPulseDuration
        End Get
        Set(ByVal aValue As Double)
            mMultiPulseDuration = aValue
        End Set
    End Property

    ''' <summary>
    ''' Declared Default, so Me(i) anywhere in the class reads or writes slot i; valid indexes are 0
    ''' to 4.
    ''' </summary>
    Default Public Property CfmMultiPulseIntensity( _
                                            ByVal index As Integer) As Integer
        Get
            Return mMultiPulseIntensity(index)
        End Get
        Set(ByVal aValue As Integer)
            mMultiPulseIntensity(index) = aValue
        End Set
    End Property

    Public Property CfmSatPulseDuration() As Double
        Get
            Return mSatPulseDuration
        End Get
        Set(ByVal aValue As Double)
            mSatPulseDuration = aValue
        End Set
    End Property

    Public Property CfmSatPulseIntensity() As Integer
        Get
            Return mSatPusleIntensity
        End Get
        Set(ByVal aValue As Integer)
            mSatPusleIntensity = aValue
        End Set
    End Property

    Public Property CfmModGain() As Double
        Get
            Return mModGain
        End Get
        Set(ByVal aValue As Double)
            mModGain = aValue
        End Set
    End Property

    Public Property CfmModLevel() As Integer
        Get
            Return mModLevel
        End Get
        Set(ByVal aValue As Integer)
            mModLevel = aValue
        End Set
    End Property

    ''' <summary>
    ''' Not part of the settings file; it starts at 0 and is sent only as the third J2 field.
    ''' </summary>
    Public Property CFMModOn() As Integer
        Get
            Return mCFMmodOn
        End Get
        Set(ByVal aValue As Integer)
            mCFMmodOn = aValue
        End Set
    End Property

    Public Property CfmAbsFactor() As Double
        Get
            Return mAbsFactor
        End Get
        Set(ByVal aValue As Double)
            mAbsFactor = aValue
        End Set
    End Property

    Public Property CfmAbsFraction() As Double
        Get
            Return mAbsFraction
        End Get
        Set(ByVal aValue As Double)
            mAbsFraction = aValue
        End Set
    End Property

    Public Property SaveCalcCfm() As Boolean
        Get
            Return mSaveCalcCfm
        End Get
        Set(ByVal aValue As Boolean)
            mSaveCalcCfm = aValue
        End Set
    End Property

    Public Property SaveRawCfm() As Boolean
        Get
            Return mSaveRawCfm
        End Get
        Set(ByVal aValue As Boolean)
            mSaveRawCfm = aValue
        End Set
    End Property

    Public Property SavePhotosynthesis() As Boolean
        Get
            Return mSavePhotosynthesis
        End Get
        Set(ByVal aValue As Boolean)
            mSavePhotosynthesis = aValue
        End Set
    End Property

    ''' <summary>
    ''' 0, 1 or 2 per the options text written with it; SetCfmResponse maps the script's text onto
    ''' the same numbers.
    ''' </summary>
    Public Property CfmInitialCalc() As Integer
        Get
            Return mInitialLeafAdaptationIndex
        End Get
        Set(ByVal aValue As Integer)
            mInitialLeafAdaptationIndex = aValue
        End Set
    End Property

    ''' <summary>
    ''' Index into the repeated-calculation options written with the file. SetCfmResponse maps "Fs"
    ''' to 3.
    ''' </summary>
    Public Property CfmRepeatedCalc() As Integer
        Get
            Return mCfmRecIndex
        End Get
        Set(ByVal aValue As Integer)
            mCfmRecIndex = aValue
        End Set
    End Property

    ''' <summary>
    ''' 0 none, 1 Fo', 2 Fv/Fm per the options text; SetCfmResponse sets it from row 2 of the CFM
    ''' script table.
    ''' </summary>
    Public Property CfmTerminalCalc() As Integer
        Get
            Return mCfmTerminalCalc
        End Get
        Set(ByVal aValue As Integer)
            mCfmTerminalCalc = aValue
        End Set
    End Property

    ''' <summary>
    ''' Written through a Double by WriteSettingFile but read back with Integer.Parse; whole numbers
    ''' such as 1 print as "1", so they still round-trip.
    ''' </summary>
    Public Property CfmNthGasRecordCount() As Integer
        Get
            Return mCfmNthGasRecCount
        End Get
        Set(ByVal aValue As Integer)
            mCfmNthGasRecCount = aValue
        End Set
    End Property

    ''' <summary>
    ''' Same write and read path as CfmNthGasRecordCount.
    ''' </summary>
    Public Property CfmTotalRepeatRecords() As Integer
        Get
            Return mCfmTotalRepeatRecords
        End Get
        Set(ByVal aValue As Integer)
            mCfmTotalRepeatRecords = aValue
        End Set
    End Property

    ''' <summary>
    ''' Minutes per the file units; SetCfmResponse falls back to 1.0 when its script cell cannot be
    ''' read.
    ''' </summary>
    Public Property CfmDarkPeriod() As Double
        Get
            Return mCfmDarkPeriod
        End Get
        Set(ByVal aValue As Double)
            mCfmDarkPeriod = aValue
        End Set
    End Property

    Public Property CfmTerminalDarkPeriod() As Double
        Get
            Return mCfmTerminalDarkPeriod
        End Get
        Set(ByVal aValue As Double)
            mCfmTerminalDarkPeriod = aValue
        End Set
    End Property

#End Region

#Region "Temperatures"
    ''' <summary>
    ''' Accepts any text; ReadSettingsFile assigns it through this property for the
    ''' Ciras3TemperatureControl element.
    ''' </summary>
    Public Property TpControlMode() As String
        Get
            Return mTemperatureControl
        End Get
        Set(ByVal value As String)
            mTemperatureControl = value
        End Set
    End Property

    ''' <summary>
    ''' Short code for the current control mode; a text matching none of the six, including Nothing,
    ''' yields an empty string.
    ''' </summary>
    Public ReadOnly Property TpControlXmlName() As String
        Get
            Dim tName As String = ""
            Select Case mTemperatureControl
                Case kTC0
                    tName = "D"
                Case kTC1
                    tName = "CT"
                Case kTC2
                    tName = "CA"
                Case kTC3
                    tName = "LT"
                Case kTC4
                    tName = "LA"
                Case "User"
                    tName = "U"
            End Select
            Return tName
        End Get
    End Property

    Public Property TpSensorMode() As String
        Get
            Return mTpSensorMode
        End Get
        Set(ByVal value As String)
            mTpSensorMode = value
        End Set
    End Property

    ''' <summary>
    ''' Short code for the sensor mode; an unmatched text yields an empty string.
    ''' </summary>
    Public ReadOnly Property TpSensorXmlName() As String
        Get
            Dim tName As String = ""
            Select Case mTpSensorMode
                Case kTS0
                    tName = "EB"
                Case kTS1
                    tName = "TH"
                Case kTS2
                    tName = "IR"
            End Select
            Return tName
        End Get
    End Property

    ''' <summary>
    ''' Degrees C per the file units; BuildS4Line sends it unless the global settings track to
    ''' ambient, and UpdateStdControls shows it for cuvette, leaf and User control.
    ''' </summary>
    Public Property SetTpValue() As Double
        Get
            Return mSetTp
        End Get
        Set(ByVal value As Double)
            mSetTp = value
        End Set
    End Property

    Public Property DiffBalsStored() As Boolean
        Get
            Return mDiffBalsStored
        End Get
        Set(ByVal value As Boolean)
            mDiffBalsStored = value
        End Set
    End Property

    ''' <summary>
    ''' BuildSaLine takes its coefficients as arguments rather than reading these properties.
    ''' </summary>
    Public Property Ac() As Double
        Get
            Return mAc
        End Get
        Set(ByVal value As Double)
            mAc = value
        End Set
    End Property

    Public Property Bc() As Double
        Get
            Return mBc
        End Get
        Set(ByVal value As Double)
            mBc = value
        End Set
    End Property

    Public Property Cc() As Double
        Get
            Return mCc
        End Get
        Set(ByVal value As Double)
            mCc = value
        End Set
    End Property

    Public Property Ah() As Double
        Get
            Return mAh
        End Get
        Set(ByVal value As Double)
            mAh = value
        End Set
    End Property

    Public Property Bh() As Double
        Get
            Return mBh
        End Get
        Set(ByVal value As Double)
            mBh = value
        End Set
    End Property

    Public Property Ch() As Double
        Get
            Return mCh
        End Get
        Set(ByVal value As Double)
            mCh = value
        End Set
    End Property

#End Region

#Region "chamber"
    ''' <summary>
    ''' cc per the file units; ApplyDefaults sets 2344 for CPY chambers and 1171 for SRC chambers.
    ''' </summary>
    Public Property ChamberVolume() As Double
        Get
            Return mChamberVolume
        End Get
        Set(ByVal aValue As Double)
            mChamberVolume = aValue
        End Set
    End Property

    Public Property ChamberArea() As Double
        Get
            Return mChamberArea
        End Get
        Set(ByVal aValue As Double)
            mChamberArea = aValue
        End Set
    End Property

    Public Property CollarVolume() As Double
        Get
            Return mCollarVolume
        End Get
        Set(ByVal aValue As Double)
            mCollarVolume = aValue
        End Set
    End Property

    Public Property CollarArea() As Double
        Get
            Return mCollarArea
        End Get
        Set(ByVal aValue As Double)
            mCollarArea = aValue
        End Set
    End Property

    ''' <summary>
    ''' Shown on two labels by UpdateStdControls without decimals; defaults to 50 for closed
    ''' chambers.
    ''' </summary>
    Public Property MaxDeltaCO2() As Double
        Get
            Return mDeltaCO2
        End Get
        Set(ByVal aValue As Double)
            mDeltaCO2 = aValue
        End Set
    End Property

    ''' <summary>
    ''' Not written to or read from the settings file.
    ''' </summary>
    Public Property DeltaH2O() As Double
        Get
            Return mDeltaH2O
        End Get
        Set(ByVal aValue As Double)
            mDeltaH2O = aValue
        End Set
    End Property

    ''' <summary>
    ''' Whole seconds per the file units; defaults to 60 for closed chambers.
    ''' </summary>
    Public Property MaxDeltaTime() As Integer
        Get
            Return mDeltaTime
        End Get
        Set(ByVal aValue As Integer)
            mDeltaTime = aValue
        End Set
    End Property
#End Region

#Region "CPY4"
    ''' <summary>
    ''' Degrees C; ApplyDefaults sets 25 only for the two SRC1 chambers.
    ''' </summary>
    Public Property TemperatureSurface() As Double
        Get
            Return mTemperatureSurface
        End Get
        Set(ByVal aValue As Double)
            mTemperatureSurface = aValue
        End Set
    End Property

#End Region

#Region "Units"

    ''' <summary>
    ''' 0 or 1; FCO2Units gives the matching unit text, and nothing here checks the range.
    ''' </summary>
    Public Property FCO2UnitIndex() As Integer
        Get
            Return mFCO2UnitIndex
        End Get
        Set(ByVal aValue As Integer)
            mFCO2UnitIndex = aValue
        End Set
    End Property

    Public Property SoilEvapIndex() As Integer
        Get
            Return mSoilEvapIndex
        End Get
        Set(ByVal aValue As Integer)
            mSoilEvapIndex = aValue
        End Set
    End Property

    Public Property AsimRspUnitIndex() As Integer
        Get
            Return mAsimRspUnitIndex
        End Get
        Set(ByVal aValue As Integer)
            mAsimRspUnitIndex = aValue
        End Set
    End Property

    ''' <summary>
    ''' 0 or 1, where per the written options text 0 is g m-2 hr-1 and 1 is mmol m-2 s-1; nothing
    ''' here checks the range.
    ''' </summary>
    Public Property TranspirationUnitIndex() As Integer
        Get
            Return mTranspirationUnitIndex
        End Get
        Set(ByVal aValue As Integer)
            mTranspirationUnitIndex = aValue
        End Set
    End Property

#End Region

#Region "XML - Read"

    ''' <summary>
    ''' Loads every recognised element into the fields and returns True only if the root matched, no
    ''' element failed to parse and no outer exception occurred. A failure inside one element is
    ''' reported through gMainForm.QueStatus and the loop continues, so one bad value keeps that
    ''' field's previous content while later elements still load. Fields with no element in the file
    ''' keep whatever they held before the call.
    ''' </summary>
    Public Function ReadSettingsFile(ByVal aPath As String) As Boolean
        Dim tReturnStatus As Boolean = True
        Dim tFileStream As System.IO.FileStream = Nothing
        Dim tXmlReader As System.Xml.XmlReader = Nothing
        Dim tFileName As String
        Try
            ' Skipping comments, processing instructions and whitespace makes each Read land on
            ' the next element or end tag, which the name-based Select relies on.
            Dim tXmlReaderSettings As New System.Xml.XmlReaderSettings()
            tXmlReaderSettings.IgnoreComments = True
            tXmlReaderSettings.IgnoreProcessingInstructions = True
            tXmlReaderSettings.IgnoreWhitespace = True

            ' An empty path is treated as a request for the analyzer-only settings at the default
            ' location.
            If aPath = "" Then
                aPath = "\Flash Disk\Ciras3\Settings\Analyzer Only.xml"
            End If
            ' These are used only when the file is missing, where they are replaced by the default
            ' folder and name; tFileName later holds error messages instead.
            Dim tDirName = System.IO.Path.GetDirectoryName(aPath)
            tFileName = System.IO.Path.GetFileName(aPath)

            ' When the file is missing, the analyzer-only defaults are built, saved first if the
            ' analyzer-only file is also missing, then the analyzer-only file is read back below.
            ' SettingsFilePath must be set before WriteSettingFile, because that
            ' method writes to it. The result is the analyzer-only set whatever accessory aPath
            ' named.
            If Not System.IO.File.Exists(aPath) Then
                tDirName = "\Flash Disk\Ciras3\Settings"
                tFileName = "Analyzer Only.xml"
                ' The default folder is created so WriteSettingFile can create the analyzer-only
                ' file on first use.
                If Not System.IO.Directory.Exists(tDirName) Then
                    System.IO.Directory.CreateDirectory(tDirName)
                End If
                mSettingsFilePath = System.IO.Path.Combine(tDirName, tFileName)
                ' Assigning through the property runs the setter, which builds the option lists
                ' WriteSettingFile joins, and ApplyDefaults reads AccessoryId to pick the eAO
                ' branch.
                AccessoryId = EAccId.eAO
                ApplyDefaults()
                ' An existing analyzer-only file is not overwritten; the defaults just applied are
                ' then replaced by what that file holds.
                If Not System.IO.File.Exists(mSettingsFilePath) Then
                    WriteSettingFile()
                End If
            Else
                mSettingsFilePath = aPath
            End If

            ' FileMode.Open throws if the file still does not exist, for example when the write
            ' above failed; the outer Catch then returns False.
            tFileStream = New System.IO.FileStream(mSettingsFilePath, System.IO.FileMode.Open)
            tXmlReader = System.Xml.XmlReader.Create(tFileStream, tXmlReaderSettings)

            ' Counts every matched node, which includes both the start and end tag of
            ' Ciras3Settings because the end tag carries the same name.
            Dim tElementCount As Integer
            With tXmlReader
                ' The root must be PelreZoCiras3. Any other root returns False without reading
                ' anything.
                .MoveToContent()
                If .Name <> "PelreZoCiras3" Then
                    tReturnStatus = False
                Else
                    ' Each Case calls Read exactly once to advance, including Case Else for the
                    ' root, end tags and unknown names; a Case without a Read would revisit the
                    ' same node forever.
                    While Not .EOF
                        Select Case .Name
                            Case "Ciras3Settings"
                                tElementCount += 1
                                .Read()

                                'Primary settings for setup
                            Case "Ciras3Accessory"
                                ' Set through the property, so the option lists, probe type and
                                ' timer mode follow the file's accessory. Enum.Parse also accepts
                                ' a numeric string, and a name it rejects becomes eAO without
                                ' marking the read as failed.
                                Try
                                    AccessoryId = [Enum].Parse(GetType(EAccId), _
                                                               .GetAttribute("value"))

                                Catch tEx As Exception
                                    AccessoryId = EAccId.eAO
                                End Try
                                tElementCount += 1
                                .Read()

                            ' The value is stored before the options attribute is used; if options
                            ' is missing, GetAttribute returns Nothing and Split throws, so the
                            ' mode is kept but the read is marked failed. The option lists in
                            ' memory still come from the AccessoryId setter.
                            Case "Ciras3CO2rMode"
                                Dim tAttributeString, tOptions() As String
                                Try
                                    mCO2RefMode = .GetAttribute("value")
                                    tAttributeString = .GetAttribute("options")
                                    tOptions = tAttributeString.Split("|"c)

                                Catch tEx As Exception
                                    tFileName = _
                                        "Problem with element Ciras3CO2rMode in file " _
                                        & aPath
                                    ' Every per-element problem in this method is queued with the
                                    ' same level, 1, and the path the caller passed.
                                    gMainForm.QueStatus(tFileName, 1)
                                    tReturnStatus = False
                                End Try
                                tElementCount += 1
                                .Read()

                            Case "Ciras3CO2rFixedReference"
                                Try
                                    ' Double.Parse uses the current culture, matching the
                                    ' current-culture ToString in WriteSettingFile; a missing
                                    ' attribute gives Nothing, Parse throws, and the field keeps
                                    ' its previous value.
                                    mCO2RefFixedRValue = Double.Parse _
                                                         (.GetAttribute("value"))

                                Catch tEx As Exception
                                    tFileName = _
                                        "Problem with element Ciras3CO2rFixedReference in file " _
                                        & aPath
                                    gMainForm.QueStatus(tFileName, 1)
                                    tReturnStatus = False
                                End Try
                                tElementCount += 1
                                .Read()

                            Case "Ciras3CO2rFixedAnalysis"
                                Try
                                    mCO2RefFixedAValue = Double.Parse _
                                                         (.GetAttribute("value"))

                                Catch tEx As Exception
                                    tFileName = _
                                        "Problem with element Ciras3CO2rFixedAnalysis in file " _
                                        & aPath
                                    gMainForm.QueStatus(tFileName, 1)
                                    tReturnStatus = False
                                End Try
                                tElementCount += 1
                                .Read()

                            Case "Ciras3H2OrMode"
                                Dim tAttributeString, tOptions() As String
                                Try
                                    mH2ORefMode = .GetAttribute("value")
                                    tAttributeString = .GetAttribute("options")
                                    tOptions = tAttributeString.Split("|"c)

                                Catch tEx As Exception
                                    tFileName = _
                                        "Problem with element Ciras3H2OrMode in file " _
                                        & aPath
                                    gMainForm.QueStatus(tFileName, 1)
                                    tReturnStatus = False
                                End Try
                                tElementCount += 1
                                .Read()

                            Case "Ciras3ZeroMode"
                                Dim tAttributeString, tOptions() As String
                                Try
                                    mZeroMode = .GetAttribute("value")
                                    tAttributeString = .GetAttribute("options")
                                    tOptions = tAttributeString.Split("|"c)

                                Catch tEx As Exception
                                    tFileName = _
                                        "Problem with element Ciras3ZeroMode in file " _
                                        & aPath
                                    gMainForm.QueStatus(tFileName, 1)
                                    tReturnStatus = False
                                End Try
                                tElementCount += 1
                                .Read()

                            Case "Ciras3H2OrFixedFraction"
                                Try
                                    mH2ORefFixedFraction = Double.Parse _
                                                           (.GetAttribute("value"))

                                Catch tEx As Exception
                                    tFileName = _
                                        "Problem with element Ciras3H2OrFixedFraction in file " _
                                        & aPath
                                    gMainForm.QueStatus(tFileName, 1)
                                    tReturnStatus = False
                                End Try
                                tElementCount += 1
                                .Read()

                            Case "Ciras3H2OrFixedReference"
                                Try
                                    mH2ORefFixedMb = Double.Parse _
                                                     (.GetAttribute("value"))

                                Catch tEx As Exception
                                    tFileName = _
                                        "Problem with element Ciras3H2OrFixedReference in file " _
                                        & aPath
                                    gMainForm.QueStatus(tFileName, 1)
                                    tReturnStatus = False
                                End Try
                                tElementCount += 1
                                .Read()

                            Case "Ciras3H2OrConstantVPD"
                                Try
                                    mH2ORefConstantVPD = Double.Parse _
                                                         (.GetAttribute("value"))

                                Catch tEx As Exception
                                    tFileName = _
                                        "Problem with element Ciras3H2OrConstantVPD in file " _
                                        & aPath
                                    gMainForm.QueStatus(tFileName, 1)
                                    tReturnStatus = False
                                End Try
                                tElementCount += 1
                                .Read()

                            Case "Ciras3LEDValue"
                                Try
                                    mLightLED = Double.Parse(.GetAttribute("value"))

                                Catch tEx As Exception
                                    tFileName = _
                                        "Problem with element Ciras3LEDValue in file " _
                                        & aPath
                                    gMainForm.QueStatus(tFileName, 1)
                                    tReturnStatus = False
                                End Try
                                tElementCount += 1
                                .Read()

                            Case "Ciras3LEDRedValue"
                                Try
                                    mLEDRedValue = _
                                        Double.Parse(.GetAttribute("value"))

                                Catch tEx As Exception
                                    tFileName = _
                                        "Problem with element Ciras3LEDRedValue in file " _
                                        & aPath
                                    gMainForm.QueStatus(tFileName, 1)
                                    tReturnStatus = False
                                End Try
                                tElementCount += 1
                                .Read()

                            Case "Ciras3LEDGreenValue"
                                Try
                                    mLEDGreenValue = _
                                        Double.Parse(.GetAttribute("value"))

                                Catch tEx As Exception
                                    tFileName = _
                                        "Problem with element Ciras3LEDGreenValue in file " _
                                        & aPath
                                    gMainForm.QueStatus(tFileName, 1)
                                    tReturnStatus = False
                                End Try
                                tElementCount += 1
                                .Read()

                            Case "Ciras3LEDBlueValue"
                                Try
                                    mLEDBlueValue = _
                                        Double.Parse(.GetAttribute("value"))

                                Catch tEx As Exception
                                    tFileName = _
                                        "Problem with element Ciras3LEDBlueValue in file " _
                                        & aPath
                                    gMainForm.QueStatus(tFileName, 1)
                                    tReturnStatus = False
                                End Try
                                tElementCount += 1
                                .Read()

                            Case "Ciras3LEDWhiteValue"
                                Try
                                    mLEDWhiteValue = _
                                        Double.Parse(.GetAttribute("value"))

                                Catch tEx As Exception
                                    tFileName = _
                                        "Problem with element Ciras3LEDWhiteValue in file " _
                                        & aPath
                                    gMainForm.QueStatus(tFileName, 1)
                                    tReturnStatus = False
                                End Try
                                tElementCount += 1
                                .Read()

                            Case "Ciras3HalogenValue"
                                Try
                                    mLightHalogen = Double.Parse(.GetAttribute("value"))

                                Catch tEx As Exception
                                    tFileName = _
                                        "Problem with element Ciras3HalogenValue in file " _
                                        & aPath
                                    gMainForm.QueStatus(tFileName, 1)
                                    tReturnStatus = False
                                End Try
                                tElementCount += 1
                                .Read()

                            Case "Ciras3UserPARValue"
                                Try
                                    mLightUser = Double.Parse(.GetAttribute("value"))

                                Catch tEx As Exception
                                    tFileName = _
                                        "Problem with element Ciras3UserPARValue in file " _
                                        & aPath
                                    gMainForm.QueStatus(tFileName, 1)
                                    tReturnStatus = False
                                End Try
                                tElementCount += 1
                                .Read()

                            ' GetAttribute does not throw for a missing attribute, so a missing
                            ' value stores Nothing here instead of reporting a problem; the light
                            ' mode element behaves the same.
                            Case "Ciras3TemperatureSensor"
                                Try
                                    mTpSensorMode = .GetAttribute("value")
                                Catch tEx As Exception
                                    tFileName = _
                                        "Problem with element Ciras3TemperatureSensor in file " _
                                        & aPath
                                    gMainForm.QueStatus(tFileName, 1)
                                    tReturnStatus = False
                                End Try
                                tElementCount += 1
                                .Read()

                            Case "Ciras3LightMode"
                                Try
                                    mLightMode = .GetAttribute("value")
                                Catch tEx As Exception
                                    tFileName = _
                                        "Problem with element Ciras3LightMode in file " _
                                        & aPath
                                    gMainForm.QueStatus(tFileName, 1)
                                    tReturnStatus = False
                                End Try
                                tElementCount += 1
                                .Read()

                            Case "Ciras3SetTemperature"
                                Try
                                    mSetTp = _
                                        Double.Parse(.GetAttribute("value"))

                                Catch tEx As Exception
                                    tFileName = _
                                        "Problem with element Ciras3SetTemperature in file " _
                                        & aPath
                                    gMainForm.QueStatus(tFileName, 1)
                                    tReturnStatus = False
                                End Try
                                tElementCount += 1
                                .Read()

                            Case "Ciras3TemperatureControl"
                                Try
                                    ' Goes through the property, which stores the text unchanged,
                                    ' with the same effect as the direct field assignments
                                    ' elsewhere.
                                    TpControlMode = .GetAttribute("value")
                                Catch tEx As Exception
                                    tFileName = _
                                        "Problem with element Ciras3TemperatureControl in file " _
                                        & aPath
                                    gMainForm.QueStatus(tFileName, 1)
                                    tReturnStatus = False
                                End Try
                                tElementCount += 1
                                .Read()

                            Case "Ciras3AnalyzerFlowRate"
                                Try
                                    FlowRateAnalyser = Double.Parse _
                                                       (.GetAttribute("value"))
                                Catch tEx As Exception
                                    tFileName = _
                                        "Problem with element Ciras3AnalyzerFlowRate in file " _
                                        & aPath
                                    gMainForm.QueStatus(tFileName, 1)
                                    tReturnStatus = False
                                End Try
                                tElementCount += 1
                                .Read()

                            Case "Ciras3CuvetteFlowRate"
                                Try
                                    ' ApplyDefaults also sets the cuvette flow and insect values,
                                    ' so the file's value survives only if defaults are not
                                    ' applied after this read.
                                    FlowRateCuvette = Double.Parse _
                                                      (.GetAttribute("value"))
                                Catch tEx As Exception
                                    tFileName = _
                                    "Problem with element Ciras3CuvetteFlowRate in file " _
                                    & aPath
                                    gMainForm.QueStatus(tFileName, 1)
                                    tReturnStatus = False
                                End Try
                                tElementCount += 1
                                .Read()

                            Case "Ciras3InsectWeight"
                                Try
                                    InsectWeight = _
                                            Double.Parse(.GetAttribute("value"))
                                Catch tEx As Exception
                                    tFileName = _
                                             "Problem with element Ciras3InsectWeight in file " _
                                             & aPath
                                    gMainForm.QueStatus(tFileName, 1)
                                    tReturnStatus = False
                                End Try
                                tElementCount += 1
                                .Read()

                            Case "Ciras3NumInsects"
                                Try
                                    ' Parsed as Double because NumInsects is a Double, so a
                                    ' fractional text such as "1.5" is accepted.
                                    NumInsects = _
                                            Double.Parse(.GetAttribute("value"))
                                Catch tEx As Exception
                                    tFileName = _
                                             "Problem with element Ciras3NumInsects in file " _
                                             & aPath
                                    gMainForm.QueStatus(tFileName, 1)
                                    tReturnStatus = False
                                End Try
                                tElementCount += 1
                                .Read()

                            Case "Ciras3LeafArea"
                                Try
                                    mLeafArea = Double.Parse(.GetAttribute("value"))
                                Catch tEx As Exception
                                    tFileName = _
                                        "Problem with element Ciras3LeafArea in file " _
                                        & aPath
                                    gMainForm.QueStatus(tFileName, 1)
                                    tReturnStatus = False
                                End Try
                                tElementCount += 1
                                .Read()

                            Case "Ciras3BoundaryResistance"
                                Try
                                    mBoundaryResistance = _
                                        Double.Parse(.GetAttribute("value"))
                                Catch tEx As Exception
                                    tFileName = _
                                        "Problem with element Ciras3BoundaryResistance in file " _
                                        & aPath
                                    gMainForm.QueStatus(tFileName, 1)
                                    tReturnStatus = False
                                End Try
                                tElementCount += 1
                                .Read()

                            Case "Ciras3AdaxialStomata"
                                Try
                                    mStomataPc = Double.Parse(.GetAttribute("value"))
                                Catch tEx As Exception
                                    tFileName = _
                                        "Problem with element Ciras3AdaxialStomata in file " _
                                        & aPath
                                    gMainForm.QueStatus(tFileName, 1)
                                    tReturnStatus = False
                                End Try
                                tElementCount += 1
                                .Read()

                                'Variables
                            Case "Ciras3Custom"
                                Try
                                    Dim tID As Integer
                                    Dim tS As String
                                    Dim tV As Globals.EVars
                                    Dim tVI As Integer
                                    ' Integer.Parse fails on a missing or non-numeric id; the
                                    ' Catch reports the element and the slot keeps its previous
                                    ' number.
                                    tID = Integer.Parse(.GetAttribute("id"))
                                    tS = .GetAttribute("value")
                                    tV = [Enum].Parse(GetType(EVars), tS)
                                    tVI = tV
                                    ' An id outside 0 to 19 is skipped: nothing is stored, nothing
                                    ' is reported, and the element still counts toward the total.
                                    If tID >= 0 AndAlso _
                                    tID <= mCustomVarNI.Length - 1 Then
                                        ' A parsed variable whose number is not below
                                        ' gUVN_Y1.Length is stored as 0, so with a 40-entry table
                                        ' a value numbered 45 becomes 0.
                                        If tVI >= Globals.gUVN_Y1.Length _
                                        Then
                                            tVI = 0
                                        End If
                                        mCustomVarNI(tID) = tVI
                                    End If
                                Catch tEx As Exception
                                    tFileName = _
                                        "Problem with element Ciras3Custom in file " _
                                        & aPath
                                    gMainForm.QueStatus(tFileName, 1)
                                    tReturnStatus = False
                                End Try
                                tElementCount += 1
                                .Read()

                            Case "Ciras3Var"
                                Try
                                    Dim tID As Integer
                                    Dim tS As String
                                    Dim tV As Globals.EVars
                                    Dim tVI As Integer
                                    tID = Integer.Parse(.GetAttribute("id"))
                                    tS = .GetAttribute("value")
                                    tV = [Enum].Parse(GetType(EVars), tS)
                                    tVI = tV
                                    If tID >= 0 AndAlso _
                                    tID <= mGraphVarNI.Length - 1 Then
                                        If tVI >= Globals.gUVN_Y1.Length _
                                        Then
                                            tVI = 0
                                        End If
                                        mGraphVarNI(tID) = tVI
                                    End If
                                Catch tEx As Exception
                                    tFileName = _
                                        "Problem with element Ciras3Var in file " _
                                        & aPath
                                    gMainForm.QueStatus(tFileName, 1)
                                    tReturnStatus = False
                                End Try
                                tElementCount += 1
                                .Read()

                            Case "Ciras3GraphY"
                                Try
                                    Dim tID As Integer
                                    Dim tS As String
                                    Dim tV As Globals.EVars
                                    Dim tVI As Integer
                                    tID = Integer.Parse(.GetAttribute("id"))
                                    tS = .GetAttribute("value")
                                    tV = [Enum].Parse(GetType(EVars), tS)
                                    tVI = tV
                                    If tID >= 0 AndAlso _
                                    tID <= mUserVarGD.Length - 1 Then
                                        If tVI >= Globals.gUVN_Y1.Length _
                                        Then
                                            tVI = 0
                                        End If
                                        ' Same id and range rules as Ciras3Var, applied to the
                                        ' three graph slots.
                                        mUserVarGD(tID).YIndex = tVI
                                    End If
                                Catch tEx As Exception
                                    tFileName = _
                                        "Problem with element Ciras3GraphY in file " _
                                        & aPath
                                    gMainForm.QueStatus(tFileName, 1)
                                    tReturnStatus = False
                                End Try
                                tElementCount += 1
                                .Read()

                            Case "Ciras3GraphYMin"
                                Try
                                    Dim tID As Integer
                                    Dim tS As String
                                    tID = Integer.Parse(.GetAttribute("id"))
                                    tS = .GetAttribute("value")
                                    If tID >= 0 AndAlso _
                                    tID <= mUserVarGD.Length - 1 Then
                                        ' The min and max texts are stored without parsing, so any
                                        ' string, including an empty one, is kept and written back
                                        ' as it is.
                                        mUserVarGD(tID).YMin = _
                                            tS
                                    End If
                                Catch tEx As Exception
                                    tFileName = _
                                        "Problem with element Ciras3GraphYMin in file " _
                                        & aPath
                                    gMainForm.QueStatus(tFileName, 1)
                                    tReturnStatus = False
                                End Try
                                tElementCount += 1
                                .Read()

                            Case "Ciras3GraphYMax"
                                Try
                                    Dim tID As Integer
                                    Dim tS As String
                                    tID = Integer.Parse(.GetAttribute("id"))
                                    tS = .GetAttribute("value")
                                    If tID >= 0 AndAlso _
                                    tID <= mUserVarGD.Length - 1 Then
                                        mUserVarGD(tID).YMax = _
                                            tS
                                    End If
                                Catch tEx As Exception
                                    tFileName = _
                                        "Problem with element Ciras3GraphYMax in file " _
                                        & aPath
                                    gMainForm.QueStatus(tFileName, 1)
                                    tReturnStatus = False
                                End Try
                                tElementCount += 1
                                .Read()

                            Case "Ciras3GraphX"
                                Try
                                    Dim tID As Integer
                                    Dim tS As String
                                    Dim tV As Globals.EVars
                                    Dim tVI As Integer
                                    tID = Integer.Parse(.GetAttribute("id"))
                                    tS = .GetAttribute("value")
                                    tV = [Enum].Parse(GetType(EVars), tS)
                                    tVI = tV
                                    If tID >= 0 AndAlso _
                                    tID <= mUserVarGD.Length - 1 Then
                                        ' X numbers are checked against the length of gUVN_G1X,
                                        ' while the Y checks use gUVN_Y1.
                                        If tVI >= Globals.gUVN_G1X.Length _
                                        Then
                                            tVI = 0
                                        End If
                                        mUserVarGD(tID).XIndex = tVI
                                    End If
                                Catch tEx As Exception
                                    tFileName = _
                                        "Problem with element Ciras3GraphX in file " _
                                        & aPath
                                    gMainForm.QueStatus(tFileName, 1)
                                    tReturnStatus = False
                                End Try
                                tElementCount += 1
                                .Read()

                            Case "Ciras3GraphXMin"
                                Try
                                    Dim tID As Integer
                                    Dim tS As String
                                    tID = Integer.Parse(.GetAttribute("id"))
                                    tS = .GetAttribute("value")
                                    If tID >= 0 AndAlso _
                                    tID <= mUserVarGD.Length - 1 Then
                                        mUserVarGD(tID).XMin = _
                                            tS
                                    End If
                                Catch tEx As Exception
                                    tFileName = _
                                        "Problem with element Ciras3GraphXMin in file " _
                                        & aPath
                                    gMainForm.QueStatus(tFileName, 1)
                                    tReturnStatus = False
                                End Try
                                tElementCount += 1
                                .Read()

                            Case "Ciras3GraphXMax"
                                Try
                                    Dim tID As Integer
                                    Dim tS As String
                                    tID = Integer.Parse(.GetAttribute("id"))
                                    tS = .GetAttribute("value")
                                    If tID >= 0 AndAlso _
                                    tID <= mUserVarGD.Length - 1 Then
                                        mUserVarGD(tID).XMax = _
                                            tS
                                    End If
                                Catch tEx As Exception
                                    tFileName = _
                                        "Problem with element Ciras3GraphXMax in file " _
                                        & aPath
                                    gMainForm.QueStatus(tFileName, 1)
                                    tReturnStatus = False
                                End Try
                                tElementCount += 1
                                .Read()

                            Case "Ciras3GraphXSpan"
                                Try
                                    Dim tID As Integer
                                    Dim tI As Integer
                                    tID = Integer.Parse(.GetAttribute("id"))
                                    tI = Integer.Parse(.GetAttribute("value"))
                                    If tID >= 0 AndAlso _
                                    tID <= mUserVarGD.Length - 1 Then
                                        ' Clamps the span to 2 through 60, the range named in the
                                        ' options text written with it, so 0 becomes 2 and 90
                                        ' becomes 60.
                                        If tI < 2 Then tI = 2
                                        If tI > 60 Then tI = 60
                                        mUserVarGD(tID).XSpanIndex = tI
                                    End If
                                Catch tEx As Exception
                                    tFileName = _
                                        "Problem with element Ciras3GraphXSpan in file " _
                                        & aPath
                                    gMainForm.QueStatus(tFileName, 1)
                                    tReturnStatus = False
                                End Try
                                tElementCount += 1
                                .Read()

                            Case "Ciras3ChamberVolume"
                                Try
                                    ChamberVolume = Double.Parse(.GetAttribute("value"))
                                Catch tEx As Exception
                                    tFileName = _
                                        "Problem with element Ciras3ChamberVolume in file " _
                                        & aPath
                                    gMainForm.QueStatus(tFileName, 1)
                                    tReturnStatus = False
                                End Try
                                tElementCount += 1
                                .Read()

                            Case "Ciras3ChamberArea"
                                Try
                                    ChamberArea = Double.Parse(.GetAttribute("value"))
                                Catch tEx As Exception
                                    tFileName = _
                                        "Problem with element Ciras3ChamberArea in file " _
                                        & aPath
                                    gMainForm.QueStatus(tFileName, 1)
                                    tReturnStatus = False
                                End Try
                                tElementCount += 1
                                .Read()

                            Case "Ciras3CollarVolume"
                                Try
                                    CollarVolume = Double.Parse(.GetAttribute("value"))
                                Catch tEx As Exception
                                    tFileName = _
                                        "Problem with element Ciras3CollarVolume in file " _
                                        & aPath
                                    gMainForm.QueStatus(tFileName, 1)
                                    tReturnStatus = False
                                End Try
                                tElementCount += 1
                                .Read()

                            Case "Ciras3CollarArea"
                                Try
                                    CollarArea = Double.Parse(.GetAttribute("value"))
                                Catch tEx As Exception
                                    tFileName = _
                                        "Problem with element Ciras3CollarArea in file " _
                                        & aPath
                                    gMainForm.QueStatus(tFileName, 1)
                                    tReturnStatus = False
                                End Try
                                tElementCount += 1
                                .Read()

                            Case "Ciras3DeltaCO2"
                                Try
                                    MaxDeltaCO2 = Double.Parse(.GetAttribute("value"))
                                Catch tEx As Exception
                                    tFileName = _
                                        "Problem with element Ciras3DeltaCO2 in file " _
                                        & aPath
                                    gMainForm.QueStatus(tFileName, 1)
                                    tReturnStatus = False
                                End Try
                                tElementCount += 1
                                .Read()

                            Case "Ciras3DeltaTime"
                                Try
                                    MaxDeltaTime = Integer.Parse(.GetAttribute("value"))
                                Catch tEx As Exception
                                    tFileName = _
                                        "Problem with element Ciras3DeltaTime in file " _
                                        & aPath
                                    gMainForm.QueStatus(tFileName, 1)
                                    tReturnStatus = False
                                End Try
                                tElementCount += 1
                                .Read()

                            Case "Ciras3SurfaceTemperature"
                                Try
                                    TemperatureSurface = Double.Parse(.GetAttribute("value"))
                                Catch tEx As Exception
                                    tFileName = _
                                        "Problem with element Ciras3SurfaceTemperature in file " _
                                        & aPath
                                    gMainForm.QueStatus(tFileName, 1)
                                    tReturnStatus = False
                                End Try
                                tElementCount += 1
                                .Read()

                            Case "Ciras3TranspirationUnitsIndex"
                                Try
                                    TranspirationUnitIndex = _
                                        Integer.Parse(.GetAttribute("value"))
                                Catch tEx As Exception
                                    tFileName = _
                                "Problem with element Ciras3TranspirationUnitsIndex in file " _
                                    & aPath
                                    gMainForm.QueStatus(tFileName, 1)
                                    tReturnStatus = False
                                End Try
                                tElementCount += 1
                                .Read()

                            Case "Ciras3AssimilationUnitsIndex"
                                Try
                                    AsimRspUnitIndex = _
                                        Integer.Parse(.GetAttribute("value"))
                                Catch tEx As Exception
                                    tFileName = _
                                "Problem with element Ciras3AssimilationUnitsIndex in file " _
                                    & aPath
                                    gMainForm.QueStatus(tFileName, 1)
                                    tReturnStatus = False
                                End Try
                                tElementCount += 1
                                .Read()

                            Case "Ciras3SoilEvaporationUnitsIndex"
                                Try
                                    SoilEvapIndex = _
                                        Integer.Parse(.GetAttribute("value"))
                                Catch tEx As Exception
                                    tFileName = _
                                "Problem with element Ciras3SoilEvaporationUnitsIndex in file " _
                                    & aPath
                                    gMainForm.QueStatus(tFileName, 1)
                                    tReturnStatus = False
                                End Try
                                tElementCount += 1
                                .Read()

                            Case "Ciras3FCO2UnitsIndex"
                                Try
                                    FCO2UnitIndex = _
                                        Integer.Parse(.GetAttribute("value"))
                                Catch tEx As Exception
                                    tFileName = _
                                "Problem with element Ciras3FCO2UnitsIndex in file " _
                                    & aPath
                                    gMainForm.QueStatus(tFileName, 1)
                                    tReturnStatus = False
                                End Try
                                tElementCount += 1
                                .Read()

                            Case "Ciras3SavePhotosynthesisData"
                                Try
                                    ' Any value other than "0", including "-1" from
                                    ' WriteSettingFile and a missing attribute, turns the flag on.
                                    Dim tValue As String = .GetAttribute("value")
                                    If tValue = "0" Then
                                        SavePhotosynthesis = False
                                    Else
                                        SavePhotosynthesis = True
                                    End If
                                Catch tEx As Exception
                                    tFileName = _
                                "Problem with element Ciras3SavePhotosynthesisData in file " _
                                    & aPath
                                    gMainForm.QueStatus(tFileName, 1)
                                    tReturnStatus = False
                                End Try
                                tElementCount += 1
                                .Read()

                            Case "Ciras3SaveCalculatedCfmData"
                                Try
                                    Dim tValue As String = .GetAttribute("value")
                                    If tValue = "0" Then
                                        SaveCalcCfm = False
                                    Else
                                        SaveCalcCfm = True
                                    End If
                                Catch tEx As Exception
                                    tFileName = _
                                "Problem with element Ciras3SaveCalculatedCfmData in file " _
                                    & aPath
                                    gMainForm.QueStatus(tFileName, 1)
                                    tReturnStatus = False
                                End Try
                                tElementCount += 1
                                .Read()

                            Case "Ciras3SaveRawCfmData"
                                Try
                                    Dim tValue As String = .GetAttribute("value")
                                    If tValue = "0" Then
                                        SaveRawCfm = False
                                    Else
                                        SaveRawCfm = True
                                    End If
                                Catch tEx As Exception
                                    tFileName = _
                                       "Problem with element Ciras3SaveRawCfmData in file " _
                                       & aPath
                                    gMainForm.QueStatus(tFileName, 1)
                                    tReturnStatus = False
                                End Try
                                tElementCount += 1
                                .Read()

                            Case "Ciras3CfmInitialCalculation"
                                Try
                                    ' The CFM index fields are parsed with no range check, so a
                                    ' value outside the listed options is kept as is.
                                    CfmInitialCalc = Integer.Parse _
                                                     (.GetAttribute("value"))
                                Catch tEx As Exception
                                    tFileName = _
                                "Problem with element Ciras3CfmInitialCalculation in file " _
                                    & aPath
                                    gMainForm.QueStatus(tFileName, 1)
                                    tReturnStatus = False
                                End Try
                                tElementCount += 1
                                .Read()

                            Case "Ciras3InitialDarkAdaptPeriod"
                                Try
                                    CfmDarkPeriod = Double.Parse _
                                                     (.GetAttribute("value"))
                                Catch tEx As Exception
                                    tFileName = _
                            "Problem with element Ciras3InitialDarkAdaptPeriod in file " _
                                    & aPath
                                    gMainForm.QueStatus(tFileName, 1)
                                    tReturnStatus = False
                                End Try
                                tElementCount += 1
                                .Read()

                            Case "Ciras3CfmRepeatedCalculation"
                                Try
                                    CfmRepeatedCalc = Integer.Parse _
                                                      (.GetAttribute("value"))
                                Catch tEx As Exception
                                    tFileName = _
                                "Problem with element Ciras3CFMRepeatedCalculation in file " _
                                    & aPath
                                    gMainForm.QueStatus(tFileName, 1)
                                    tReturnStatus = False
                                End Try
                                tElementCount += 1
                                .Read()

                            Case "Ciras3CfmGasN"
                                Try
                                    CfmNthGasRecordCount = Integer.Parse _
                                                           (.GetAttribute("value"))
                                Catch tEx As Exception
                                    tFileName = _
                                    "Problem with element Ciras3CFMGasN in file " _
                                    & aPath
                                    gMainForm.QueStatus(tFileName, 1)
                                    tReturnStatus = False
                                End Try
                                tElementCount += 1
                                .Read()

                            Case "Ciras3CfmTotalRepeatedRecords"
                                Try
                                    CfmTotalRepeatRecords = Integer.Parse _
                                                            (.GetAttribute("value"))
                                Catch tEx As Exception
                                    tFileName = _
                                        "Problem with element Ciras3TotalRepeatedRecords in file " _
                                        & aPath
                                    gMainForm.QueStatus(tFileName, 1)
                                    tReturnStatus = False
                                End Try
                                tElementCount += 1
                                .Read()

                            Case "Ciras3CfmTerminalCalculation"
                                Try
                                    CfmTerminalCalc = Integer.Parse _
                                                      (.GetAttribute("value"))
                                Catch tEx As Exception
                                    tFileName = _
                                "Problem with element Ciras3CFMTerminalCalculation in file " _
                                    & aPath
                                    gMainForm.QueStatus(tFileName, 1)
                                    tReturnStatus = False
                                End Try
                                tElementCount += 1
                                .Read()

                            Case "Ciras3TerminalDarkAdaptPeriod"
                                Try
                                    CfmTerminalDarkPeriod = Double.Parse _
                                                            (.GetAttribute("value"))
                                Catch tEx As Exception
                                    tFileName = _
                                "Problem with element Ciras3TerminalDarkAdaptPeriod in file " _
                                    & aPath
                                    gMainForm.QueStatus(tFileName, 1)
                                    tReturnStatus = False
                                End Try
                                tElementCount += 1
                                .Read()

                            Case "Ciras3SaturatingPulseDuration"
                                Try
                                    CfmSatPulseDuration = Double.Parse _
                                                          (.GetAttribute("value"))
                                Catch tEx As Exception
                                    tFileName = _
                                "Problem with element Ciras3SaturatingPulseDuration in file " _
                                    & aPath
                                    gMainForm.QueStatus(tFileName, 1)
                                    tReturnStatus = False
                                End Try
                                tElementCount += 1
                                .Read()

                            Case "Ciras3SaturatingPulseIntensity"
                                Try
                                    CfmSatPulseIntensity = _
                                            Integer.Parse(.GetAttribute("value"))
                                Catch tEx As Exception
                                    tFileName = _
                                "Problem with element Ciras3SaturatingPulseIntensity in file " _
                                    & aPath
                                    gMainForm.QueStatus(tFileName, 1)
                                    tReturnStatus = False
                                End Try
                                tElementCount += 1
                                .Read()

                            Case "Ciras3ModulationGain"
                                Try
                                    CfmModGain = Double.Parse(.GetAttribute("value"))
                                Catch tEx As Exception
                                    tFileName = _
                                        "Problem with element Ciras3ModulationGain in file " _
                                        & aPath
                                    gMainForm.QueStatus(tFileName, 1)
                                    tReturnStatus = False
                                End Try
                                tElementCount += 1
                                .Read()

                            Case "Ciras3ModulationLevel"
                                Try
                                    CfmModLevel = Integer.Parse(.GetAttribute("value"))
                                Catch tEx As Exception
                                    tFileName = _
                                        "Problem with element Ciras3ModulationLevel in file " _
                                        & aPath
                                    gMainForm.QueStatus(tFileName, 1)
                                    tReturnStatus = False
                                End Try
                                tElementCount += 1
                                .Read()

                            Case "Ciras3MultiPulseDuration"
                                Try
                                    CfmMultiPulseDuration = Double.Parse _
                                                            (.GetAttribute("value"))
                                Catch tEx As Exception
                                    tFileName = _
                                        "Problem with element Ciras3MultiPulseDuration in file " _
                                        & aPath
                                    gMainForm.QueStatus(tFileName, 1)
                                    tReturnStatus = False
                                End Try
                                tElementCount += 1
                                .Read()

                            Case "Ciras3MultiPulseIntensity1"
                                Try
                                    ' The elements numbered 1 to 5 fill Default property slots 0
                                    ' to 4.
                                    Me(0) = Integer.Parse(.GetAttribute("value"))
                                Catch tEx As Exception
                                    tFileName = _
                                    "Problem with element Ciras3MultiPulseIntensity1 in file " _
                                    & aPath
                                    gMainForm.QueStatus(tFileName, 1)
                                    tReturnStatus = False
                                End Try
                                tElementCount += 1
                                .Read()

                            Case "Ciras3MultiPulseIntensity2"
                                Try
                                    Me(1) = Integer.Parse(.GetAttribute("value"))
                                Catch tEx As Exception
                                    tFileName = _
                                    "Problem with element Ciras3MultiPulseIntensity2 in file " _
                                    & aPath
                                    gMainForm.QueStatus(tFileName, 1)
                                    tReturnStatus = False
                                End Try
                                tElementCount += 1
                                .Read()

                            Case "Ciras3MultiPulseIntensity3"
                                Try
                                    Me(2) = Integer.Parse(.GetAttribute("value"))
                                Catch tEx As Exception
                                    tFileName = _
                                    "Problem with element Ciras3MultiPulseIntensity3 in file " _
                                    & aPath
                                    gMainForm.QueStatus(tFileName, 1)
                                    tReturnStatus = False
                                End Try
                                tElementCount += 1
                                .Read()

                            Case "Ciras3MultiPulseIntensity4"
                                Try
                                    Me(3) = Integer.Parse(.GetAttribute("value"))
                                Catch tEx As Exception
                                    tFileName = _
                                    "Problem with element Ciras3MultiPulseIntensity4 in file " _
                                    & aPath
                                    gMainForm.QueStatus(tFileName, 1)
                                    tReturnStatus = False
                                End Try
                                tElementCount += 1
                                .Read()

                            Case "Ciras3MultiPulseIntensity5"
                                Try
                                    Me(4) = Integer.Parse(.GetAttribute("value"))
                                Catch tEx As Exception
                                    tFileName = _
                                    "Problem with element Ciras3MultiPulseIntensity5 in file " _
                                    & aPath
                                    gMainForm.QueStatus(tFileName, 1)
                                    tReturnStatus = False
                                End Try
                                tElementCount += 1
                                .Read()

                            ' The root, end tags and any name not listed above only advance the
                            ' reader.
                            Case Else
                                .Read()
                        End Select
                    End While
                End If
                ' Reader and stream are closed here on the normal path; the Catch below closes
                ' them when an exception skips this.
                .Close()
            End With
            tFileStream.Close()

            ' A count other than 106 only writes a debug line and does not change the return
            ' value.
            If tElementCount <> 106 Then
                LogFile.DebugLogWriteLine("Did not find 106 elements in settings file " + aPath, Globals.ETrace.eShowInfo)
            End If
        Catch tEx As Exception
            ' Any exception not handled per element, such as malformed XML or an I/O error, makes
            ' the result False; fields read before it keep their new values.
            tReturnStatus = False
            If tXmlReader IsNot Nothing Then
                tXmlReader.Close()
            End If
            If tFileStream IsNot Nothing Then
                tFileStream.Close()
            End If
            Dim tStr As String = _
                String.Format("ReadSetFile: file={0} caused {1}", aPath, tEx.Message)
            LogFile.DebugLogWriteLine(tStr, Globals.ETrace.eShowErrors)
        End Try
        Return tReturnStatus
    End Function

    'Writing is done using this call, as XmlWriter char spacing format property not supported
    Public Function WriteSettingFile() As Boolean
        ' Writes every setting to SettingsFilePath in the element order ReadSettingsFile expects,
        ' returning True and clearing Modified only when the whole document was written. Any
        ' exception, such as an empty path, an unwritable folder or a variable number outside a
        ' units table, logs the message and returns False, and Finally closes writer and stream
        ' either way, which can leave a partly written file.
        Dim tReturnStatus As Boolean = True
        Dim tFileStream As System.IO.FileStream = Nothing
        Dim tXmlWriter As System.Xml.XmlWriter = Nothing
        Dim tOptionValue, tFormTag, tUnitsValue As String
        Dim tDx As Integer              'for array pointers
        Dim tIntX As Integer
        Dim tDoubleX As Double
        tFormTag = ""
        tUnitsValue = ""
        tOptionValue = ""
        ' The accessory is read once at the start; enum ToString gives the member name, or the
        ' number for a value with no name.
        Dim tAccId As EAccId = AccessoryId
        Dim tVar As Globals.EVars = Globals.EVars.eNoneTime

        Try
            Dim tXmlWriterSettings As System.Xml.XmlWriterSettings
            ' FileMode.Create truncates an existing file, so the old content is gone as soon as
            ' this stream opens.
            tFileStream = New System.IO.FileStream _
                          (SettingsFilePath, System.IO.FileMode.Create)

            tXmlWriterSettings = New System.Xml.XmlWriterSettings
            ' Indented four spaces per level, so each element lands on its own line.
            tXmlWriterSettings.Indent = True
            tXmlWriterSettings.IndentChars = "    "            '4 characters
            tXmlWriter = System.Xml.XmlWriter.Create(tFileStream, tXmlWriterSettings)

            tXmlWriter.WriteStartDocument()
            ' Both readers reject a file whose root element has any other name.
            tXmlWriter.WriteStartElement("PelreZoCiras3")

            'Write out settings and their defaults
            tXmlWriter.WriteStartElement("Ciras3Settings")

            tXmlWriter.WriteStartElement("Ciras3Accessory")
            tXmlWriter.WriteAttributeString("value", tAccId.ToString)
            tXmlWriter.WriteEndElement()

            tXmlWriter.WriteStartElement("Ciras3CO2rMode")
            tFormTag = CO2ReferenceMode
            tXmlWriter.WriteAttributeString("value", tFormTag)
            tFormTag = ""
            ' Joins the list with a trailing bar and then trims it, so a leaf probe writes
            ' "Approximate Reference Air|Exact Reference Air|Fixed Analysis Air|Ambient (Remove
            ' Chemicals)"; an empty list, before AccessoryId has run, writes an empty attribute.
            For Each tAttVal As String In mCO2RefModeOptions
                tFormTag += tAttVal + "|"
            Next
            tFormTag = tFormTag.TrimEnd(New Char() {"|"c})
            tXmlWriter.WriteAttributeString("options", tFormTag)
            tXmlWriter.WriteEndElement()

            tXmlWriter.WriteStartElement("Ciras3CO2rFixedReference")
            tDoubleX = CO2FixedRefValue

            ' Formatted with the current culture, the same culture ReadSettingsFile parses with.
            tXmlWriter.WriteAttributeString("value", _
                                            tDoubleX.ToString)
            tFormTag = "μmol mol-1"
            tXmlWriter.WriteAttributeString("units", tFormTag)
            tXmlWriter.WriteEndElement()

            tXmlWriter.WriteStartElement("Ciras3CO2rFixedAnalysis")
            tDoubleX = CO2FixedAValue
            tXmlWriter.WriteAttributeString("value", _
                                            tDoubleX.ToString)
            tFormTag = "μmol mol-1"
            tXmlWriter.WriteAttributeString("units", tFormTag)
            tXmlWriter.WriteEndElement()

            tXmlWriter.WriteStartElement("Ciras3H2OrMode")
            tFormTag = H2OReferenceMode
            tXmlWriter.WriteAttributeString("value", tFormTag)
            tFormTag = ""
            For Each tAttVal As String In mH2ORefModeOptions
                tFormTag += tAttVal + "|"
            Next
            tFormTag = tFormTag.TrimEnd(New Char() {"|"c})
            tXmlWriter.WriteAttributeString("options", tFormTag)
            tXmlWriter.WriteEndElement()

            tXmlWriter.WriteStartElement("Ciras3H2OrFixedFraction")
            tDoubleX = H2OFixedFraction
            tXmlWriter.WriteAttributeString("value", tDoubleX.ToString)
            tFormTag = "%"
            tXmlWriter.WriteAttributeString("units", tFormTag)
            tXmlWriter.WriteEndElement()

            tXmlWriter.WriteStartElement("Ciras3H2OrFixedReference")
            tDoubleX = H2OFixedMb
            tXmlWriter.WriteAttributeString("value", tDoubleX.ToString)
            tFormTag = "mb"
            tXmlWriter.WriteAttributeString("units", tFormTag)
            tXmlWriter.WriteEndElement()

            tXmlWriter.WriteStartElement("Ciras3H2OrConstantVPD")
            tDoubleX = H2OConstantVPD
            tXmlWriter.WriteAttributeString("value", tDoubleX.ToString)
            tFormTag = "kPa"
            tXmlWriter.WriteAttributeString("units", tFormTag)
            tXmlWriter.WriteEndElement()

            tXmlWriter.WriteStartElement("Ciras3LightMode")
            tFormTag = LightSourceMode
            tXmlWriter.WriteAttributeString("value", tFormTag)
            tFormTag = ""
            For Each tAttVal As String In mLightModeOptions
                tFormTag += tAttVal + "|"
            Next
            tFormTag = tFormTag.TrimEnd(New Char() {"|"c})
            tXmlWriter.WriteAttributeString("options", tFormTag)
            tXmlWriter.WriteEndElement()

            tXmlWriter.WriteStartElement("Ciras3LEDValue")
            tDoubleX = LEDValue
            tXmlWriter.WriteAttributeString("value", _
                                            tDoubleX.ToString)
            tFormTag = "μmol m-2 s-1"
            tXmlWriter.WriteAttributeString("units", tFormTag)
            tXmlWriter.WriteEndElement()

            tXmlWriter.WriteStartElement("Ciras3LEDRedValue")
            tDoubleX = LEDRedValue
            tXmlWriter.WriteAttributeString("value", _
                                            tDoubleX.ToString)
            tFormTag = "%"
            tXmlWriter.WriteAttributeString("units", tFormTag)
            tXmlWriter.WriteEndElement()

            tXmlWriter.WriteStartElement("Ciras3LEDGreenValue")
            tDoubleX = LEDGreenValue
            tXmlWriter.WriteAttributeString("value", _
                                            tDoubleX.ToString)
            tFormTag = "%"
            tXmlWriter.WriteAttributeString("units", tFormTag)
            tXmlWriter.WriteEndElement()

            tXmlWriter.WriteStartElement("Ciras3LEDBlueValue")
            tDoubleX = LEDBlueValue
            tXmlWriter.WriteAttributeString("value", _
                                            tDoubleX.ToString)
            tFormTag = "%"
            tXmlWriter.WriteAttributeString("units", tFormTag)
            tXmlWriter.WriteEndElement()

            tXmlWriter.WriteStartElement("Ciras3LEDWhiteValue")
            tDoubleX = LEDWhiteValue
            tXmlWriter.WriteAttributeString("value", _
                                            tDoubleX.ToString)
            tFormTag = "%"
            tXmlWriter.WriteAttributeString("units", tFormTag)
            tXmlWriter.WriteEndElement()

            tXmlWriter.WriteStartElement("Ciras3HalogenValue")
            tDoubleX = HalogenValue
            tXmlWriter.WriteAttributeString("value", _
                                            tDoubleX.ToString)
            tFormTag = "μmol m-2 s-1"
            tXmlWriter.WriteAttributeString("units", tFormTag)
            tXmlWriter.WriteEndElement()

            tXmlWriter.WriteStartElement("Ciras3UserPARValue")
            tDoubleX = UserPARValue
            tXmlWriter.WriteAttributeString("value", _
                                            tDoubleX.ToString)
            tFormTag = "μmol m-2 s-1"
            tXmlWriter.WriteAttributeString("units", tFormTag)
            tXmlWriter.WriteEndElement()


            tXmlWriter.WriteStartElement("Ciras3TemperatureSensor")
            tFormTag = TpSensorMode
            tXmlWriter.WriteAttributeString("value", tFormTag)
            tFormTag = ""
            For Each tAttVal As String In mTpSensorOptions
                tFormTag += tAttVal + "|"
            Next
            tFormTag = tFormTag.TrimEnd(New Char() {"|"c})
            tXmlWriter.WriteAttributeString("options", tFormTag)
            tXmlWriter.WriteEndElement()

            tXmlWriter.WriteStartElement("Ciras3SetTemperature")
            tDoubleX = SetTpValue

            tXmlWriter.WriteAttributeString("value", _
                                            tDoubleX.ToString)
            tFormTag = "C"
            tXmlWriter.WriteAttributeString("units", tFormTag)
            tXmlWriter.WriteEndElement()

            tXmlWriter.WriteStartElement("Ciras3TemperatureControl")
            tOptionValue = TpControlMode
            tXmlWriter.WriteAttributeString("value", tOptionValue)
            ' Unlike the other options attributes, this list is fixed to all six control texts
            ' whatever the accessory.
            tFormTag = "{0}|{1}|{2}|{3}|{4}|{5}"

            tFormTag = String.Format(tFormTag, _
                                     kTC0, _
                                     kTC1, _
                                     kTC2, _
                                     kTC3, _
                                     kTC4, "User")
            tXmlWriter.WriteAttributeString("options", tFormTag)
            tXmlWriter.WriteEndElement()

            tXmlWriter.WriteStartElement("Ciras3ZeroMode")
            tFormTag = ZeroMode
            tXmlWriter.WriteAttributeString("value", tFormTag)
            tFormTag = ""
            For Each tAttVal As String In mZeroModeOptions
                tFormTag += tAttVal + "|"
            Next
            tFormTag = tFormTag.TrimEnd(New Char() {"|"c})
            tXmlWriter.WriteAttributeString("options", tFormTag)
            tXmlWriter.WriteEndElement()

            tXmlWriter.WriteStartElement("Ciras3AnalyzerFlowRate")
            tDoubleX = FlowRateAnalyser

            tXmlWriter.WriteAttributeString("value", _
                                            tDoubleX.ToString)
            tFormTag = "cc min-1"
            tXmlWriter.WriteAttributeString("units", tFormTag)
            tXmlWriter.WriteEndElement()

            tXmlWriter.WriteStartElement("Ciras3CuvetteFlowRate")
            tDoubleX = FlowRateCuvette
            tXmlWriter.WriteAttributeString("value", _
                tDoubleX.ToString)
            tFormTag = "cc min-1"
            tXmlWriter.WriteAttributeString("units", tFormTag)
            tXmlWriter.WriteEndElement()

            tXmlWriter.WriteStartElement("Ciras3InsectWeight")
            tDoubleX = InsectWeight
            tXmlWriter.WriteAttributeString("value", _
                tDoubleX.ToString)
            tFormTag = "g"
            tXmlWriter.WriteAttributeString("units", tFormTag)
            tXmlWriter.WriteEndElement()

            tXmlWriter.WriteStartElement("Ciras3NumInsects")
            tDoubleX = NumInsects
            tXmlWriter.WriteAttributeString("value", _
                tDoubleX.ToString)
            tFormTag = ""
            tXmlWriter.WriteAttributeString("units", tFormTag)
            tXmlWriter.WriteEndElement()

            tXmlWriter.WriteStartElement("Ciras3LeafArea")
            tDoubleX = LeafArea

            tXmlWriter.WriteAttributeString("value", _
                                            tDoubleX.ToString)
            tFormTag = "cm2"
            tXmlWriter.WriteAttributeString("units", tFormTag)
            tXmlWriter.WriteEndElement()

            tXmlWriter.WriteStartElement("Ciras3BoundaryResistance")
            tDoubleX = BoundaryResistance
            tXmlWriter.WriteAttributeString("value", tDoubleX.ToString)
            tFormTag = "m2 s mol-1"
            tXmlWriter.WriteAttributeString("units", tFormTag)
            tXmlWriter.WriteEndElement()

            tXmlWriter.WriteStartElement("Ciras3AdaxialStomata")
            tDoubleX = StomataPc
            tXmlWriter.WriteAttributeString("value", tDoubleX.ToString)
            tFormTag = "%"
            tXmlWriter.WriteAttributeString("units", tFormTag)
            tXmlWriter.WriteEndElement()

            'variables
            For tDx = 0 To 19
                ' All twenty custom slots are written; each value is the EVars name of the stored
                ' number and its units come from gUVN_D1, so a stored number outside gUVN_D1
                ' throws and stops the write.
                tXmlWriter.WriteStartElement("Ciras3Custom")
                tIntX = tDx
                tXmlWriter.WriteAttributeString("id", tIntX.ToString)
                tIntX = mCustomVarNI(tDx)
                tVar = tIntX
                tOptionValue = tVar.ToString
                tXmlWriter.WriteAttributeString("value", tOptionValue)
                tUnitsValue = Globals.gUVN_D1(tIntX).Units
                tXmlWriter.WriteAttributeString("units", tUnitsValue)
                tXmlWriter.WriteEndElement()
            Next

            For tDx = 0 To 3
                ' Four Ciras3Var elements with ids 0 to 3, their units looked up in gUVN_Y1.
                tXmlWriter.WriteStartElement("Ciras3Var")
                tIntX = tDx
                tXmlWriter.WriteAttributeString("id", tIntX.ToString)
                tIntX = mGraphVarNI(tDx)
                tVar = tIntX
                tOptionValue = tVar.ToString
                tXmlWriter.WriteAttributeString("value", tOptionValue)
                tUnitsValue = Globals.gUVN_Y1(tIntX).Units
                tXmlWriter.WriteAttributeString("units", tUnitsValue)
                tXmlWriter.WriteEndElement()
            Next
            For tDx = 0 To 2
                ' Each of the three graph slots writes seven elements in the order Y, YMin, YMax,
                ' X, XMin, XMax, XSpan, all tagged with the slot id.
                tXmlWriter.WriteStartElement("Ciras3GraphY")
                tIntX = tDx
                tXmlWriter.WriteAttributeString("id", tIntX.ToString)
                tIntX = mUserVarGD(tDx).YIndex
                tVar = tIntX
                tOptionValue = tVar.ToString
                tXmlWriter.WriteAttributeString("value", tOptionValue)
                tUnitsValue = Globals.gUVN_Y1(tIntX).Units
                tXmlWriter.WriteAttributeString("units", tUnitsValue)
                tXmlWriter.WriteEndElement()

                tXmlWriter.WriteStartElement("Ciras3GraphYMin")
                tIntX = tDx
                tXmlWriter.WriteAttributeString("id", tIntX.ToString)
                tOptionValue = mUserVarGD(tDx).YMin
                tXmlWriter.WriteAttributeString("value", tOptionValue)
                tXmlWriter.WriteEndElement()

                tXmlWriter.WriteStartElement("Ciras3GraphYMax")
                tIntX = tDx
                tXmlWriter.WriteAttributeString("id", tIntX.ToString)
                tOptionValue = mUserVarGD(tDx).YMax
                tXmlWriter.WriteAttributeString("value", tOptionValue)
                tXmlWriter.WriteEndElement()

                tXmlWriter.WriteStartElement("Ciras3GraphX")
                tIntX = tDx
                tXmlWriter.WriteAttributeString("id", tIntX.ToString)
                tIntX = mUserVarGD(tDx).XIndex
                tVar = tIntX
                tOptionValue = tVar.ToString
                tXmlWriter.WriteAttributeString("value", tOptionValue)
                ' A time X axis gets the fixed units "minutes" instead of a gUVN_Y1 lookup.
                If tVar = EVars.eNoneTime Then
                    tUnitsValue = "minutes"
                Else
                    tUnitsValue = Globals.gUVN_Y1(tIntX).Units
                End If
                tXmlWriter.WriteAttributeString("units", tUnitsValue)
                tXmlWriter.WriteEndElement()

                tXmlWriter.WriteStartElement("Ciras3GraphXMin")
                tIntX = tDx
                tXmlWriter.WriteAttributeString("id", tIntX.ToString)
                tOptionValue = mUserVarGD(tDx).XMin
                tXmlWriter.WriteAttributeString("value", tOptionValue)
                tXmlWriter.WriteEndElement()

                tXmlWriter.WriteStartElement("Ciras3GraphXMax")
                tIntX = tDx
                tXmlWriter.WriteAttributeString("id", tIntX.ToString)
                tOptionValue = mUserVarGD(tDx).XMax
                tXmlWriter.WriteAttributeString("value", tOptionValue)
                tXmlWriter.WriteEndElement()

                ' Options text describing the clamp range that ReadSettingsFile applies to the
                ' span.
                tUnitsValue = "2 to 60 minutes"

                tXmlWriter.WriteStartElement("Ciras3GraphXSpan")
                tIntX = tDx
                tXmlWriter.WriteAttributeString("id", tIntX.ToString)
                tIntX = mUserVarGD(tDx).XSpanIndex
                tXmlWriter.WriteAttributeString("value", tIntX.ToString)
                tXmlWriter.WriteAttributeString("options", tUnitsValue)
                tXmlWriter.WriteEndElement()
            Next

            'Closed
            tXmlWriter.WriteStartElement("Ciras3ChamberVolume")
            tDoubleX = ChamberVolume

            tXmlWriter.WriteAttributeString("value", _
                                            tDoubleX.ToString)
            tFormTag = "cc"
            tXmlWriter.WriteAttributeString("units", tFormTag)
            tXmlWriter.WriteEndElement()

            tXmlWriter.WriteStartElement("Ciras3ChamberArea")
            tDoubleX = ChamberArea

            tXmlWriter.WriteAttributeString("value", _
                                            tDoubleX.ToString)
            tFormTag = "cm2"
            tXmlWriter.WriteAttributeString("units", tFormTag)
            tXmlWriter.WriteEndElement()

            tXmlWriter.WriteStartElement("Ciras3CollarVolume")
            tDoubleX = CollarVolume

            tXmlWriter.WriteAttributeString("value", _
                                            tDoubleX.ToString)
            tFormTag = "cc"
            tXmlWriter.WriteAttributeString("units", tFormTag)
            tXmlWriter.WriteEndElement()

            tXmlWriter.WriteStartElement("Ciras3CollarArea")
            tDoubleX = CollarArea

            tXmlWriter.WriteAttributeString("value", _
                                            tDoubleX.ToString)
            tFormTag = "cm2"
            tXmlWriter.WriteAttributeString("units", tFormTag)
            tXmlWriter.WriteEndElement()

            tXmlWriter.WriteStartElement("Ciras3DeltaCO2")
            tDoubleX = MaxDeltaCO2

            tXmlWriter.WriteAttributeString("value", _
                                            tDoubleX.ToString)
            tFormTag = "μmol mol-1"
            tXmlWriter.WriteAttributeString("units", tFormTag)
            tXmlWriter.WriteEndElement()

            tXmlWriter.WriteStartElement("Ciras3DeltaTime")
            ' Written as an Integer and read back with Integer.Parse.
            tIntX = MaxDeltaTime

            tXmlWriter.WriteAttributeString("value", _
                                            tIntX.ToString)
            tFormTag = "seconds"
            tXmlWriter.WriteAttributeString("units", tFormTag)
            tXmlWriter.WriteEndElement()

            tXmlWriter.WriteStartElement("Ciras3SurfaceTemperature")
            tDoubleX = TemperatureSurface

            tXmlWriter.WriteAttributeString("value", _
                                            tDoubleX.ToString)
            tFormTag = "C"
            tXmlWriter.WriteAttributeString("units", tFormTag)
            tXmlWriter.WriteEndElement()

            'Units menu
            tXmlWriter.WriteStartElement("Ciras3TranspirationUnitsIndex")
            tIntX = TranspirationUnitIndex
            tXmlWriter.WriteAttributeString("value", tIntX.ToString)
            ' The options texts record which unit each index stands for; ReadSettingsFile reads
            ' only the value attribute.
            tFormTag = "0=g m-2 hr-1 , 1=mmol m-2 s-1"
            tXmlWriter.WriteAttributeString("options", tFormTag)
            tXmlWriter.WriteEndElement()

            tXmlWriter.WriteStartElement("Ciras3AssimilationUnitsIndex")
            tIntX = AsimRspUnitIndex
            tXmlWriter.WriteAttributeString("value", tIntX.ToString)
            tFormTag = "0=g m-2 hr-1 , 1=μmol m-2 s-1"
            tXmlWriter.WriteAttributeString("options", tFormTag)
            tXmlWriter.WriteEndElement()

            tXmlWriter.WriteStartElement("Ciras3SoilEvaporationUnitsIndex")
            tIntX = SoilEvapIndex
            tXmlWriter.WriteAttributeString("value", tIntX.ToString)
            tFormTag = "0=g m-2 hr-1 , 1=mmol m-2 s-1"
            tXmlWriter.WriteAttributeString("options", tFormTag)
            tXmlWriter.WriteEndElement()

            tXmlWriter.WriteStartElement("Ciras3FCO2UnitsIndex")
            tIntX = FCO2UnitIndex
            tXmlWriter.WriteAttributeString("value", tIntX.ToString)
            tFormTag = "0=g m-2 hr-1 , 1=μmol m-2 s-1"
            tXmlWriter.WriteAttributeString("options", tFormTag)
            tXmlWriter.WriteEndElement()

            tXmlWriter.WriteStartElement("Ciras3SavePhotosynthesisData")
            ' Converting a Boolean to Integer gives -1 for True and 0 for False, so the file holds
            ' "-1" or "0"; the reader treats anything but "0" as True.
            tIntX = SavePhotosynthesis
            tXmlWriter.WriteAttributeString("value", tIntX.ToString)
            tFormTag = "0=do not save , not0=save"
            tXmlWriter.WriteAttributeString("options", tFormTag)
            tXmlWriter.WriteEndElement()

            tXmlWriter.WriteStartElement("Ciras3SaveCalculatedCfmData")
            tIntX = SaveCalcCfm
            tXmlWriter.WriteAttributeString("value", tIntX.ToString)
            tFormTag = "0=do not save , not0=save"
            tXmlWriter.WriteAttributeString("options", tFormTag)
            tXmlWriter.WriteEndElement()

            tXmlWriter.WriteStartElement("Ciras3SaveRawCfmData")
            tIntX = SaveRawCfm
            tXmlWriter.WriteAttributeString("value", tIntX.ToString)
            tFormTag = "0=do not save , not0=save"
            tXmlWriter.WriteAttributeString("options", tFormTag)
            tXmlWriter.WriteEndElement()

            tXmlWriter.WriteStartElement("Ciras3CfmInitialCalculation")
            tIntX = CfmInitialCalc
            tXmlWriter.WriteAttributeString("value", tIntX.ToString)
            tFormTag = "0=ΦPSII-SP, 1=ΦPSII-MP, 2=Fv/Fm,"
            tXmlWriter.WriteAttributeString("options", tFormTag)
            tXmlWriter.WriteEndElement()

            tXmlWriter.WriteStartElement("Ciras3InitialDarkAdaptPeriod")
            tDoubleX = CfmDarkPeriod
            tXmlWriter.WriteAttributeString("value", tDoubleX.ToString)
            tFormTag = "minutes"
            tXmlWriter.WriteAttributeString("units", tFormTag)
            tXmlWriter.WriteEndElement()

            tXmlWriter.WriteStartElement("Ciras3CfmRepeatedCalculation")
            tIntX = CfmRepeatedCalc
            tXmlWriter.WriteAttributeString("value", tIntX.ToString)
            tFormTag = "0=none, 1=ΦPSII-SP, 2=ΦPSII-MP, 3=Fs"
            tXmlWriter.WriteAttributeString("options", tFormTag)
            tXmlWriter.WriteEndElement()

            tXmlWriter.WriteStartElement("Ciras3CfmGasN")
            ' An Integer passed through a Double; whole numbers print without decimals, so
            ' Integer.Parse on read still succeeds.
            tDoubleX = CfmNthGasRecordCount
            tXmlWriter.WriteAttributeString("value", tDoubleX.ToString)
            tFormTag = "none"
            tXmlWriter.WriteAttributeString("units", tFormTag)
            tXmlWriter.WriteEndElement()

            tXmlWriter.WriteStartElement("Ciras3CfmTotalRepeatedRecords")
            tDoubleX = CfmTotalRepeatRecords
            tXmlWriter.WriteAttributeString("value", tDoubleX.ToString)
            tFormTag = "none"
            tXmlWriter.WriteAttributeString("units", tFormTag)
            tXmlWriter.WriteEndElement()

            tXmlWriter.WriteStartElement("Ciras3CfmTerminalCalculation")
            tIntX = CfmTerminalCalc
            tXmlWriter.WriteAttributeString("value", tIntX.ToString)
            tFormTag = "0=none , 1=Fo', 2=Fv/Fm"
            tXmlWriter.WriteAttributeString("options", tFormTag)
            tXmlWriter.WriteEndElement()

            tXmlWriter.WriteStartElement("Ciras3TerminalDarkAdaptPeriod")
            tDoubleX = CfmTerminalDarkPeriod

            tXmlWriter.WriteAttributeString("value", _
                                            tDoubleX.ToString)
            tFormTag = "minutes"
            tXmlWriter.WriteAttributeString("units", tFormTag)
            tXmlWriter.WriteEndElement()

            tXmlWriter.WriteStartElement("Ciras3SaturatingPulseDuration")
            tDoubleX = CfmSatPulseDuration

            tXmlWriter.WriteAttributeString("value", _
                                            tDoubleX.ToString)
            tFormTag = "seconds"
            tXmlWriter.WriteAttributeString("units", tFormTag)
            tXmlWriter.WriteEndElement()

            tXmlWriter.WriteStartElement("Ciras3SaturatingPulseIntensity")
            tDoubleX = CfmSatPulseIntensity

            tXmlWriter.WriteAttributeString("value", _
                                            tDoubleX.ToString)
            tFormTag = "μmol m-2 s-1"
            tXmlWriter.WriteAttributeString("units", tFormTag)
            tXmlWriter.WriteEndElement()

            tXmlWriter.WriteStartElement("Ciras3ModulationGain")
            tDoubleX = CfmModGain

            tXmlWriter.WriteAttributeString("value", _
                                            tDoubleX.ToString)
            tFormTag = "%"
            tXmlWriter.WriteAttributeString("units", tFormTag)
            tXmlWriter.WriteEndElement()

            tXmlWriter.WriteStartElement("Ciras3ModulationLevel")
            tIntX = CfmModLevel

            tXmlWriter.WriteAttributeString("value", _
                                            tIntX.ToString)
            tFormTag = "1, 2, 3, 4"
            tXmlWriter.WriteAttributeString("options", tFormTag)
            tXmlWriter.WriteEndElement()

            tXmlWriter.WriteStartElement("Ciras3MultiPulseDuration")
            tDoubleX = CfmMultiPulseDuration
            tXmlWriter.WriteAttributeString("value", tDoubleX.ToString)
            tFormTag = "seconds"
            tXmlWriter.WriteAttributeString("units", tFormTag)
            tXmlWriter.WriteEndElement()

            tXmlWriter.WriteStartElement("Ciras3MultiPulseIntensity1")
            tDoubleX = Me(0)
            tXmlWriter.WriteAttributeString("value", tDoubleX.ToString)
            tFormTag = "μmol m-2 s-1"
            tXmlWriter.WriteAttributeString("units", tFormTag)
            tXmlWriter.WriteEndElement()

            tXmlWriter.WriteStartElement("Ciras3MultiPulseIntensity2")
            tDoubleX = Me(1)
            tXmlWriter.WriteAttributeString("value", tDoubleX.ToString)
            tFormTag = "μmol m-2 s-1"
            tXmlWriter.WriteAttributeString("units", tFormTag)
            tXmlWriter.WriteEndElement()

            tXmlWriter.WriteStartElement("Ciras3MultiPulseIntensity3")
            tDoubleX = Me(2)
            tXmlWriter.WriteAttributeString("value", tDoubleX.ToString)
            tFormTag = "μmol m-2 s-1"
            tXmlWriter.WriteAttributeString("units", tFormTag)
            tXmlWriter.WriteEndElement()


            tXmlWriter.WriteStartElement("Ciras3MultiPulseIntensity4")
            tDoubleX = Me(3)
            tXmlWriter.WriteAttributeString("value", tDoubleX.ToString)
            tFormTag = "μmol m-2 s-1"
            tXmlWriter.WriteAttributeString("units", tFormTag)
            tXmlWriter.WriteEndElement()

            tXmlWriter.WriteStartElement("Ciras3MultiPulseIntensity5")
            tDoubleX = Me(4)
            tXmlWriter.WriteAttributeString("value", tDoubleX.ToString)
            tFormTag = "μmol m-2 s-1"
            tXmlWriter.WriteAttributeString("units", tFormTag)
            tXmlWriter.WriteEndElement()

            ' Ends Ciras3Settings only; the root element is not ended here.
            tXmlWriter.WriteEndElement()        'Settings
            ' Reached only when every element was written without an exception.
            Modified = False
        Catch tEx As Exception
            tReturnStatus = False
            LogFile.DebugLogWriteLine("Exception writing Settings file: " _
                                      & tEx.Message, Globals.ETrace.eShowErrors)
        Finally
            ' The writer is closed before the stream, so its buffered output reaches the stream
            ' while the stream is still open.
            If tXmlWriter IsNot Nothing Then
                tXmlWriter.Close()
            End If
            If tFileStream IsNot Nothing Then
                tFileStream.Close()
            End If
        End Try

        Return tReturnStatus
    End Function

    ''' <summary>
    ''' Reads a PLC accessory file and takes only ProbeType from it, stepping over every other
    ''' element. An empty or missing path falls back to the default PLC file, which is copied from
    ''' its parent folder when absent. Unlike ReadSettingsFile, any failure, including a bad probe
    ''' number, ends the whole read and shows a modal error dialog besides logging it.
    ''' </summary>
    Public Function ReadPlcFile(ByVal aPath As String) As Boolean

        Dim tReturnStatus As Boolean = True
        Dim tFileStream As System.IO.FileStream = Nothing
        Dim tXmlReader As System.Xml.XmlReader = Nothing
        Dim tFileName As String
        Dim tValues() As String
        Dim tValue As String
        Dim tValueInt As Integer

        Try
            Dim tXmlReaderSettings As New System.Xml.XmlReaderSettings()
            tXmlReaderSettings.IgnoreComments = True
            tXmlReaderSettings.IgnoreProcessingInstructions = True
            tXmlReaderSettings.IgnoreWhitespace = True

            Dim tDirName = System.IO.Path.GetDirectoryName(aPath)
            tFileName = System.IO.Path.GetFileName(aPath)

            ' Only this empty-path case updates AccessoryFilePath; the missing-file fallback below
            ' does not.
            If aPath = "" Then
                aPath = "\Flash Disk\Ciras3\PLC\defaultplc.xml"
                AccessoryFilePath = aPath
            End If

            ' A missing file is replaced by the default PLC file; File.Copy throws if the source
            ' is absent or the PLC folder does not exist, which lands in the Catch and its dialog.
            If Not System.IO.File.Exists(aPath) Then
                aPath = "\Flash Disk\Ciras3\PLC\defaultplc.xml"
                If Not System.IO.File.Exists(aPath) Then
                    System.IO.File.Copy("\Flash Disk\Ciras3\defaultplc.xml", aPath)
                End If
                ' Modified is set only on this fallback path, not when the requested file was
                ' found.
                Modified = True
            End If

            tFileStream = New System.IO.FileStream _
                        (aPath, System.IO.FileMode.Open)

            tXmlReader = System.Xml.XmlReader.Create _
                        (tFileStream, tXmlReaderSettings)

            With tXmlReader
                .MoveToContent()
                ' Same root name as the settings file; another root returns False without showing
                ' the dialog.
                If .Name <> "PelreZoCiras3" Then
                    tReturnStatus = False
                Else
                    While Not .EOF
                        Select Case .Name
                            Case "FileDescription"
                                .Read()

                            Case "Ciras3Accessory"
                                .Read()

                            Case "Ciras3LightMode"
                                ' The options of these two elements are split but not kept; the
                                ' option lists in memory still come from the AccessoryId setter.
                                tValue = .GetAttribute("options")
                                tValues = tValue.Split("|"c)
                                .Read()


                            Case "Ciras3TemperatureSensor"
                                tValue = .GetAttribute("options")
                                tValues = tValue.Split("|"c)
                                .Read()

                            ' The probe number from the file overrides the one the AccessoryId
                            ' setter chose, so assigning AccessoryId after this call replaces it
                            ' again.
                            Case "Ciras3ProbeType"
                                tValue = .GetAttribute("value")
                                ' Integer.Parse has no per-element Catch here, so a missing or
                                ' non-numeric value ends the whole read through the outer Catch.
                                tValueInt = Integer.Parse(tValue)
                                ProbeType = tValueInt
                                .Read()

                            Case Else
                                .Read()

                        End Select
                    End While
                End If

                .Close()

            End With
            tFileStream.Close()
        Catch tEx As Exception
            ' Closes reader and stream, logs, queues the status at level 2 and then blocks on a
            ' modal dialog until it is dismissed.
            tReturnStatus = False
            If tXmlReader IsNot Nothing Then
                tXmlReader.Close()
            End If
            If tFileStream IsNot Nothing Then
                tFileStream.Close()
            End If
            Dim tStr As String = "Exception during XML proc: " & tEx.Message
            LogFile.DebugLogWriteLine(tStr, Globals.ETrace.eShowErrors)
            gMainForm.QueStatus(tStr, 2)
            Dim tDlg As New OKDlg(tStr, "CIRAS-3 ERROR")
            tDlg.ShowDialog()

        End Try

        Return tReturnStatus
    End Function

    ''' <summary>
    ''' Builds the S1 command from zero mode, analyzer flow and probe type. Fields are the zero
    ''' code, the constant 30, the flow, the probe flag and the constant 0 printed as three digits.
    ''' With automatic zeroing, flow 100 and ProbeType 7 the result is "S1,1.0,30,100,1.0,000" plus
    ''' a carriage return; alignment widths pad short values with leading spaces.
    ''' </summary>
    Public Function BuildS1Line() As String
        Dim tLine As String = ""
        Dim tA As Double
        Dim tB As Double = 30.0
        Dim tD As Double
        Dim tE As Double
        Dim tF As Double

        tB = 30.0
        tA = FlowRateAnalyser
        tD = 1.0
        tE = 0.0

        ' An unknown zero text falls back to code 1, the same as Automatic.
        Select Case ZeroMode
            Case kZM0       'Automatic
                tF = 1.0
            Case kZM1       'Auto Zero/Stored Diff Bal
                tF = 2.0
            Case kZM2       'Manual
                tF = 0.0
            Case kZM3       'Disabled
                tF = 3.0
            Case kZM4       'Auto Zero, No Diff Bal
                tF = 4.0
            Case Else
                tF = 1.0
        End Select
        ' Only probe types 4, 5, 7 and 8 set the flag; 0, 1, 6 and 16 send 0.0.
        If ProbeType = 4 OrElse ProbeType = 5 OrElse _
        ProbeType = 7 OrElse ProbeType = 8 Then
            tD = 1.0
        Else
            tD = 0.0
        End If

        ' Numbers are formatted with the current culture, so the fields assume a period as the
        ' decimal separator; a comma separator would put extra commas into the line.
        tLine = String.Format("S1,{0,3:F1},{1,2:F0},{2,3:F0},{3,3:F1},{4,3:000}", _
                                         tF, tB, tA, tD, tE)
        tLine += vbCr
        Return tLine

    End Function

    ''' <summary>
    ''' Builds the S2 command from probe type, sensor code, a light-dependent constant, boundary
    ''' resistance, intensity, light code and stomata fraction, in that order. With ProbeType 7,
    ''' Energy Balance, LED at 1200, resistance 0.4 and 50 percent stomata it yields
    ''' "S2,7.0,0.0,0.14,0.40,1200,1.0,0.50" plus a carriage return.
    ''' </summary>
    Public Function BuildS2Line() As String
        '1=CO2CartPresent
        Dim tLine As String = ""
        Dim tA As Double                'probe (0 for EB 16 for 18cfm)
        Dim tB As Double = 0.0          'max error (0.0 for EB)
        Dim tC As Double = 0.16         'Cp (0.16 for EB)
        Dim tD As Double                'Boundary resistance (0.4)
        Dim tE As Double = 0.0         'fixed evaporation (0)
        Dim tF As Double = 0.0          'mmol/m2/s
        Dim tG As Double                'stomata, adaxial 100 if cuticle 0 if stomata

        tA = ProbeType
        tD = BoundaryResistance
        ' An unmatched sensor text is sent as 0, the same as Energy Balance.
        Select Case TpSensorMode
            Case kTS0       'Energy Balance
                tB = 0.0
            Case kTS1       'Thermistor
                tB = 1.0
            Case kTS2       'IR Sensor
                tB = 2.0
            Case Else
                tB = 0.0
        End Select
        ' The third field starts at 0.16 and only LED or CFM-3, with 0.14, and Ambient, with 0.24
        ' or 0.17, change it; Halogen and User keep 0.16.
        Select Case LightSourceMode
            Case kLS1, kLS2      'LED or CFM-3
                tF = LEDValue
                tC = 0.14
                tE = 1.0
            Case kLS0            'Ambient
                tF = 0.0
                tE = 0.0
                ' Ambient light on a CFM head sends 0.24; every other accessory sends 0.17.
                Select Case AccessoryId
                    Case EAccId.e18CFM, EAccId.e18x25CFM, EAccId.e7x25CFM, _
                    EAccId.eCFM, EAccId.ePLC318CFM, EAccId.ePLC318x25CFM, _
                    EAccId.ePLC37x25CFM 'inch
                        tC = 0.24
                    Case Else
                        tC = 0.17
                End Select
            ' Halogen and User both send their stored intensity, with light codes 2 and 0.
            Case kLS3           'Halogen (not settable)
                tF = HalogenValue
                tE = 2.0
            Case kLS4           'User
                tF = UserPARValue
                tE = 0
            Case Else
                tF = 0.0
                tE = 0.0
        End Select
        tG = StomataPc / 100.0
        ' The intensity local tF is placed before the light code tE, so the field order differs
        ' from the letter order of the locals.
        tLine = String.Format("S2,{0,3:F1},{1,3:F1},{2,4:F2},{3,4:F2},{4,4:F0},{5,3:F1},{6,4:F2}", _
                                tA, tB, tC, tD, tF, tE, tG)
        tLine += vbCr
        Return tLine

    End Function

    ''' <summary>
    ''' Builds the S3 command from fixed values, with only the last field depending on the settings.
    ''' With LED or CFM-3 light it returns "S3,14,255,2000,1.00,1.0000,1.000,1.05" plus a carriage
    ''' return, and 1.00 in the last field for any other light mode.
    ''' </summary>
    Public Function BuildS3Line() As String
        Dim tLine As String = ""
        Dim tA As Double = 14.0
        Dim tB As Double
        Dim tC As Double = 255.0
        Dim tD As Double = 2000.0
        Dim tE As Double
        Dim tF As Double = 1.0
        Dim tG As Double
        Dim tH As Double

        tB = 1.0
        tG = 1.0
        tH = 1.0
        tE = 1.0
        Select Case LightSourceMode
            Case kLS1, kLS2                'LED or Cfm
                tG = 1.05
            Case Else
                tG = 1.0
        End Select
        ' The locals are placed in the order A, C, D, F, B, H, G, so their letters do not follow
        ' field positions.
        tLine = String.Format("S3,{0,2:F0},{1,3:F0},{2,4:F0},{3,3:F2},{4,6:F4},{5,5:F3},{6,4:F2}", _
                                tA, tC, tD, tF, tB, tH, tG)
        tLine += vbCr
        Return tLine
    End Function

    ''' <summary>
    ''' The insect and cuvette fields start at weight 0, one insect and a cuvette flow of 200 until
    ''' ApplyDefaults or a file sets them.
    ''' </summary>
    Private mInsectWeight As Double = 0
    Private mNumInsects As Double = 1
    Private mRespW As Double = 0
    Private mRespI As Double = 0
    Private mFlowRateCuvette As Double = 200

    Public Property InsectWeight() As Double
        Get
            Return mInsectWeight
        End Get
        Set(ByVal aValue As Double)
            mInsectWeight = aValue
        End Set
    End Property

    Public Property NumInsects() As Double
        Get
            Return mNumInsects
        End Get
        Set(ByVal aValue As Double)
            mNumInsects = aValue
        End Set
    End Property

    ''' <summary>
    ''' RespW and RespI are not part of the settings file or of any command built here.
    ''' </summary>
    Public Property RespW() As Double
        Get
            Return mRespW
        End Get
        Set(ByVal aValue As Double)
            mRespW = aValue
        End Set
    End Property

    Public Property RespI() As Double
        Get
            Return mRespI
        End Get
        Set(ByVal aValue As Double)
            mRespI = aValue
        End Set
    End Property

    Public Property FlowRateCuvette() As Double
        Get
            Return mFlowRateCuvette
        End Get
        Set(ByVal value As Double)
            mFlowRateCuvette = value
        End Set
    End Property

    ''' <summary>
    ''' Builds the S4 command from leaf area, cuvette flow, CO2 setpoint, H2O setpoint, temperature,
    ''' light intensity, CO2 code and H2O code, in that order. With leaf area 2.5, flow 300, Exact
    ''' Reference Air at 390, 80 percent humidity, set temperature 27 without ambient tracking and
    ''' LED at 1200 it yields "S4,2.5,300.0,390.0,80.0,27.0,1200.0,2.0,1.0" plus a carriage return.
    ''' </summary>
    Public Function BuildS4Line() As String
        Dim tLine As String = ""
        Dim tA As Double
        Dim tB As Double
        Dim tC As Double = 1.0
        Dim tD As Double = 0.0
        Dim tE As Double
        Dim tF As Double
        Dim tG As Double
        Dim tH As Double

        tA = LeafArea
        tB = FlowRateCuvette
        tC = 1.0
        tD = 0.0
        ' Each CO2 text selects a code and the stored value that goes with it; an unknown text
        ' sends code 1 with 0, the same as ambient.
        Select Case CO2ReferenceMode
            Case "Ambient (Remove Chemicals)"
                tC = 1.0
                tD = 0.0
            Case kCR0    'Exact Reference Air
                tC = 2.0
                tD = CO2FixedRefValue
            Case kCR1    'Fixed Analysis Air
                tC = 3.0
                tD = CO2FixedAValue
            Case kCR3    'Approximate Reference Air
                tC = 4.0                '4=constant C
                tD = CO2FixedRefValue
            ' tD keeps the 0 assigned before the Select, so code 5 goes out with a setpoint of 0.
            Case kCR4    'Find C Max for Approximate Control 
                tC = 5.0                '5=Find Max C
            Case Else
                tC = 1.0
                tD = 0.0
        End Select
        tH = 1.0
        tG = 0.0
        ' There is no Case Else; an unmatched text keeps code 1 with 0, which reads the same as
        ' the percent mode at 0 percent.
        Select Case H2OReferenceMode
            Case kHR0    'Fixed % of Reference
                tH = 1.0
                tG = H2OFixedFraction
            Case kHR1    'Fixed Reference mb
                tH = 2.0
                tG = H2OFixedMb
            Case kHR2    'Constant VPD
                tH = 4.0
                ' VPD is stored in kPa and sent times 10, so 1.2 goes out as 12.0.
                tG = H2OConstantVPD * 10.0
            Case "Ambient (Remove Chemicals)"
                tH = 3.0
                tG = 0.0
        End Select
        tE = SetTpValue
        ' The tracking check reads gPersistantSettings, not this instance, so for a copy it
        ' follows the global settings; tracking cuvette or leaf to ambient sends 50 in place of
        ' the set temperature.
        If gPersistantSettings.TpControlMode = kTC4 _
        OrElse gPersistantSettings.TpControlMode = kTC2 _
        Then
            tE = 50
        End If
        tF = 0.0
        Select Case LightSourceMode
            Case kLS0    'Ambient
                tF = 0.0
            Case kLS1, kLS2   'LED, Or Cfm-3
                tF = LEDValue
            Case kLS3    'Halogen
                tF = HalogenValue
            Case kLS4    'User
                tF = UserPARValue
            Case Else
                tF = 0.0
        End Select

        tLine = String.Format("S4,{0,3:F1},{1,3:F1},{2,3:F1},{3,3:F1},{4,3:F1},{5,3:F1},{6,3:F1},{7,3:F1}", _
                              tA, tB, tD, tG, tE, tF, tC, tH)
        tLine += vbCr
        Return tLine
    End Function

    ''' <summary>
    ''' Builds the S9 command from intensity, the four colour percentages, the temperature control
    ''' code and aLightMode, which defaults to 1. With LED at 1200, colours 38, 37, 25 and 0 and
    ''' Track Leaf to Ambient it yields "S9,1200, 38, 37, 25,  0,4,1" plus a carriage return, since
    ''' width 3 pads shorter numbers with spaces.
    ''' </summary>
    Public Function BuildS9Line(Optional ByVal aLightMode As Integer = 1) As String
        Dim tLine As String = ""
        Dim tA As Double = 0.0
        Dim tB As Double
        Dim tC As Double
        Dim tD As Double
        Dim tE As Double
        Dim tF As Integer
        Dim tG As Integer

        ' No Case Else; an unmatched light text keeps the intensity at 0.
        Select Case LightSourceMode
            Case kLS1, kLS2    '"LED", "CFM-3"
                tA = LEDValue
            Case kLS0         '"Ambient"
                tA = 0.0
            Case kLS3          '"Halogen"
                tA = HalogenValue
            Case kLS4          '"User"
                tA = UserPARValue
        End Select

        ' Colours are printed without decimals, so a value such as 37.4 goes out rounded as 37.
        tB = LEDRedValue
        tC = LEDGreenValue
        tD = LEDBlueValue
        tE = LEDWhiteValue
        tF = 0
        tG = aLightMode
        Select Case TpControlMode
            Case kTC0     'Disable Temperature Control
                tF = 0
            Case kTC1     'Cuvette Temperature
                tF = 1
            Case kTC2     'Track Cuvette to Amb
                tF = 2
            Case kTC3     'Leaf Temperature
                tF = 3
            Case kTC4     'Track Leaf to Amb
                tF = 4
            ' User control is sent as 1, the same code as Cuvette Temperature, and an unknown text
            ' also falls to 1.
            Case "User"
                tF = 1
            Case Else
                tF = 1
        End Select

        ' The D1 format needs integer arguments, which is why tF and tG are Integer while the
        ' other fields are Double.
        tLine = String.Format("S9,{0,3:F0},{1,3:F0},{2,3:F0},{3,3:F0},{4,3:F0},{5:D1},{6:D1}", _
                tA, tB, tC, tD, tE, tF, tG)
        tLine += vbCr
        Return tLine

    End Function

    ''' <summary>
    ''' Formats the ten arguments into an Sa command: the six coefficients in scientific notation
    ''' with up to two decimals, so 0.000123 becomes 1.23E-04, the C limits without decimals and the
    ''' H limits with one. Fields after the first are separated by a comma and a space, unlike the
    ''' other command lines.
    ''' </summary>
    Public Function BuildSaLine(ByVal aAC As Double, ByVal aBC As Double, _
    ByVal aCC As Double, ByVal aAH As Double, _
    ByVal aBH As Double, ByVal aCH As Double, _
    ByVal aCmax As Double, ByVal aCmin As Double, _
    ByVal aHmax As Double, ByVal aHmin As Double) As String
        Dim tLine As String = ""

        tLine = String.Format("Sa,{0:#.##E+00}, {1:#.##E+00}, {2:#.##E+00}, {3:#.##E+00}, {4:#.##E+00}, {5:#.##E+00}, {6:F0}, {7:F0}, {8:F1}, {9:F1}", _
                              aAC, aBC, aCC, aAH, aBH, aCH, aCmax, aCmin, aHmax, aHmin)
        tLine += vbCr
        Return tLine
    End Function


    ''' <summary>
    ''' Returns a fixed command string ending in a comma and a carriage return; nothing in it
    ''' depends on the settings.
    ''' </summary>
    Public Function Buildk1_GetDB() As String
        Dim tLine As String = ""
        tLine = "k114900110," & vbCr
        Return tLine
    End Function

    ''' <summary>
    ''' Source 0 selects the register text "4F" and any other value "4E"; the result is "k13", that
    ''' text, "02104," and a carriage return.
    ''' </summary>
    Public Function Buildk1_GetPar(ByVal aSource As Integer) As String
        Dim tLine As String
        Dim tRegID As String = ""
        If aSource = 0 Then         'Parent
            tRegID = "4F"
        Else
            tRegID = "4E"           'Analyzer
        End If

        tLine = ""
        tLine = String.Format("k13{0}02104,", tRegID)
        tLine += vbCr
        Return tLine
    End Function

    ''' <summary>
    ''' Builds a k1 set command carrying aValue as the four bytes of a single-precision float in
    ''' hex. The value is first clamped to 0.7 through 1.3, so 0.5 is sent as 0.7; with aSource 0
    ''' and aValue 1.0 the line is "k134F01004,3F800000" plus a carriage return.
    ''' </summary>
    Public Function Buildk1_SetPar(ByVal aSource As Integer, _
    ByVal aValue As Double) As String
        Dim tLine As String = ""
        Dim tRegID As String = ""
        If aSource = 0 Then         'Parent
            tRegID = "4F"
        Else
            tRegID = "4E"           'Analyzer
        End If

        If aValue < 0.7 Then aValue = 0.7
        If aValue > 1.3 Then aValue = 1.3

        Dim tFloatValue As Single
        Try
            tFloatValue = aValue
        Catch ex As Exception
            tFloatValue = 1.0
        End Try

        'Convert to hex string for buffer
        Dim tHexString As String = ""
        ' BitConverter returns the bytes in host order; on a little-endian host reversing them
        ' puts the most significant byte first, giving eight hex digits such as 3F800000 for 1.0.
        Dim tHexData() As Byte = BitConverter.GetBytes(tFloatValue)
        Array.Reverse(tHexData)         'Send most significant first 8 byte hex
        For tX As Integer = 0 To 3
            tHexString += tHexData(tX).ToString("X2")
        Next

        tLine = ""
        tLine = String.Format("k13{0}01004,{1}", tRegID, tHexString)
        tLine += vbCr
        Return tLine

    End Function
    ''' <summary>
    ''' Builds J1 from the constant 15, saturating pulse intensity and duration and the four colour
    ''' percentages. Fields use default formatting with no widths, so constructor defaults with
    ''' colours 38, 37, 25 and 0 give "J1,15,9000,0.3,38,37,25,0".
    ''' </summary>
    Public Function BuildJ1Line() As String
        Dim tLine As String = ""
        Dim tA As Double = 15.0
        Dim tB As Double
        Dim tC As Double

        Dim tD As Double
        Dim tE As Double
        Dim tF As Double
        Dim tG As Double

        tB = CfmSatPulseIntensity
        tC = CfmSatPulseDuration

        tD = LEDRedValue
        tE = LEDGreenValue
        tF = LEDBlueValue
        tG = LEDWhiteValue
        tLine = String.Format("J1,{0},{1},{2},{3},{4},{5},{6}", _
                              tA, tB, tC, tD, tE, tF, tG)
        tLine += vbCr
        Return tLine
    End Function
    ''' <summary>
    ''' Builds J2 from modulation gain, level and the on flag; constructor defaults with CFMModOn at
    ''' 0 give "J2,50,4,0".
    ''' </summary>
    Public Function BuildJ2Line() As String
        Dim tLine As String = ""
        Dim tA As Double
        Dim tB As Double
        Dim tC As Double

        tA = CfmModGain
        tB = CfmModLevel
        tC = CFMModOn
        tLine = String.Format("J2,{0},{1},{2}", _
                              tA, tB, tC)
        tLine += vbCr
        Return tLine
    End Function

    ''' <summary>
    ''' Besides returning "J3," and the option, building the line changes the timer: 1 selects dark
    ''' mode and enables it, 2 disables it, 3 selects the CFM timeout mode with 60 seconds and
    ''' enables it, and other values change nothing. These effects happen when the line is built,
    ''' whether or not it is ever sent.
    ''' </summary>
    Public Function BuildJ3Line(ByVal aOption As Integer) As String
        Dim tLine As String = ""
        Dim tA As Integer = 1
        tA = aOption
        tLine = String.Format("J3,{0}", tA)
        tLine += vbCr

        Select Case aOption
            Case 1
                Globals.gTimerMode = ETimerMode.eDark
                gMainForm.TimerEvent.Enabled = True
            Case 2        'terminate
                gMainForm.TimerEvent.Enabled = False
            Case 3
                Globals.gTimerMode = ETimerMode.eCfmTO
                Globals.gSecondsTillNextEvent = 60
                gMainForm.TimerEvent.Enabled = True
        End Select
        Return tLine
    End Function

    ''' <summary>
    ''' Returns "J4," and the command number; building the line for any command other than 1 also
    ''' arms the CFM timeout timer for 60 seconds.
    ''' </summary>
    Public Function BuildJ4Line(ByVal aCmd As Integer) As String
        Dim tLine As String
        tLine = String.Format("J4,{0}", aCmd)
        'FO = 1,  F = 2, 
        '"Modulated F0 = 3
        '"F0 ON/OFF = 4
        'CFM-PSII-MP = 5
        'CFM-Leaf Adapt MP = 6
        'CFM-Fs-MP = 7
        'CFM terminate = 8
        'CFM-PSII-SP = 10
        'CFM-Leaf Adapt SP = 11
        'CFM-Fs-SP = 12
        'CFM sat pulse ON/OFF = 13
        'CFM Leaf Adapt End = 14
        tLine += vbCr
        If aCmd <> 1 Then
            Globals.gTimerMode = Globals.ETimerMode.eCfmTO            'makes a weak assumption that only JX calls are dark period
            Globals.gSecondsTillNextEvent = 60
            gMainForm.TimerEvent.Enabled = True
        End If

        ' Commands 5 and 12 also copy gLiveData(12, 0) into gEtrPARi at the moment the line is
        ' built.
        If aCmd = 5 Or aCmd = 12 Then
            Globals.gEtrPARi = Globals.gLiveData(12, 0)
        End If
        Return tLine
    End Function

    ''' <summary>
    ''' Builds J5 from a fixed count of 15, the multi-pulse duration and the five intensities;
    ''' constructor defaults give "J5,15,0.3,6000,5000,4000,0,0".
    ''' </summary>
    Public Function BuildJ5Line() As String
        Dim tLine As String = ""
        Dim tPulseCount As Double = 15.0
        tLine = String.Format("J5,{0},{1},{2},{3},{4},{5},{6}", _
                              tPulseCount, _
                              CfmMultiPulseDuration, _
                              Me.CfmMultiPulseIntensity(0), _
                              Me.CfmMultiPulseIntensity(1), _
                              Me.CfmMultiPulseIntensity(2), _
                              Me.CfmMultiPulseIntensity(3), _
                              Me.CfmMultiPulseIntensity(4))
        tLine += vbCr
        Return tLine
    End Function

    ''' <summary>
    ''' Copies one row of gScriptGasDT into the setpoints: column 4 the CO2 value, 5 the H2O value,
    ''' 6 the set temperature, 7 the light intensity and 8 a colour code. Each value goes into
    ''' whichever field the current CO2, H2O and light modes use, so the modes must be set before
    ''' calling. A row index outside the table changes nothing.
    ''' </summary>
    Public Sub SetGasResponse(ByVal aRowIndex As Integer)
        'C CO2 cod, -2=Cmax, -3=disabled, positive number = C value
        Dim tC As Double = 0.0

        'H H2O ctlg, 1=%, 2=mb, 4=VPD, (<0=disabled)
        Dim tH As Double = 0.0
        Dim tBlue As String
        Dim tL, tLed As String
        Dim tTp As Double = 0.0
        Dim tintensity As Double = 0.0
        Dim tUp As Double      'Upper timer limit seconds
        Dim tMode, tLedMode As String 'codes for light mode "Char@Intensity"
        tLedMode = ""
        ' Colour defaults used when the code string is absent or malformed: red 21, green 40, blue
        ' 39, white 0.
        tMode = "21"        'default for red
        tBlue = "39"
        tL = "40"
        tLed = "0"
        'Decode thecodes string for the color code

        If aRowIndex >= 0 AndAlso _
            aRowIndex <= Globals.gScriptGasDT.Rows.Count - 1 Then
            ' Values are parsed in column order and a failure ends the Try silently, so values
            ' before it keep what was parsed and later ones stay 0; an unparsable CO2 value
            ' therefore writes 0 to every setpoint selected below.
            Try
                tC = Double.Parse(Globals.gScriptGasDT.Rows _
                                        (aRowIndex)(4))
                tH = Double.Parse(Globals.gScriptGasDT.Rows _
                                        (aRowIndex)(5))
                tTp = Double.Parse(Globals.gScriptGasDT.Rows _
                                        (aRowIndex)(6))
                tintensity = Double.Parse(Globals.gScriptGasDT.Rows _
                                        (aRowIndex)(7))
                tLedMode = (Globals.gScriptGasDT.Rows _
                                        (aRowIndex)(8)).ToString
                ' The code must split on "-" into exactly four parts, red, green, blue and white,
                ' as in "38-37-25-0"; any other count keeps the defaults.
                Dim codes() As String = Split(tLedMode, "-")        'LED, ,G B W
                If codes.GetLength(0) = 4 Then
                    tMode = codes(0) : tL = codes(1) : tBlue = codes(2) : tLed = codes(3)
                End If
            Catch ex As Exception

            End Try
            ' Exact and approximate reference both take the value as the reference CO2, fixed
            ' analysis takes it as the analysis CO2, and other modes ignore it.
            Select Case CO2ReferenceMode
                Case kCR0, kCR3 'case from popop
                    CO2FixedRefValue = tC
                Case kCR1
                    CO2FixedAValue = tC
                Case kCR2        'Remove chemicals is ambient, cr4 is AR Control
            End Select
            Select Case H2OReferenceMode
                Case kHR0
                    H2OFixedFraction = tH
                Case kHR1
                    H2OFixedMb = tH
                Case kHR2
                    H2OConstantVPD = tH
                Case kHR3
            End Select

            Select Case LightSourceMode
                Case kLS0            'Ambient
                Case kLS1, kLS2      'LED or CFM-3
                    LEDValue = tintensity
                Case kLS3           'Halogen (not settable)
                    HalogenValue = tintensity
                Case kLS4           'User
                    UserPARValue = tintensity
            End Select
            ' The set temperature is always replaced, even with 0 when its cell failed to parse.
            SetTpValue = tTp
            ' The colour parts are strings converted to Double outside the Try, so a non-numeric
            ' part raises to the caller after the setpoints above have already changed.
            LEDRedValue = tMode
            LEDGreenValue = tL
            LEDBlueValue = tBlue
            LEDWhiteValue = tLed
        End If

    End Sub

    ''' <summary>
    ''' Copies CFM settings from gScriptCfmDT. Row 0 holds the save flags, initial calculation, dark
    ''' period, modulation, pulse and intensity columns; rows 1 and 2 column 3 hold the repeated and
    ''' terminal calculation names, and row 2 column 4 the terminal dark period. Each value has its
    ''' own Try and fallback, so a missing table, row, column or unconvertible cell changes only
    ''' that one setting, and SaveCalcCfm is not touched.
    ''' </summary>
    Public Sub SetCfmResponse()
        Dim tB As Boolean
        Dim tD As Double
        Dim tI As Integer
        Dim tS As String

        ' Column 0 of row 0 sets the raw CFM save flag and column 1 the photosynthesis flag;
        ' either falls back to False.
        Try
            tB = Globals.gScriptCfmDT.Rows(0)(0)
        Catch ex As Exception
            tB = False
        End Try
        SaveRawCfm = tB

        Try
            tB = Globals.gScriptCfmDT.Rows(0)(1)
        Catch ex As Exception
            tB = False
        End Try
        SavePhotosynthesis = tB

        ' The texts map onto the numbers listed in the options written for
        ' Ciras3CfmInitialCalculation; an unknown text becomes 0.
        Try
            tS = Globals.gScriptCfmDT.Rows(0)(3)
            Select Case tS
                Case "ΦPSII-SP"
                    tI = 0
                Case "ΦPSII-MP"
                    tI = 1
                Case "Fv/Fm"
                    tI = 2
                Case Else
                    tI = 0
            End Select
        Catch ex As Exception
            tI = 0
        End Try
        CfmInitialCalc = tI

        ' Row 1 column 3 maps None, ΦPSII-SP, ΦPSII-MP and Fs to 0 through 3; an unknown text
        ' becomes 0.
        Try
            tS = Globals.gScriptCfmDT.Rows(1)(3)
            Select Case tS
                Case "None"
                    tI = 0
                Case "ΦPSII-SP"
                    tI = 1
                Case "ΦPSII-MP"
                    tI = 2
                Case "Fs"
                    tI = 3
                Case Else
                    tI = 0
            End Select
        Catch ex As Exception
            tI = 0
        End Try
        CfmRepeatedCalc = tI

        ' Row 2 column 3 maps None, Fo' and Fv/Fm to 0 through 2, matching the terminal options
        ' text in the file.
        Try
            tS = Globals.gScriptCfmDT.Rows(2)(3)
            Select Case tS
                Case "None"
                    tI = 0
                Case "Fo'"
                    tI = 1
                Case "Fv/Fm"
                    tI = 2
                Case Else
                    tI = 0
            End Select
        Catch ex As Exception
            tI = 0
        End Try
        CfmTerminalCalc = tI

        ' Both dark periods fall back to 1.0 minute, not the constructor's 30.
        Try
            tD = Globals.gScriptCfmDT.Rows(0)(4)      'cfm dark period
        Catch ex As Exception
            tD = 1.0
        End Try
        CfmDarkPeriod = tD

        Try
            tD = Globals.gScriptCfmDT.Rows(2)(4)        'cfm dark flash delay
        Catch ex As Exception
            tD = 1.0
        End Try
        CfmTerminalDarkPeriod = tD

        Try
            tD = Globals.gScriptCfmDT.Rows(0)(5)
        Catch ex As Exception
            tD = 0.0
        End Try
        CfmModGain = tD

        ' These fallbacks differ from the constructor defaults: gain 0, level 1 and saturating
        ' intensity 0.
        Try
            tI = Globals.gScriptCfmDT.Rows(0)(6)
        Catch ex As Exception
            tI = 1
        End Try
        CfmModLevel = tI

        Try
            tD = Globals.gScriptCfmDT.Rows(0)(7)
        Catch ex As Exception
            tD = 0.3
        End Try
        CfmSatPulseDuration = tD

        Try
            tI = Globals.gScriptCfmDT.Rows(0)(8)
        Catch ex As Exception
            tI = 0
        End Try
        CfmSatPulseIntensity = tI

        Try
            tD = Globals.gScriptCfmDT.Rows(0)(9)
        Catch ex As Exception
            tD = 0.3
        End Try
        CfmMultiPulseDuration = tD

        ' Columns 10 to 14 of row 0 fill multi-pulse slots 0 to 4, each falling back to 0.
        Try
            tI = Globals.gScriptCfmDT.Rows(0)(10)
        Catch ex As Exception
            tI = 0
        End Try
        Me.CfmMultiPulseIntensity(0) = tI

        Try
            tI = Globals.gScriptCfmDT.Rows(0)(11)
        Catch ex As Exception
            tI = 0
        End Try
        Me.CfmMultiPulseIntensity(1) = tI

        Try
            tI = Globals.gScriptCfmDT.Rows(0)(12)
        Catch ex As Exception
            tI = 0
        End Try
        Me.CfmMultiPulseIntensity(2) = tI

        Try
            tI = Globals.gScriptCfmDT.Rows(0)(13)
        Catch ex As Exception
            tI = 0
        End Try
        Me.CfmMultiPulseIntensity(3) = tI

        Try
            tI = Globals.gScriptCfmDT.Rows(0)(14)
        Catch ex As Exception
            tI = 0
        End Try
        Me.CfmMultiPulseIntensity(4) = tI

    End Sub

    ''' <summary>
    ''' Copies the current setpoints to main form labels, several of which show the same value;
    ''' modes with no matching Case show "---".
    ''' </summary>
    Public Sub UpdateStdControls()
        ' Leaf area is shown with two decimals, cuvette flow without decimals and insect weight
        ' with three, so 0.02 appears as "0.020".
        gMainForm.Label26.Text = LeafArea.ToString("F2")
        gMainForm.Label27.Text = LeafArea.ToString("F2")
        gMainForm.Label25.Text = FlowRateCuvette.ToString("F0")
        gMainForm.Label389.Text = FlowRateCuvette.ToString("F0")
        gMainForm.FlowCuvSetI.Text = FlowRateCuvette.ToString("F0")
        gMainForm.InsWtSet.Text = InsectWeight.ToString("F3")
        gMainForm.InsWtVal.Text = InsectWeight.ToString("F3")

        Dim tX As Double
        tX = SetTpValue
        ' The temperature labels are filled only when the global settings' probe type is 5, 7 or
        ' 8; any other probe shows "---" in both.
        If Globals.gPersistantSettings.ProbeType = 5 OrElse _
        Globals.gPersistantSettings.ProbeType = 7 OrElse _
        Globals.gPersistantSettings.ProbeType = 8 Then
            Select Case TpControlMode
                Case kTC0     'Disable Temperature Control
                    gMainForm.Label69.Text = ""
                    gMainForm.Label75.Text = ""
                Case kTC1     'Cuvette Temperature
                    gMainForm.Label69.Text = tX.ToString("F0")
                    gMainForm.Label75.Text = ""
                Case kTC2     'Track Cuvette to Amb
                    gMainForm.Label69.Text = "amb"
                    gMainForm.Label75.Text = ""
                Case kTC3     'Leaf Temperature
                    gMainForm.Label69.Text = ""
                    gMainForm.Label75.Text = tX.ToString("F0")
                Case kTC4    'Track Leaf to Amb
                    gMainForm.Label69.Text = ""
                    gMainForm.Label75.Text = "amb"
                ' User control shows the set temperature in the same label as Cuvette Temperature.
                Case "User"
                    gMainForm.Label69.Text = tX.ToString("F0")
                    gMainForm.Label75.Text = ""
                Case Else
                    gMainForm.Label69.Text = "---"
                    gMainForm.Label75.Text = "---"
            End Select
        Else
            gMainForm.Label69.Text = "---"
            gMainForm.Label75.Text = "---"
        End If

        ' Ambient light shows "amb", while LED and CFM-3 show LEDValue without decimals.
        Dim tL As Double = 0.0
        Select Case LightSourceMode
            Case kLS0    'Ambient
                gMainForm.Label52.Text = "amb"
            Case kLS1, kLS2
                tL = LEDValue
                gMainForm.Label52.Text = tL.ToString("F0")
            Case kLS3    'Halogen
                tL = HalogenValue
                gMainForm.Label52.Text = tL.ToString("F0")
            Case kLS4    'User
                tL = UserPARValue
                gMainForm.Label52.Text = tL.ToString("F0")
            Case Else
                gMainForm.Label52.Text = "---"
        End Select

        ' Percent mode adds "%", VPD shows two decimals plus "kPa", so 1.2 appears as "1.20kPa",
        ' and mb shows one decimal with no suffix.
        Select Case H2OReferenceMode
            Case kHR0
                gMainForm.Label40.Text = H2OFixedFraction.ToString("F1") & "%"
                gMainForm.Label159.Text = H2OFixedFraction.ToString("F1") & "%"
                gMainForm.H2OrSetI.Text = H2OFixedFraction.ToString("F1") & "%"
            Case kHR1    'Fixed Reference mb
                gMainForm.Label40.Text = H2OFixedMb.ToString("F1")
                gMainForm.Label159.Text = H2OFixedMb.ToString("F1")
                gMainForm.H2OrSetI.Text = H2OFixedMb.ToString("F1")
            Case kHR2    'Constant VPD
                gMainForm.Label40.Text = H2OConstantVPD.ToString("F2") & "kPa"
                gMainForm.Label159.Text = H2OConstantVPD.ToString("F2") & "kPa"
                gMainForm.H2OrSetI.Text = H2OConstantVPD.ToString("F2") & "kPa"
            Case "Ambient (Remove Chemicals)"
                gMainForm.Label40.Text = "amb"
                gMainForm.Label159.Text = "amb"
                gMainForm.H2OrSetI.Text = "amb"
            Case Else
                gMainForm.Label40.Text = "---"
                gMainForm.Label159.Text = "---"
                gMainForm.H2OrSetI.Text = "---"
        End Select

        ' Exact and approximate reference show the fixed reference value and fixed analysis the
        ' analysis value; Find C Max falls to "---".
        Select Case CO2ReferenceMode
            Case kCR0, kCR3 'case from popop
                gMainForm.Label9.Text = CO2FixedRefValue.ToString("F1")
                gMainForm.Label177.Text = CO2FixedRefValue.ToString("F1")
                gMainForm.CO2rSetI.Text = CO2FixedRefValue.ToString("F1")
            Case kCR1    'Fixed Analysis Air
                gMainForm.Label9.Text = CO2FixedAValue.ToString("F1")
                gMainForm.Label177.Text = CO2FixedAValue.ToString("F1")
                gMainForm.CO2rSetI.Text = CO2FixedAValue.ToString("F1")
            Case "Ambient (Remove Chemicals)"
                gMainForm.Label9.Text = "amb"
                gMainForm.Label177.Text = "amb"
                gMainForm.CO2rSetI.Text = "amb"
            Case Else
                gMainForm.Label9.Text = "---"
                gMainForm.Label177.Text = "---"
                gMainForm.CO2rSetI.Text = "---"
        End Select

        gMainForm.Label405.Text = _
            MaxDeltaCO2.ToString("F0")            'SRC dialogs
        gMainForm.Label395.Text = _
            MaxDeltaTime.ToString("F0")

        ' Which unit labels are visible depends on the accessory; ids not listed, such as leaf
        ' probes, leave visibility as it was.
        Select Case AccessoryId
            Case EAccId.eSRC1       'Case from popup
                gMainForm.Label387.Text = _
                    TemperatureSurface.ToString("F0")
                gMainForm.Label399.Visible = True
                gMainForm.Label399.Text = _
                    TemperatureSurface.ToString("F0")
                gMainForm.Label388.Text = "Tsurface"
                gMainForm.Label386.Visible = False      'cpy units
                gMainForm.Label385.Visible = False      'cpy units
                gMainForm.Label394.Visible = False      'cpy units

            Case EAccId.eSRC1STP1       'Case from popup
                gMainForm.Label387.Text = _
                    TemperatureSurface.ToString("F0")
                gMainForm.Label399.Visible = True
                gMainForm.Label399.Text = _
                    TemperatureSurface.ToString("F0")
                gMainForm.Label388.Text = "Tsurface"
                gMainForm.Label386.Visible = True      'cpy units
                gMainForm.Label385.Visible = True      'cpy units
                gMainForm.Label394.Visible = True      'cpy units

            Case EAccId.eSRC2       'Case from popup
                gMainForm.Label399.Visible = False
                gMainForm.Label387.Text = "---"
                gMainForm.Label388.Text = "Tsurface"
                gMainForm.Label386.Visible = False      'cpy units
                gMainForm.Label385.Visible = False      'cpy units
                gMainForm.Label394.Visible = False      'cpy units

            ' eCPY4 and eCPY5 hide these three labels and eCPY4STP1 shows them.
            Case EAccId.eCPY4, EAccId.eCPY5               'no display
                gMainForm.Label235.Visible = False      'cpy units
                gMainForm.Label236.Visible = False      'cpy units
                gMainForm.Label237.Visible = False      'cpy units

            Case EAccId.eCPY4STP1
                gMainForm.Label235.Visible = True      'cpy units
                gMainForm.Label236.Visible = True      'cpy units
                gMainForm.Label237.Visible = True      'cpy units

        End Select
        gMainForm.Label392.Text = _
            MaxDeltaTime.ToString("F0")     'svalue
        gMainForm.Label391.Text = _
            MaxDeltaCO2.ToString("F0")           'svalue

    End Sub


#End Region


End Class      'Settings Class
