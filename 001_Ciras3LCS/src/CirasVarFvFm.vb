''' <summary>
''' Describes Fv/Fm, Id 25, unitless to three decimals in white on navy, with XML name FvFm.
''' </summary>
Public Class CirasVarFvFm
    Inherits CirasUserVarNames

    Public Sub New()
        MyBase.New()
        Id = 25
        LongName = "Fv/Fm"
        ShortName = "Fv/Fm"
        Units = ""
        DecimalPlaces = 3
        Color = Drawing.Color.NAVY
        TextColor = Drawing.Color.WHITE
        XmlName = "FvFm"
    End Sub

End Class
