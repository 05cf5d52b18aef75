''' <summary>
''' Describes one displayable variable: its names, units, decimal places, background and text
''' colours, an Id, two integer settings and an XML name. The parameterless constructor gives every
''' property a neutral default. Each subclass below relies on VB calling that constructor first,
''' then overrides only what differs, so anything a subclass leaves alone keeps the default. The
''' second constructor sets every value except Id, which stays 0.
''' </summary>
Public Class CirasUserVarNames
    Private mDecimalPlaces As Integer
    ''' <summary>
    ''' Neither constructor nor any subclass here assigns this public field, so it is Nothing until
    ''' a caller sets it.
    ''' </summary>
    Public mSet As CirasLcsSettings

    Private mXmlName As String
    Property XmlName() As String
        Get
            Return mXmlName
        End Get
        Set(ByVal value As String)
            mXmlName = value
        End Set
    End Property


    Private mShort As String
    Property ShortName() As String
        Get
            Return mShort
        End Get
        Set(ByVal value As String)
            mShort = value
        End Set
    End Property

    Private mLong As String
    Property LongName() As String
        Get
            Return mLong
        End Get
        Set(ByVal value As String)
            mLong = value
        End Set
    End Property

    Private mUnits As String
    Property Units() As String
        Get
            Return mUnits
        End Get
        Set(ByVal value As String)
            mUnits = value
        End Set
    End Property

    Private mId As Integer
    ''' <summary>
    ''' Subclasses number themselves from 1 upward. The base defaults and the None and Time Span
    ''' entries keep 0.
    ''' </summary>
    Property Id() As Integer
        Get
            Return mId
        End Get
        Set(ByVal value As Integer)
            mId = value
        End Set
    End Property

    Private mColor As Color
    ''' <summary>
    ''' Background colour. Subclasses here use either an opaque light blue or navy.
    ''' </summary>
    Property Color() As Color
        Get
            Return mColor
        End Get
        Set(ByVal value As Color)
            mColor = value
        End Set
    End Property

    Private mTextColor As Color
    Property TextColor() As Color
        Get
            Return mTextColor
        End Get
        Set(ByVal value As Color)
            mTextColor = value
        End Set
    End Property

    Private mSetting As Integer
    ''' <summary>
    ''' Subclasses set this to 1 for CO2r, H2Or, Tleaf, PARi and the cuvette flow. Patm sets 0
    ''' explicitly, the same as the default, and all others leave it at 0.
    ''' </summary>
    Property Setting() As Integer
        Get
            Return mSetting
        End Get
        Set(ByVal value As Integer)
            mSetting = value
        End Set
    End Property

    Private mSettingValue As Integer
    ''' <summary>
    ''' No subclass here changes this, so it is 0 unless it is passed to the second constructor or
    ''' assigned later.
    ''' </summary>
    Property SettingValue() As Integer
        Get
            Return mSettingValue
        End Get
        Set(ByVal value As Integer)
            mSettingValue = value
        End Set
    End Property

    Property DecimalPlaces() As Integer
        Get
            Return mDecimalPlaces
        End Get
        Set(ByVal value As Integer)
            mDecimalPlaces = value
        End Set
    End Property


    ''' <summary>
    ''' Goes through the property setters so every string starts as "" instead of Nothing. A
    ''' subclass's implicit MyBase.New() call lands here before its own assignments run.
    ''' </summary>
    Sub New()
        Me.Id = 0
        Me.LongName = ""
        Me.ShortName = ""
        Me.Units = ""
        Me.DecimalPlaces = 0
        Me.Color = Drawing.Color.White
        Me.TextColor = Drawing.Color.Black
        Me.Setting = 0
        Me.SettingValue = 0
        Me.XmlName = ""
    End Sub

    ''' <summary>
    ''' Writes the backing fields directly and never touches Id, which keeps its Integer default of
    ''' 0. When aXmlName is omitted it is "".
    ''' </summary>
    Sub New(ByVal aLongName As String, ByVal aShortName As String, ByVal aUnit As String, ByVal aPlaces As Integer, ByVal aColor As Color, ByVal aTextColor As Color, ByVal aSetting As Integer, ByVal aSettingValue As Integer, Optional ByVal aXmlName As String = "")
        Me.mLong = aLongName
        Me.mShort = aShortName
        Me.mUnits = aUnit
        Me.mDecimalPlaces = aPlaces
        Me.mColor = aColor
        Me.mTextColor = aTextColor
        Me.mSetting = aSetting
        Me.mSettingValue = aSettingValue
        Me.mXmlName = aXmlName
    End Sub

End Class


''' <summary>
''' Only the two names change, reading "None", so Id, units and XML name keep the base defaults of 0
''' and "".
''' </summary>
Public Class CirasVarNone
    Inherits CirasUserVarNames

    Sub New()
        Me.LongName = "None"
        Me.ShortName = "None"
    End Sub

