''' <summary>
''' Describes qL, Id 36, a unitless value shown to three decimals in white on navy.
''' </summary>
Public Class CirasVarqL
    Inherits CirasUserVarNames

    Public Sub New()
        MyBase.New()
        Id = 36
        LongName = "qL"
        ShortName = "qL"
        Units = ""
        DecimalPlaces = 3
        Color = Drawing.Color.NAVY
        TextColor = Drawing.Color.WHITE
        XmlName = "qL"
    End Sub

End Class
