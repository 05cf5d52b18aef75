''' <summary>
''' Describes chamber temperature, Tch, as user variable 48 with units "C", one decimal, black on an
''' RGB (128, 192, 255) background.
''' </summary>
Public Class CirasVarTch
    Inherits CirasUserVarNames

    Public Sub New()
        MyBase.New()
        Id = 48
        LongName = "Tch [Chamber Temperature]"
        ShortName = "Tch"
        Units = "C"
        DecimalPlaces = 1
        Color = Drawing.Color.FromArgb(CType(128, Byte), CType(192, Byte), CType(255, Byte))
        TextColor = Drawing.Color.BLACK
        XmlName = "Tch"
    End Sub

End Class
