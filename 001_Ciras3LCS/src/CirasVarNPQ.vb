''' <summary>
''' Describes NPQ, Id 34, a unitless value shown to three decimals in white on navy.
''' </summary>
Public Class CirasVarNPQ
    Inherits CirasUserVarNames

    Public Sub New()
        MyBase.New()
        Id = 34
        LongName = "NPQ"
        ShortName = "NPQ"
        Units = ""
        DecimalPlaces = 3
        Color = Drawing.Color.NAVY
        TextColor = Drawing.Color.WHITE
        XmlName = "NPQ"
    End Sub

End Class
