''' <summary>
''' Describes ΔTime, Id 50, in seconds to one decimal, drawn in black text on an RGB (128, 192, 255)
''' background.
''' </summary>
Public Class CirasVarDeltaTime
    Inherits CirasUserVarNames

    Public Sub New()
        MyBase.New()
        Id = 50
        LongName = "ΔTime"
        ShortName = "ΔTime"
        Units = "s"
        DecimalPlaces = 1
        Color = Drawing.Color.FromArgb(CType(128, Byte), CType(192, Byte), CType(255, Byte))
        TextColor = Drawing.Color.BLACK
        XmlName = "ΔTime"
    End Sub

End Class
