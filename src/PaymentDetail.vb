''' <summary>
''' Holds one schedule row as text, stored as given with no parsing or checking, so values display
''' exactly as the caller formatted them.
''' </summary>
Public Class PaymentDetail
    Private str1, str2, str3, str4, str5, str6 As String
    'str1 = Payment No, str2 = Outstanding Amount, str3 = Payment Amount, str4 = Capital
    'str5 = Interest, str6 = PayDate
    Sub New(ByVal tPaymentOS As String, ByVal tPaymentNo As String, ByVal tPaymentAmount As String, ByVal tPaymentCapital As String, ByVal tPaymentInterest As String, ByVal tPaydate As String)
        str1 = tPaymentNo
        str2 = tPaymentOS
        str3 = tPaymentAmount
        str4 = tPaymentCapital
        str5 = tPaymentInterest
        str6 = tPaydate
    End Sub

    Public Property a1No() As Object
        Get
            Return str1
        End Get
        Set(ByVal Value As Object)
            ' Setting a number or date converts it to text using the current culture's format.
            str1 = CStr(Value)
        End Set
    End Property

    Public Property a3Amount() As Object
        Get
            Return str3
        End Get
        Set(ByVal Value As Object)
            str3 = CStr(Value)
        End Set
    End Property

    Public Property a4Capital() As Object
        Get
            Return str4
        End Get
        Set(ByVal Value As Object)
            str4 = CStr(Value)
        End Set
    End Property

    Public Property a5Interest() As Object
        Get
            Return str5
        End Get
        Set(ByVal Value As Object)
            str5 = CStr(Value)
        End Set
    End Property
    Public Property a2OSAmount() As Object
        Get
            Return str2
        End Get
        Set(ByVal Value As Object)
            str2 = CStr(Value)
        End Set
    End Property
    Public Property a6Paydate() As Object
        Get
            Return str6
        End Get
        Set(ByVal Value As Object)
            str6 = CStr(Value)
        End Set
    End Property
End Class
