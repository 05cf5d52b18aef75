''' <summary>
''' Builds and holds an in-memory script model. The constructor calls LoadData, which creates an
''' empty ArrayList and a DataSet named "CIRAS3ScriptData" holding three string-only tables. The
''' level table starts empty, the description table starts with one row, and the CFM table starts
''' with one row. The Get functions hand out the live list, dataset and tables rather than copies,
''' so every caller shares and edits the same state. ScriptObject carries one level's nine values in
''' the level table's column order, and the two enums give positions in the CFM table's columns and
''' rows.
''' </summary>
Public Class RspScriptData
    'Holds data in memory in an arraylist
    Dim alScriptData As ArrayList
    ''' <summary>
    ''' The level table starts with no rows. Its nine string columns match ScriptObject's nine
    ''' fields in the same order, from Level through RGBW.
    ''' </summary>
    Dim dtblLevelData As DataTable
    ''' <summary>
    ''' The description table has one column and exactly one row after LoadData.
    ''' </summary>
    Dim dtblDescriptionData As DataTable
    ''' <summary>
    ''' The CFM table has fifteen columns, one per ColCfmData member. Its rows line up with
    ''' RowCfmData, but LoadData creates only the first row.
    ''' </summary>
    Dim dtblCfmData As DataTable

    ''' <summary>
    ''' This dataset owns all three tables. The Get functions find the tables in it by the name
    ''' constants below.
    ''' </summary>
    Dim dsetScriptData As DataSet
    ''' <summary>
    ''' LoadData creates the table under this name and GetDataDT looks it up under the same
    ''' constant. The lookup only works because both use this one value.
    ''' </summary>
    Const kLevelTableName As String = "CIRAS3ScriptLevelData"
    Const kDescTableName As String = "CIRAS3ScriptDescription"
    Const kCfmTableName As String = "CIRAS3ScriptCfmData"

    ''' <summary>
    ''' Each instance starts from freshly built, nearly empty structures. Nothing here reads stored
    ''' data.
    ''' </summary>
    Public Sub New()
        'Build the tables
        LoadData()
    End Sub

    ''' <summary>
    ''' Every value is kept as a String, and nothing checks the units or ranges given in the field
    ''' comments. Parsing and validation must happen wherever the values are used.
    ''' </summary>
    Friend Structure ScriptObject
        Private m_LevelId As String
        Private m_AccTime As String      'in minutes
        Private m_Records As String
        Private m_RecTime As String    'in minutes
        Private m_CO2 As String            'in PPM
        Private m_H2O As String            'humidity not dew point
        Private m_LTemp As String        'between -5 C and 60 C
        Private m_PAR As String            'something between 0 and 3000 micro/moles
        Private m_RGBW As String        'more stuff
        Friend Property LevelId() As String
            Get
                Return m_LevelId
            End Get
            Set(ByVal Value As String)
                m_LevelId = Value
            End Set
        End Property
        Friend Property AcclimateTime() As String
            Get
                Return m_AccTime
            End Get
            Set(ByVal Value As String)
                m_AccTime = Value
            End Set
        End Property
        Friend Property Records() As String
            Get
                Return m_Records
            End Get
            Set(ByVal Value As String)
                m_Records = Value
            End Set
        End Property
        Friend Property RecordTime() As String
            Get
                Return m_RecTime
            End Get
            Set(ByVal Value As String)
                m_RecTime = Value
            End Set
        End Property
        Friend Property CO2() As String
            Get
                Return m_CO2
            End Get
            Set(ByVal Value As String)
                m_CO2 = Value
            End Set
        End Property
        Friend Property H2O() As String
            Get
                Return m_H2O
            End Get
            Set(ByVal Value As String)
                m_H2O = Value
            End Set
        End Property
        Friend Property LeafTemperature() As String
            Get
                Return m_LTemp
            End Get
            Set(ByVal Value As String)
                m_LTemp = Value
            End Set
        End Property
        Friend Property PAR() As String
            Get
                Return m_PAR
            End Get
            Set(ByVal Value As String)
                m_PAR = Value
            End Set
        End Property
        Friend Property RGBW() As String
            Get
                Return m_RGBW
            End Get
            Set(ByVal Value As String)
                m_RGBW = Value
            End Set
        End Property
        ''' <summary>
        ''' The parameters follow the level table's column order, so they can be copied straight
        ''' into a new row's values.
        ''' </summary>
        Public Sub New(ByVal aLevelId As String, ByVal aAccTime As String, ByVal aRecords As String, ByVal aRecTime As String, ByVal aCO2 As String, ByVal aH2O As String, ByVal aLTp As String, ByVal aPAR As String, ByVal aRGBW As String)
            m_LevelId = aLevelId
            m_AccTime = aAccTime
            m_Records = aRecords
            m_RecTime = aRecTime
            m_CO2 = aCO2
            m_H2O = aH2O
            m_LTemp = aLTp
            m_PAR = aPAR
            m_RGBW = aRGBW
        End Sub
    End Structure

    ''' <summary>
    ''' The implicit values 0 to 14 match the CFM column positions. For example, eCfmWhen = 2
    ''' selects "When", and eCfmStep1 = 10 selects "Step1Intensity". Adding or reordering members
    ''' without changing LoadData's column order makes the indexes point at the wrong columns.
    ''' </summary>
    Public Enum ColCfmData
        eCfmSaveRaw
        eCfmSaveGas
        eCfmWhen
        eCfmOperation
        eCfmDarkPeriod
        eCfmModulationGain
        eCfmModulationLevel
        eCfmSpDuration
        eCfmSpIntensity
        eCfmMpDuration
        eCfmStep1
        eCfmStep2
        eCfmStep3
        eCfmStep4
        eCfmStep5
    End Enum

    ''' <summary>
    ''' The values 0 to 2 index rows of the CFM table. LoadData adds only row 0, so
    ''' Rows(eCfmRepeated) throws IndexOutOfRangeException until more rows are added.
    ''' </summary>
    Public Enum RowCfmData
        eCfmInitial
        eCfmRepeated
        eCfmTerminal
    End Enum

    ''' <summary>
    ''' Returns the shared list itself, so callers' additions and removals are seen by every other
    ''' holder of this object.
    ''' </summary>
    Friend Function GetAL() As ArrayList
        Return alScriptData
    End Function

    ''' <summary>
    ''' Returns the same table object as dtblLevelData, found through the dataset.
    ''' </summary>
    Friend Function GetDataDT() As DataTable
        Return dsetScriptData.Tables(kLevelTableName)
    End Function

    Friend Function GetDescriptionDT() As DataTable
        Return dsetScriptData.Tables(kDescTableName)
    End Function

    Friend Function GetCfmDT() As DataTable
        Return dsetScriptData.Tables(kCfmTableName)
    End Function

    Friend Function GetDS() As DataSet
        Return dsetScriptData
    End Function

    ''' <summary>
    ''' Builds every table and adds it to the dataset before any row is added. The column order set
    ''' here is the one that ScriptObject and ColCfmData depend on.
    ''' </summary>
    Private Sub LoadData()
        'Create a new AL
        alScriptData = New ArrayList
        'Create a new table
        dsetScriptData = New DataSet("CIRAS3ScriptData")
        ' No rows are added here. Level rows come only from callers working through GetDataDT or
        ' GetDS.
        dtblLevelData = New DataTable(kLevelTableName)

        'Add coloums to the table
        Dim lbColId As DataColumn = New DataColumn("Level", GetType(String))
        dtblLevelData.Columns.Add(lbColId)

        Dim lbColAccTime As DataColumn = New DataColumn("Acclimation", GetType(String))
        dtblLevelData.Columns.Add(lbColAccTime)

        Dim lbColRecords As DataColumn = New DataColumn("Records", GetType(String))
        dtblLevelData.Columns.Add(lbColRecords)

        Dim lbColRecTime As DataColumn = New DataColumn("RecInterval", GetType(String))
        dtblLevelData.Columns.Add(lbColRecTime)

        Dim lbCO2 As DataColumn = New DataColumn("CO2", GetType(String))
        dtblLevelData.Columns.Add(lbCO2)

        Dim lbH2O As DataColumn = New DataColumn("H2O", GetType(String))
        dtblLevelData.Columns.Add(lbH2O)

        Dim lbLTemp As DataColumn = New DataColumn("LeafTemp", GetType(String))
        dtblLevelData.Columns.Add(lbLTemp)

        Dim lbPAR As DataColumn = New DataColumn("PAR", GetType(String))
        dtblLevelData.Columns.Add(lbPAR)

        Dim lbRGBW As DataColumn = New DataColumn("RGBW", GetType(String))
        dtblLevelData.Columns.Add(lbRGBW)
        'Add the table to the dataSet
        dsetScriptData.Tables.Add(dtblLevelData)

        'table that stores the metadata
        dtblDescriptionData = New DataTable(kDescTableName)
        Dim lbDescription As DataColumn = New DataColumn("Description", GetType(String))
        dtblDescriptionData.Columns.Add(lbDescription)
        dsetScriptData.Tables.Add(dtblDescriptionData)
        'Add the one row
        dtblDescriptionData.Rows.Add(New Object() {"Script"})

        'table "metadata" for the cfm stuff
        dtblCfmData = New DataTable(kCfmTableName)
        Dim lbSaveRaw As DataColumn = New DataColumn("SaveRawF", GetType(String))
        dtblCfmData.Columns.Add(lbSaveRaw)
        Dim lbSaveGasEx As DataColumn = New DataColumn("SaveGasExchange", GetType(String))
        dtblCfmData.Columns.Add(lbSaveGasEx)
        Dim lbWhen As DataColumn = New DataColumn("When", GetType(String))
        dtblCfmData.Columns.Add(lbWhen)
        Dim lbOperation As DataColumn = New DataColumn("Operation", GetType(String))
        dtblCfmData.Columns.Add(lbOperation)
        Dim lbDarkPeriod As DataColumn = New DataColumn("DarkPeriod", GetType(String))
        dtblCfmData.Columns.Add(lbDarkPeriod)
        Dim lbModulationGain As DataColumn = New DataColumn("ModulationGain", GetType(String))
        dtblCfmData.Columns.Add(lbModulationGain)
        Dim lbModulationLevel As DataColumn = New DataColumn("ModulationLevel", GetType(String))
        dtblCfmData.Columns.Add(lbModulationLevel)
        Dim lbSpDuration As DataColumn = New DataColumn("SpDuration", GetType(String))
        dtblCfmData.Columns.Add(lbSpDuration)
        Dim lbSpIntensity As DataColumn = New DataColumn("SpIntensity", GetType(String))
        dtblCfmData.Columns.Add(lbSpIntensity)
        Dim lbMpDuration As DataColumn = New DataColumn("MpDuration", GetType(String))
        dtblCfmData.Columns.Add(lbMpDuration)
        Dim lbStep1Intensity As DataColumn = New DataColumn("Step1Intensity", GetType(String))
        dtblCfmData.Columns.Add(lbStep1Intensity)
        Dim lbStep2Intensity As DataColumn = New DataColumn("Step2Intensity", GetType(String))
        dtblCfmData.Columns.Add(lbStep2Intensity)
        Dim lbStep3Intensity As DataColumn = New DataColumn("Step3Intensity", GetType(String))
        dtblCfmData.Columns.Add(lbStep3Intensity)
        Dim lbStep4Intensity As DataColumn = New DataColumn("Step4Intensity", GetType(String))
        dtblCfmData.Columns.Add(lbStep4Intensity)
        Dim lbStep5Intensity As DataColumn = New DataColumn("Step5Intensity", GetType(String))
        dtblCfmData.Columns.Add(lbStep5Intensity)

        dsetScriptData.Tables.Add(dtblCfmData)
        'Add the initial row
        dtblCfmData.Rows.Add(New Object() {"Initial"})
    End Sub

End Class
