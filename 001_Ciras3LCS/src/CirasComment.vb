''' <summary>
''' Describes the Comment user variable with Id 53, empty units, zero decimal places and white text
''' on navy.
''' </summary>
Public Class CirasComment
    Inherits CirasUserVarNames

    Public Sub New()
        MyBase.New()
        Id = 53
        LongName = "Comment"
        ShortName = "Comment"
        Units = ""
        DecimalPlaces = 0
        Color = Drawing.Color.NAVY
        TextColor = Drawing.Color.WHITE
        XmlName = "Comment"
    End Sub

End Class
