''' <summary>
''' Turns single text lines received from the instrument into indexed string slots and a readable
''' status message, and also holds small record and timestamp containers used alongside them. All
''' parsing happens in the CirasTxPacket constructor, which picks a layout from the first non-space
''' character: comma-separated lines are split into tokens, and fixed-width lines are cut at set
''' offsets. Callers then read the results through the default Fields indexer, FieldCount,
''' StatusString and CfmError. The B line subclasses call the base constructor first and then
''' convert chosen slots to Double and Boolean values. Parsing shares state through Globals: m lines
''' read gCfmStage, so it must be set before such a line is parsed, and W lines write gAuxData as a
''' side effect.
''' </summary>
Public Class CirasRecordData
    Private mSavedToFile As Boolean

    Private mDT As DateTime
    ''' <summary>
    ''' Stays a single space when the parameterless constructor is used.
    ''' </summary>
    Private mRecType As String = " "

    ''' <summary>
    ''' Stamps the record with the current local time and marks it unsaved; the record type keeps
    ''' its one-space default.
    ''' </summary>
    Sub New()
        mDT = Now()
        Saved = False
    End Sub
    ''' <summary>
    ''' aSaved defaults to False, so a call with two arguments creates an unsaved record.
    ''' </summary>
    Sub New(ByVal aRecType As String, ByVal aDT As DateTime, Optional ByVal aSaved As Boolean = False)
        mRecType = aRecType
        mDT = aDT
        Saved = aSaved
    End Sub

    Public Property Saved() As Boolean
        Get
            Return mSavedToFile
        End Get
        Set(ByVal Value As Boolean)
            mSavedToFile = Value
        End Set
    End Property

    Public Property RecDT() As DateTime
        Get
            Return mDT
        End Get
        Set(ByVal Value As DateTime)
            mDT = Value
        End Set
    End Property

    Public Property RecType() As String
        Get
            Return mRecType
        End Get
        Set(ByVal Value As String)
            mRecType = Value
        End Set
    End Property
End Class

''' <summary>
''' Pairs a string with the local time at which the object was built; both fields are public and can
''' be changed afterwards.
''' </summary>
Public Class TaggedString
    Public myString As String
    Public myDT As DateTime
    Public Sub New(ByVal aString As String)
        myDT = Now()
        myString = aString
    End Sub
End Class

''' <summary>
''' One parsed line from the instrument. All of the work is done in the constructor, and the object
''' is read back afterwards. Slot 0 holds the line type character for every type except "+" and "-"
''' lines, which store "@" there.
''' </summary>
Public Class CirasTxPacket

    ''' <summary>
    ''' These texts are matched only against the two-character code of E lines, and so are the kES
    ''' constants below.
    ''' </summary>
    Private Const kE00 As String = "CIRAS-3 sensor encountered fatal error."
    Private Const kE20 As String = "Divide by zero."
    Private Const kE30 As String = "Arithmetic overflow."
    Private Const kE40 As String = "Arithmetic underflow."
    Private Const kE50 As String = "Max C found Ok."
    Private Const kE51 As String = "Max C NOT found."

    Private Const kES77 As String = "CIRAS-3 not ready to accept command."
    Private Const kES78 As String = "Progressive Zero trend."
    Private Const kES79 As String = "Zero significantly different than previous."
    Private Const kES82 As String = "Stored Diff Bal can not be calculated."
    Private Const kES83 As String = "Warning: Risk of condensation, let calibrator equilabrate."
    Private Const kES88 As String = "Time out on Diff Bal."
    Private Const kES89 As String = "Diff Bal CO2 out of range."
    Private Const kES90 As String = "Diff Bal H2O out of range."
    Private Const kES92 As String = "Zero too low."
    Private Const kES93 As String = "Board supply voltage < 10v."

    ''' <summary>
    ''' These texts are looked up by StatusCodetoString for M lines; several of them are blank or a
    ''' single space, so those codes add no visible text.
    ''' </summary>
    Private Const kS00 As String = " "
    Private Const kS01 As String = "Diff Bal required, ensure CO2r stable."
    Private Const kS02 As String = "Zero Required."
    Private Const kS10 As String = " "
    Private Const kS20 As String = "Record key closed."
    Private Const kS50 As String = ""
    Private Const kS51 As String = ""
    Private Const kS63 As String = "Test in progress."
    Private Const kS64 As String = "Test passed."
    Private Const kS65 As String = "Test failed."
    Private Const kS72 As String = "No thermistor or leaf IR sensor present."
    Private Const kS73 As String = "Auto PLC not found."
    Private Const kS74 As String = "Unknown status."
    Private Const kS75 As String = "Detect air temperature input."
    Private Const kS76 As String = "No input from air temperature sensor."
    Private Const kS80 As String = "Cuvette % RH > 75%."
    Private Const kS81 As String = "Forwarding flow < cuvette flow."
    Private Const kS84 As String = "H2O control out of range."
    Private Const kS85 As String = "Stored Diff Bal CO2 out of range."
    Private Const kS86 As String = "Stored Diff Bal H2O out of range."
    Private Const kS87 As String = "A/R pressure difference > 20 mB."
    Private Const kS91 As String = "Cuvette flow 20% out from set value."
    Private Const kS94 As String = "Flow rate through reference too high."
    Private Const kS95 As String = "Flow rate through reference too low."
    Private Const kS96 As String = "Flow rate through analysis too high."
    Private Const kS97 As String = "Flow rate through analysis too low."
    Private Const kS98 As String = "Analysis temperature > 65 C."
    Private Const kS99 As String = "Analysis temperature < 50 C."

    Private mString As String = ""
    Private mDT As DateTime
    ''' <summary>
    ''' Stays 0 unless an m line reports a status code with bit &amp;H8 set.
    ''' </summary>
    Private mCFMerror As Integer = 0

    Public ReadOnly Property RxDT() As DateTime
        Get
            Return mDT
        End Get
    End Property
    Public ReadOnly Property CfmError() As Integer
        Get
            Return mCFMerror
        End Get
    End Property
    ''' <summary>
    ''' Its meaning differs by line type and is not always the number of filled slots: a B line
    ''' "B1,2,3" gives 4 here, but only slots 0 to 3 are filled.
    ''' </summary>
    Private mFieldCount As Double = 0
    ''' <summary>
    ''' Because mFieldCount is still 0 when this initializer runs, the array starts with one slot. F
    ''' and V lines and unknown line types never ReDim it, so they write only slot 0, and FieldCount
    ''' reads 0.
    ''' </summary>
    Private mFields(mFieldCount) As String

    Private mStatusString As String = ""
    ''' <summary>
    ''' Set only by M lines or through the StatusCode setter.
    ''' </summary>
    Private mStatusCode As Integer

    ''' <summary>
    ''' The input must contain at least one non-space character, because Substring(0, 1) throws
    ''' ArgumentOutOfRangeException on an empty or all-space line; fixed-width types also throw when
    ''' the line is shorter than their last offset.
    ''' </summary>
    Public Sub New(ByVal aString As String, ByVal aDT As DateTime)
        mDT = aDT
        mString = aString

        ' Only leading spaces are removed, so that the type character sits at index 0; trailing
        ' text is kept and ends up in the last token or column.
        mString = mString.TrimStart(New Char() {" "c})

        Dim aLineTypeChar As Char = mString.Substring(0, 1)

        Select Case aLineTypeChar
            Case "B"
                Dim fields() As String = mString.Split(",")
                ' For example, "B1,2,3" splits into "B1", "2" and "3", so n is 3, mFieldCount is 4
                ' and the array gets slots 0 to 4.
                mFieldCount = fields.GetLength(0) + 1

                ReDim mFields(mFieldCount)

                mFields(0) = aLineTypeChar
                mFields(1) = mString.Substring(1, 1)

                mStatusString = "Parameter line " & mFields(1)

                ' Tokens shift up by one slot, so token 1 lands in slot 2; token 0 is not copied
                ' because its two characters are already in slots 0 and 1, and the top slot stays
                ' Nothing.
                For i As Double = 1 To mFieldCount - 2
                    mFields(i + 1) = fields(i)
                Next i

                Exit Select
            Case "C"

                Dim fields() As String = mString.Split(",")
                ' Unlike B lines, tokens keep their own index here: "C,5,6" gives mFieldCount 3,
                ' slots 1 and 2 hold "5" and "6", and slot 3 stays Nothing.
                mFieldCount = fields.GetLength(0)

                ReDim mFields(mFieldCount)

                mFields(0) = aLineTypeChar

                mStatusString = "Calibration "

                For i As Double = 1 To mFieldCount - 1
                    mFields(i) = fields(i)
                Next i

                Exit Select
            Case "D"
                Dim fields() As String = mString.Split(",")
                ' Uses the same slot layout and count as B lines.
                mFieldCount = fields.GetLength(0) + 1

                ReDim mFields(mFieldCount)

                mFields(0) = aLineTypeChar
                mFields(1) = mString.Substring(1, 1)

                mStatusString = "Diagnostics line " & mFields(1)

                For i As Double = 1 To mFieldCount - 2
                    mFields(i + 1) = fields(i)
                Next i
                Exit Select

            Case "E"  ' fatal diagnostic message
                mFieldCount = 1

                ReDim mFields(mFieldCount)

                mFields(0) = aLineTypeChar
                ' The code is the two characters at indexes 3 and 4, so the line must be at least
                ' five characters long.
                mFields(1) = mString.Substring(3, 2)
                mStatusString = "Status: "
                Select Case mFields(1)
                    Case "00"
                        mStatusString &= kE00
                        Exit Select
                    Case "20"
                        mStatusString &= kE20
                        Exit Select
                    Case "30"
                        mStatusString &= kE30
                        Exit Select
                    Case "40"
                        mStatusString &= kE40
                        Exit Select
                    Case "50"
                        mStatusString &= kE50
                        Exit Select
                    Case "51"
                        mStatusString &= kE51
                        Exit Select
                    Case "60"
                        mStatusString &= "Bad character received."
                        Exit Select
                    Case "77"
                        mStatusString &= kES77
                        Exit Select
                    Case "78"
                        mStatusString &= kES78
                        Exit Select
                    Case "79"
                        mStatusString &= kES79
                        Exit Select
                    Case "82"
                        mStatusString &= kES82
                        Exit Select
                    Case "83"
                        ' Unlike the other cases, this one assigns instead of appending, so the
                        ' text has no "Status: " prefix.
                        mStatusString = kES83
                        Exit Select
                    Case "88"
                        mStatusString &= kES88
                        Exit Select
                    Case "89"
                        mStatusString &= kES89
                        Exit Select
                    Case "90"
                        mStatusString &= kES90
                        Exit Select
                    Case "92"
                        mStatusString &= kES92
                        Exit Select
                    Case "93"
                        mStatusString &= kES93
                        Exit Select

                    ' An unlisted code is shown as it stands, for example "Status: 42".
                    Case Else
                        mStatusString &= mFields(1)
                        Exit Select
                End Select
                Exit Select

            Case "F"
                mStatusString = "Startup"
                mFields(0) = aLineTypeChar
                Exit Select

            Case "G"
                mStatusString = "Calibration check."
                Dim fields() As String = mString.Split(",")
                mFieldCount = fields.GetLength(0)

                ReDim mFields(mFieldCount)

                mFields(0) = aLineTypeChar

                For i As Double = 1 To mFieldCount - 1
                    mFields(i) = fields(i)
                Next i
                Exit Select
            ' Fixed-width layout with eight columns; the last one takes everything from index 11
            ' onward, so the line needs at least 11 characters.
            Case "k"

                mStatusString = " "
                mFieldCount = 8

                ReDim mFields(mFieldCount)
                mFields(0) = aLineTypeChar

                mFields(1) = mString.Substring(1, 1)
                mFields(2) = mString.Substring(2, 1)
                mFields(3) = mString.Substring(3, 2)
                mFields(4) = mString.Substring(5, 2)
                mFields(5) = mString.Substring(7, 1)
                mFields(6) = mString.Substring(8, 2)
                mFields(7) = mString.Substring(10, 1)
                mFields(8) = mString.Substring(11)
                Exit Select
            Case "M"
                mStatusString = " "
                mFieldCount = 24

                ReDim mFields(mFieldCount)
                mFields(0) = aLineTypeChar

                ' Slots 1 and 2 are left blank. From slot 7 onward the offsets are the same as in
                ' P and X lines, so the same slot number reads the same column.
                mFields(1) = ""
                mFields(2) = ""
                mFields(3) = mString.Substring(1, 3)
                mFields(4) = mString.Substring(4, 4)
                mFields(5) = mString.Substring(8, 3)
                mFields(6) = mString.Substring(11, 2)
                mFields(7) = mString.Substring(13, 5)
                mFields(8) = mString.Substring(18, 5)
                mFields(9) = mString.Substring(23, 4)
                mFields(10) = mString.Substring(27, 3)
                mFields(11) = mString.Substring(30, 5)
                mFields(12) = mString.Substring(35, 3)
                mFields(13) = mString.Substring(38, 3)
                mFields(14) = mString.Substring(41, 4)
                mFields(15) = mString.Substring(45, 4)
                mFields(16) = mString.Substring(49, 4)
                mFields(17) = mString.Substring(53, 4)
                mFields(18) = mString.Substring(57, 4)
                mFields(19) = mString.Substring(61, 4)
                mFields(20) = mString.Substring(65, 4)
                mFields(21) = mString.Substring(69, 2)
                mFields(22) = mString.Substring(71, 1)
                mFields(23) = mString.Substring(72, 3)
                mFields(24) = mString.Substring(75, 3)
                ' The status code is the two characters at indexes 69 and 70; CInt throws
                ' InvalidCastException if they are not numeric.
                mStatusCode = CInt(mFields(21))
                ' mStatusString starts as " ", so code "01" gives " Diff Bal required, ensure CO2r
                ' stable." and code "00" gives two spaces.
                mStatusString &= StatusCodetoString(mFields(21))

                Exit Select
            Case "m"
                ' should only be one m line in a CFM.
                Dim fields() As String = mString.Split(",")
                ' Same slot layout as B lines: the line number goes in slot 1 and token i goes in
                ' slot i + 1.
                mFieldCount = fields.GetLength(0) + 1

                ReDim mFields(mFieldCount)

                mFields(0) = aLineTypeChar
                mFields(1) = mString.Substring(1, 1)
                Dim i As Double
                For i = 1 To mFieldCount - 2
                    mFields(i + 1) = fields(i)
                Next i

                Dim statusCode As Integer = 0
                ' The string in slot 1 is compared with numeric cases, so "2" matches Case 2.
                Select Case mFields(1)
                    Case 1
                        mStatusString = "" ' Fv/Fm will be given in l lines
                        Exit Select
                    Case 2
                        mStatusString = "Fv/Fm"
                        ' Which slot holds the status code depends on the line number: 2 uses slot
                        ' 6, 4 uses slot 5, 5 and 9 use slot 8, and 6 to 8 use slot 3.
                        ' Integer.Parse throws if that slot is not an integer.
                        statusCode = Integer.Parse(mFields(6))
                        Exit Select
                    Case 4
                        ' Reads global state, so the caller must set gCfmStage before an m line
                        ' with number 4 arrives; any other stage gives an empty label.
                        Select Case Globals.gCfmStage
                            Case Globals.ECfmPhase.eRepeatCfm
                                mStatusString = "ΦPSII-Fo'"
                            Case Globals.ECfmPhase.eTermCfm
                                mStatusString = "Fo'"
                            Case Else
                                mStatusString = ""
                        End Select
                        statusCode = Integer.Parse(mFields(5))
                        Exit Select
                    Case 5
                        mStatusString = "ΦPSII-SP"
                        statusCode = Integer.Parse(mFields(8))
                        Exit Select
                    Case 6
                        mStatusString = "Fm'"
                        statusCode = Integer.Parse(mFields(3))
                        Exit Select
                    Case 7
                        mStatusString = "Fo"
                        statusCode = Integer.Parse(mFields(3))
                        Exit Select
                    Case 8
                        mStatusString = "Fs"
                        statusCode = Integer.Parse(mFields(3))
                        Exit Select
                    Case 9
                        mStatusString = "ΦPSII-MP"
                        statusCode = Integer.Parse(mFields(8))
                        Exit Select
                    Case Else
                        mStatusString = "CFM line " & mFields(1)
                        Exit Select
                End Select
                If (statusCode And &H8) Then
                    mStatusString &= ", voltage too low."
                    mCFMerror = statusCode
                End If
                Exit Select

            Case "P"
                ' Fixed width; slots 1 to 6 are two-character pieces, and the line must reach
                ' index 64.
                mStatusString = "Stored data"

                mFieldCount = 19

                ReDim mFields(mFieldCount)
                mFields(0) = aLineTypeChar

                mFields(1) = mString.Substring(1, 2)
                mFields(2) = mString.Substring(3, 2)
                mFields(3) = mString.Substring(5, 2)
                mFields(4) = mString.Substring(7, 2)
                mFields(5) = mString.Substring(9, 2)
                mFields(6) = mString.Substring(11, 2)
                mFields(7) = mString.Substring(13, 5)
                mFields(8) = mString.Substring(18, 5)
                mFields(9) = mString.Substring(23, 4)
                mFields(10) = mString.Substring(27, 3)
                mFields(11) = mString.Substring(30, 5)
                mFields(12) = mString.Substring(35, 3)
                mFields(13) = mString.Substring(38, 3)
                mFields(14) = mString.Substring(41, 4)
                mFields(15) = mString.Substring(45, 4)
                mFields(16) = mString.Substring(49, 4)
                mFields(17) = mString.Substring(53, 4)
                mFields(18) = mString.Substring(57, 4)
                mFields(19) = mString.Substring(61, 4)

                Exit Select
            Case "R"
                mFieldCount = 1

                ReDim mFields(mFieldCount)
                mFields(0) = aLineTypeChar
                ' Slot 1 receives everything after the type character.
                mFields(1) = mString.Substring(1)

                mStatusString = ""
                Exit Select
            Case "V"
                ' No ReDim here, so only the initial one-slot array is used.
                mFields(0) = aLineTypeChar
                mStatusString = "Diagnostics assigment response."
                Exit Select
            Case "W"
                ' response to Q2 command for warm up temperature

                Dim fields() As String = mString.Split(",")
                ' Counts the commas, so "W,452" gives 1, and a line without a comma gives 0.
                mFieldCount = fields.Length - 1

                ' Keeps at least slots 0 and 1, so the warm-up text always has a place even when
                ' there is no comma.
                ReDim mFields(Math.Max(mFieldCount, 1.0))
                mFields(0) = aLineTypeChar
                Dim warmUpTemp As Double = 0
                Try
                    warmUpTemp = Double.Parse(fields(1))
                    ' The value is sent in tenths, so "W,452" gives 45.2, which is shown as "Warm
                    ' up: 45.2 C".
                    warmUpTemp = warmUpTemp / 10
                Catch ex As Exception
                    warmUpTemp = 0
                Finally
                    ' Finally runs whether or not parsing failed, so a missing or non-numeric
                    ' token sets gAuxData and the text to 0.
                    Ciras3_LCS.Globals.gAuxData = warmUpTemp
                    mFields(1) = warmUpTemp.ToString("F1")
                    mStatusString = String.Format("Warm up: {0} C", mFields(1))
                End Try
                ' Slots 2 and 3 are copied only when there are at least four tokens; otherwise any
                ' slots that exist stay Nothing.
                If mFieldCount >= 3 Then
                    mFields(2) = fields(2)
                    mFields(3) = fields(3)
                End If
                Exit Select

            Case "X"
                mStatusString = "Stored Diff Bal set up"

                ' Same fixed-width layout as P lines, extended to slot 24 with the same columns as
                ' M lines, so the line must reach index 77. No status lookup is done.
                mFieldCount = 24

                ReDim mFields(mFieldCount)
                mFields(0) = aLineTypeChar

                mFields(1) = mString.Substring(1, 2)
                mFields(2) = mString.Substring(3, 2)
                mFields(3) = mString.Substring(5, 2)
                mFields(4) = mString.Substring(7, 2)
                mFields(5) = mString.Substring(9, 2)
                mFields(6) = mString.Substring(11, 2)
                mFields(7) = mString.Substring(13, 5)
                mFields(8) = mString.Substring(18, 5)
                mFields(9) = mString.Substring(23, 4)
                mFields(10) = mString.Substring(27, 3)
                mFields(11) = mString.Substring(30, 5)
                mFields(12) = mString.Substring(35, 3)
                mFields(13) = mString.Substring(38, 3)
                mFields(14) = mString.Substring(41, 4)
                mFields(15) = mString.Substring(45, 4)
                mFields(16) = mString.Substring(49, 4)
                mFields(17) = mString.Substring(53, 4)
                mFields(18) = mString.Substring(57, 4)
                mFields(19) = mString.Substring(61, 4)
                mFields(20) = mString.Substring(65, 4)
                mFields(21) = mString.Substring(69, 2)
                mFields(22) = mString.Substring(71, 1)
                mFields(23) = mString.Substring(72, 3)
                mFields(24) = mString.Substring(75, 3)

                Exit Select

            Case "Y"
                mFieldCount = 1

                ReDim mFields(mFieldCount)
                mFields(0) = aLineTypeChar
                Dim diffBal As Double = 0
                Try
                    ' Reads the five characters at indexes 2 to 6; "Z 01234" would give 1234. A
                    ' short line or non-numeric text is swallowed by the empty Catch and leaves 0.
                    diffBal = Double.Parse(mString.Substring(2, 5))
                Catch ex As Exception
                End Try
                ' "F0" drops the decimals, so the text is a whole number.
                mFields(1) = diffBal.ToString("F0")
                mStatusString = "Diff Balance: " & mFields(1)
                Exit Select
            Case "Z"
                mFieldCount = 1

                ReDim mFields(mFieldCount)
                mFields(0) = aLineTypeChar
                Dim zeroVal As Double = 0
                Try
                    ' Uses the same five-character window and the same fallback to 0 as Y lines.
                    zeroVal = Double.Parse(mString.Substring(2, 5))
                Catch ex As Exception
                End Try
                mFields(1) = zeroVal.ToString("F0")
                mStatusString = "Zero: " & mFields(1)
                Exit Select
            Case "+", "-"
                mStatusString = "Max C determination."
                Dim fields() As String = mString.Split(",")
                mFieldCount = fields.GetLength(0)

                ReDim mFields(mFieldCount + 1)

                ' The sign is not used as the type: slot 0 gets "@", and every token moves up one
                ' slot, so "+12,34" gives "@", "+12", "34" and a final Nothing.
                mFields(0) = "@"
                For i As Double = 1 To mFieldCount
                    mFields(i) = fields(i - 1)
                Next i
                Exit Select
            Case "v"
                ' The array is fixed at slots 0 to 10 whatever the token count; token i goes to
                ' slot i, and slot 0 is replaced by "v".
                mFieldCount = 10
                ReDim mFields(mFieldCount)
                mFields(0) = aLineTypeChar
                Dim fields() As String = mString.Split(",")
                For i As Double = 1 To fields.Length - 1
                    mFields(i) = fields(i)
                Next i
                mStatusString = "Module versions"
                Exit Select
            Case Else
                ' The unknown character is still stored in slot 0 of the initial one-slot array.
                mStatusString = "ERR: Unknown line type: " & aLineTypeChar
                mFields(0) = aLineTypeChar

        End Select

    End Sub

    ''' <summary>
    ''' B1 and B2 use it as a minimum-length check before reading slots. Its meaning depends on the
    ''' line type, as described at mFieldCount.
    ''' </summary>
    Public ReadOnly Property FieldCount() As Double
        Get
            Return mFieldCount
        End Get
    End Property

    ''' <summary>
    ''' Being the default property, it lets p(2) stand for p.Fields(2). The Double index is
    ''' converted to an Integer, and an index beyond this line's array throws
    ''' IndexOutOfRangeException.
    ''' </summary>
    Default Public ReadOnly Property Fields(ByVal index As Double) As String
        Get
            Return mFields(index)
        End Get
    End Property

    ' Named slots: eScanMode is an E line's code, eParF the M column that carries PAR.
    Public Enum EFields
        eScanMode = 1
        eParF = 16
    End Enum

    ''' <summary>
    ''' The named slots only have a meaning for the line types in the enum comment; an E line has
    ''' only slots 0 and 1, so FieldVal(eParF) on it throws.
    ''' </summary>
    Public ReadOnly Property FieldVal(ByVal aField As EFields) As String
        Get
            Return mFields(aField)
        End Get
    End Property

    ''' <summary>
    ''' Writable, so callers can replace the text built by the constructor.
    ''' </summary>
    Public Property StatusString() As String
        Get
            Return mStatusString
        End Get
        Set(ByVal Value As String)
            mStatusString = Value
        End Set
    End Property
    Public Property StatusCode() As Integer
        Get
            Return mStatusCode
        End Get
        Set(ByVal Value As Integer)
            mStatusCode = Value
        End Set
    End Property

    ''' <summary>
    ''' Maps a two-character M line status code to text. "00" returns a single space, and codes that
    ''' are not listed fall through to Case Else.
    ''' </summary>
    Private Function StatusCodetoString(ByVal aString As String) As String
        Dim returnString As String = ""
        Select Case aString
            Case "00"
                returnString = " "
                Exit Select
            Case "01"
                returnString = kS01
                Exit Select
            Case "02"
                returnString = kS02
                Exit Select
            Case "10"
                returnString = kS10
                Exit Select
            Case "20"
                returnString = kS20
                Exit Select
            Case "50"
                returnString = kS50
                Exit Select
            Case "51"
                returnString = kS51
                Exit Select
            Case "63"
                returnString = kS63
                Exit Select
            Case "64"
                returnString = kS64
                Exit Select
            Case "65"
                returnString = kS65
                Exit Select
            Case "72"
                returnString = kS72
                Exit Select
            Case "73"
                returnString = kS73
                Exit Select
            Case "74"
                returnString = kS74
                Exit Select
            Case "75"
                returnString = kS75
                Exit Select
            Case "76"
                returnString = kS76
                Exit Select
            Case "80"
                returnString = kS80
                Exit Select
            Case "81"
                returnString = kS81
                Exit Select
            Case "84"
                returnString = kS84
                Exit Select
            Case "85"
                returnString = kS85
                Exit Select
            Case "86"
                returnString = kS86
                Exit Select
            Case "87"
                returnString = kS87
                Exit Select
            Case "91"
                returnString = kS91
                Exit Select
            Case "94"
                returnString = kS94
                Exit Select
            Case "95"
                returnString = kS95
                Exit Select
            Case "96"
                returnString = kS96
                Exit Select
            Case "97"
                returnString = kS97
                Exit Select
            Case "98"
                returnString = kS98
                Exit Select
            Case "99"
                returnString = kS99
                Exit Select

            Case Else
                ' For example, "42" returns "Status code =42" (with no space after the equals
                ' sign).
                returnString = "Status code =" & aString
                Exit Select
        End Select
        Return returnString
    End Function
