''' <summary>
''' Describes ΔH2O, Id 49, in mb to two decimals, drawn in black text on an RGB (128, 192, 255)
''' background.
''' </summary>
Public Class CirasVarDeltaH2O
    Inherits CirasUserVarNames

    Public Sub New()
        MyBase.New()
        Id = 49
        LongName = "ΔH2O"
        ShortName = "ΔH2O"
        Units = "mb"
        DecimalPlaces = 2
        Color = Drawing.Color.FromArgb(CType(128, Byte), CType(192, Byte), CType(255, Byte))
        TextColor = Drawing.Color.BLACK
        XmlName = "ΔH2O"
    End Sub

End Class
