''' <summary>
''' Describes Fv' with Id -3, unitless whole numbers in white on navy, and XML name FvP.
''' </summary>
Public Class CirasVarFvP
    Inherits CirasUserVarNames

    Public Sub New()
        MyBase.New()
        Id = -3
        LongName = "Fv'"
        ShortName = "Fv'"
        Units = ""
        DecimalPlaces = 0
        Color = Drawing.Color.NAVY
        TextColor = Drawing.Color.WHITE
        XmlName = "FvP"
    End Sub

End Class
