''' <summary>
''' Describes J, Id 35, in μmol e- m-2 s-1 to three decimals, white text on navy.
''' </summary>
Public Class CirasVarJ
    Inherits CirasUserVarNames

    Public Sub New()
        MyBase.New()
        Id = 35
        LongName = "J"
        ShortName = "J"
        Units = "μmol e- m-2 s-1"
        DecimalPlaces = 3
        Color = Drawing.Color.NAVY
        TextColor = Drawing.Color.WHITE
        XmlName = "J"
    End Sub

End Class
