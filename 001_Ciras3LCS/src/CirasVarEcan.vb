''' <summary>
''' Describes canopy transpiration, Ecan, as user variable 46 in mmol m-2 s-1, shown to one decimal
''' in white on navy.
''' </summary>
Public Class CirasVarEcan
    Inherits CirasUserVarNames

    Public Sub New()
        MyBase.New()
        Id = 46
        LongName = "Ecan [Canopy Transpiration]"
        ShortName = "Ecan"
        Units = "mmol m-2 s-1"
        DecimalPlaces = 1
        Color = Drawing.Color.NAVY
        TextColor = Drawing.Color.WHITE
        XmlName = "Ecan"
    End Sub

End Class
