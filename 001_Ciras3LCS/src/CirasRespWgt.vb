''' <summary>
''' Describes the Resp/Wt user variable, Id 51, in µg CO2 per gram per minute to one decimal, white
''' on navy.
''' </summary>
Public Class CirasRespWgt
    Inherits CirasUserVarNames

    Public Sub New()
        MyBase.New()
        Id = 51
        LongName = "Resp/Wt"
        ShortName = "Resp/Wt"
        Units = "µg CO2 g-1 min-1"
        DecimalPlaces = 1
        Color = Drawing.Color.NAVY
        TextColor = Drawing.Color.WHITE
        XmlName = "Resp/Wt"
    End Sub

End Class
