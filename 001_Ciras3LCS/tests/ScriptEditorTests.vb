''' <summary>
''' A script saved by the response-curve editor reads back through RspScriptData with its levels.
''' </summary>
<Collection("Program")>
Public Class ScriptEditorTests

    <Fact>
    Public Sub SavedScriptReadsBackWithItsLevels()
        Program.Started()
        Dim lDlg As New RespCurveScriptsDlg
        lDlg.Show()
        lDlg.Script.GetDataDT().Rows.Add("1", "5", "3", "1", "400", "80", "25", "1500", "38-37-25-0")
        lDlg.Script.GetDataDT().Rows.Add("2", "5", "3", "1", "800", "80", "25", "1500", "38-37-25-0")
        ' The name is given without an extension, and the script is written to the response folder
        ' as ZZ_saved.xml.
        lDlg.SaveScript("ZZ_saved")
        lDlg.Close()

        Dim lRead As New RspScriptData
        ' The data is cleared first so that rows a new RspScriptData may already hold do not add
        ' to the count.
        lRead.GetDS().Clear()
        lRead.GetDS().ReadXml("\Flash Disk\CIRAS3\Response\ZZ_saved.xml")
        Assert.Equal(2, lRead.GetDataDT().Rows.Count)
        Assert.Equal("800", lRead.GetDataDT().Rows(1)("CO2"))
        File.Delete("\Flash Disk\CIRAS3\Response\ZZ_saved.xml")
    End Sub

End Class
