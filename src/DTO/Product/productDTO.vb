' Holds one product record: ID, name, barcode text and bytes, two text lines, category, location,
' stock and notify counts, two parallel sets of tax and price fields, a picture text, Int32 flags
' and an index. Every property is a plain pass-through to its field with no conversion. Related
' values, such as the ex-tax and inc-tax prices or the numeric price and its display text, are
' kept in step only by the code that sets them.
Namespace DTO.Product

    Public Class productDTO
        Private t_productID As Int32
        Private t_product, t_barcode, t_line1, t_line2, t_category, t_location As String
        ''' <summary>
        ''' t_stock and t_notify are Int32 with no range check; zero and negative stock are stored
        ''' as given.
        ''' </summary>
        Private t_stock, t_notify As Int32
        ''' <summary>
        ''' The _c and _s groups are parallel: each has an Int32 tax field plus Double ExTax and
        ''' IncTax amounts, and neither group is derived from the other.
        ''' </summary>
        Private t_Tax_c As Int32
        ''' <summary>
        ''' IncTax is not computed from ExTax: setting t_ExTax_c to 10 leaves t_IncTax_c at its
        ''' previous value, which is 0 for a new instance.
        ''' </summary>
        Private t_ExTax_c, t_IncTax_c As Double
        Private t_Tax_s As Int32
        Private t_ExTax_s, t_IncTax_s As Double
        Private t_picture As String
        ''' <summary>
        ''' t_ignoreStock and t_show are Int32 values stored without limits, not Booleans, so any
        ''' number is kept.
        ''' </summary>
        Private t_ignoreStock As Int32
        Private t_show As Int32
        ''' <summary>
        ''' sellingPriceString is separate from the numeric prices and is not refreshed when they
        ''' change.
        ''' </summary>
        Private sellingPriceString As String
        ''' <summary>
        ''' barcodeByte and t_barcode are independent; setting the barcode text does not regenerate
        ''' the bytes.
        ''' </summary>
        Private barcodeByte() As Byte
        ''' <summary>
        ''' t_index is stored as given; nothing here keeps it unique across products.
        ''' </summary>
        Private t_index As Int32

        Public Sub New()

        End Sub

        Public Sub New(ByVal t_index As Int32, ByVal barcodeByte() As Byte, ByVal sellingPriceString As String, ByVal t_show As Int32, ByVal t_productID As Int32, ByVal t_product As String, ByVal t_barcode As String, ByVal t_line1 As String, ByVal t_line2 As String, ByVal t_category As String, ByVal t_location As String, ByVal t_stock As Int32, ByVal t_notify As Int32, ByVal t_Tax_c As Int32, ByVal t_ExTax_c As Double, ByVal t_IncTax_c As Double, ByVal t_Tax_s As Int32, ByVal t_ExTax_s As Double, ByVal t_IncTax_s As Double, ByVal t_picture As String, ByVal t_ignoreStock As Int32)

        End Sub

        Property t_productIDProperty() As Int32
            Get
                Return t_productID
            End Get
            Set(ByVal ans As Int32)
                Me.t_productID = ans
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

        Property t_categoryProperty() As String
            Get
                Return t_category
            End Get
            Set(ByVal ans As String)
                Me.t_category = ans
            End Set
        End Property

        Property SellingPriceStringProperty() As String
            Get
                Return sellingPriceString
            End Get
            Set(ByVal ans As String)
                Me.sellingPriceString = ans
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

        Property t_barcodeProperty() As String
            Get
                Return t_barcode
            End Get
            Set(ByVal ans As String)
                Me.t_barcode = ans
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

        Property t_IncTax_sProperty() As Double
            Get
                Return t_IncTax_s
            End Get
            Set(ByVal ans As Double)
                Me.t_IncTax_s = ans
            End Set
        End Property

        Property t_ExTax_cProperty() As Double
            Get
                Return t_ExTax_c
            End Get
            Set(ByVal ans As Double)
                Me.t_ExTax_c = ans
            End Set
        End Property

        Property t_ExTax_sProperty() As Double
            Get
                Return t_ExTax_s
            End Get
            Set(ByVal ans As Double)
                Me.t_ExTax_s = ans
            End Set
        End Property

        Property t_ignoreStockProperty() As Int32
            Get
                Return t_ignoreStock
            End Get
            Set(ByVal ans As Int32)
                Me.t_ignoreStock = ans
            End Set
        End Property

        Property t_IncTax_cProperty() As Double
            Get
                Return t_IncTax_c
            End Get
            Set(ByVal ans As Double)
                Me.t_IncTax_c = ans
            End Set
        End Property

        Property t_locationProperty() As String
            Get
                Return t_location
            End Get
            Set(ByVal ans As String)
                Me.t_location = ans
            End Set
        End Property

        Property t_notifyProperty() As Int32
            Get
                Return t_notify
            End Get
            Set(ByVal ans As Int32)
                Me.t_notify = ans
            End Set
        End Property

        Property t_pictureProperty() As String
            Get
                Return t_picture
            End Get
            Set(ByVal ans As String)
                Me.t_picture = ans
            End Set
        End Property

        ''' <summary>
        ''' The tax field is an Int32, so a fractional tax value cannot be held here.
        ''' </summary>
        Property t_Tax_cProperty() As Int32
            Get
                Return t_Tax_c
            End Get
            Set(ByVal ans As Int32)
                Me.t_Tax_c = ans
            End Set
        End Property

        Property t_Tax_sProperty() As Int32
            Get
                Return t_Tax_s
            End Get
            Set(ByVal ans As Int32)
                Me.t_Tax_s = ans
            End Set
        End Property


        Property t_showProperty() As Int32
            Get
                Return t_show
            End Get
            Set(ByVal ans As Int32)
                Me.t_show = ans
            End Set
        End Property

        ''' <summary>
        ''' Stores and returns the same array reference without copying it.
        ''' </summary>
        Property barcodeByteProperty() As Byte()
            Get
                Return barcodeByte
            End Get
            Set(ByVal ans As Byte())
                Me.barcodeByte = ans
            End Set
        End Property

        Property t_indexProperty() As Int32
            Get
                Return t_index
            End Get
            Set(ByVal ans As Int32)
                Me.t_index = ans
            End Set
        End Property

    End Class

End Namespace
