''' <summary>
''' Builds a data file of self-closing Ciras3DataRecord lines inside one root element.
''' OpenDataFileAscii creates the file with the XML declaration and an empty root. Each Append
''' function reopens the file, seeks back over the closing root tag, writes one or more record lines
''' and then writes the closing tag again. The private BuildCols helpers fill each line's attributes
''' from shared module state: gLiveData, gUVN_Y1 names, the persistent and transient settings, the
''' validity flags and gStatus, chosen by record type and accessory id. Queued raw samples in
''' gCfmRawQ are written in two passes, one before an m-type record and one after it, linked through
''' gCfmCalcedTS and gCfmSavePostData. Every writing function opens and closes its own FileStream,
''' so OpenDataFileAscii must run before any append, and a caught failure in any of them clears
''' gRecording.
''' </summary>
Module XmlFile

    ''' <summary>
    ''' Every attribute value written by this module is wrapped in this double quote. Only the
    ''' Comment value is passed through SecurityElement.Escape, which turns quotes, ampersands and
    ''' angle brackets into entities.
    ''' </summary>
    Private Const ccQ As Char = Chr(34) '"

    '**********************************************************************
    '*
    '*             Sub:    OpenDataFileAscii
    '*
    '*******************************************************************
    Public Function OpenDataFileAscii() As Boolean
        ' Creates or truncates the data file and writes the declaration and an empty root element,
        ' so the file is a complete document before any record is added. Returns True on success.
        ' On any exception it returns False and clears gRecording. The appends that follow depend
        ' on the closing root tag being the file's last line.
        Dim retValue As Boolean = True
        Dim aStrmWrtr As IO.StreamWriter 'used to write text file
        Dim aLine As String = ""
        ' Capacity 50 is only a starting size; the builder grows if the declaration is longer.
        Dim aStrBldr As New Text.StringBuilder(50)

        Try

            ' Path and name are joined by plain concatenation, and nothing inserts a separator
            ' between them.
            DebugLogWriteLineTS("Recording to file:" & gDataFilePath & gDataFileName, ETrace.eShowInfo)
            ' FileMode.Create replaces an existing file of that name, so reusing a name discards
            ' its earlier records. The stream is kept in the shared gDataFileStream so the Finally
            ' block can close it.
            gDataFileStream = New IO.FileStream(gDataFilePath & gDataFileName, IO.FileMode.Create)
            ' No encoding is passed, so StreamWriter writes UTF-8 without a byte-order mark, which
            ' agrees with the declaration below. CR LF is set explicitly because the appends count
            ' the closing-tag line as ending in exactly these two bytes.
            aStrmWrtr = New IO.StreamWriter(gDataFileStream) With {.NewLine = vbCrLf}
            ' The writer itself is never flushed or closed; only the FileStream is closed in
            ' Finally. AutoFlush pushes each WriteLine through to the stream at once, which is
            ' what gets the text into the file before that close.
            aStrmWrtr.AutoFlush = True

            'write the required beginning xml  line
            aStrBldr.Append("<?xml version=").Append(ccQ).Append("1.0").Append(ccQ)
            aStrBldr.Append(" encoding=").Append(ccQ).Append("utf-8").Append(ccQ).Append(" ?>")
            ' The declaration stays the first line for the life of the file, since the appends
            ' only overwrite bytes at the end.
            aStrmWrtr.WriteLine(aStrBldr.ToString)

            'write out the start of the data file
            aLine = "<PelreZoCiras3>"
            ' The opening and closing tags go on separate lines so that the closing tag is a line
            ' of its own at the very end, the form every append seeks back over.
            aStrmWrtr.WriteLine(aLine)
            aLine = "</PelreZoCiras3>"
            aStrmWrtr.WriteLine(aLine)
            ' Set only after every write above has succeeded; the Catch path leaves it False.
            gRecording = True
            ' Counter is reset for the new file; no function in this module increments it.
            gDataRecordsAppended = 0

        Catch ex As Exception
            retValue = False
            gRecording = False
            ' Only the message is logged; the caller learns of the failure through the False
            ' return.
            DebugLogWriteLine("OpenDataFileAscii: Exception  " & ex.Message, ETrace.eShowErrors)
        Finally
            ' The file is closed straight after creation and reopened by each append, so it is not
            ' held open between records. The Nothing test covers the case where no stream has ever
            ' been assigned.
            If Not gDataFileStream Is Nothing Then
                gDataFileStream.Close()
            End If
        End Try

        Return retValue

    End Function

    '**********************************************************************
    '*
    '*             Function:     AppendDataRecordAscii
    '*
    '*           Remarks:        Appends one record to the data file
    '*
    '*         Parameters:       Data record
    '*
    '*             Returns:      True/False
    '*
    '*           Date Written:   October 22, 2004
    '*
    '*******************************************************************
    Public Function AppendDataRecordAscii(ByVal aRecord As CirasRecordData) As Boolean
        ' Adds one record line at the end of the data file and puts the closing root tag back
        ' after it. When SaveRawCfm is set and the record type is m2, m3, m4, m5, m8 or m9, the
        ' queued raw samples are first written ahead of the record as m1 lines. Returns False and
        ' clears gRecording on any exception, including the file no longer being there.
        Dim retValue As Boolean = True
        Dim aStrmWrtr As IO.StreamWriter 'used to write text file
        Dim aSB As Text.StringBuilder 'used to build the data to be written to the csv
        Dim aLine As String = ""
        Dim rawTs As DateTime
        Dim i As Integer
        Dim savedStatus As String

        Try
            ' FileMode.Open needs the file to exist, so OpenDataFileAscii must have created it; a
            ' missing file throws into the Catch.
            gDataFileStream = New IO.FileStream(gDataFilePath & gDataFileName, IO.FileMode.Open)
            aStrmWrtr = New IO.StreamWriter(gDataFileStream) With {.NewLine = vbCrLf}
            ' As in OpenDataFileAscii, AutoFlush is what moves the text into the file, since only
            ' the FileStream is closed later.
            aStrmWrtr.AutoFlush = True
            ' "</PelreZoCiras3>" is 16 bytes, and WriteLine adds a 2-byte CR LF, so the tag line
            ' is 18 bytes. Seeking back 20 therefore also steps over the line break before the
            ' tag. Writing starts there and overwrites those 20 bytes. Every write that follows is
            ' a record line plus the tag line, which is well over 20 bytes, so nothing of the old
            ' tag survives. This only holds while the file ends with exactly that tag line.
            aStrmWrtr.BaseStream.Seek(-20, IO.SeekOrigin.End)

            'if we are rec M records then we also save our raw data queue
            If gPersistantSettings.SaveRawCfm Then
                ' Only these measurement types trigger the raw dump. m1 is the type given to the
                ' raw lines themselves and never matches here.
                Select Case aRecord.RecType
                    Case "m2", "m3", "m4", "m5", "m8", "m9"
                        ' gStatus is swapped because the column builders copy gStatus into each
                        ' line's Status attribute. Every raw line therefore carries Status="raw
                        ' F", and the record line after the loop carries the restored value.
                        savedStatus = gStatus
                        gStatus = "raw F"
                        ' Marks that raw samples collected after this record are still to be
                        ' written; AppendPostRawDataAscii clears it once it has written them.
                        gCfmSavePostData = True
                        ' Kept so AppendPostRawDataAscii can stamp its lines starting 0.1 s after
                        ' this record.
                        gCfmCalcedTS = aRecord.RecDT

                        ' Raw samples are stamped 0.1 s apart, ending just before the record.
                        ' Example: with 5 samples queued and RecDT at 12:00:00.0, rawTs starts at
                        ' 11:59:59.5 and the lines get .5, .6, .7, .8 and .9, the last one 0.1 s
                        ' before the record.
                        rawTs = aRecord.RecDT.AddSeconds(gCfmRawQ.Count * -0.1)
                        ' The upper bound is evaluated once when the loop starts, so dequeuing
                        ' inside the loop does not shorten it; the loop runs once per sample
                        ' queued at that moment. An empty queue gives 0 To -1 and writes no lines.
                        For i = 0 To gCfmRawQ.Count - 1
                            ' A fresh builder is made for each line; 700 is only a starting
                            ' capacity.
                            aSB = New Text.StringBuilder(700)
                            aSB.Append("<Ciras3DataRecord").Append(" RecType=").Append(ccQ).Append("m1").Append(ccQ)
                            ' ToOADate gives days since 30 December 1899 as a Double, with the
                            ' time of day as the fraction, the serial form spreadsheets read as a
                            ' date-time. ToString uses the current culture's decimal separator.
                            aSB.Append(" ExcelTime=").Append(ccQ).Append(rawTs.ToOADate.ToString).Append(ccQ)
                            ' gComments decides whether the current comment text is written. The
                            ' Comment attribute is present either way and is empty when comments
                            ' are off.
                            If gComments Then
                                aSB.Append(" Comment=").Append(ccQ).Append(Security.SecurityElement.Escape(gCommentValue)).Append(ccQ)
                            Else
                                aSB.Append(" Comment=").Append(ccQ).Append("").Append(ccQ)
                            End If

                            ' The three CFM ids use the F-then-CF layout and any other id uses the
                            ' M-then-F layout. This is the same split BuildCols makes for the
                            ' m-type record, so the raw lines and the record that follows carry
                            ' the same attributes in the same order.
                            If (gPersistantSettings.AccessoryId = CirasLcsSettings.EAccId.e18CFM) Then
                                Call BuildColsRawCF(aSB, gCfmRawQ.Dequeue())
                            ElseIf (gPersistantSettings.AccessoryId = CirasLcsSettings.EAccId.e18x25CFM) Then
                                Call BuildColsRawCF(aSB, gCfmRawQ.Dequeue())
                            ElseIf (gPersistantSettings.AccessoryId = CirasLcsSettings.EAccId.e7x25CFM) Then
                                Call BuildColsRawCF(aSB, gCfmRawQ.Dequeue())
                            Else
                                ' Dequeue removes each sample as it is written, so the samples
                                ' present at loop start are used up by the loop.
                                Call BuildColsRawF(aSB, gCfmRawQ.Dequeue())
                            End If

                            ' Each record is one self-closing element on a single line, with all
                            ' of its values as attributes.
                            aSB.Append(" />")

                            aStrmWrtr.WriteLine(aSB.ToString)
                            ' Steps 0.1 s per sample, as in the example at the start of the loop.
                            rawTs = rawTs.AddSeconds(0.1)

                        Next i
                        ' Restores the status saved before the loop, so the record line below uses
                        ' it.
                        gStatus = savedStatus
                End Select
            End If
            ' For an R record with one of the three CFM ids nothing is written. The stream has
            ' only been positioned by the seek, so the file is left unchanged. Every other
            ' combination of type and accessory goes to the Else branch.
            If aRecord.RecType = "R" And gPersistantSettings.AccessoryId = CirasLcsSettings.EAccId.e18CFM Then
            ElseIf aRecord.RecType = "R" And gPersistantSettings.AccessoryId = CirasLcsSettings.EAccId.e18x25CFM Then
            ElseIf aRecord.RecType = "R" And gPersistantSettings.AccessoryId = CirasLcsSettings.EAccId.e7x25CFM Then
            Else

                'node Start
                aSB = New Text.StringBuilder(700)
                ' Each record line starts with RecType, ExcelTime and Comment, followed by the
                ' columns BuildCols picks for the type and accessory.
                aSB.Append("<Ciras3DataRecord").Append(" RecType=").Append(ccQ).Append(aRecord.RecType).Append(ccQ)
                aSB.Append(" ExcelTime=").Append(ccQ).Append(aRecord.RecDT.ToOADate.ToString).Append(ccQ)
                If gComments Then
                    aSB.Append(" Comment=").Append(ccQ).Append(Security.SecurityElement.Escape(gCommentValue)).Append(ccQ)
                Else
                    aSB.Append(" Comment=").Append(ccQ).Append("").Append(ccQ)
                End If
                ' aRecord supplies only the type here. The column values come from the shared live
                ' data and settings as they stand at the moment of the call.
                BuildCols(aSB, aRecord.RecType)
                aSB.Append(" />")
                ' WriteLine appends the CR LF that the next append's byte count assumes.
                aStrmWrtr.WriteLine(aSB.ToString)

                'write out the end of the data file
                aLine = "</PelreZoCiras3>"
                ' Rewriting the closing tag restores the ending that the next append's 20-byte
                ' seek relies on.
                aStrmWrtr.WriteLine(aLine)

            End If

        Catch ex As Exception
            retValue = False
            ' Any failure stops recording, and the caller sees False.
            gRecording = False
            DebugLogWriteLine("AppendDataRecordAscii: Exception  " & ex.Message, ETrace.eShowErrors)
        Finally
            If Not gDataFileStream Is Nothing Then
                ' The FileStream is closed even after an exception, which releases the file handle
                ' before the next append opens it.
                gDataFileStream.Close()
            End If
        End Try

        Return retValue

    End Function


    '*******************************************************************
    '*
    '*             Function:     AppendPostRawDataAscii
    '*
    '*           Remarks:        Appends one record to the data file
    '*
    '*         Parameters:       Data record
    '*
    '*             Returns:      True/False
    '*
    '*******************************************************************
    Public Function AppendPostRawDataAscii() As Boolean
        ' Writes the raw samples queued after the last m-type record as m1 lines, then puts the
        ' closing root tag back. Its timestamps continue from gCfmCalcedTS, which only
        ' AppendDataRecordAscii sets, so the times are consistent only after such a record. On
        ' success it clears gCfmSavePostData. It does not check SaveRawCfm or gCfmSavePostData
        ' itself.
        Dim retValue As Boolean = True
        Dim aStrmWrtr As IO.StreamWriter 'used to write text file
        Dim aSB As Text.StringBuilder 'used to build the data to be written to the csv
        Dim aLine As String = ""
        Dim rawTs As DateTime
        Dim i As Integer
        Dim savedStatus As String

        Try
            ' FileMode.Open: the file must already exist, or the call throws into the Catch.
            gDataFileStream = New IO.FileStream(gDataFilePath & gDataFileName, IO.FileMode.Open)
            aStrmWrtr = New IO.StreamWriter(gDataFileStream) With {.NewLine = vbCrLf}
            aStrmWrtr.AutoFlush = True
            ' Same rewind over the closing-tag line as in AppendDataRecordAscii.
            aStrmWrtr.BaseStream.Seek(-20, IO.SeekOrigin.End)

            ' The first line is stamped 0.1 s after the record. Example: a record at 12:00:00.0
            ' with 3 samples queued gives 12:00:00.1, .2 and .3.
            rawTs = gCfmCalcedTS.AddSeconds(0.1)
            savedStatus = gStatus
            ' The Status attribute of these lines reads raw F; the saved value is put back after
            ' the loop.
            gStatus = "raw F"

            ' The bound is fixed at loop start, as in AppendDataRecordAscii. With an empty queue
            ' no m1 lines are written, but the closing tag is still rewritten and gCfmSavePostData
            ' is still cleared.
            For i = 0 To gCfmRawQ.Count - 1
                aSB = New Text.StringBuilder(700)
                aSB.Append("<Ciras3DataRecord").Append(" RecType=").Append(ccQ).Append("m1").Append(ccQ)
                aSB.Append(" ExcelTime=").Append(ccQ).Append(rawTs.ToOADate.ToString).Append(ccQ)
                If gComments Then
                    aSB.Append(" Comment=").Append(ccQ).Append(Security.SecurityElement.Escape(gCommentValue)).Append(ccQ)
                Else
                    aSB.Append(" Comment=").Append(ccQ).Append("").Append(ccQ)
                End If

                ' Uses the same accessory split as the lines written before the record, so both
                ' passes have an identical layout.
                If (gPersistantSettings.AccessoryId = CirasLcsSettings.EAccId.e18CFM) Then
                    Call BuildColsRawCF(aSB, gCfmRawQ.Dequeue())
                ElseIf (gPersistantSettings.AccessoryId = CirasLcsSettings.EAccId.e18x25CFM) Then
                    Call BuildColsRawCF(aSB, gCfmRawQ.Dequeue())
                ElseIf (gPersistantSettings.AccessoryId = CirasLcsSettings.EAccId.e7x25CFM) Then
                    Call BuildColsRawCF(aSB, gCfmRawQ.Dequeue())
                Else
                    Call BuildColsRawF(aSB, gCfmRawQ.Dequeue())
                End If

                aSB.Append(" />")

                aStrmWrtr.WriteLine(aSB.ToString)
                rawTs = rawTs.AddSeconds(0.1)

            Next i

            'write out the end of the data file
            aLine = "</PelreZoCiras3>"
            ' Written once after all raw lines, which restores the file's ending.
            aStrmWrtr.WriteLine(aLine)
            gStatus = savedStatus
            ' Cleared only on the success path; an exception leaves it as it was.
            gCfmSavePostData = False

        Catch ex As Exception
            retValue = False
            gRecording = False
            DebugLogWriteLine("AppendPostRawDataAscii: Exception  " & ex.Message, ETrace.eShowErrors)
        Finally
            If Not gDataFileStream Is Nothing Then
                gDataFileStream.Close()
            End If
        End Try

        Return retValue

    End Function

    '*******************************************************************
    '*
    '*             Function:     AppendCfmErrorAscii
    '*
    '*           Remarks:        Appends error to data file
    '*                              file:
    '*         Parameters:       None
    '*
    '*             Returns:      True/False
    '*
    '*           Date Written:   Oct 22/2004
    '*
    '*******************************************************************
    Public Function AppendCfmErrorAscii() As Boolean
        ' Appends one E record with every value attribute empty and each Status attribute reading
        ' CFM-3 failed. It is stamped with the current clock time rather than a record time, and
        ' it puts the closing tag back like the other appends.
        Dim retValue As Boolean = True
        Dim aStrmWrtr As IO.StreamWriter 'used to write text file
        Dim aSB As Text.StringBuilder 'used to build the data to be written to the csv
        Dim tmpStatus As String
        Dim aLine As String = ""

        Try
            ' FileMode.Open: the data file must already exist.
            gDataFileStream = New System.IO.FileStream(gDataFilePath & gDataFileName, System.IO.FileMode.Open)
            aStrmWrtr = New System.IO.StreamWriter(gDataFileStream) With {.NewLine = vbCrLf}
            aStrmWrtr.AutoFlush = True
            ' Same 20-byte rewind as in AppendDataRecordAscii.
            aStrmWrtr.BaseStream.Seek(-20, System.IO.SeekOrigin.End)

            'node Start
            aSB = New Text.StringBuilder(700)
            aSB.Append("<Ciras3DataRecord").Append(" RecType=").Append(ccQ).Append("E").Append(ccQ)
            ' Now is the local clock at the moment of writing, converted to the same serial-date
            ' form as the other lines.
            aSB.Append(" ExcelTime=").Append(ccQ).Append(Now.ToOADate.ToString).Append(ccQ)
            If gComments Then
                aSB.Append(" Comment=").Append(ccQ).Append(Security.SecurityElement.Escape(gCommentValue)).Append(ccQ)
            Else
                aSB.Append(" Comment=").Append(ccQ).Append("").Append(ccQ)
            End If

            tmpStatus = gStatus
            ' Set before the column builders run, because they copy gStatus into Status; the saved
            ' value is restored right after the line is written.
            gStatus = "CFM-3 failed"

            ' The CFM ids get the same F, Status, CF sequence that BuildCols writes for an m-type
            ' record, but with every value empty.
            If (gPersistantSettings.AccessoryId = CirasLcsSettings.EAccId.e18CFM) Then
                aSB.Append(" ").Append("F").Append("=")
                aSB.Append(ccQ).Append(ccQ)
                Call BuildColsF(aSB, False)
                aSB.Append(" Status=").Append(ccQ).Append(gStatus).Append(ccQ)
                Call BuildColsCF(aSB, False)
            ElseIf (gPersistantSettings.AccessoryId = CirasLcsSettings.EAccId.e18x25CFM) Then
                aSB.Append(" ").Append("F").Append("=")
                aSB.Append(ccQ).Append(ccQ)
                Call BuildColsF(aSB, False)
                aSB.Append(" Status=").Append(ccQ).Append(gStatus).Append(ccQ)
                Call BuildColsCF(aSB, False)
            ElseIf (gPersistantSettings.AccessoryId = CirasLcsSettings.EAccId.e7x25CFM) Then
                aSB.Append(" ").Append("F").Append("=")
                aSB.Append(ccQ).Append(ccQ)
                Call BuildColsF(aSB, False)
                aSB.Append(" Status=").Append(ccQ).Append(gStatus).Append(ccQ)
                Call BuildColsCF(aSB, False)
            Else
                'add the M cols
                Call BuildColsM(aSB, False)

                ' For other accessories, the BuildColsM call above supplies the Status attribute,
                ' then an empty F and blank F columns follow, matching the non-CFM m-type layout.
                ' With eAO, BuildColsM still fills the leaf temperature slot, because it turns
                ' population on for that slot.
                aSB.Append(" ").Append("F").Append("=")
                aSB.Append(ccQ).Append(ccQ)
                Call BuildColsF(aSB, False)
            End If

            aSB.Append(" />")
            aStrmWrtr.WriteLine(aSB.ToString)
            ' Restored before the closing tag, so later records carry the earlier status.
            gStatus = tmpStatus

            'write out the end of the data file
            aLine = "</PelreZoCiras3>"
            aStrmWrtr.WriteLine(aLine)

        Catch ex As Exception
            retValue = False
            gRecording = False
            DebugLogWriteLine("AppendCfmErrorAscii: Exception  " & ex.Message, ETrace.eShowErrors)
        Finally
            If Not gDataFileStream Is Nothing Then
                gDataFileStream.Close()
            End If
        End Try

        Return retValue

    End Function

    '**********************************************************************
    '*
    '*             Sub:    BuildCols
    '*
    '*******************************************************************
    Private Sub BuildCols(ByRef aSB As Text.StringBuilder, ByVal aRecType As String)

        ' Appends the value attributes for one record type. Types m2 to m5, m8 and m9 get F
        ' columns. M and R get columns chosen by accessory id. m1 and E get nothing, because their
        ' callers build their own columns. Any other type string matches no Case and adds nothing.
        Select Case aRecType
            Case "m2", "m3", "m4", "m5", "m8", "m9"
                ' For CFM ids: an empty F, filled F columns, Status, then CF columns filled from
                ' live data and settings. The explicit Status is needed because neither BuildColsF
                ' nor BuildColsCF writes one.
                If (gPersistantSettings.AccessoryId = CirasLcsSettings.EAccId.e18CFM) Then
                    aSB.Append(" ").Append("F").Append("=")
                    aSB.Append(ccQ).Append(ccQ)
                    Call BuildColsF(aSB, True)
                    aSB.Append(" Status=").Append(ccQ).Append(gStatus).Append(ccQ)
                    Call BuildColsCF(aSB, True)
                ElseIf (gPersistantSettings.AccessoryId = CirasLcsSettings.EAccId.e18x25CFM) Then
                    aSB.Append(" ").Append("F").Append("=")
                    aSB.Append(ccQ).Append(ccQ)
                    Call BuildColsF(aSB, True)
                    aSB.Append(" Status=").Append(ccQ).Append(gStatus).Append(ccQ)
                    Call BuildColsCF(aSB, True)
                ElseIf (gPersistantSettings.AccessoryId = CirasLcsSettings.EAccId.e7x25CFM) Then
                    aSB.Append(" ").Append("F").Append("=")
                    aSB.Append(ccQ).Append(ccQ)
                    Call BuildColsF(aSB, True)
                    aSB.Append(" Status=").Append(ccQ).Append(gStatus).Append(ccQ)
                    Call BuildColsCF(aSB, True)
                Else

                    ' For other accessories the M columns are written empty while the F columns
                    ' are filled, and BuildColsM also supplies Status. With eAO the leaf
                    ' temperature slot is still filled, since BuildColsM turns it on for that
                    ' accessory.
                    Call BuildColsM(aSB, False)
                    aSB.Append(" ").Append("F").Append("=")
                    aSB.Append(ccQ).Append(ccQ)
                    Call BuildColsF(aSB, True)
                End If

            Case "M", "R"
                ' The first matching Case wins, so any id from 500 to 599 takes BuildColsClosedM
                ' before the named cases below are tested.
                Select Case gPersistantSettings.AccessoryId
                    Case 500 To 599
                        Call BuildColsClosedM(aSB)
                    Case CirasLcsSettings.EAccId.eInsectChamber
                        Call BuildColsInsect(aSB)
                    ' These four ids get filled M columns followed by an empty F and blank F
                    ' columns.
                    Case CirasLcsSettings.EAccId.eCFM, CirasLcsSettings.EAccId.ePLC318CFM, CirasLcsSettings.EAccId.ePLC318x25CFM, CirasLcsSettings.EAccId.ePLC37x25CFM
                        Call BuildColsM(aSB, True)
                        aSB.Append(" ").Append("F").Append("=")
                        aSB.Append(ccQ).Append(ccQ)
                        Call BuildColsF(aSB, False)

                    Case Else
                        ' For an M record, the three CFM ids get no columns at all, leaving only
                        ' RecType, ExcelTime and Comment. R records with those ids never reach
                        ' here, because AppendDataRecordAscii skips them.
                        If Not (gPersistantSettings.AccessoryId = CirasLcsSettings.EAccId.e18CFM Or gPersistantSettings.AccessoryId = CirasLcsSettings.EAccId.e18x25CFM Or gPersistantSettings.AccessoryId = CirasLcsSettings.EAccId.e7x25CFM) Then
                            Call BuildColsM(aSB, True)
                        End If
                End Select
            ' m1 and E lines are built directly by the append functions, so nothing is added here.
            Case "m1"
            Case "E"
        End Select

    End Sub
    '**********************************************************************
    '*
    '*             Sub:    BuildColsClosedM
    '*
    '*******************************************************************
    Private Sub BuildColsClosedM(ByRef aSB As Text.StringBuilder)

        ' Writes a fixed attribute set for ids 500 to 599. Each attribute is named by
        ' gUVN_Y1(n).XmlName and valued from gLiveData(n, 0) with two decimals. Some slots are
        ' written empty for particular ids, and CO2Max, TimeMax, Tsurface and Status close the
        ' line. The order here is independent of BuildColsM.
        aSB.Append(" ").Append(gUVN_Y1(50).XmlName).Append("=")
        aSB.Append(ccQ).Append(gLiveData(50, 0).ToString("F2")).Append(ccQ) '(VPD_LEAF)

        aSB.Append(" ").Append(gUVN_Y1(2).XmlName).Append("=")
        aSB.Append(ccQ).Append(gLiveData(2, 0).ToString("F2")).Append(ccQ) '(CO2 Uncalib.)

        aSB.Append(" ").Append(gUVN_Y1(41).XmlName).Append("=")
        aSB.Append(ccQ).Append(gLiveData(41, 0).ToString("F2")).Append(ccQ) '(H20 Ambient)

        aSB.Append(" ").Append(gUVN_Y1(5).XmlName).Append("=")
        aSB.Append(ccQ).Append(gLiveData(5, 0).ToString("F2")).Append(ccQ) '%CO2O(ppm)

        aSB.Append(" ").Append(gUVN_Y1(49).XmlName).Append("=")
        aSB.Append(ccQ).Append(gLiveData(49, 0).ToString("F2")).Append(ccQ) '%CO2(ppm)

        ' Always written empty on this path, as is the gUVN_Y1(47) attribute below. The names are
        ' still written, so the attribute set does not change with the data.
        aSB.Append(" ").Append(gUVN_Y1(10).XmlName).Append("=")
        aSB.Append(ccQ).Append(ccQ) '(PAR Density)

        aSB.Append(" ").Append(gUVN_Y1(48).XmlName).Append("=")
        aSB.Append(ccQ).Append(gLiveData(48, 0).ToString("F2")).Append(ccQ) '(Surface T)

        aSB.Append(" ").Append(gUVN_Y1(47).XmlName).Append("=")
        aSB.Append(ccQ).Append(ccQ) '(Stomatal Conductance)

        aSB.Append(" ").Append(gUVN_Y1(12).XmlName).Append("=")
        ' SRC1, SRC1STP1 and SRC2 leave this value empty; the same three ids also blank slots 45,
        ' 46 and 19 below.
        Select Case gPersistantSettings.AccessoryId
            Case CirasLcsSettings.EAccId.eSRC1, CirasLcsSettings.EAccId.eSRC1STP1, CirasLcsSettings.EAccId.eSRC2
                aSB.Append(ccQ).Append(ccQ) '(Transpiration)
            Case Else
                aSB.Append(ccQ).Append(gLiveData(12, 0).ToString("F2")).Append(ccQ) '(Transpiration)
        End Select

        aSB.Append(" ").Append(gUVN_Y1(1).XmlName).Append("=")
        aSB.Append(ccQ).Append(gLiveData(1, 0).ToString("F2")).Append(ccQ) '(Leaf T)

        aSB.Append(" ").Append(gUVN_Y1(14).XmlName).Append("=")
        aSB.Append(ccQ).Append(gLiveData(14, 0).ToString("F2")).Append(ccQ) '(Air T)

        aSB.Append(" ").Append(gUVN_Y1(42).XmlName).Append("=")
        ' CPY4, CPY4STP1 and CPY5 leave slots 42, 43 and 44 empty, while every other id in the
        ' range writes the live value.
        Select Case gPersistantSettings.AccessoryId
            Case CirasLcsSettings.EAccId.eCPY4, CirasLcsSettings.EAccId.eCPY4STP1, CirasLcsSettings.EAccId.eCPY5
                aSB.Append(ccQ).Append(ccQ)
            Case Else
                aSB.Append(ccQ).Append(gLiveData(42, 0).ToString("F2")).Append(ccQ)
        End Select

        aSB.Append(" ").Append(gUVN_Y1(43).XmlName).Append("=")
        Select Case gPersistantSettings.AccessoryId
            Case CirasLcsSettings.EAccId.eCPY4, CirasLcsSettings.EAccId.eCPY4STP1, CirasLcsSettings.EAccId.eCPY5
                aSB.Append(ccQ).Append(ccQ)
            Case Else
                aSB.Append(ccQ).Append(gLiveData(43, 0).ToString("F2")).Append(ccQ)
        End Select

        aSB.Append(" ").Append(gUVN_Y1(44).XmlName).Append("=")
        Select Case gPersistantSettings.AccessoryId
            Case CirasLcsSettings.EAccId.eCPY4, CirasLcsSettings.EAccId.eCPY4STP1, CirasLcsSettings.EAccId.eCPY5
                aSB.Append(ccQ).Append(ccQ)
            Case Else
                aSB.Append(ccQ).Append(gLiveData(44, 0).ToString("F2")).Append(ccQ)
        End Select

        aSB.Append(" ").Append(gUVN_Y1(45).XmlName).Append("=")
        Select Case gPersistantSettings.AccessoryId
            Case CirasLcsSettings.EAccId.eSRC1, CirasLcsSettings.EAccId.eSRC1STP1, CirasLcsSettings.EAccId.eSRC2
                aSB.Append(ccQ).Append(ccQ)
            Case Else
                aSB.Append(ccQ).Append(gLiveData(45, 0).ToString("F2")).Append(ccQ)
        End Select

        aSB.Append(" ").Append(gUVN_Y1(46).XmlName).Append("=")
        Select Case gPersistantSettings.AccessoryId
            Case CirasLcsSettings.EAccId.eSRC1, CirasLcsSettings.EAccId.eSRC1STP1, CirasLcsSettings.EAccId.eSRC2
                aSB.Append(ccQ).Append(ccQ)
            Case Else
                aSB.Append(ccQ).Append(gLiveData(46, 0).ToString("F2")).Append(ccQ)
        End Select

        aSB.Append(" ").Append(gUVN_Y1(19).XmlName).Append("=")
        Select Case gPersistantSettings.AccessoryId
            Case CirasLcsSettings.EAccId.eSRC1, CirasLcsSettings.EAccId.eSRC1STP1, CirasLcsSettings.EAccId.eSRC2
                aSB.Append(ccQ).Append(ccQ) '(VPD_Air)
            Case Else
                aSB.Append(ccQ).Append(gLiveData(19, 0).ToString("F2")).Append(ccQ) '(VPD_Air)
        End Select

        ' CO2Max and TimeMax come from the persistent settings rather than live data, so every
        ' line repeats the configured values.
        aSB.Append(" ").Append("CO2Max").Append("=")
        aSB.Append(ccQ).Append(gPersistantSettings.MaxDeltaCO2.ToString("F2")).Append(ccQ)

        aSB.Append(" ").Append("TimeMax").Append("=")
        aSB.Append(ccQ).Append(gPersistantSettings.MaxDeltaTime.ToString("F2")).Append(ccQ)

        aSB.Append(" ").Append("Tsurface").Append("=")
        ' The Tsurface value comes from live slot 48 for CPY4, CPY4STP1, CPY5 and SRC2, and from
        ' the fixed setting for every other id. Slot 48 is also written earlier under its own
        ' gUVN_Y1 name.
        Select Case gPersistantSettings.AccessoryId
            Case CirasLcsSettings.EAccId.eCPY4, CirasLcsSettings.EAccId.eCPY4STP1, CirasLcsSettings.EAccId.eCPY5, CirasLcsSettings.EAccId.eSRC2
                aSB.Append(ccQ).Append(gLiveData(48, 0).ToString("F2")).Append(ccQ)
            Case Else
                aSB.Append(ccQ).Append(gPersistantSettings.TemperatureSurface.ToString("F2")).Append(ccQ)
        End Select

        ' This path ends with its own Status, so BuildCols adds none for it.
        aSB.Append(" Status=").Append(ccQ).Append(gStatus).Append(ccQ)
    End Sub
    '**********************************************************************
    '*
    '*             Sub:    BuildColsM
    '*
    '*******************************************************************
    Private Sub BuildColsM(ByRef aSB As Text.StringBuilder, ByVal aPopulate As Boolean)
        ' Writes the M columns. aPopulate chooses between live values and empty strings for the
        ' gLiveData slots. The LED, Aleaf, rb, StomataR, sensor, control and PLC attributes ignore
        ' it. The eAO id overrides aPopulate part way through, and the group ends with Status.
        Dim dblTmp As Double

        ' Slots 2 to 7 follow the caller's aPopulate for every accessory.
        aSB.Append(" ").Append(gUVN_Y1(2).XmlName).Append("=")
        If aPopulate Then
            aSB.Append(ccQ).Append(gLiveData(2, 0).ToString("F2")).Append(ccQ) '(CO2 Uncalib.)
        Else
            aSB.Append(ccQ).Append(ccQ)
        End If

        aSB.Append(" ").Append(gUVN_Y1(3).XmlName).Append("=")
        If aPopulate Then
            aSB.Append(ccQ).Append(gLiveData(3, 0).ToString("F2")).Append(ccQ) '%CO2I(ppm)
        Else
            aSB.Append(ccQ).Append(ccQ)
        End If

        aSB.Append(" ").Append(gUVN_Y1(4).XmlName).Append("=")
        If aPopulate Then
            aSB.Append(ccQ).Append(gLiveData(4, 0).ToString("F2")).Append(ccQ) '%CO2A(ppm)
        Else
            aSB.Append(ccQ).Append(ccQ)
        End If

        aSB.Append(" ").Append(gUVN_Y1(5).XmlName).Append("=")
        If aPopulate Then
            aSB.Append(ccQ).Append(gLiveData(5, 0).ToString("F2")).Append(ccQ) '%CO2O(ppm)
        Else
            aSB.Append(ccQ).Append(ccQ)
        End If

        aSB.Append(" ").Append(gUVN_Y1(6).XmlName).Append("=")
        If aPopulate Then
            aSB.Append(ccQ).Append(gLiveData(6, 0).ToString("F2")).Append(ccQ) '(%H2OP)
        Else
            aSB.Append(ccQ).Append(ccQ)
        End If

        aSB.Append(" ").Append(gUVN_Y1(7).XmlName).Append("=")
        If aPopulate Then
            aSB.Append(ccQ).Append(gLiveData(7, 0).ToString("F2")).Append(ccQ) '(%H2OI)
        Else
            aSB.Append(ccQ).Append(ccQ)
        End If

        ' aPopulate is ByVal, so these overrides change only the local copy. For eAO it is
        ' switched off for slots 12, 11, 10, 8, 9 and 13, switched on for slot 1, then off again
        ' from slot 14 onward. Example: eAO called with True fills only slots 2 to 7 and slot 1;
        ' called with False it still fills slot 1.
        If gPersistantSettings.AccessoryId = CirasLcsSettings.EAccId.eAO Then
            aPopulate = False
        End If

        aSB.Append(" ").Append(gUVN_Y1(12).XmlName).Append("=")
        If aPopulate Then
            aSB.Append(ccQ).Append(gLiveData(12, 0).ToString("F2")).Append(ccQ) '(Transpiration)
        Else
            aSB.Append(ccQ).Append(ccQ)
        End If

        aSB.Append(" ").Append(gUVN_Y1(11).XmlName).Append("=")
        If aPopulate Then
            aSB.Append(ccQ).Append(gLiveData(11, 0).ToString("F2")).Append(ccQ)
        Else
            aSB.Append(ccQ).Append(ccQ)
        End If

        ' The LED colour values are written only when the transient light mode is neither Ambient
        ' nor User; otherwise they are empty. This check ignores aPopulate. It reads the transient
        ' mode, while Lcontrol below writes the persistent one.
        If gTransientSettings.LightSourceMode = "Ambient" Or gTransientSettings.LightSourceMode = "User" Then
            aSB.Append(" Red=").Append(ccQ).Append("").Append(ccQ)
            aSB.Append(" Green=").Append(ccQ).Append("").Append(ccQ)
            aSB.Append(" Blue=").Append(ccQ).Append("").Append(ccQ)
            aSB.Append(" White=").Append(ccQ).Append("").Append(ccQ)
        Else
            aSB.Append(" Red=").Append(ccQ).Append(gTransientSettings.LEDRedValue.ToString("F1")).Append(ccQ)
            aSB.Append(" Green=").Append(ccQ).Append(gTransientSettings.LEDGreenValue.ToString("F1")).Append(ccQ)
            aSB.Append(" Blue=").Append(ccQ).Append(gTransientSettings.LEDBlueValue.ToString("F1")).Append(ccQ)
            aSB.Append(" White=").Append(ccQ).Append(gTransientSettings.LEDWhiteValue.ToString("F1")).Append(ccQ)
        End If

        aSB.Append(" ").Append(gUVN_Y1(10).XmlName).Append("=")
        If aPopulate Then
            aSB.Append(ccQ).Append(gLiveData(10, 0).ToString("F2")).Append(ccQ) '(PAR Density)
        Else
            aSB.Append(ccQ).Append(ccQ)
        End If

        aSB.Append(" ").Append(gUVN_Y1(8).XmlName).Append("=")
        If aPopulate Then
            aSB.Append(ccQ).Append(gLiveData(8, 0).ToString("F2")).Append(ccQ) '(Pressure A)
        Else
            aSB.Append(ccQ).Append(ccQ)
        End If

        aSB.Append(" ").Append(gUVN_Y1(9).XmlName).Append("=")
        If aPopulate Then
            aSB.Append(ccQ).Append(gLiveData(9, 0).ToString("F2")).Append(ccQ) '(Pressure I)
        Else
            aSB.Append(ccQ).Append(ccQ)
        End If

        ' Aleaf is written from the transient leaf area whatever aPopulate is, except for eAO,
        ' where it is empty.
        If gPersistantSettings.AccessoryId = CirasLcsSettings.EAccId.eAO Then
            aSB.Append(" Aleaf=").Append(ccQ).Append(ccQ)
        Else
            aSB.Append(" Aleaf=").Append(ccQ).Append(gTransientSettings.LeafArea.ToString("F2")).Append(ccQ) '(Leaf Area)
        End If

        aSB.Append(" ").Append(gUVN_Y1(13).XmlName).Append("=")
        If aPopulate Then
            aSB.Append(ccQ).Append(gLiveData(13, 0).ToString("F2")).Append(ccQ) '(Flow R)
        Else
            aSB.Append(ccQ).Append(ccQ)
        End If

        ' Turns population back on for eAO, for the leaf temperature slot only.
        If gPersistantSettings.AccessoryId = CirasLcsSettings.EAccId.eAO Then
            aPopulate = True
        End If

        aSB.Append(" ").Append(gUVN_Y1(1).XmlName).Append("=")
        If aPopulate Then
            aSB.Append(ccQ).Append(gLiveData(1, 0).ToString("F2")).Append(ccQ) '(Leaf T)
        Else
            aSB.Append(ccQ).Append(ccQ)
        End If

        ' Turns eAO off again for the remaining slots. Other accessories are unaffected by these
        ' three checks.
        If gPersistantSettings.AccessoryId = CirasLcsSettings.EAccId.eAO Then
            aPopulate = False
        End If

        aSB.Append(" ").Append(gUVN_Y1(14).XmlName).Append("=")
        If aPopulate Then
            aSB.Append(ccQ).Append(gLiveData(14, 0).ToString("F2")).Append(ccQ) '(Air T)
        Else
            aSB.Append(ccQ).Append(ccQ)
        End If

        aSB.Append(" ").Append(gUVN_Y1(16).XmlName).Append("=")
        If aPopulate Then
            aSB.Append(ccQ).Append(gLiveData(16, 0).ToString("F2")).Append(ccQ)
        Else
            aSB.Append(ccQ).Append(ccQ)
        End If

        aSB.Append(" ").Append(gUVN_Y1(18).XmlName).Append("=")
        If aPopulate Then
            aSB.Append(ccQ).Append(gLiveData(18, 0).ToString("F2")).Append(ccQ)
        Else
            aSB.Append(ccQ).Append(ccQ)
        End If

        aSB.Append(" ").Append(gUVN_Y1(20).XmlName).Append("=")
        If aPopulate Then
            aSB.Append(ccQ).Append(gLiveData(20, 0).ToString("F2")).Append(ccQ)
        Else
            aSB.Append(ccQ).Append(ccQ)
        End If

        aSB.Append(" ").Append(gUVN_Y1(15).XmlName).Append("=")
        If aPopulate Then
            aSB.Append(ccQ).Append(gLiveData(15, 0).ToString("F2")).Append(ccQ)
        Else
            aSB.Append(ccQ).Append(ccQ)
        End If

        aSB.Append(" ").Append(gUVN_Y1(17).XmlName).Append("=")
        If aPopulate Then
            aSB.Append(ccQ).Append(gLiveData(17, 0).ToString("F2")).Append(ccQ)
        Else
            aSB.Append(ccQ).Append(ccQ)
        End If

        aSB.Append(" ").Append(gUVN_Y1(19).XmlName).Append("=")
        If aPopulate Then
            aSB.Append(ccQ).Append(gLiveData(19, 0).ToString("F2")).Append(ccQ) '(VPD_Air)
        Else
            aSB.Append(ccQ).Append(ccQ)
        End If

        aSB.Append(" ").Append("rb").Append("=")
        ' rb, StomataR, Tsensor, Tcontrol and Lcontrol come from persistent settings and ignore
        ' aPopulate. For eAO all of them are written empty.
        If gPersistantSettings.AccessoryId = CirasLcsSettings.EAccId.eAO Then
            aSB.Append(ccQ).Append(ccQ)
        Else
            dblTmp = gPersistantSettings.BoundaryResistance
            aSB.Append(ccQ).Append(dblTmp.ToString("F2")).Append(ccQ)
        End If

        aSB.Append(" ").Append("StomataR").Append("=")
        If gPersistantSettings.AccessoryId = CirasLcsSettings.EAccId.eAO Then
            aSB.Append(ccQ).Append(ccQ) '(Stomata Resistance)
        Else
            dblTmp = gPersistantSettings.StomataPc
            aSB.Append(ccQ).Append(dblTmp.ToString("F2")).Append(ccQ) '(Stomata Resistance)
        End If

        aSB.Append(" ").Append("Tsensor").Append("=")
        If gPersistantSettings.AccessoryId = CirasLcsSettings.EAccId.eAO Then
            aSB.Append(ccQ).Append(ccQ)
        Else
            aSB.Append(ccQ).Append(gPersistantSettings.TpSensorXmlName).Append(ccQ)
        End If

        aSB.Append(" ").Append("Tcontrol").Append("=")
        If gPersistantSettings.AccessoryId = CirasLcsSettings.EAccId.eAO Then
            aSB.Append(ccQ).Append(ccQ)
        Else
            aSB.Append(ccQ).Append(gPersistantSettings.TpControlXmlName).Append(ccQ)
        End If

        aSB.Append(" ").Append("Lcontrol").Append("=")
        If gPersistantSettings.AccessoryId = CirasLcsSettings.EAccId.eAO Then
            aSB.Append(ccQ).Append(ccQ)
        Else
            aSB.Append(ccQ).Append(gPersistantSettings.LightSourceMode).Append(ccQ)
        End If

        aSB.Append(" ").Append("PLC").Append("=")
        ' PLC code by accessory id. The first matching Case wins, so an id in 600 to 699 gets P
        ' before the named ids are tested, and an id matched by no Case gets X. eCFM shares U with
        ' the PLC318, PLC318x25 and PLC37x25 ids.
        Select Case gPersistantSettings.AccessoryId
            Case CirasLcsSettings.EAccId.eAO
                aSB.Append(ccQ).Append("A").Append(ccQ)
            Case 600 To 699
                aSB.Append(ccQ).Append("P").Append(ccQ)
            Case CirasLcsSettings.EAccId.ePLC3N
                aSB.Append(ccQ).Append("N").Append(ccQ)
            Case CirasLcsSettings.EAccId.ePLC3C
                aSB.Append(ccQ).Append("C").Append(ccQ)
            Case CirasLcsSettings.EAccId.ePLC318, CirasLcsSettings.EAccId.ePLC318x25, CirasLcsSettings.EAccId.ePLC37x25
                aSB.Append(ccQ).Append("U").Append(ccQ)
            Case CirasLcsSettings.EAccId.ePLC318CFM, CirasLcsSettings.EAccId.ePLC318x25CFM, CirasLcsSettings.EAccId.ePLC37x25CFM
                aSB.Append(ccQ).Append("UF").Append(ccQ)
            Case CirasLcsSettings.EAccId.ePLC3B18, CirasLcsSettings.EAccId.ePLC3B18x25, CirasLcsSettings.EAccId.ePLC3B7x25
                aSB.Append(ccQ).Append("UB").Append(ccQ)
            Case CirasLcsSettings.EAccId.ePLC3B18CFM, CirasLcsSettings.EAccId.ePLC3B18x25CFM, CirasLcsSettings.EAccId.ePLC3B7x25CFM
                aSB.Append(ccQ).Append("UBF").Append(ccQ)
            Case CirasLcsSettings.EAccId.eCFM
                aSB.Append(ccQ).Append("U").Append(ccQ)
            Case CirasLcsSettings.EAccId.ePLC3WP
                aSB.Append(ccQ).Append("WP").Append(ccQ)
            Case Else
                aSB.Append(ccQ).Append("X").Append(ccQ)
        End Select

        ' Status closes the M group, so any F columns a caller adds afterwards come after it.
        aSB.Append(" Status=").Append(ccQ).Append(gStatus).Append(ccQ) '(status)

    End Sub

    '**********************************************************************
    '*
    '*             Sub:    BuildColsF
    '*
    '*******************************************************************
    Private Sub BuildColsF(ByRef aSB As Text.StringBuilder, ByVal aPopulate As Boolean)

        ' Writes the F columns. When aPopulate is False every one is empty. When it is True, each
        ' is filled only if its validity flags allow, so a value not yet available is written as
        ' an empty attribute rather than left out. Counts use no decimals and ratios use three.
        aSB.Append(" ").Append(gUVN_Y1(22).XmlName).Append("=")
        If aPopulate Then
            If gFvFmValid Then
                aSB.Append(ccQ).Append(gLiveData(22, 0).ToString("F0")).Append(ccQ) '(Fs)
            Else
                aSB.Append(ccQ).Append(ccQ)
            End If
        Else
            aSB.Append(ccQ).Append(ccQ)
        End If

        aSB.Append(" ").Append(gUVN_Y1(23).XmlName).Append("=")
        If aPopulate Then '(Fm)
            If gFvFmValid Then
                aSB.Append(ccQ).Append(gLiveData(23, 0).ToString("F0")).Append(ccQ)
            Else
                aSB.Append(ccQ).Append(ccQ)
            End If
        Else
            aSB.Append(ccQ).Append(ccQ)
        End If

        ' Fv is read from gFv instead of gLiveData; FvP below likewise comes from gFvP.
        aSB.Append(" ").Append("Fv").Append("=")
        If aPopulate Then
            If gFvFmValid Then
                aSB.Append(ccQ).Append(gFv.ToString("F0")).Append(ccQ) '(Fv)
            Else
                aSB.Append(ccQ).Append(ccQ)
            End If
        Else
            aSB.Append(ccQ).Append(ccQ)
        End If

        aSB.Append(" ").Append(gUVN_Y1(25).XmlName).Append("=")
        If aPopulate Then '(Fv/Fm)
            If gFvFmValid Then
                aSB.Append(ccQ).Append(gLiveData(25, 0).ToString("F3")).Append(ccQ)
            Else
                aSB.Append(ccQ).Append(ccQ)
            End If
        Else
            aSB.Append(ccQ).Append(ccQ)
        End If

        'FsP
        aSB.Append(" ").Append(gUVN_Y1(27).XmlName).Append("=")
        If aPopulate Then '(FsP)
            If gPSIIValid Then
                aSB.Append(ccQ).Append(gLiveData(27, 0).ToString("F0")).Append(ccQ)
            Else
                aSB.Append(ccQ).Append(ccQ)
            End If
        Else
            aSB.Append(ccQ).Append(ccQ)
        End If

        'FmP
        aSB.Append(" ").Append(gUVN_Y1(26).XmlName).Append("=")
        If aPopulate Then
            ' FmP is the one column that also accepts gFsValid, so it can be filled while FsP
            ' above is empty.
            If gPSIIValid Or gFsValid Then
                aSB.Append(ccQ).Append(gLiveData(26, 0).ToString("F0")).Append(ccQ)
            Else
                aSB.Append(ccQ).Append(ccQ)
            End If
        Else
            aSB.Append(ccQ).Append(ccQ)
        End If

        aSB.Append(" ").Append(gUVN_Y1(29).XmlName).Append("=")
        If aPopulate Then '(Fv/FmP)
            If gPSIIValid Then
                aSB.Append(ccQ).Append(gLiveData(29, 0).ToString("F3")).Append(ccQ)
            Else
                aSB.Append(ccQ).Append(ccQ)
            End If
        Else
            aSB.Append(ccQ).Append(ccQ)
        End If

        'FoP, or Calculated Fo
        aSB.Append(" ").Append(gUVN_Y1(30).XmlName).Append("=")
        If aPopulate Then
            ' Slot 30 has two sources, both read from the same slot. The first is taken when
            ' gFoPValid is set, and it does not need gPSIIValid. The second is taken when
            ' gPSIIValid and gFvFmValid both hold and gCalcFoPSet is set.
            If gFoPValid Then
                aSB.Append(ccQ).Append(gLiveData(30, 0).ToString("F0")).Append(ccQ) '(DETERMINED Fo)
            ElseIf gPSIIValid And gFvFmValid Then 'calculated Fo
                If gCalcFoPSet Then
                    aSB.Append(ccQ).Append(gLiveData(30, 0).ToString("F0")).Append(ccQ) '(CALCULATED FoP)
                Else
                    aSB.Append(ccQ).Append(ccQ)
                End If
            Else
                aSB.Append(ccQ).Append(ccQ)
            End If

        Else
            aSB.Append(ccQ).Append(ccQ)
        End If

        aSB.Append(" ").Append("FvP").Append("=")
        If aPopulate Then
            ' Unlike slot 30, the first path here also needs gPSIIValid. Slots 31 and 32 below use
            ' the same two paths.
            If gFoPValid And gPSIIValid Then
                aSB.Append(ccQ).Append(gFvP.ToString("F0")).Append(ccQ) '(DETERMINED FvP)
            ElseIf gPSIIValid And gFvFmValid Then 'calculated Fo
                If gCalcFoPSet Then
                    aSB.Append(ccQ).Append(gFvP.ToString("F0")).Append(ccQ) '(CALCULATED FvP)
                Else
                    aSB.Append(ccQ).Append(ccQ)
                End If
            Else
                aSB.Append(ccQ).Append(ccQ)
            End If

        Else
            aSB.Append(ccQ).Append(ccQ)
        End If

        aSB.Append(" ").Append(gUVN_Y1(31).XmlName).Append("=")
        If aPopulate Then
            If gFoPValid And gPSIIValid Then
                aSB.Append(ccQ).Append(gLiveData(31, 0).ToString("F3")).Append(ccQ)
            ElseIf gPSIIValid And gFvFmValid Then 'calculated Fo
                If gCalcFoPSet Then
                    aSB.Append(ccQ).Append(gLiveData(31, 0).ToString("F3")).Append(ccQ)
                Else
                    aSB.Append(ccQ).Append(ccQ)
                End If
            Else
                aSB.Append(ccQ).Append(ccQ)
            End If

        Else
            aSB.Append(ccQ).Append(ccQ)
        End If

        aSB.Append(" ").Append(gUVN_Y1(35).XmlName).Append("=")
        If aPopulate Then
            If gPSIIValid Then
                aSB.Append(ccQ).Append(gLiveData(35, 0).ToString("F3")).Append(ccQ)
            Else
                aSB.Append(ccQ).Append(ccQ)
            End If
        Else
            aSB.Append(ccQ).Append(ccQ)
        End If

        aSB.Append(" ").Append(gUVN_Y1(32).XmlName).Append("=")
        If aPopulate Then '(Fq)
            If gFoPValid And gPSIIValid Then
                aSB.Append(ccQ).Append(gLiveData(32, 0).ToString("F3")).Append(ccQ)
            ElseIf gPSIIValid And gFvFmValid Then 'calculated Fo
                If gCalcFoPSet Then
                    aSB.Append(ccQ).Append(gLiveData(32, 0).ToString("F3")).Append(ccQ) '(calc. Fq)
                Else
                    aSB.Append(ccQ).Append(ccQ)
                End If
            Else
                aSB.Append(ccQ).Append(ccQ)
            End If

        Else
            aSB.Append(ccQ).Append(ccQ)
        End If

        aSB.Append(" ").Append(gUVN_Y1(33).XmlName).Append("=")
        If aPopulate Then  '(Fv'/Fm')
            ' Slots 33, 36 and 38 have only the second path, so they need gPSIIValid, gFvFmValid
            ' and gCalcFoPSet all set.
            If gPSIIValid And gFvFmValid Then
                If gCalcFoPSet Then
                    aSB.Append(ccQ).Append(gLiveData(33, 0).ToString("F3")).Append(ccQ)
                Else
                    aSB.Append(ccQ).Append(ccQ)
                End If
            Else
                aSB.Append(ccQ).Append(ccQ)
            End If

        Else
            aSB.Append(ccQ).Append(ccQ)
        End If

        aSB.Append(" ").Append(gUVN_Y1(34).XmlName).Append("=")
        If aPopulate Then  '(PSII)
            ' Slots 34, 39 and 40 need only gPSIIValid and gFvFmValid, not gCalcFoPSet.
            If gPSIIValid And gFvFmValid Then
                aSB.Append(ccQ).Append(gLiveData(34, 0).ToString("F3")).Append(ccQ) '(PSII)
            Else
                aSB.Append(ccQ).Append(ccQ)
            End If

        Else
            aSB.Append(ccQ).Append(ccQ)
        End If

        aSB.Append(" ").Append(gUVN_Y1(36).XmlName).Append("=")
        If aPopulate Then  '(qP)
            If gPSIIValid And gFvFmValid Then
                If gCalcFoPSet Then
                    aSB.Append(ccQ).Append(gLiveData(36, 0).ToString("F3")).Append(ccQ) '(qP)
                Else
                    aSB.Append(ccQ).Append(ccQ)
                End If
            Else
                aSB.Append(ccQ).Append(ccQ)
            End If

        Else
            aSB.Append(ccQ).Append(ccQ)
        End If

        aSB.Append(" ").Append(gUVN_Y1(37).XmlName).Append("=")
        If aPopulate Then  '(qN)
            ' Slot 37 tests the gCalcFoPSet path first, so the order of the tests matters.
            ' Example: with gPSIIValid, gFvFmValid and gFoPValid True and gCalcFoPSet False, slot
            ' 37 is written empty because the ElseIf is never reached. With the same flags, FvP is
            ' filled by its first path.
            If gPSIIValid And gFvFmValid Then
                If gCalcFoPSet Then
                    aSB.Append(ccQ).Append(gLiveData(37, 0).ToString("F3")).Append(ccQ) '(qN)
                Else
                    aSB.Append(ccQ).Append(ccQ)
                End If
            ElseIf gFoPValid And gPSIIValid Then
                aSB.Append(ccQ).Append(gLiveData(37, 0).ToString("F3")).Append(ccQ) '(qN)
            Else
                aSB.Append(ccQ).Append(ccQ)
            End If

        Else
            aSB.Append(ccQ).Append(ccQ)
        End If

        aSB.Append(" ").Append(gUVN_Y1(38).XmlName).Append("=")
        If aPopulate Then  '(NPQ)
            If gPSIIValid And gFvFmValid Then
                If gCalcFoPSet Then
                    aSB.Append(ccQ).Append(gLiveData(38, 0).ToString("F3")).Append(ccQ) '(NPQ)
                Else
                    aSB.Append(ccQ).Append(ccQ)
                End If
            Else
                aSB.Append(ccQ).Append(ccQ)
            End If

        Else
            aSB.Append(ccQ).Append(ccQ)
        End If

        aSB.Append(" ").Append(gUVN_Y1(39).XmlName).Append("=")
        If aPopulate Then  '(Fq'/Fm')
            If gPSIIValid And gFvFmValid Then
                aSB.Append(ccQ).Append(gLiveData(39, 0).ToString("F3")).Append(ccQ)
            Else
                aSB.Append(ccQ).Append(ccQ)
            End If

        Else
            aSB.Append(ccQ).Append(ccQ)
        End If

        aSB.Append(" ").Append(gUVN_Y1(40).XmlName).Append("=")
        If aPopulate Then  '(Rfd)
            If gPSIIValid And gFvFmValid Then
                aSB.Append(ccQ).Append(gLiveData(40, 0).ToString("F3")).Append(ccQ) '(Rfd)
            Else
                aSB.Append(ccQ).Append(ccQ)
            End If

        Else
            aSB.Append(ccQ).Append(ccQ)
        End If


    End Sub

    '**********************************************************************
    '*
    '*             Sub:    BuildColsCF
    '*
    '*******************************************************************
    Private Sub BuildColsCF(ByRef aSB As Text.StringBuilder, ByVal aPopulate As Boolean)
        ' Writes the CF columns. aPopulate blanks the live slots, Intensity and the module
        ' settings, but the colour values and Aleaf are written either way.
        aSB.Append(" ").Append(gUVN_Y1(12).XmlName).Append("=")
        If aPopulate Then
            aSB.Append(ccQ).Append(gLiveData(12, 0).ToString("F2")).Append(ccQ) '(Transpiration)
        Else
            aSB.Append(ccQ).Append(ccQ)
        End If

        aSB.Append(" ").Append(gUVN_Y1(11).XmlName).Append("=")
        If aPopulate Then
            aSB.Append(ccQ).Append(gLiveData(11, 0).ToString("F2")).Append(ccQ)
        Else
            aSB.Append(ccQ).Append(ccQ)
        End If

        aSB.Append(" ").Append("Intensity=")
        If aPopulate Then
            ' Intensity is the transient LED value with no decimals.
            aSB.Append(ccQ).Append(gTransientSettings.LEDValue.ToString("F0")).Append(ccQ)
        Else
            aSB.Append(ccQ).Append(ccQ)
        End If

        ' In Ambient or User mode the colours are written as 0 here, whereas BuildColsM writes
        ' them empty in the same mode.
        If gTransientSettings.LightSourceMode = "Ambient" Or gTransientSettings.LightSourceMode = "User" Then
            aSB.Append(" Red=").Append(ccQ).Append("0").Append(ccQ)
            aSB.Append(" Green=").Append(ccQ).Append("0").Append(ccQ)
            aSB.Append(" Blue=").Append(ccQ).Append("0").Append(ccQ)
            aSB.Append(" White=").Append(ccQ).Append("0").Append(ccQ)
        Else
            aSB.Append(" Red=").Append(ccQ).Append(gTransientSettings.LEDRedValue.ToString("F1")).Append(ccQ)
            aSB.Append(" Green=").Append(ccQ).Append(gTransientSettings.LEDGreenValue.ToString("F1")).Append(ccQ)
            aSB.Append(" Blue=").Append(ccQ).Append(gTransientSettings.LEDBlueValue.ToString("F1")).Append(ccQ)
            aSB.Append(" White=").Append(ccQ).Append(gTransientSettings.LEDWhiteValue.ToString("F1")).Append(ccQ)
        End If

        aSB.Append(" ").Append(gUVN_Y1(10).XmlName).Append("=")
        If aPopulate Then
            aSB.Append(ccQ).Append(gLiveData(10, 0).ToString("F2")).Append(ccQ) '(PAR Density)
        Else
            aSB.Append(ccQ).Append(ccQ)
        End If

        aSB.Append(" ").Append(gUVN_Y1(8).XmlName).Append("=")
        If aPopulate Then
            aSB.Append(ccQ).Append(gLiveData(8, 0).ToString("F2")).Append(ccQ) '(Pressure A)
        Else
            aSB.Append(ccQ).Append(ccQ)
        End If

        aSB.Append(" ").Append(gUVN_Y1(9).XmlName).Append("=")
        If aPopulate Then
            aSB.Append(ccQ).Append(gLiveData(9, 0).ToString("F2")).Append(ccQ) '(Pressure I)
        Else
            aSB.Append(ccQ).Append(ccQ)
        End If

        ' Aleaf is always filled here, even in the empty lines built by the raw and error paths.
        aSB.Append(" Aleaf=").Append(ccQ).Append(gTransientSettings.LeafArea.ToString("F2")).Append(ccQ) '(Leaf Area)

        aSB.Append(" ").Append("Mgain=")
        If aPopulate Then
            aSB.Append(ccQ).Append(gPersistantSettings.CfmModGain.ToString("F0")).Append(ccQ)
        Else
            aSB.Append(ccQ).Append(ccQ)
        End If

        aSB.Append(" ").Append("Mlevel=")
        If aPopulate Then
            aSB.Append(ccQ).Append(gPersistantSettings.CfmModLevel.ToString("F0")).Append(ccQ)
        Else
            aSB.Append(ccQ).Append(ccQ)
        End If

        aSB.Append(" ").Append("Spulse=")
        If aPopulate Then
            aSB.Append(ccQ).Append(gPersistantSettings.CfmSatPulseIntensity.ToString("F0")).Append(ccQ)
        Else
            aSB.Append(ccQ).Append(ccQ)
        End If

        aSB.Append(" ").Append("SpulseD=")
        If aPopulate Then
            aSB.Append(ccQ).Append(gPersistantSettings.CfmSatPulseDuration.ToString("F1")).Append(ccQ)
        Else
            aSB.Append(ccQ).Append(ccQ)
        End If

        ' Mpulse1 to Mpulse5 read indices 0 to 4 of CfmMultiPulseIntensity, so that array needs at
        ' least five elements whenever aPopulate is True.
        aSB.Append(" ").Append("Mpulse1=")
        If aPopulate Then
            aSB.Append(ccQ).Append(gPersistantSettings.CfmMultiPulseIntensity(0).ToString("F0")).Append(ccQ)
        Else
            aSB.Append(ccQ).Append(ccQ)
        End If

        aSB.Append(" ").Append("Mpulse2=")
        If aPopulate Then
            aSB.Append(ccQ).Append(gPersistantSettings.CfmMultiPulseIntensity(1).ToString("F0")).Append(ccQ)
        Else
            aSB.Append(ccQ).Append(ccQ)
        End If

        aSB.Append(" ").Append("Mpulse3=")
        If aPopulate Then
            aSB.Append(ccQ).Append(gPersistantSettings.CfmMultiPulseIntensity(2).ToString("F0")).Append(ccQ)
        Else
            aSB.Append(ccQ).Append(ccQ)
        End If

        aSB.Append(" ").Append("Mpulse4=")
        If aPopulate Then
            aSB.Append(ccQ).Append(gPersistantSettings.CfmMultiPulseIntensity(3).ToString("F0")).Append(ccQ)
        Else
            aSB.Append(ccQ).Append(ccQ)
        End If

        aSB.Append(" ").Append("Mpulse5=")
        If aPopulate Then
            aSB.Append(ccQ).Append(gPersistantSettings.CfmMultiPulseIntensity(4).ToString("F0")).Append(ccQ)
        Else
            aSB.Append(ccQ).Append(ccQ)
        End If

        aSB.Append(" ").Append("MpulseD=")
        If aPopulate Then
            aSB.Append(ccQ).Append(gPersistantSettings.CfmMultiPulseDuration.ToString("F1")).Append(ccQ)
        Else
            aSB.Append(ccQ).Append(ccQ)
        End If

    End Sub

    '**********************************************************************
    '*
    '*             Sub:    BuildColsInsect
    '*
    '*******************************************************************
    Private Sub BuildColsInsect(ByRef aSB As Text.StringBuilder)

        ' Columns for the eInsectChamber id: slots 2 to 7 and 13 from live data plus IW, RESPW and
        ' RESPI from the transient settings, always filled. No Status attribute is added on this
        ' path.
        aSB.Append(" ").Append(gUVN_Y1(2).XmlName).Append("=")
        aSB.Append(ccQ).Append(gLiveData(2, 0).ToString("F2")).Append(ccQ) '(CO2 Uncalib.)

        aSB.Append(" ").Append(gUVN_Y1(3).XmlName).Append("=")
        aSB.Append(ccQ).Append(gLiveData(3, 0).ToString("F2")).Append(ccQ) '%CO2I(ppm)

        aSB.Append(" ").Append(gUVN_Y1(4).XmlName).Append("=")
        aSB.Append(ccQ).Append(gLiveData(4, 0).ToString("F2")).Append(ccQ) '%CO2A(ppm)

        aSB.Append(" ").Append(gUVN_Y1(5).XmlName).Append("=")
        aSB.Append(ccQ).Append(gLiveData(5, 0).ToString("F2")).Append(ccQ) '%CO2O(ppm)

        aSB.Append(" ").Append(gUVN_Y1(6).XmlName).Append("=")
        aSB.Append(ccQ).Append(gLiveData(6, 0).ToString("F2")).Append(ccQ) '(%H2OP)

        aSB.Append(" ").Append(gUVN_Y1(7).XmlName).Append("=")
        aSB.Append(ccQ).Append(gLiveData(7, 0).ToString("F2")).Append(ccQ) '(%H2OI)

        aSB.Append(" ").Append(gUVN_Y1(13).XmlName).Append("=")
        aSB.Append(ccQ).Append(gLiveData(13, 0).ToString("F2")).Append(ccQ) '(Flow R)

        ' IW keeps three decimals, RESPW and RESPI one.
        aSB.Append(" ").Append("IW").Append("=")
        aSB.Append(ccQ).Append(gTransientSettings.InsectWeight.ToString("F3")).Append(ccQ)

        aSB.Append(" ").Append("RESPW").Append("=")
        aSB.Append(ccQ).Append(gTransientSettings.RespW.ToString("F1")).Append(ccQ)

        aSB.Append(" ").Append("RESPI").Append("=")
        aSB.Append(ccQ).Append(gTransientSettings.RespI.ToString("F1")).Append(ccQ)

    End Sub
    '**********************************************************************
    '*
    '*             Sub:    BuildColsRawF
    '*
    '*******************************************************************
    Private Sub BuildColsRawF(ByRef aSB As Text.StringBuilder, ByVal aF As Integer)

        ' Raw sample line in the non-CFM layout: empty M columns (Status included), the raw value
        ' in F, then empty F columns. This is the same attribute sequence BuildCols writes for an
        ' m-type record on these accessories.
        Call BuildColsM(aSB, False)

        aSB.Append(" ").Append("F").Append("=")
        ' D2 pads to at least two digits: 7 becomes 07 and 123 stays 123.
        aSB.Append(ccQ).Append(aF.ToString("D2")).Append(ccQ)

        Call BuildColsF(aSB, False)

    End Sub

    '**********************************************************************
    '*
    '*             Sub:    BuildColsRawcF
    '*
    '*******************************************************************
    Private Sub BuildColsRawCF(ByRef aSB As Text.StringBuilder, ByVal aF As Integer)
        ' Raw sample line in the CFM layout: F holds the raw value, followed by empty F columns,
        ' Status, then the CF columns with aPopulate False. This matches the order BuildCols uses
        ' for an m-type record on these ids.
        aSB.Append(" ").Append("F").Append("=")
        aSB.Append(ccQ).Append(aF.ToString("D2")).Append(ccQ) 'F=

        'add the other F cols
        Call BuildColsF(aSB, False)

        ' Status is whatever gStatus holds at the time; the raw loops set it to raw F before
        ' calling.
        aSB.Append(" Status=").Append(ccQ).Append(gStatus).Append(ccQ)

        'add the other cF cols
        Call BuildColsCF(aSB, False)

    End Sub

    '*******************************************************************
    '*
    '*             Function:     CloseDataFileAscii
    '*
    '*           Remarks:        Closes Data File
    '*
    '*         Parameters:       None
    '*
    '*             Returns:      True/False
    '*
    '*           Date Written:   Oct 22, 04
    '*
    '*******************************************************************
    Public Function CloseDataFileAscii() As Boolean
        ' Ends a recording: logs the stop, clears gRecording and closes gDataFileStream. Nothing
        ' is written, because every successful append has already left the file ending in its
        ' closing tag. Returns False only if the log call throws.
        Dim retValue As Boolean = True

        Try

            DebugLogWriteLineTS("Stopped recording", ETrace.eShowInfo)

        Catch ex As Exception
            retValue = False
            DebugLogWriteLine("CloseDataFileAscii: Exception  " & ex.Message, ETrace.eShowErrors)
        Finally
            ' Placed in Finally so recording stops even if logging fails.
            gRecording = False
            If Not gDataFileStream Is Nothing Then
                ' The appends already close the stream they open, so this usually calls Close on
                ' the same FileStream a second time, which FileStream allows.
                gDataFileStream.Close()
            End If
        End Try
        Return retValue

    End Function

End Module
