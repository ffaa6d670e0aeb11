''' <summary>
''' Holds one schedule row as typed values. Text passed in is converted once, here or in a
''' setter, and an input that cannot be converted throws instead of being stored.
''' </summary>
Public Class RawPaymentDetail

    Private intNo As Integer
    Private dblOSAmount As Double
    Private dblAmount As Double
    Private dblCapital As Double
    Private dblInterest As Double
    Private dtPaydate As Date

    ''' <summary>
    ''' The outstanding balance comes before the payment number in the argument list, unlike the
    ''' property numbering, so callers must pass arguments in this order.
    ''' </summary>
    Sub New(ByVal tPaymentOS As Double, ByVal tPaymentNo As Integer, ByVal tPaymentAmount As Double, ByVal tPaymentCapital As Double, ByVal tPaymentInterest As Double, ByVal tPaydate As String)
        intNo = tPaymentNo
        dblOSAmount = tPaymentOS
        dblAmount = tPaymentAmount
        dblCapital = tPaymentCapital
        dblInterest = tPaymentInterest
        ' The date text is parsed with the current culture, so the same string can give a
        ' different date on another machine.
        ' An empty text, as when no future dates are shown, leaves the date unset.
        If tPaydate <> "" Then dtPaydate = CDate(tPaydate)
    End Sub

    Public Property a1No() As Object
        Get
            Return intNo
        End Get
        Set(ByVal Value As Object)
            ' CInt rounds halves to even, so 2.5 stores 2 and 3.5 stores 4.
            intNo = CInt(Value)
        End Set
    End Property

    Public Property a3Amount() As Object
        Get
            Return dblAmount
        End Get
        Set(ByVal Value As Object)
            dblAmount = CDbl(Value)
        End Set
    End Property

    Public Property a4Capital() As Object
        Get
            Return dblCapital
        End Get
        Set(ByVal Value As Object)
            dblCapital = CDbl(Value)
        End Set
    End Property

    Public Property a5Interest() As Object
        Get
            Return dblInterest
        End Get
        Set(ByVal Value As Object)
            dblInterest = CDbl(Value)
        End Set
    End Property
    Public Property a2OSAmount() As Object
        Get
            Return dblOSAmount
        End Get
        Set(ByVal Value As Object)
            dblOSAmount = CDbl(Value)
        End Set
    End Property
    Public Property a6Paydate() As Object
        Get
            If dtPaydate = Nothing Then Return ""
            Return dtPaydate
        End Get
        Set(ByVal Value As Object)
            dtPaydate = CDate(Value)
        End Set
    End Property
End Class
