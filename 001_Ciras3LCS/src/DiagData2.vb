''' <summary>
''' Builds the fixed row labels and empty grid tables for seven diagnostic pages, once, when an
''' instance is created. The constructor calls LoadData, which runs in three stages: it fills seven
''' ArrayLists with label structures, creates one DataTable of string columns per page inside a
''' single DataSet, and then adds one row per list entry holding only the label. The getters hand
''' out the lists and the DataSet tables by reference, so callers fill the value cells themselves.
''' The table getters find tables by the name constants, which are also the names given to the
''' tables when they are created.
''' </summary>
Public Class DiagData2

#Region "Members"

  'Declare the dataset
  Private dsetDiagData As DataSet

  ''' <summary>
  ''' Each constant is both the name a table is created with and the key its getter uses to find it
  ''' in the DataSet, so changing one constant keeps both sides matched.
  ''' </summary>
  Private Const kCurrent As String = "DiagDataCurrent"
  Private Const kStored As String = "DiagDataStored"
  Private Const kPlcGeneral As String = "DiagDataPLCGeneral"
  Private Const kFlow As String = "DiagDataFlow"
  Private Const kPlcTp As String = "DiagDataPLCTemperature"
  Private Const kPower As String = "DiagDataPower"
  Private Const kApa As String = "DiagDataAPA"

  ' ---------------------------------------------------------------------------
  ' Data Classes
  ' ---------------------------------------------------------------------------

  Friend Structure DiagObject

    ''' <summary>
    ''' Holds a label and one value, and is used for the five single-reading pages. Their tables
    ''' name the second column ReadingText, so the property name ValueText does not line up with any
    ''' column.
    ''' </summary>
    Private m_ItemText As String
    Private m_ValueText As String

    Friend Property ItemText() As String
      Get
        Return Me.m_ItemText
      End Get
      Set(ByVal Value As String)
        Me.m_ItemText = Value
      End Set
    End Property

    Friend Property ValueText() As String
      Get
        Return Me.m_ValueText
      End Get
      Set(ByVal Value As String)
        Me.m_ValueText = Value
      End Set
    End Property

    ''' <summary>
    ''' Starts the value as an empty string rather than Nothing, so a new entry reads as blank.
    ''' </summary>
    Sub New(ByVal aItem As String)
      m_ItemText = aItem
      m_ValueText = ""
    End Sub

  End Structure

  ''' <summary>
  ''' Holds a label plus one value per mode. The current-page table has matching columns
  ''' MeasureText, DiffText and ZeroText, but its fourth column is named AZeroText while this
  ''' property is AZText.
  ''' </summary>
  Friend Structure DiagObjectIrga

    Private m_ItemText As String
    Private m_MeasureModeValueText As String
    Private m_DiffModeValueText As String
    Private m_ZeroModeValueText As String
    Private m_AZeroModeValueText As String

    Friend Property ItemText() As String
      Get
        Return Me.m_ItemText
      End Get
      Set(ByVal Value As String)
        Me.m_ItemText = Value
      End Set
    End Property

    Friend Property MeasureText() As String
      Get
        Return Me.m_MeasureModeValueText
      End Get
      Set(ByVal Value As String)
        Me.m_MeasureModeValueText = Value
      End Set
    End Property

    Friend Property DiffText() As String
      Get
        Return Me.m_DiffModeValueText
      End Get
      Set(ByVal Value As String)
        Me.m_DiffModeValueText = Value
      End Set
    End Property

    Friend Property ZeroText() As String
      Get
        Return Me.m_ZeroModeValueText
      End Get
      Set(ByVal Value As String)
        Me.m_ZeroModeValueText = Value
      End Set
    End Property

    Friend Property AZText() As String
      Get
        Return Me.m_AZeroModeValueText
      End Get
      Set(ByVal Value As String)
        Me.m_AZeroModeValueText = Value
      End Set
    End Property

    ''' <summary>
    ''' Clears all four mode values to empty strings so only the label is set on a new entry.
    ''' </summary>
    Sub New(ByVal aItem As String)
      m_ItemText = aItem
      m_MeasureModeValueText = ""
      m_DiffModeValueText = ""
      m_ZeroModeValueText = ""
      m_AZeroModeValueText = ""
    End Sub

  End Structure

  ''' <summary>
  ''' Holds a label plus seven per-day values, matching the Day1Text to Day7Text columns of the
  ''' stored table.
  ''' </summary>
  Friend Structure DiagObjectStoredZero

    Private m_ItemText As String
    Private m_Day1ValueText As String
    Private m_Day2ValueText As String
    Private m_Day3ValueText As String
    Private m_Day4ValueText As String
    Private m_Day5ValueText As String
    Private m_Day6ValueText As String
    Private m_Day7ValueText As String


    Friend Property ItemText() As String
      Get
        Return Me.m_ItemText
      End Get
      Set(ByVal Value As String)
        Me.m_ItemText = Value
      End Set
    End Property


    Friend Property Day1Text() As String
      Get
        Return Me.m_Day1ValueText
      End Get
      Set(ByVal Value As String)
        Me.m_Day1ValueText = Value
      End Set
    End Property

    Friend Property Day2Text() As String
      Get
        Return Me.m_Day2ValueText
      End Get
      Set(ByVal Value As String)
        Me.m_Day2ValueText = Value
      End Set
    End Property

    Friend Property Day3Text() As String
      Get
        Return Me.m_Day3ValueText
      End Get
      Set(ByVal Value As String)
        Me.m_Day3ValueText = Value
      End Set
    End Property

    Friend Property Day4Text() As String
      Get
        Return Me.m_Day4ValueText
      End Get
      Set(ByVal Value As String)
        Me.m_Day4ValueText = Value
      End Set
    End Property

    Friend Property Day5Text() As String
      Get
        Return Me.m_Day5ValueText
      End Get
      Set(ByVal Value As String)
        Me.m_Day5ValueText = Value
      End Set
    End Property

    Friend Property Day6Text() As String
      Get
        Return Me.m_Day6ValueText
      End Get
      Set(ByVal Value As String)
        Me.m_Day6ValueText = Value
      End Set
    End Property

    Friend Property Day7Text() As String
      Get
        Return Me.m_Day7ValueText
      End Get
      Set(ByVal Value As String)
        Me.m_Day7ValueText = Value
      End Set
    End Property


    ''' <summary>
    ''' Sets every day value to an empty string so only the label is set on a new entry.
    ''' </summary>
    Sub New(ByVal aItem As String)
      m_ItemText = aItem
      m_Day1ValueText = ""
      m_Day2ValueText = ""
      m_Day3ValueText = ""
      m_Day4ValueText = ""
      m_Day5ValueText = ""
      m_Day6ValueText = ""
      m_Day7ValueText = ""
    End Sub

  End Structure

  ' Arraylists are used to define the data. These arraylists are later used
  ' to build the datasets that are then assigned to the datagrid.

  Private alDiagDataCurrent As ArrayList
  ''' <summary>
  ''' Each page has a list and a table field. The table fields refer to the same objects that the
  ''' DataSet holds, so the DT getters return these tables.
  ''' </summary>
  Private dtDiagDataCurrent As DataTable

  Private alDiagDataStored As ArrayList
  Private dtDiagDataStored As DataTable

  Private alDiagDataPlcGen As ArrayList
  Private dtDiagDataPlcGen As DataTable

  Private alDiagDataFlow As ArrayList
  Private dtDiagDataFlow As DataTable

  Private alDiagDataPlcTp As ArrayList
  Private dtDiagDataPlcTp As DataTable

  Private alDiagDataPower As ArrayList
  Private dtDiagDataPower As DataTable

  Private alDiagDataApa As ArrayList
  Private dtDiagDataApa As DataTable

