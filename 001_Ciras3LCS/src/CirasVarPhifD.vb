''' <summary>
''' Describes ΦfD, Id 39, a unitless value shown to three decimals in white on navy.
''' </summary>
Public Class CirasVarPhifD
    Inherits CirasUserVarNames

    Public Sub New()
        MyBase.New()
        Id = 39
        LongName = "ΦfD"
        ShortName = "ΦfD"
        Units = ""
        DecimalPlaces = 3
        Color = Drawing.Color.NAVY
        TextColor = Drawing.Color.WHITE
        XmlName = "ΦfD"
    End Sub

End Class
