' Holds one till entry that links an order ID and a payment ID to a Date, each behind a plain
' get/set property that stores the value unchanged.
Namespace DTO.renroViaForCarWash
Public Class tillDTO

    Private t_orderID As Integer
    ''' <summary>
    ''' Date is a value type, so an instance whose date was never set reads as Date's default value,
    ''' not Nothing.
    ''' </summary>
    Private t_date As Date
    Private t_paymentID As Integer

    Public Property t_dateProperty() As Date
        Get
            Return t_date
        End Get
        Set(ByVal value As Date)
            t_date = value
        End Set
    End Property
    Public Property t_orderIDProperty() As Integer
        Get
            Return t_orderID
        End Get
        Set(ByVal value As Integer)
            t_orderID = value
        End Set
    End Property
    Public Property t_paymentIDProperty() As Integer
        Get
            Return t_paymentID
        End Get
        Set(ByVal value As Integer)
            t_paymentID = value
        End Set
    End Property

    Sub New(ByVal t_paymentID As Integer, ByVal t_date As Date, ByVal t_orderID As Integer)


    End Sub


    'empty constructor
    Public Sub New()

    End Sub
End Class
End Namespace
