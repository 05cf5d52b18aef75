''' <summary>
''' Describes Fv'/Fm', Id 31, unitless to three decimals in black on an RGB (128, 192, 255)
''' background, XML name FvPFmP.
''' </summary>
Public Class CirasVarFvFmP
    Inherits CirasUserVarNames

    Public Sub New()
        MyBase.New()
        Id = 31
        LongName = "Fv'/Fm'"
        ShortName = "Fv'/Fm'"
        Units = ""
        DecimalPlaces = 3
        Color = Drawing.Color.FromArgb(CType(128, Byte), CType(192, Byte), CType(255, Byte))
        TextColor = Drawing.Color.BLACK
        XmlName = "FvPFmP"
    End Sub

End Class
