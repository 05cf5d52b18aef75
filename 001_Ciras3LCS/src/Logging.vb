''' <summary>
''' Each class describes one logged measurement by subclassing CirasUserVarNames and filling its
''' inherited descriptor fields in the constructor: a numeric Id, long and short labels, units,
''' decimal places and an XML element name. None of the classes adds behaviour, so they differ only
''' in these values.
''' </summary>
Public Class CirasVarA1
    Inherits CirasUserVarNames
    ' Analog 1
    Public Sub New()
        Id = 1
        LongName = "Analog 1"
        ShortName = "AN1"
        Units = "V"
        DecimalPlaces = 1
        ' In every class here XmlName matches ShortName.
        XmlName = "AN1"
    End Sub
End Class
Public Class CirasVarA2
    Inherits CirasUserVarNames
    ' Analog 2
    Public Sub New()
        Id = 2
        LongName = "Analog 2"
        ShortName = "AN2"
        Units = "V"
        DecimalPlaces = 1
        XmlName = "AN2"
    End Sub
End Class
Public Class CirasVarFlowAn
    Inherits CirasUserVarNames
    ' Flow, analysis
    Public Sub New()
        ' Ids in this file are not consecutive: they run 1, 2, 9 to 13, then 20.
        Id = 9
        LongName = "Flow, analysis"
        ShortName = "Fa"
        Units = "cc min-1"
        DecimalPlaces = 1
        XmlName = "Fa"
    End Sub
End Class
Public Class CirasVarFlowRef
    Inherits CirasUserVarNames
    ' Flow, reference
    Public Sub New()
        Id = 10
        LongName = "Flow, reference"
        ShortName = "Fr"
        Units = "cc min-1"
        DecimalPlaces = 1
        XmlName = "Fr"
    End Sub
End Class
Public Class CirasVarPrsRf
    Inherits CirasUserVarNames
    ' Pressure, reference
    Public Sub New()
        ' Reference pressure takes Id 12 while analysis pressure takes 11. Unlike its neighbours,
        ' this constructor sets no DecimalPlaces, so that value is whatever CirasUserVarNames
        ' gives it.
        Id = 12
        LongName = "Pressure, reference"
        ShortName = "Pr"
        Units = "mb"
        XmlName = "Pr"
    End Sub
End Class
Public Class CirasVarPrsAn
    Inherits CirasUserVarNames
    ' Pressure, analysis
    Public Sub New()
        Id = 11
        LongName = "Pressure, analysis"
        ShortName = "Pa"
        Units = "mb"
        DecimalPlaces = 1
        XmlName = "Pa"
    End Sub
End Class
Public Class CirasVarTIrga
    Inherits CirasUserVarNames
    ' IRGA Temperature
    Public Sub New()
        Id = 13
        LongName = "IRGA Temperature"
        ShortName = "Tirga"
        Units = "C"
        DecimalPlaces = 1
        XmlName = "Tirga"
    End Sub
End Class
Public Class CirasVarSoilEvap
    Inherits CirasUserVarNames
    ' soil evaporation
    Public Sub New()
        Id = 20
        LongName = "soil evaporation"
        ShortName = "Esoil"
        Units = "mmol m-2 s-1"
        ' Soil evaporation is the only variable here given two decimal places.
        DecimalPlaces = 2
        XmlName = "Esoil"
    End Sub
End Class
