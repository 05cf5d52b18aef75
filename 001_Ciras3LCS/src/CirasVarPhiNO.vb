''' <summary>
''' Describes ΦNO, Id 37, a unitless value shown to three decimals in white on navy.
''' </summary>
Public Class CirasVarPhiNO
    Inherits CirasUserVarNames

    Public Sub New()
        MyBase.New()
        Id = 37
        LongName = "ΦNO"
        ShortName = "ΦNO"
        Units = ""
        DecimalPlaces = 3
        Color = Drawing.Color.NAVY
        TextColor = Drawing.Color.WHITE
        XmlName = "ΦNO"
    End Sub

End Class
