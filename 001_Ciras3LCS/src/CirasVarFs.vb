''' <summary>
''' Describes Fs, Id 26, a unitless value shown as whole numbers in black on an RGB (128, 192, 255)
''' background.
''' </summary>
Public Class CirasVarFs
    Inherits CirasUserVarNames

    Public Sub New()
        MyBase.New()
        Id = 26
        LongName = "Fs"
        ShortName = "Fs"
        Units = ""
        DecimalPlaces = 0
        Color = Drawing.Color.FromArgb(CType(128, Byte), CType(192, Byte), CType(255, Byte))
        TextColor = Drawing.Color.BLACK
        XmlName = "Fs"
    End Sub

End Class
