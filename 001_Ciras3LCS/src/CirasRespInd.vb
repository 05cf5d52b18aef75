''' <summary>
''' Describes the RespI user variable, Id 52, in µg CO2 per individual per minute to one decimal,
''' white on navy.
''' </summary>
Public Class CirasRespInd
    Inherits CirasUserVarNames

    Public Sub New()
        MyBase.New()
        Id = 52
        LongName = "RespI"
        ShortName = "RespI"
        Units = "µg CO2 ind-1 min-1"
        DecimalPlaces = 1
        Color = Drawing.Color.NAVY
        TextColor = Drawing.Color.WHITE
        XmlName = "RespI"
    End Sub

End Class