#End Region

#Region "Constructors"

  ''' <summary>
  ''' Builds every list and table at construction, so the getters never return Nothing for an object
  ''' that exists.
  ''' </summary>
  Sub New()
    LoadData()
  End Sub

#End Region

#Region "Public interface"

  ''' <summary>
  ''' Returns the live DataSet. Any change a caller makes to its tables is seen by every other
  ''' holder of this instance.
  ''' </summary>
  Friend Function GetDiagDataDS() As DataSet
    Return dsetDiagData
  End Function

  ''' <summary>
  ''' The list items are structures stored boxed. Reading one out gives a copy, and setting a
  ''' property on that copy leaves the entry in the list unchanged.
  ''' </summary>
  Friend Function GetCurrentAL() As ArrayList
    Return alDiagDataCurrent
  End Function

  ''' <summary>
  ''' Finds the table by name. If a constant no longer matched the created table name, the DataSet
  ''' lookup would return Nothing instead of the table.
  ''' </summary>
  Friend Function GetCurrentDT() As DataTable
    Return dsetDiagData.Tables(kCurrent)
  End Function

  Friend Function GetStoredAL() As ArrayList
    Return alDiagDataStored
  End Function

  Friend Function GetStoredDT() As DataTable
    Return dsetDiagData.Tables(kStored)
  End Function

  Friend Function GetPlcGenAL() As ArrayList
    Return alDiagDataPlcGen
  End Function

  Friend Function GetPlcGenDT() As DataTable
    Return dsetDiagData.Tables(kPlcGeneral)
  End Function


  Friend Function GetPlcTpAL() As ArrayList
    Return alDiagDataPlcTp
  End Function

  Friend Function GetPlcTpDT() As DataTable
    Return dsetDiagData.Tables(kPlcTp)
  End Function

  Friend Function GetFlowAL() As ArrayList
    Return alDiagDataFlow
  End Function

  Friend Function GetFlowDT() As DataTable
    Return dsetDiagData.Tables(kFlow)
  End Function

  Friend Function GetPowerAL() As ArrayList
    Return alDiagDataPower
  End Function

  Friend Function GetPowerDT() As DataTable
    Return dsetDiagData.Tables(kPower)
  End Function


  Friend Function GetApaAL() As ArrayList
    Return alDiagDataApa
  End Function

  Friend Function GetApaDT() As DataTable
    Return dsetDiagData.Tables(kApa)
  End Function

  ''' <summary>
  ''' Order matters here. The lists are built first, then the tables, and only then the rows,
  ''' because the final loops read labels from the lists into the tables.
  ''' </summary>
  Private Sub LoadData()

    ' Current Data Page
    alDiagDataCurrent = New ArrayList

    ' Nine current-page entries, so the current table ends up with nine rows in this order.
    With alDiagDataCurrent
      .Add(New DiagObjectIrga("CO2 Ref"))
      .Add(New DiagObjectIrga("CO2 An"))
      .Add(New DiagObjectIrga("H2O Ref"))
      .Add(New DiagObjectIrga("H2O An"))
      .Add(New DiagObjectIrga("IRGA temperature (°C)"))
      .Add(New DiagObjectIrga("Cell pressure (mb)"))
      .Add(New DiagObjectIrga("Cell diff pressure (mb)"))
      .Add(New DiagObjectIrga("Ref cell flow (cc min-1)"))
      .Add(New DiagObjectIrga("An cell flow (cc min-1)"))
    End With

    ' Stored data Page
    alDiagDataStored = New ArrayList

    ' Seven entries. The Month, Day and Hour rows sit beside the gas readings, so each day column
    ' holds one day's gas values together with its time stamp parts.
    With alDiagDataStored
      .Add(New DiagObjectStoredZero("CO2 Ref"))
      .Add(New DiagObjectStoredZero("CO2 An"))
      .Add(New DiagObjectStoredZero("H2O Ref"))
      .Add(New DiagObjectStoredZero("H2O An"))
      .Add(New DiagObjectStoredZero("Month"))
      .Add(New DiagObjectStoredZero("Day"))
      .Add(New DiagObjectStoredZero("Hour (24)"))
    End With


    ' PLC general Page
    alDiagDataPlcGen = New ArrayList

    ' The PAR readings, key and switch states, and a status row all share the single reading
    ' column of this page.
    With alDiagDataPlcGen
      .Add(New DiagObject("Ambient PAR (μmol m-2 s-1)"))
      .Add(New DiagObject("Left PAR (μmol m-2 s-1)"))
      .Add(New DiagObject("Right PAR (μmol m-2 s-1)"))

      .Add(New DiagObject("Record Key"))
      .Add(New DiagObject("Select Key"))
      .Add(New DiagObject("Close switch"))

      .Add(New DiagObject("Status, (hex)"))
    End With

    ' Flow Data Page
    alDiagDataFlow = New ArrayList
    ' Flow readings and their settings, followed by the two valve PWM values.
    With alDiagDataFlow
      .Add(New DiagObject("Analyzer flow (cc min-1)"))
      .Add(New DiagObject("Reference flow (cc min-1)"))
      .Add(New DiagObject("ASU flow (cc min-1)"))
      .Add(New DiagObject("Cuvette flow (cc min-1)"))
      .Add(New DiagObject("Cuvette flow setting (cc min-1)"))
      .Add(New DiagObject("IRGA flow setting (cc min-1)"))
      .Add(New DiagObject("CO2 valve PWM"))
      .Add(New DiagObject("H2O valve PWM"))
    End With

    ' Temperature Data Page
    alDiagDataPlcTp = New ArrayList
    With alDiagDataPlcTp
      .Add(New DiagObject("Ambient temperature (°C)"))
      .Add(New DiagObject("Cuvette Temperature (°C)"))
      .Add(New DiagObject("Leaf Temperature (°C)"))
      .Add(New DiagObject("Peltier heat PWM"))
      .Add(New DiagObject("Peltier cool PWM"))
      .Add(New DiagObject("Temperature setting (°C)"))
      .Add(New DiagObject("Temperature control mode"))
    End With

    ' Power Data Page
    alDiagDataPower = New ArrayList
    With alDiagDataPower
      .Add(New DiagObject("External voltage (V)"))
      .Add(New DiagObject("System voltage (V)"))
      .Add(New DiagObject("Battery voltage (V)"))
      .Add(New DiagObject("Battery current (A)"))
      .Add(New DiagObject("Battery charge (%)"))
      .Add(New DiagObject("Battery remaining (minutes)"))
    End With

    ' APA Data Page
    alDiagDataApa = New ArrayList
    With alDiagDataApa
      .Add(New DiagObject("Probe type"))
      .Add(New DiagObject("PAR (μmol m-2 s-1)"))
      .Add(New DiagObject("Temperature 1 (°C)"))
      .Add(New DiagObject("Temperature 2 (°C)"))
    End With

    ' Define the current data page table.

    dsetDiagData = New DataSet("DiagDataSet")

    ' Column order matters. Rows are later added from an object array that fills columns by
    ' position, so ItemText must stay first.
    dtDiagDataCurrent = New DataTable(kCurrent)

    ' One variable is reused, but a fresh DataColumn is created each time, because a column can
    ' belong to only one table.
    Dim column As DataColumn
    column = New DataColumn("ItemText", GetType(System.String))
    dtDiagDataCurrent.Columns.Add(column)

    column = New DataColumn("MeasureText", GetType(System.String))
    dtDiagDataCurrent.Columns.Add(column)

    column = New DataColumn("DiffText", GetType(System.String))
    dtDiagDataCurrent.Columns.Add(column)

    column = New DataColumn("ZeroText", GetType(System.String))
    dtDiagDataCurrent.Columns.Add(column)

    column = New DataColumn("AZeroText", GetType(System.String))
    dtDiagDataCurrent.Columns.Add(column)

    ' Adding the table to the DataSet is what lets GetCurrentDT find it. The DataSet refuses a
    ' second table with the same name.
    dsetDiagData.Tables.Add(dtDiagDataCurrent)

    ' Define the stored data page table

    '  Defined as Items values column for Day x

    '  Presently there is storage for 6 history items
    '  + 1 for today


    dtDiagDataStored = New DataTable(kStored)

    ' The stored table has a label column followed by seven day columns, Day1Text through
    ' Day7Text.
    column = New DataColumn("ItemText", GetType(System.String))
    dtDiagDataStored.Columns.Add(column)

    column = New DataColumn("Day1Text", GetType(System.String))
    dtDiagDataStored.Columns.Add(column)

    column = New DataColumn("Day2Text", GetType(System.String))
    dtDiagDataStored.Columns.Add(column)

    column = New DataColumn("Day3Text", GetType(System.String))
    dtDiagDataStored.Columns.Add(column)

    column = New DataColumn("Day4Text", GetType(System.String))
    dtDiagDataStored.Columns.Add(column)

    column = New DataColumn("Day5Text", GetType(System.String))
    dtDiagDataStored.Columns.Add(column)

    column = New DataColumn("Day6Text", GetType(System.String))
    dtDiagDataStored.Columns.Add(column)

    column = New DataColumn("Day7Text", GetType(System.String))
    dtDiagDataStored.Columns.Add(column)

    dsetDiagData.Tables.Add(dtDiagDataStored)

    ' Define the plc general page

    '  Defined as Items Current values column

    dtDiagDataPlcGen = New DataTable(kPlcGeneral)

    ' The same two-column layout, a label and one reading, is repeated for the five single-reading
    ' pages.
    column = New DataColumn("ItemText", GetType(System.String))
    dtDiagDataPlcGen.Columns.Add(column)

    column = New DataColumn("ReadingText", GetType(System.String))
    dtDiagDataPlcGen.Columns.Add(column)

    ' Registers the general table under kPlcGeneral, the name GetPlcGenDT looks up.
    dsetDiagData.Tables.Add(dtDiagDataPlcGen)

    ' Define the plc flow page

    '  Defined as Items Current values column

    dtDiagDataFlow = New DataTable(kFlow)

    column = New DataColumn("ItemText", GetType(System.String))
    dtDiagDataFlow.Columns.Add(column)

    column = New DataColumn("ReadingText", GetType(System.String))
    dtDiagDataFlow.Columns.Add(column)

    ' Registers the flow table under kFlow, the name GetFlowDT looks up.
    dsetDiagData.Tables.Add(dtDiagDataFlow)

    ' Define the plc temperature page

    '  Defined as Items Current values column

    dtDiagDataPlcTp = New DataTable(kPlcTp)

    column = New DataColumn("ItemText", GetType(System.String))
    dtDiagDataPlcTp.Columns.Add(column)

    column = New DataColumn("ReadingText", GetType(System.String))
    dtDiagDataPlcTp.Columns.Add(column)

    ' Registers the temperature table under kPlcTp, the name GetPlcTpDT looks up.
    dsetDiagData.Tables.Add(dtDiagDataPlcTp)

    ' Define the power page

    '  Defined as Items Current values column

    dtDiagDataPower = New DataTable(kPower)

    column = New DataColumn("ItemText", GetType(System.String))
    dtDiagDataPower.Columns.Add(column)

    column = New DataColumn("ReadingText", GetType(System.String))
    dtDiagDataPower.Columns.Add(column)

    ' Registers the power table under kPower, the name GetPowerDT looks up.
    dsetDiagData.Tables.Add(dtDiagDataPower)

    ' Define the APA page

    '  Defined as Items Current values column

    dtDiagDataApa = New DataTable(kApa)

    column = New DataColumn("ItemText", GetType(System.String))
    dtDiagDataApa.Columns.Add(column)

    column = New DataColumn("ReadingText", GetType(System.String))
    dtDiagDataApa.Columns.Add(column)

    ' Registers the APA table under kApa, the name GetApaDT looks up.
    dsetDiagData.Tables.Add(dtDiagDataApa)

    ' Now add the item rows to the datagrid tables
    Dim objCurrent As DiagObjectIrga
    ' The typed loop variable unboxes each list element. An element of another structure type
    ' would throw an invalid cast here.
    For Each objCurrent In alDiagDataCurrent
      ' The one-element array fills only ItemText. The other columns have no default, so they hold
      ' DBNull. For example, the "CO2 Ref" row gets ItemText "CO2 Ref" and DBNull in all four mode
      ' columns.
      dtDiagDataCurrent.Rows.Add(New Object() {objCurrent.ItemText})
    Next

    Dim objStored As DiagObjectStoredZero
    For Each objStored In alDiagDataStored
      ' Stored rows get only their label. All seven day cells start as DBNull until a caller
      ' writes them.
      dtDiagDataStored.Rows.Add(New Object() {objStored.ItemText})
    Next

    Dim objPlcGen As DiagObject
    For Each objPlcGen In alDiagDataPlcGen
      ' Seven general rows are added, in list order, each with its ReadingText cell left as
      ' DBNull.
      dtDiagDataPlcGen.Rows.Add(New Object() {objPlcGen.ItemText})
    Next

    Dim objFlow As DiagObject
    For Each objFlow In alDiagDataFlow
      ' Eight flow rows are added, with row positions matching the list indexes.
      dtDiagDataFlow.Rows.Add(New Object() {objFlow.ItemText})
    Next

    Dim objPlcTp As DiagObject
    For Each objPlcTp In alDiagDataPlcTp
      ' Seven temperature rows are added, each with only the label set.
      dtDiagDataPlcTp.Rows.Add(New Object() {objPlcTp.ItemText})
    Next

    Dim objPower As DiagObject
    For Each objPower In alDiagDataPower
      ' Six power rows are added, each with only the label set.
      dtDiagDataPower.Rows.Add(New Object() {objPower.ItemText})
    Next

    Dim objApa As DiagObject
    For Each objApa In alDiagDataApa
      ' Four APA rows are added. Row index and list index line up, so a caller can use one index
      ' for both.
      dtDiagDataApa.Rows.Add(New Object() {objApa.ItemText})
    Next

  End Sub

#End Region


End Class
