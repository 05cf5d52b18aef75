''' <summary>
''' Describes FCO2l, labelled Linear, as user variable 42 in μmol m-2 s-1 to two decimals, white on
''' navy.
''' </summary>
Public Class CirasVarFCO2l
    Inherits CirasUserVarNames

    Public Sub New()
        MyBase.New()
        Id = 42
        LongName = "FCO2l [Linear]"
        ShortName = "FCO2l"
        Units = "μmol m-2 s-1"
        DecimalPlaces = 2
        Color = Drawing.Color.NAVY
        TextColor = Drawing.Color.WHITE
        XmlName = "FCO2l"
    End Sub

End Class
