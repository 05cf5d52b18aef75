''' <summary>
''' Describes Fm', Id 27, unitless whole numbers in black on an RGB (128, 192, 255) background, with
''' XML name FmP.
''' </summary>
Public Class CirasVarFmP
    Inherits CirasUserVarNames

    Public Sub New()
        MyBase.New()
        Id = 27
        LongName = "Fm'"
        ShortName = "Fm'"
        Units = ""
        DecimalPlaces = 0
        Color = Drawing.Color.FromArgb(CType(128, Byte), CType(192, Byte), CType(255, Byte))
        TextColor = Drawing.Color.BLACK
        XmlName = "FmP"
    End Sub

End Class
