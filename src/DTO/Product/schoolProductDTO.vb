' Holds one product row with a barcode, a name, two text lines and two Int32 stock counts, t_stock
' and t_ozStock, all read and written through plain properties. No value is computed, so the row
' reflects exactly what the caller assigned.
Namespace DTO.Product

    Public Class schoolProductDTO
        ''' <summary>
        ''' The barcode is text, so leading zeros are kept as given.
        ''' </summary>
        Private t_barcode As String
        Private t_product As String
        ''' <summary>
        ''' t_stock and t_ozStock are separate counts; neither is derived from or checked against
        ''' the other, and both accept negatives.
        ''' </summary>
        Private t_stock, t_ozStock As Int32
        Private t_line1, t_line2 As String

        Public Sub New()

        End Sub

        Public Sub New(ByVal t_line2 As String, ByVal t_line1 As String, ByVal t_ozStock As Int32, ByVal t_stock As Int32, ByVal t_product As String, ByVal t_barcode As String)

        End Sub

        Property t_barcodeProperty() As String
            Get
                Return t_barcode
            End Get
            Set(ByVal ans As String)
                Me.t_barcode = ans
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

        Property t_line1Property() As String
            Get
                Return t_line1
            End Get
            Set(ByVal ans As String)
                Me.t_line1 = ans
            End Set
        End Property

        Property t_line2Property() As String
            Get
                Return t_line2
            End Get
            Set(ByVal ans As String)
                Me.t_line2 = ans
            End Set
        End Property

        Property t_ozStockProperty() As Int32
            Get
                Return t_ozStock
            End Get
            Set(ByVal ans As Int32)
                Me.t_ozStock = ans
            End Set
        End Property

        Property t_stockProperty() As Int32
            Get
                Return t_stock
            End Get
            Set(ByVal ans As Int32)
                Me.t_stock = ans
            End Set
        End Property

    End Class

End Namespace
