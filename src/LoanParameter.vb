''' <summary>
''' Holds one numeric input together with its inclusive allowed range, a format string and a message
''' to show when the value is out of range, and reports whether the current value falls within that
''' range; none of the setters check anything, so validity is only known by reading isValid.
''' </summary>
Public Class LoanParameter
    Private m_value As Double
    Private m_minValue As Double
    Private m_maxValue As Double
    Private m_format As String
    Private m_invalidMessage As String
    Sub New(minValue As Double, maxValue As Double, format As String, invalidMessage As String, Optional value As Double = 0)
        Me.minValue = minValue
        Me.maxValue = maxValue
        Me.format = format
        Me.invalidMessage = invalidMessage
        ' With the default of 0, the new object is valid only when minValue <= 0 <= maxValue.
        Me.value = value
    End Sub
    Public Property value() As Double
        Get
            Return Me.m_value
        End Get
        Set(value As Double)
            ' Any value is stored, including ones outside the range.
            Me.m_value = value
        End Set
    End Property
    Public Property minValue() As Double
        Get
            Return Me.m_minValue
        End Get
        Set(value As Double)
            Me.m_minValue = value
        End Set
    End Property
    Public Property maxValue() As Double
        Get
            Return Me.m_maxValue
        End Get
        Set(value As Double)
            Me.m_maxValue = value
        End Set
    End Property

    Public ReadOnly Property isValid() As Boolean
        Get
            ' Both bounds are inclusive: with min 1 and max 30, a value of 30 is valid and 30.5 is
            ' not; if minValue exceeds maxValue, no value passes.
            Return Me.m_value >= Me.m_minValue AndAlso Me.m_value <= Me.m_maxValue
        End Get
    End Property

    Public Property format() As String
        Get
            Return Me.m_format
        End Get
        Set(value As String)
            Me.m_format = value
        End Set
    End Property

    Public Property invalidMessage() As String
        Get
            Return Me.m_invalidMessage
        End Get
        Set(value As String)
            Me.m_invalidMessage = value
        End Set
    End Property

End Class
