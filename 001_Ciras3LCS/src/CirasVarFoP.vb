''' <summary>
''' Describes Fo', Id 30, unitless whole numbers in black on an RGB (128, 192, 255) background, with
''' XML name FoP.
''' </summary>
Public Class CirasVarFoP
    Inherits CirasUserVarNames

    Public Sub New()
        MyBase.New()
        Id = 30
        LongName = "Fo'"
        ShortName = "Fo'"
        Units = ""
        DecimalPlaces = 0
        Color = Drawing.Color.FromArgb(CType(128, Byte), CType(192, Byte), CType(255, Byte))
        TextColor = Drawing.Color.BLACK
        XmlName = "FoP"
    End Sub

End Class
