' Holds one line of an order as a product ID, an order ID, a t_dsca text and four Double amounts,
' each exposed through a plain get/set property. The class does no arithmetic, so any relation
' among t_copr, t_amta, t_qana and t_tax is kept by the code that fills it.
Namespace DTO.Order

    Public Class orderItemsDTO
        ''' <summary>
        ''' t_orderID links the line to an order only by value; no reference to an orderDTO is held.
        ''' </summary>
        Private t_orderID, t_productID As Int32
        ''' <summary>
        ''' Stored as Double, so fractional values are accepted; any rounding is done outside this
        ''' class.
        ''' </summary>
        Private t_copr, t_amta, t_qana As Double
        Private t_dsca As String
        Private t_tax As Double

        Public Sub New()

        End Sub

        Public Sub New(ByVal t_tax As Double, ByVal t_dsca As String, ByVal t_qana As Double, ByVal t_amta As Double, ByVal t_copr As Double, ByVal t_productID As Int32, ByVal t_orderID As Int32)

        End Sub

        Property t_orderIDProperty() As Int32
            Get
                Return t_orderID
            End Get
            Set(ByVal ans As Int32)
                Me.t_orderID = ans
            End Set
        End Property

        Property t_productIDProperty() As Int32
            Get
                Return t_productID
            End Get
            Set(ByVal ans As Int32)
                Me.t_productID = ans
            End Set
        End Property

        ''' <summary>
        ''' t_dsca is free text stored unchanged, and it is Nothing until set.
        ''' </summary>
        Property t_dscaProperty() As String
            Get
                Return t_dsca
            End Get
            Set(ByVal ans As String)
                Me.t_dsca = ans
            End Set
        End Property

        Property t_qanaProperty() As Double
            Get
                Return t_qana
            End Get
            Set(ByVal ans As Double)
                Me.t_qana = ans
            End Set
        End Property

        Property t_amtaProperty() As Double
            Get
                Return t_amta
            End Get
            Set(ByVal ans As Double)
                Me.t_amta = ans
            End Set
        End Property

        ''' <summary>
        ''' The tax value is stored unchanged and is not applied to t_amta or any other field here.
        ''' </summary>
        Property t_taxProperty() As Double
            Get
                Return t_tax
            End Get
            Set(ByVal ans As Double)
                Me.t_tax = ans
            End Set
        End Property

        Property t_coprProperty() As Double
            Get
                Return t_copr
            End Get
            Set(ByVal ans As Double)
                Me.t_copr = ans
            End Set
        End Property

    End Class

End Namespace
