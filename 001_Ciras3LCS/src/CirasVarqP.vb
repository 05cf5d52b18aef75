''' <summary>
''' Describes qP, Id 32, a unitless value shown to three decimals in white on navy.
''' </summary>
Public Class CirasVarqP
    Inherits CirasUserVarNames

    Public Sub New()
        MyBase.New()
        Id = 32
        LongName = "qP"
        ShortName = "qP"
        Units = ""
        DecimalPlaces = 3
        Color = Drawing.Color.NAVY
        TextColor = Drawing.Color.WHITE
        XmlName = "qP"
    End Sub

End Class
