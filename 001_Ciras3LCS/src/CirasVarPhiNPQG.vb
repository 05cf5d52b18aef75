''' <summary>
''' Describes ΦNPQ-G, Id 40, unitless to three decimals in white on navy; its XML name drops the
''' hyphen.
''' </summary>
Public Class CirasVarPhiNPQG
    Inherits CirasUserVarNames

    Public Sub New()
        MyBase.New()
        Id = 40
        LongName = "ΦNPQ-G"
        ShortName = "ΦNPQ-G"
        Units = ""
        DecimalPlaces = 3
        Color = Drawing.Color.NAVY
        TextColor = Drawing.Color.WHITE
        XmlName = "ΦNPQG"
    End Sub

End Class
