''' <summary>
''' Describes ΦPSII, Id 29, a unitless value shown to three decimals in white on navy.
''' </summary>
Public Class CirasVarPhiPSII
    Inherits CirasUserVarNames

    Public Sub New()
        MyBase.New()
        Id = 29
        LongName = "ΦPSII"
        ShortName = "ΦPSII"
        Units = ""
        DecimalPlaces = 3
        Color = Drawing.Color.NAVY
        TextColor = Drawing.Color.WHITE
        XmlName = "ΦPSII"
    End Sub

End Class
