''' <summary>
''' The main window's measure display and live graphs.
''' </summary>
<Collection("Program")>
Public Class DisplayTests

    <Fact>
    Public Sub MeasureDisplayShowsTheChosenVariable()
        Dim lForm As MainForm = Program.Started()
        ' Slot 1 of the measure display is set to H2Or, so the M line's third field, "137", must
        ' appear there as 13.70 mb.
        gTransientSettings.mGraphVarNI(1) = EVars.e_H2Or
        lForm.DispatchLine(New TaggedString(ParsingTests.MLine("03905", "00125", "137", "00250", "0800", "1200", "00")))
        ' The second VellabexLabel in pnlMeasure is the one that slot 1 fills.
        Dim lShown As VelreNo.Windows.Forms.VellabexLabel = lForm.pnlMeasure.Controls.OfType(Of VelreNo.Windows.Forms.VellabexLabel)()(1)
        Assert.Equal("H2Or", lShown.VarNameText)
        Assert.Equal("13.70", lShown.VarValueText)
        Assert.Equal("mb", lShown.VarUnitsText)
    End Sub

    <Fact>
    Public Sub CustomDisplayCellShowsItsValue()
        Dim lForm As MainForm = Program.Started()
        gTransientSettings.mCustomVarNI(0) = EVars.e_CO2r
        ' The custom view with CO2r in cell 0 should show "03905" as 390.5.
        gDataView = EDisplayState.eViewCustom
        Try
            lForm.DispatchLine(New TaggedString(ParsingTests.MLine("03905", "00125", "137", "00250", "0800", "1200", "00")))
            Dim lCell As VelreNo.Windows.Forms.VellabexLabel = lForm.pnlCustom.Controls.OfType(Of VelreNo.Windows.Forms.VellabexLabel)()(0)
            ' Inside the cell, the value is the label docked Fill; the height check makes sure
            ' that label is tall enough to show its font.
            Dim lValue As Label = lCell.Controls.OfType(Of Label)().Single(Function(l) l.Dock = DockStyle.Fill)
            Assert.Equal("390.5", lValue.Text)
            Assert.True(lForm.pnlCustom.Visible)
            Assert.True(lValue.Height >= lValue.Font.Height)
        Finally
            ' The measure view is restored and redrawn so that later tests start from it.
            gDataView = EDisplayState.eViewMeasureDisplay
            lForm.UpdateDisplays()
        End Try
    End Sub

    <Fact>
    Public Sub ResetGraphsXEmptiesTheGraphs()
        Dim lForm As MainForm = Program.Started()
        lForm.DispatchLine(New TaggedString(ParsingTests.MLine("03905", "00125", "137", "00250", "0800", "1200", "00")))
        Dim lGraphs As List(Of Mooseworks.Trend.TrendGraph) = lForm.pnlGraphs.Controls.OfType(Of Mooseworks.Trend.TrendGraph)().ToList()
        ' Each graph must hold at least one point from the M line before ResetGraphsX empties it.
        Assert.All(lGraphs, Sub(g) Assert.NotEmpty(g.Plots(0).X))
        lForm.ResetGraphsX()
        Assert.All(lGraphs, Sub(g) Assert.Empty(g.Plots(0).X))
    End Sub

End Class
