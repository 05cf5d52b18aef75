''' <summary>
''' Describes canopy assimilation, Acan, as user variable 45 in μmol m-2 s-1, shown to one decimal
''' in white on navy.
''' </summary>
Public Class CirasVarAcan
    Inherits CirasUserVarNames

    Public Sub New()
        MyBase.New()
        Id = 45
        LongName = "Acan [Canopy Assimilation]"
        ShortName = "Acan"
        Units = "μmol m-2 s-1"
        DecimalPlaces = 1
        Color = Drawing.Color.NAVY
        TextColor = Drawing.Color.WHITE
        XmlName = "Acan"
    End Sub

End Class
