''' <summary>
''' Describes soil temperature, Tsoil, as user variable 47 in °C to one decimal, black on an RGB
''' (128, 192, 255) background.
''' </summary>
Public Class CirasVarTsoil
    Inherits CirasUserVarNames

    Public Sub New()
        MyBase.New()
        Id = 47
        LongName = "Tsoil [Soil Temperature]"
        ShortName = "Tsoil"
        Units = "°C"
        DecimalPlaces = 1
        Color = Drawing.Color.FromArgb(CType(128, Byte), CType(192, Byte), CType(255, Byte))
        TextColor = Drawing.Color.BLACK
        XmlName = "Tsoil"
    End Sub

End Class