End Class

''' <summary>
''' Typed view of a B line: the base constructor splits the text, then slots 2 to 6 are parsed. Slot
''' 1 is not checked, so it is up to the caller to use this class only for the matching line.
''' </summary>
Public Class CirasTxPacketB1
    Inherits CirasTxPacket

    Private mZtype As Double
    Private mAvlimit As Double
    Private mSampleFlow As Double
    Private mPumpOn As Boolean
    Private mRecordTime As Double
    Public Sub New(ByVal aString As String, ByVal aDT As DateTime)
        MyBase.New(aString, aDT)
        ' FieldCount 7 means six comma tokens, which fill slots 2 to 6. Below that, the line is
        ' only logged and the values stay at 0 or False. Double.Parse throws FormatException on
        ' non-numeric text, and that exception leaves the constructor.
        If Me.FieldCount >= 7 Then
            mZtype = Double.Parse(Me(2))
            mAvlimit = Double.Parse(Me(3))
            mSampleFlow = Double.Parse(Me(4))
            ' Any non-zero number counts as on: "0" or "0.0" means off, and "1" means on.
            If Double.Parse(Me(5)) = 0 Then
                mPumpOn = False
            Else
                mPumpOn = True
            End If
            mRecordTime = Double.Parse(Me(6))
        Else
            LogFile.DebugLogWriteLine("Bad B1 line Rxed", Globals.ETrace.eShowErrors)
        End If
    End Sub

    Public ReadOnly Property ZType() As Double
        Get
            Return mZtype
        End Get
    End Property

    Public ReadOnly Property AVLimit() As Double
        Get
            Return mAvlimit
        End Get
    End Property

    Public ReadOnly Property SampleFlow() As Double
        Get
            Return mSampleFlow
        End Get
    End Property

    Public ReadOnly Property PumpOn() As Boolean
        Get
            Return mPumpOn
        End Get
    End Property

    Public ReadOnly Property RecordTime() As Double
        Get
            Return mRecordTime
        End Get
    End Property