End Class


''' <summary>
''' Only the long name and units are set. ShortName and XmlName stay "" and Id stays 0.
''' </summary>
Public Class CirasVarTimeSpan
    Inherits CirasUserVarNames

    Sub New()
        Me.LongName = "Time Span"
        Me.Units = "minutes"
    End Sub

End Class


' CIRAS-3 HEAD PRESSURE
Public Class CirasVarPatm
    Inherits CirasUserVarNames

    ''' <summary>
    ''' Id 1 with units "mb". DecimalPlaces isn't set here, so it keeps the default of 0.
    ''' </summary>
    Sub New()
        Me.Id = 1
        Me.LongName = "Atmos Pressure"
        Me.ShortName = "Patm"
        Me.Units = "mb"
        ' FromArgb with three arguments gives an opaque colour (alpha 255). This light blue with
        ' black text is shared by most entries here, while A through VPD and Fv use navy with
        ' white text.
        Me.Color = Color.FromArgb(128, 192, 255)
        Me.TextColor = Color.Black
        Me.Setting = 0
        Me.XmlName = "Patm"
    End Sub
End Class

' CIRAS-1, 2, 3 REFERENCE GAS AND ANALYSIS GAS
Public Class CirasVarCO2r
    Inherits CirasUserVarNames

    ''' <summary>
    ''' Id 2 with one decimal place and Setting 1. CO2a and CO2d repeat its units, places and
    ''' colours under their own Id and names, and leave Setting at 0.
    ''' </summary>
    Sub New()
        Me.Id = 2
        Me.LongName = "CO2r [Reference]"
        Me.ShortName = "CO2r"
        Me.Units = "μmol mol-1"
        Me.DecimalPlaces = 1
        Me.Color = Color.FromArgb(128, 192, 255)
        Me.TextColor = Color.Black
        Me.Setting = 1
        Me.XmlName = "CO2r"
    End Sub
End Class
''' <summary>
''' Id 3. It is the only one of the three CO2 entries whose long name says Analysis, and its Setting
''' stays 0.
''' </summary>
Public Class CirasVarCO2a
    Inherits CirasUserVarNames

    Sub New()
        Me.Id = 3
        Me.LongName = "CO2a [Analysis]"
        Me.ShortName = "CO2a"
        Me.Units = "μmol mol-1"
        Me.DecimalPlaces = 1
        Me.Color = Color.FromArgb(128, 192, 255)
        Me.TextColor = Color.Black
        Me.XmlName = "CO2a"
    End Sub
End Class
''' <summary>
''' Id 4. It takes the same units, one decimal place and colours as CO2r and CO2a.
''' </summary>
Public Class CirasVarCO2d
    Inherits CirasUserVarNames

    Sub New()
        Me.Id = 4
        Me.LongName = "CO2d [Differential]"
        Me.ShortName = "CO2d"
        Me.Units = "μmol mol-1"
        Me.DecimalPlaces = 1
        Me.Color = Color.FromArgb(128, 192, 255)
        Me.TextColor = Color.Black
        Me.XmlName = "CO2d"
    End Sub
End Class
''' <summary>
''' Water entries use units "mb" and two decimal places. Only H2Or sets Setting 1; H2Oa and H2Od
''' keep 0.
''' </summary>
Public Class CirasVarH2Or
    Inherits CirasUserVarNames

    Sub New()
        Me.Id = 5
        Me.LongName = "H2Or [Reference]"
        Me.ShortName = "H2Or"
        Me.Units = "mb"
        Me.DecimalPlaces = 2
        Me.Color = Color.FromArgb(128, 192, 255)
        Me.TextColor = Color.Black
        Me.Setting = 1
        Me.XmlName = "H2Or"
    End Sub
End Class
''' <summary>
''' Id 6. It matches H2Or in everything except Id, names and the unset Setting.
''' </summary>
Public Class CirasVarH2Oa
    Inherits CirasUserVarNames

    Sub New()
        Me.Id = 6
        Me.LongName = "H2Oa [Analysis]"
        Me.ShortName = "H2Oa"
        Me.Units = "mb"
        Me.DecimalPlaces = 2
        Me.Color = Color.FromArgb(128, 192, 255)
        Me.TextColor = Color.Black
        Me.XmlName = "H2Oa"
    End Sub
