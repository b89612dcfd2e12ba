' Records one payment against an order: its own ID, the order ID, the amount, the method text and
' the payment date, with the date also held as a separate string. Each property stores and returns
' its field unchanged, and no field is derived from another.
Namespace DTO.Order

    Public Class paymentDTO
        ''' <summary>
        ''' t_ID and t_orderID are separate numbers; nothing here checks that t_orderID refers to an
        ''' existing order.
        ''' </summary>
        Private t_ID, t_orderID As Int32
        Private t_paid As Double
        ''' <summary>
        ''' t_datePaid and t_datePaidString are independent; setting the Date does not format the
        ''' string, so a reader of one must not rely on the other being filled.
        ''' </summary>
        Private t_datePaid As Date
        Private t_datePaidString, t_paymentMethod As String

        Public Sub New()

        End Sub

        Public Sub New(ByVal t_datePaidString As String, ByVal t_paymentMethod As String, ByVal t_ID As Int32, ByVal t_orderID As Int32, ByVal t_paid As Double, ByVal t_datePaid As Date)

        End Sub

        Property t_IDProperty() As Int32
            Get
                Return t_ID
            End Get
            Set(ByVal ans As Int32)
                Me.t_ID = ans
            End Set
        End Property

        Property t_orderIDProperty() As Int32
            Get
                Return t_orderID
            End Get
            Set(ByVal ans As Int32)
                Me.t_orderID = ans
            End Set
        End Property

        Property t_paymentMethodProperty() As String
            Get
                Return t_paymentMethod
            End Get
            Set(ByVal ans As String)
                Me.t_paymentMethod = ans
            End Set
        End Property

        ''' <summary>
        ''' The amount has no sign or range check, so zero or negative payments are stored as given.
        ''' </summary>
        Property paidProperty() As Double
            Get
                Return t_paid
            End Get
            Set(ByVal ans As Double)
                Me.t_paid = ans
            End Set
        End Property

        Property t_datePaidStringProperty() As String
            Get
                Return t_datePaidString
            End Get
            Set(ByVal ans As String)
                Me.t_datePaidString = ans
            End Set
        End Property

        Property t_datePaidProperty() As Date
            Get
                Return t_datePaid
            End Get
            Set(ByVal ans As Date)
                Me.t_datePaid = ans
            End Set
        End Property

    End Class

End Namespace