End Class

''' <summary>
''' Typed view of a B line that holds probe settings. It follows the same pattern as
''' CirasTxPacketB1, with Double.Parse failures leaving the constructor.
''' </summary>
Public Class CirasTxPacketB2
    Inherits CirasTxPacket

    Private mProbeType As Double
    Private mPlcPresent As Boolean
    Private mLeafTpCal As Double
    Private mTransFactor As Double
    Private mBoundaryLayerResistance As Double
    Private mParType As Double
    Private mLightType As Double
    Private mRsFract As Double

    Public Sub New(ByVal aString As String, ByVal aDT As DateTime)
        MyBase.New(aString, aDT)
        ' Slots 2 to 9 carry the probe settings. A count below 10 is only logged, which leaves
        ' every setting at 0 or False.
        If Me.FieldCount >= 10 Then
            mProbeType = Double.Parse(Me(2))
            ' Like PumpOn, any non-zero value counts as present.
            If Double.Parse(Me(3)) = 0 Then
                mPlcPresent = False
            Else
                mPlcPresent = True
            End If
            mLeafTpCal = Double.Parse(Me(4))
            mTransFactor = Double.Parse(Me(5))
            mBoundaryLayerResistance = Double.Parse(Me(6))
            mParType = Double.Parse(Me(7))
            mLightType = Double.Parse(Me(8))
            mRsFract = Double.Parse(Me(9))
        Else
            LogFile.DebugLogWriteLine("Bad B2 line Rxed", Globals.ETrace.eShowErrors)
        End If
    End Sub

    Public ReadOnly Property ProbeType() As Double
        Get
            Return mProbeType
        End Get
    End Property

    Public ReadOnly Property PlcPresent() As Boolean
        Get
            Return mPlcPresent
        End Get
    End Property

    Public ReadOnly Property LeafTpCal() As Double
        Get
            Return mLeafTpCal
        End Get
    End Property

    Public ReadOnly Property TransFactor() As Double
        Get
            Return mTransFactor
        End Get
    End Property

    Public ReadOnly Property BoundaryLayerResistance() As Double
        Get
            Return mBoundaryLayerResistance
        End Get
    End Property

    Public ReadOnly Property ParType() As Double
        Get
            Return mParType
        End Get
    End Property

    Public ReadOnly Property LightType() As Double
        Get
            Return mLightType
        End Get
    End Property

    Public ReadOnly Property RsFract() As Double
        Get
            Return mRsFract
        End Get
    End Property
End Class