End Class
''' <summary>
''' Id 7. It has the same units, places and colours as the other two water entries.
''' </summary>
Public Class CirasVarH2Od
    Inherits CirasUserVarNames

    Sub New()
        Me.Id = 7
        Me.LongName = "H2Od [Differential]"
        Me.ShortName = "H2Od"
        Me.Units = "mb"
        Me.DecimalPlaces = 2
        Me.Color = Color.FromArgb(128, 192, 255)
        Me.TextColor = Color.Black
        Me.XmlName = "H2Od"
    End Sub
End Class
''' <summary>
''' Temperature entries share "°C" and one decimal place. Tleaf is the only one of the three that
''' sets Setting 1.
''' </summary>
Public Class CirasVarTcuv
    Inherits CirasUserVarNames

    Sub New()
        Me.Id = 8
        Me.LongName = "Tcuv [Cuvette Temperature]"
        Me.ShortName = "Tcuv"
        Me.Units = "°C"
        Me.DecimalPlaces = 1
        Me.Color = Color.FromArgb(128, 192, 255)
        Me.TextColor = Color.Black
        Me.XmlName = "Tcuv"
    End Sub
End Class
''' <summary>
''' Id 9. Setting 1 here sets it apart from Tcuv and Tamb.
''' </summary>
Public Class CirasVarTleaf
    Inherits CirasUserVarNames

    Sub New()
        Me.Id = 9
        Me.LongName = "Tleaf [Leaf Temperature]"
        Me.ShortName = "Tleaf"
        Me.Units = "°C"
        Me.DecimalPlaces = 1
        Me.Color = Color.FromArgb(128, 192, 255)
        Me.TextColor = Color.Black
        Me.Setting = 1
        Me.XmlName = "Tleaf"
    End Sub
End Class
''' <summary>
''' Id 10. Setting stays at the default 0, as for Tcuv.
''' </summary>
Public Class CirasVarTamb
    Inherits CirasUserVarNames

    Sub New()
        Me.Id = 10
        Me.LongName = "Tamb [Ambient Temperature]"
        Me.ShortName = "Tamb"
        Me.Units = "°C"
        Me.DecimalPlaces = 1
        Me.Color = Color.FromArgb(128, 192, 255)
        Me.TextColor = Color.Black
        Me.XmlName = "Tamb"
    End Sub
End Class
''' <summary>
''' PAR entries use zero decimal places and the same units. PARe leaves Setting at 0, while PARi
''' sets it to 1.
''' </summary>
Public Class CirasVarPARe
    Inherits CirasUserVarNames

    Sub New()
        Me.Id = 11
        Me.LongName = "PARe [External]"
        Me.ShortName = "PARe"
        Me.Units = "μmol m-2 s-1"
        Me.DecimalPlaces = 0
        Me.Color = Color.FromArgb(128, 192, 255)
        Me.TextColor = Color.Black
        Me.XmlName = "PARe"
    End Sub
End Class
''' <summary>
''' Id 12, with Setting 1.
''' </summary>
Public Class CirasVarPARi
    Inherits CirasUserVarNames

    Sub New()
        Me.Id = 12
        Me.LongName = "PARi [Internal]"
        Me.ShortName = "PARi"
        Me.Units = "μmol m-2 s-1"
        Me.DecimalPlaces = 0
        Me.Color = Color.FromArgb(128, 192, 255)
        Me.TextColor = Color.Black
        Me.Setting = 1
        Me.XmlName = "PARi"
    End Sub
End Class
''' <summary>
''' The short and XML names are both "Flow", shorter than the long name. Units are "cc min-1" and
''' Setting is 1.
''' </summary>
Public Class CirasVarFlowCuvette
    Inherits CirasUserVarNames

    Sub New()
        Me.Id = 13
        Me.LongName = "Flow Cuvette"
        Me.ShortName = "Flow"
        Me.Units = "cc min-1"
        Me.DecimalPlaces = 0
        Me.Color = Color.FromArgb(128, 192, 255)
        Me.TextColor = Color.Black
        Me.Setting = 1
        Me.XmlName = "Flow"
    End Sub
End Class
''' <summary>
''' XmlName drops the percent sign used in both display names, giving "RH". Two decimal places, like
''' the water entries.
''' </summary>
Public Class CirasVarRH
    Inherits CirasUserVarNames

    Sub New()
        Me.Id = 14
        Me.LongName = "%RH"
        Me.ShortName = "%RH"
        Me.Units = "%"
        Me.DecimalPlaces = 2
        Me.Color = Color.FromArgb(128, 192, 255)
        Me.TextColor = Color.Black
        Me.XmlName = "RH"
    End Sub
