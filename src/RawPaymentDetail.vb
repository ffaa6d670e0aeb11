''' <summary>
''' Holds one schedule row as typed values. Text passed in is converted once, here or in a
''' setter, and an input that cannot be converted throws instead of being stored.
''' </summary>
Public Class RawPaymentDetail

    Private Val1 As Integer
    Private Val2 As Double
    Private Val3 As Double
    Private Val4 As Double
    Private Val5 As Double
    Private Val6 As Date

    ''' <summary>
    ''' The outstanding balance comes before the payment number in the argument list, unlike the
    ''' field and property numbering, so callers must pass arguments in this order.
    ''' </summary>
    Sub New(ByVal tPaymentOS As Double, ByVal tPaymentNo As Integer, ByVal tPaymentAmount As Double, ByVal tPaymentCapital As Double, ByVal tPaymentInterest As Double, ByVal tPaydate As String)
        Val1 = tPaymentNo
        Val2 = tPaymentOS
        Val3 = tPaymentAmount
        Val4 = tPaymentCapital
        Val5 = tPaymentInterest
        ' The date text is parsed with the current culture, so the same string can give a
        ' different date on another machine.
        ' An empty text, as when no future dates are shown, leaves the date unset.
        If tPaydate <> "" Then Val6 = CDate(tPaydate)
    End Sub

    Public Property a1No() As Object
        Get
            Return Val1
        End Get
        Set(ByVal Value As Object)
            ' CInt rounds halves to even, so 2.5 stores 2 and 3.5 stores 4.
            Val1 = CInt(Value)
        End Set
    End Property

    Public Property a3Amount() As Object
        Get
            Return Val3
        End Get
        Set(ByVal Value As Object)
            Val3 = CDbl(Value)
        End Set
    End Property

    Public Property a4Capital() As Object
        Get
            Return Val4
        End Get
        Set(ByVal Value As Object)
            Val4 = CDbl(Value)
        End Set
    End Property

    Public Property a5Interest() As Object
        Get
            Return Val5
        End Get
        Set(ByVal Value As Object)
            Val5 = CDbl(Value)
        End Set
    End Property
    Public Property a2OSAmount() As Object
        Get
            Return Val2
        End Get
        Set(ByVal Value As Object)
            Val2 = CDbl(Value)
        End Set
    End Property
    Public Property a6Paydate() As Object
        Get
            If Val6 = Nothing Then Return ""
            Return Val6
        End Get
        Set(ByVal Value As Object)
            Val6 = CDate(Value)
        End Set
    End Property
End Class
