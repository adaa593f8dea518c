''' <summary>
''' Holds one named value as text, along with display metadata: units in two unit systems, a
''' description, a format string, a position, a detail level, numeric limits, an origin and an
''' abbreviation. Each property reads or writes its own backing field directly, with no validation
''' or conversion. The useSI flag controls which of the two unit strings GetUnits returns.
''' </summary>
Public Class mmiValue
    Private _name As String
    Private _moduleID As String
    Private _val As String
    Private _detail As Integer
    ''' <summary>
    ''' Starts False, so a new instance reports Units rather than UnitsSI until useSI is set to
    ''' True.
    ''' </summary>
    Private _si As Boolean = False
    Private _units As String
    Private _unitsSI As String
    Private _desc As String
    Private _pos As Integer
    Private _fmt As String
    ''' <summary>
    ''' Backing fields for HighLimit, LowLimit and Origin; being Doubles, each reads as 0 until
    ''' assigned.
    ''' </summary>
    Private _hl, _ll, _org As Double
    Private _abbr As String

    Public Property varName() As String
        Get
            Return _name
        End Get
        Set(ByVal value As String)
            _name = value
        End Set
    End Property

    Public Property nID() As String
        Get
            Return _moduleID
        End Get
        Set(ByVal value As String)
            _moduleID = value
        End Set
    End Property

    ''' <summary>
    ''' Stored and returned as raw text; nothing here parses it or checks it against HighLimit or
    ''' LowLimit.
    ''' </summary>
    Public Property Value() As String
        Get
            Return _val
        End Get
        Set(ByVal value As String)
            _val = value
        End Set
    End Property

    Public Property DetailLevel() As Integer
        Get
            Return _detail
        End Get
        Set(ByVal value As Integer)
            _detail = value
        End Set
    End Property

    Public Property Units() As String
        Get
            Return _units
        End Get
        Set(ByVal value As String)
            _units = value
        End Set
    End Property

    Public Property UnitsSI() As String
        Get
            Return _unitsSI
        End Get
        Set(ByVal value As String)
            _unitsSI = value
        End Set
    End Property

    Public Property Description() As String
        Get
            Return _desc
        End Get
        Set(ByVal value As String)
            _desc = value
        End Set
    End Property

    ''' <summary>
    ''' Changing this affects only what GetUnits returns; Value itself is never converted between
    ''' unit systems.
    ''' </summary>
    Public Property useSI() As Boolean
        Get
            Return _si
        End Get
        Set(ByVal value As Boolean)
            _si = value
        End Set
    End Property

    Public Property Position() As Integer
        Get
            Return _pos
        End Get
        Set(ByVal value As Integer)
            _pos = value
        End Set
    End Property

    Public Property ValueFormat() As String
        Get
            Return _fmt
        End Get
        Set(ByVal value As String)
            _fmt = value
        End Set
    End Property

    Public Property HighLimit() As Double
        Get
            Return _hl
        End Get
        Set(ByVal value As Double)
            _hl = value
        End Set
    End Property

    Public Property LowLimit() As Double
        Get
            Return _ll
        End Get
        Set(ByVal value As Double)
            _ll = value
        End Set
    End Property

    Public Property Origin() As Double
        Get
            Return _org
        End Get
        Set(ByVal value As Double)
            _org = value
        End Set
    End Property

    Public Property Abbr() As String
        Get
            Return _abbr
        End Get
        Set(ByVal value As String)
            _abbr = value
        End Set
    End Property

    ''' <summary>
    ''' Chooses the unit string from the useSI flag at call time, for example with Units "psi",
    ''' UnitsSI "kPa" and useSI True it returns "kPa". There is no fallback if the chosen string was
    ''' never set, so it can return Nothing.
    ''' </summary>
    Public Function GetUnits() As String
        If _si Then
            Return _unitsSI
        Else
            Return _units
        End If
    End Function
End Class
