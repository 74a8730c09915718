''' <summary>
''' A number field in SI units (m, kN, kPa) with its allowed range and display format. A set of num
''' to another value marks the field modified until Modifierad is called.
''' </summary>
Public Class clsFlyttal
    Public MinTal As Single
    Public MaxTal As Single
    Public FormatTal As String = "0.00"
    Private m_num As Single
    Private m_Modifierad As Boolean

    Public Property num() As Single
        Get
            Return m_num
        End Get
        Set(ByVal Value As Single)
            If Value <> m_num Then m_Modifierad = True
            m_num = Value
        End Set
    End Property

    Public ReadOnly Property txt() As String
        Get
            Return Format(m_num, FormatTal)
        End Get
    End Property

    ''' <summary>
    ''' The value in mm, for lengths entered in mm: 0.3 m with "####0" gives "300".
    ''' </summary>
    Public ReadOnly Property txtmm() As String
        Get
            Return Format(m_num * 1000, FormatTal)
        End Get
    End Property

    ''' <summary>
    ''' True when num changed since the previous call; every call clears the flag.
    ''' </summary>
    Public Function Modifierad() As Boolean
        Modifierad = m_Modifierad
        m_Modifierad = False
    End Function

    Public Function Validate(ByVal text As String, ByRef Cancel As Boolean) As String
        Return Check(text, 1, Cancel)
    End Function

    Public Function Validatemm(ByVal text As String, ByRef Cancel As Boolean) As String
        Return Check(text, 1000, Cancel)
    End Function

    ''' <summary>
    ''' text is in units of 1/factor of num. A number in range goes into num and comes back
    ''' formatted; anything else is refused with a message and returned as typed.
    ''' </summary>
    Private Function Check(ByVal text As String, ByVal factor As Single, ByRef Cancel As Boolean) As String
        Dim value As Double
        If Double.TryParse(Trim(text).Replace(",", "."), NumberStyles.Float, CultureInfo.InvariantCulture, value) _
            AndAlso CSng(value / factor) >= MinTal AndAlso CSng(value / factor) <= MaxTal Then
            num = CSng(value / factor)
            Return IIf(factor = 1, txt, txtmm)
        End If
        MsgBox("Ange ett tal mellan " & CStr(MinTal * factor) & " och " & CStr(MaxTal * factor), vbExclamation)
        Cancel = True
        Return text
    End Function
End Class
