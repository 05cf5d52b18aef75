''' <summary>
''' Describes ΦNPQ-K, Id 38, unitless to three decimals in white on navy; its XML name drops the
''' hyphen.
''' </summary>
Public Class CirasVarPhiNPQK
    Inherits CirasUserVarNames

    Public Sub New()
        MyBase.New()
        Id = 38
        LongName = "ΦNPQ-K"
        ShortName = "ΦNPQ-K"
        Units = ""
        DecimalPlaces = 3
        Color = Drawing.Color.NAVY
        TextColor = Drawing.Color.WHITE
        XmlName = "ΦNPQK"
    End Sub

End Class
