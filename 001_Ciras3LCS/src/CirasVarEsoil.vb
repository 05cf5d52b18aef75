''' <summary>
''' Describes soil evaporation, Esoil, as user variable 44 in mmol m-2 s-1 to two decimals, white on
''' navy.
''' </summary>
Public Class CirasVarEsoil
    Inherits CirasUserVarNames

    Public Sub New()
        MyBase.New()
        Id = 44
        LongName = "Soil Evaporation"
        ShortName = "Esoil"
        Units = "mmol m-2 s-1"
        DecimalPlaces = 2
        Color = Drawing.Color.NAVY
        TextColor = Drawing.Color.WHITE
        XmlName = "Esoil"
    End Sub

End Class
