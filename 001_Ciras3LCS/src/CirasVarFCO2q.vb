''' <summary>
''' Describes FCO2q, labelled Quadratic, as user variable 43 in μmol m-2 s-1 to two decimals, white
''' on navy.
''' </summary>
Public Class CirasVarFCO2q
    Inherits CirasUserVarNames

    Public Sub New()
        MyBase.New()
        Id = 43
        LongName = "FCO2q [Quadratic]"
        ShortName = "FCO2q"
        Units = "μmol m-2 s-1"
        DecimalPlaces = 2
        Color = Drawing.Color.NAVY
        TextColor = Drawing.Color.WHITE
        XmlName = "FCO2q"
    End Sub

End Class
