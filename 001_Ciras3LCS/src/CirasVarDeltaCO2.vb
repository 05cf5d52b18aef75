''' <summary>
''' Describes ΔCO2, Id 41, in μmol mol-1 to two decimals, drawn in black text on an RGB (128, 192,
''' 255) background.
''' </summary>
Public Class CirasVarDeltaCO2
    Inherits CirasUserVarNames

    Public Sub New()
        MyBase.New()
        Id = 41
        LongName = "ΔCO2"
        ShortName = "ΔCO2"
        Units = "μmol mol-1"
        DecimalPlaces = 2
        Color = Drawing.Color.FromArgb(CType(128, Byte), CType(192, Byte), CType(255, Byte))
        TextColor = Drawing.Color.BLACK
        XmlName = "ΔCO2"
    End Sub

End Class