End Class
''' <summary>
''' The first navy entry with white text, Id 15. Ci, E, gs, WUE, VPD and Fv use the same pairing.
''' </summary>
Public Class CirasVarA
    Inherits CirasUserVarNames

    Sub New()
        Me.Id = 15
        Me.LongName = "A [Assimilation]"
        Me.ShortName = "A"
        Me.Units = "μmol m-2 s-1"
        Me.DecimalPlaces = 1
        Me.Color = Color.Navy
        Me.TextColor = Color.White
        Me.XmlName = "A"
    End Sub
End Class
''' <summary>
''' Id 16. It has the same units as the CO2 entries but navy colouring.
''' </summary>
Public Class CirasVarCi
    Inherits CirasUserVarNames

    Sub New()
        Me.Id = 16
        Me.LongName = "Ci [Internal CO2]"
        Me.ShortName = "Ci"
        Me.Units = "μmol mol-1"
        Me.DecimalPlaces = 1
        Me.Color = Color.Navy
        Me.TextColor = Color.White
        Me.XmlName = "Ci"
    End Sub
End Class
''' <summary>
''' Id 17, shown with two decimal places where A and Ci use one.
''' </summary>
Public Class CirasVarE
    Inherits CirasUserVarNames

    Sub New()
        Me.Id = 17
        Me.LongName = "E [Transpiration]"
        Me.ShortName = "E"
        Me.Units = "μmol m-2 s-1"
        Me.DecimalPlaces = 2
        Me.Color = Color.Navy
        Me.TextColor = Color.White
        Me.XmlName = "E"
    End Sub
End Class
''' <summary>
''' Units here are mmol rather than μmol, with zero decimal places.
''' </summary>
Public Class CirasVarGs
    Inherits CirasUserVarNames

    Sub New()
        Me.Id = 18
        Me.LongName = "gs [Stomatal Conductance]"
        Me.ShortName = "gs"
        Me.Units = "mmol m-2 s-1"
        Me.DecimalPlaces = 0
        Me.Color = Color.Navy
        Me.TextColor = Color.White
        Me.XmlName = "gs"
    End Sub
End Class
''' <summary>
''' Units are set explicitly to "", the same value as the default.
''' </summary>
Public Class CirasVarWUE
    Inherits CirasUserVarNames

    Sub New()
        Me.Id = 19
        Me.LongName = "WUE"
        Me.ShortName = "WUE"
        Me.Units = ""
        Me.DecimalPlaces = 1
        Me.Color = Color.Navy
        Me.TextColor = Color.White
        Me.XmlName = "WUE"
    End Sub
End Class
''' <summary>
''' Units are kPa, unlike the mb used by the pressure and water entries.
''' </summary>
Public Class CirasVarVPD
    Inherits CirasUserVarNames

    Sub New()
        Me.Id = 20
        Me.LongName = "VPD"
        Me.ShortName = "VPD"
        Me.Units = "kPa"
        Me.DecimalPlaces = 1
        Me.Color = Color.Navy
        Me.TextColor = Color.White
        Me.XmlName = "VPD"
    End Sub
End Class

' PULSE-AMPLITUDE FLUORESCENCE
Public Class CirasVarF
    Inherits CirasUserVarNames

    ''' <summary>
    ''' F, Fo and Fm set empty units and zero decimal places explicitly, matching the base defaults,
    ''' with light blue and black colouring.
    ''' </summary>
    Sub New()
        Me.Id = 21
        Me.LongName = "F [Fluorescence]"
        Me.ShortName = "F"
        Me.Units = ""
        Me.DecimalPlaces = 0
        Me.Color = Color.FromArgb(128, 192, 255)
        Me.TextColor = Color.Black
        Me.XmlName = "F"
    End Sub
End Class
Public Class CirasVarFo
    Inherits CirasUserVarNames

    ''' <summary>
    ''' Id 22. It has the same units, places and colours as F.
    ''' </summary>
    Sub New()
        Me.Id = 22
        Me.LongName = "Fo"
        Me.ShortName = "Fo"
        Me.Units = ""
        Me.DecimalPlaces = 0
        Me.Color = Color.FromArgb(128, 192, 255)
        Me.TextColor = Color.Black
        Me.XmlName = "Fo"
    End Sub
End Class
Public Class CirasVarFm
    Inherits CirasUserVarNames

    ''' <summary>
    ''' Id 23. It has the same units, places and colours as F and Fo.
    ''' </summary>
    Sub New()
        Me.Id = 23
        Me.LongName = "Fm"
        Me.ShortName = "Fm"
        Me.Units = ""
        Me.DecimalPlaces = 0
        Me.Color = Color.FromArgb(128, 192, 255)
        Me.TextColor = Color.Black
        Me.XmlName = "Fm"
    End Sub
End Class
Public Class CirasVarFv
    Inherits CirasUserVarNames

    ''' <summary>
    ''' Navy background with white text, unlike F, Fo and Fm, while units and places match theirs.
    ''' </summary>
    Sub New()
        Me.Id = 1
        Me.LongName = "Fv"
        Me.ShortName = "Fv"
        Me.Units = ""
        Me.DecimalPlaces = 0
        Me.Color = Color.Navy
        Me.TextColor = Color.White
        Me.XmlName = "Fv"
    End Sub
End Class
