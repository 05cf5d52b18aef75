''' <summary>
''' The main window's measure display and live graphs.
''' </summary>
<Collection("Program")>
Public Class DisplayTests

    <Fact>
    Public Sub MeasureDisplayShowsTheChosenVariable()
        Dim lForm As MainForm = Program.Started()
        gTransientSettings.mGraphVarNI(1) = EVars.e_H2Or
        lForm.DispatchLine(New TaggedString(ParsingTests.MLine("03905", "00125", "137", "00250", "0800", "1200", "00")))
        Dim lShown As VelreNo.Windows.Forms.VellabexLabel = lForm.pnlMeasure.Controls.OfType(Of VelreNo.Windows.Forms.VellabexLabel)()(1)
        Assert.Equal("H2Or", lShown.VarNameText)
        Assert.Equal("13.70", lShown.VarValueText)
        Assert.Equal("mb", lShown.VarUnitsText)
    End Sub

    <Fact>
    Public Sub ResetGraphsXEmptiesTheGraphs()
        Dim lForm As MainForm = Program.Started()
        lForm.DispatchLine(New TaggedString(ParsingTests.MLine("03905", "00125", "137", "00250", "0800", "1200", "00")))
        Dim lGraphs As List(Of Mooseworks.Trend.TrendGraph) = lForm.pnlGraphs.Controls.OfType(Of Mooseworks.Trend.TrendGraph)().ToList()
        Assert.All(lGraphs, Sub(g) Assert.NotEmpty(g.Plots(0).X))
        lForm.ResetGraphsX()
        Assert.All(lGraphs, Sub(g) Assert.Empty(g.Plots(0).X))
    End Sub

End Class
