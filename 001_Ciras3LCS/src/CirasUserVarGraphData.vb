''' <summary>
''' Stores an index with min and max text for a Y and an X axis, plus an X span index, and can copy
''' itself. The constructor sets min and max to the text "Auto" rather than a number. Clone gives a
''' copy that can be edited without touching the original.
''' </summary>
Public Class CirasUserVarGraphData : Implements ICloneable

    Private m_YIndex As Integer
    Private m_YMin As String
    Private m_YMax As String
    Private m_XIndex As Integer
    Private m_XMin As String
    Private m_XMax As String
    Private m_XSpanIndex As Integer

    ''' <summary>
    ''' ICloneable.Clone returns Object, so this private implementation forwards to the typed public
    ''' Clone. Callers going through the interface get the same copy.
    ''' </summary>
    Private Function CloneObject() As Object Implements System.ICloneable.Clone
        Return Clone()
    End Function

    Public Function Clone() As CirasUserVarGraphData
        ' MemberwiseClone is a shallow copy, but every field is an Integer or an immutable String.
        ' Setting a property on the copy therefore never changes the original.
        Dim MyClone As CirasUserVarGraphData = CType(Me.MemberwiseClone(), CirasUserVarGraphData)
        Return MyClone
    End Function

    Public Property YIndex() As Integer
        Get
            Return m_YIndex
        End Get
        Set(ByVal Value As Integer)
            m_YIndex = Value
        End Set
    End Property
    Public Property YMin() As String
        Get
            Return m_YMin
        End Get
        Set(ByVal Value As String)
            m_YMin = Value
        End Set
    End Property
    Public Property YMax() As String
        Get
            Return m_YMax
        End Get
        Set(ByVal Value As String)
            m_YMax = Value
        End Set
    End Property
    Public Property XIndex() As Integer
        Get
            Return m_XIndex
        End Get
        Set(ByVal Value As Integer)
            m_XIndex = Value
        End Set
    End Property
    Public Property XMin() As String
        Get
            Return m_XMin
        End Get
        Set(ByVal Value As String)
            m_XMin = Value
        End Set
    End Property
    Public Property XMax() As String
        Get
            Return m_XMax
        End Get
        Set(ByVal Value As String)
            m_XMax = Value
        End Set
    End Property
    Public Property XSpanIndex() As Integer
        Get
            Return m_XSpanIndex
        End Get
        Set(ByVal Value As Integer)
            m_XSpanIndex = Value
        End Set
    End Property


    ''' <summary>
    ''' New settings start with both indices at 0, every min and max at "Auto", and the span index
    ''' at 2.
    ''' </summary>
    Sub New()
        Me.XIndex = 0
        Me.XMin = "Auto"
        Me.XMax = "Auto"
        Me.XSpanIndex = 2
        Me.YIndex = 0
        Me.YMin = "Auto"
        Me.YMax = "Auto"
    End Sub
End Class
