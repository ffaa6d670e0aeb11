''' <summary>
''' Holds one payment row entirely as text: its number, outstanding balance, amount, capital,
''' interest and pay date. Each property is typed Object but stores the value through CStr, so
''' whatever is assigned is read back as a String.
''' </summary>
Public Class PaymentDetail
    Private strNo, strOSAmount, strAmount, strCapital, strInterest, strPaydate As String
    ''' <summary>
    ''' The outstanding balance is the first argument and the payment number the second, so callers
    ''' must pass them in that order.
    ''' </summary>
    Sub New(ByVal tPaymentOS As String, ByVal tPaymentNo As String, ByVal tPaymentAmount As String, ByVal tPaymentCapital As String, ByVal tPaymentInterest As String, ByVal tPaydate As String)
        strNo = tPaymentNo
        strOSAmount = tPaymentOS
        strAmount = tPaymentAmount
        strCapital = tPaymentCapital
        strInterest = tPaymentInterest
        strPaydate = tPaydate
    End Sub

    ''' <summary>
    ''' Assigning the integer 5 stores "5"; reading it back returns the string, not a number.
    ''' </summary>
    Public Property a1No() As Object
        Get
            Return strNo
        End Get
        Set(ByVal Value As Object)
            strNo = CStr(Value)
        End Set
    End Property

    Public Property a3Amount() As Object
        Get
            Return strAmount
        End Get
        Set(ByVal Value As Object)
            strAmount = CStr(Value)
        End Set
    End Property

    Public Property a4Capital() As Object
        Get
            Return strCapital
        End Get
        Set(ByVal Value As Object)
            strCapital = CStr(Value)
        End Set
    End Property

    Public Property a5Interest() As Object
        Get
            Return strInterest
        End Get
        Set(ByVal Value As Object)
            strInterest = CStr(Value)
        End Set
    End Property
    Public Property a2OSAmount() As Object
        Get
            Return strOSAmount
        End Get
        Set(ByVal Value As Object)
            strOSAmount = CStr(Value)
        End Set
    End Property
    Public Property a6Paydate() As Object
        Get
            Return strPaydate
        End Get
        Set(ByVal Value As Object)
            ' CStr on a Date uses the current culture's format, so the stored text can differ
            ' between machines.
            strPaydate = CStr(Value)
        End Set
    End Property
End Class
