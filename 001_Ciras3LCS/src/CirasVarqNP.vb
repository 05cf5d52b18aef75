''' <summary>
''' Describes qNP, Id 33, a unitless value shown to three decimals in white on navy.
''' </summary>
Public Class CirasVarqNP
    Inherits CirasUserVarNames

    Public Sub New()
        MyBase.New()
        Id = 33
        LongName = "qNP"
        ShortName = "qNP"
        Units = ""
        DecimalPlaces = 3
        Color = Drawing.Color.NAVY
        TextColor = Drawing.Color.WHITE
        XmlName = "qNP"
    End Sub

End Class
