' Gathers the text a printed order needs in one object a printing step can bind to. It holds the
' business name, t_abn, address and phone fields, then the docket, server, customer and delivery
' lines, one item's columns, and the totals and payment line. All fields are strings, and each
' property stores and returns its text unchanged, with nothing computed, formatted or checked
' here. Because amounts arrive as text, the caller decides currency symbols, decimals and
' alignment before setting them.
Namespace DTO.Printing

    ''' <summary>
    ''' An instance starts with every field Nothing, and any field never set is returned as Nothing
    ''' rather than an empty string.
    ''' </summary>
    Public Class printOrderDTO
        ''' <summary>
        ''' These four fields are also declared in printOrderSmallDTO, printStockReportDTO and
        ''' printTillBalanceDTO; each class keeps its own copy, so the values must be set on every
        ''' instance that prints them.
        ''' </summary>
        Private t_businessName, t_abn, t_address, t_phone As String
        ''' <summary>
        ''' processedString and printedString are separate texts; neither is produced from a date in
        ''' this class.
        ''' </summary>
        Private docketNumber, serverBy, processedString, printedString As String
        ''' <summary>
        ''' Three lines each for sold-to and delivered-to, matching orderDTO's six address fields,
        ''' but held as plain text with no link back to that object.
        ''' </summary>
        Private soldTo1, soldTo2, soldTo3, deliveredTo1, deliveredTo2, deliveredTo3 As String
        Private orderNotes As String
        ''' <summary>
        ''' These fields hold a single set of item columns as text, so quantity and price are not
        ''' checked to be numeric.
        ''' </summary>
        Private t_product, t_tax, t_sellingPrice, t_qty, t_total As String
        ''' <summary>
        ''' subTotal, adjustment, t_gst and t_totalInc are independent strings; for example, a
        ''' subTotal of "10.00" and a t_gst of "1.00" does not set t_totalInc to "11.00".
        ''' </summary>
        Private numberOfItems, subTotal, adjustment, t_gst, t_totalInc, paymentDetail As String

        Public Sub New()

        End Sub

        Public Sub New(ByVal orderNotes As String, ByVal paymentDetail As String, ByVal t_totalInc As String, ByVal t_gst As String, ByVal adjustment As String, ByVal subTotal As String, ByVal numberOfItems As String, ByVal t_total As String, ByVal t_qty As String, ByVal t_sellingPrice As String, ByVal t_tax As String, ByVal t_product As String, ByVal deliveredTo3 As String, ByVal deliveredTo2 As String, ByVal deliveredTo1 As String, ByVal soldTo3 As String, ByVal soldTo2 As String, ByVal soldTo1 As String, ByVal printedString As String, ByVal processedString As String, ByVal serverBy As String, ByVal docketNumber As String, ByVal t_phone As String, ByVal t_address As String, ByVal t_abn As String, ByVal t_businessName As String)

        End Sub

        Property orderNotesProperty() As String
            Get
                Return orderNotes
            End Get
            Set(ByVal ans As String)
                Me.orderNotes = ans
            End Set
        End Property

        ''' <summary>
        ''' Stores the adjustment text as given, including any sign the caller wrote into it.
        ''' </summary>
        Property AdjustmentProperty() As String
            Get
                Return adjustment
            End Get
            Set(ByVal ans As String)
                Me.adjustment = ans
            End Set
        End Property

        Property DeliveredTo1Property() As String
            Get
                Return deliveredTo1
            End Get
            Set(ByVal ans As String)
                Me.deliveredTo1 = ans
            End Set
        End Property

        Property DeliveredTo2Property() As String
            Get
                Return deliveredTo2
            End Get
            Set(ByVal ans As String)
                Me.deliveredTo2 = ans
            End Set
        End Property

        Property DeliveredTo3Property() As String
            Get
                Return deliveredTo3
            End Get
            Set(ByVal ans As String)
                Me.deliveredTo3 = ans
            End Set
        End Property

        Property DocketNumberProperty() As String
            Get
                Return docketNumber
            End Get
            Set(ByVal ans As String)
                Me.docketNumber = ans
            End Set
        End Property

        ''' <summary>
        ''' Kept as text, so the count is not checked to be a whole number.
        ''' </summary>
        Property NumberOfItemsProperty() As String
            Get
                Return numberOfItems
            End Get
            Set(ByVal ans As String)
                Me.numberOfItems = ans
            End Set
        End Property

        Property PaymentDetailProperty() As String
            Get
                Return paymentDetail
            End Get
            Set(ByVal ans As String)
                Me.paymentDetail = ans
            End Set
        End Property

        Property PrintedStringProperty() As String
            Get
                Return printedString
            End Get
            Set(ByVal ans As String)
                Me.printedString = ans
            End Set
        End Property

        Property ProcessedStringProperty() As String
            Get
                Return processedString
            End Get
            Set(ByVal ans As String)
                Me.processedString = ans
            End Set
        End Property

        Property ServerByProperty() As String
            Get
                Return serverBy
            End Get
            Set(ByVal ans As String)
                Me.serverBy = ans
            End Set
        End Property

        Property SoldTo1Property() As String
            Get
                Return soldTo1
            End Get
            Set(ByVal ans As String)
                Me.soldTo1 = ans
            End Set
        End Property

        Property SoldTo2Property() As String
            Get
                Return soldTo2
            End Get
            Set(ByVal ans As String)
                Me.soldTo2 = ans
            End Set
        End Property

        Property SoldTo3Property() As String
            Get
                Return soldTo3
            End Get
            Set(ByVal ans As String)
                Me.soldTo3 = ans
            End Set
        End Property

        Property SubTotalProperty() As String
            Get
                Return subTotal
            End Get
            Set(ByVal ans As String)
                Me.subTotal = ans
            End Set
        End Property

        ''' <summary>
        ''' Business detail properties: each returns exactly what was last set on this instance.
        ''' </summary>
        Property t_abnProperty() As String
            Get
                Return t_abn
            End Get
            Set(ByVal ans As String)
                Me.t_abn = ans
            End Set
        End Property

        Property t_addressProperty() As String
            Get
                Return t_address
            End Get
            Set(ByVal ans As String)
                Me.t_address = ans
            End Set
        End Property

        Property t_businessNameProperty() As String
            Get
                Return t_businessName
            End Get
            Set(ByVal ans As String)
                Me.t_businessName = ans
            End Set
        End Property

        Property t_gstProperty() As String
            Get
                Return t_gst
            End Get
            Set(ByVal ans As String)
                Me.t_gst = ans
            End Set
        End Property

        Property t_phoneProperty() As String
            Get
                Return t_phone
            End Get
            Set(ByVal ans As String)
                Me.t_phone = ans
            End Set
        End Property

        Property t_productProperty() As String
            Get
                Return t_product
            End Get
            Set(ByVal ans As String)
                Me.t_product = ans
            End Set
        End Property

        Property t_qtyProperty() As String
            Get
                Return t_qty
            End Get
            Set(ByVal ans As String)
                Me.t_qty = ans
            End Set
        End Property

        Property t_sellingPriceProperty() As String
            Get
                Return t_sellingPrice
            End Get
            Set(ByVal ans As String)
                Me.t_sellingPrice = ans
            End Set
        End Property

        ''' <summary>
        ''' Holds the item's tax column as text, separate from the order-level t_gst field.
        ''' </summary>
        Property t_taxProperty() As String
            Get
                Return t_tax
            End Get
            Set(ByVal ans As String)
                Me.t_tax = ans
            End Set
        End Property

        Property t_totalProperty() As String
            Get
                Return t_total
            End Get
            Set(ByVal ans As String)
                Me.t_total = ans
            End Set
        End Property

        ''' <summary>
        ''' Stored text only; it is not compared with SubTotalProperty or t_gstProperty.
        ''' </summary>
        Property t_totalIncProperty() As String
            Get
                Return t_totalInc
            End Get
            Set(ByVal ans As String)
                Me.t_totalInc = ans
            End Set
        End Property

    End Class

End Namespace
