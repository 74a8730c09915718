''' <summary>
''' A yes/no field, stored in the input file as "J" or "N".
''' </summary>
Public Class clsCheckJN
    Private m_Value As Boolean
    Private m_Modifierad As Boolean

    Public Property Value() As Boolean
        Get
            Return m_Value
        End Get
        Set(ByVal NewValue As Boolean)
            ' Only a real change raises the flag; setting the current value again leaves it as it
            ' was.
            If NewValue <> m_Value Then m_Modifierad = True
            m_Value = NewValue
        End Set
    End Property

    Public ReadOnly Property lValue() As Integer
        Get
            Return IIf(m_Value, 1, 0)
        End Get
    End Property

    Public Property ValueJN() As String
        Get
            Return IIf(m_Value, "J", "N")
        End Get
        Set(ByVal JN As String)
            ' Case-insensitive: "j" also gives True, and any other text gives False.
            Value = (UCase(JN) = "J")
        End Set
    End Property

    Public Function Modifierad() As Boolean
        ' Reading clears the flag, so a second call returns False.
        Modifierad = m_Modifierad
        m_Modifierad = False
    End Function
End Class
