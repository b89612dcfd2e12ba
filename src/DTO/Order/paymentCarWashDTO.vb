' Pairs a table name and an order ID, both held as text, with an order total and a remaining
' amount, all set and read through plain properties with no checks.
Namespace DTO.Order

    Public Class paymentCarWashDTO
        Private tableName, orderID As String
        ''' <summary>
        ''' orderRemaining is not derived from orderTotal: for a total of 40 with 15 paid, the
        ''' caller must set it to 25, otherwise it stays 0.
        ''' </summary>
        Private orderTotal, orderRemaining As Double

        Public Sub New()

        End Sub

        Public Sub New(ByVal orderRemaining As Double, ByVal orderID As String, ByVal tableName As String, ByVal orderTotal As Double)

        End Sub

        Property OrderRemainingProperty() As Double
            Get
                Return orderRemaining
            End Get
            Set(ByVal ans As Double)
                Me.orderRemaining = ans
            End Set
        End Property

        Property orderTotalProperty() As Double
            Get
                Return orderTotal
            End Get
            Set(ByVal ans As Double)
                Me.orderTotal = ans
            End Set
        End Property

        ''' <summary>
        ''' Unlike the Int32 order IDs in orderDTO and paymentDTO, this ID is a String; any
        ''' conversion between the two happens outside this class.
        ''' </summary>
        Property OrderIDProperty() As String
            Get
                Return orderID
            End Get
            Set(ByVal ans As String)
                Me.orderID = ans
            End Set
        End Property

        Property TableNameProperty() As String
            Get
                Return tableName
            End Get
            Set(ByVal ans As String)
                Me.tableName = ans
            End Set
        End Property

    End Class

End Namespace
