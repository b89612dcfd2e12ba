Namespace DTO.Printing

    ''' <summary>
    ''' Text for a sales report, holding per-product columns and their totals. Each value is a
    ''' preformatted String.
    ''' </summary>
    Public Class printSalesReportDTO
        ''' <summary>
        ''' Header fields for the top of the report. They are stored as text, so an ABN or phone
        ''' number keeps whatever spacing the caller gave it.
        ''' </summary>
        Private t_businessName, t_abn, t_address, t_phone As String
        ''' <summary>
        ''' createdBy and printingString are free text, and no format is enforced.
        ''' </summary>
        Private createdBy, printingString As String
        ''' <summary>
        ''' Each _total field is stored separately, and nothing here adds up the matching column to
        ''' produce it. A total can therefore disagree with its column.
        ''' </summary>
        Private t_product, t_gst, t_paid, t_quantity, t_profit, t_value, t_product_total, t_gst_total, t_paid_total, t_quantity_total, t_profit_total, t_value_total As String
        ''' <summary>
        ''' t_discount has no matching total field, unlike the columns above.
        ''' </summary>
        Private t_discount As String

        ''' <summary>
        ''' Leaves all nineteen fields as Nothing. The object is filled through the property
        ''' setters, and any property that is never set reads back as Nothing.
        ''' </summary>
        Public Sub New()

        End Sub

        Public Sub New(ByVal t_discount As String, ByVal t_value_total As String, ByVal t_profit_total As String, ByVal t_quantity_total As String, ByVal t_paid_total As String, ByVal t_gst_total As String, ByVal t_product_total As String, ByVal t_value As String, ByVal t_profit As String, ByVal t_quantity As String, ByVal t_paid As String, ByVal t_gst As String, ByVal t_product As String, ByVal printingString As String, ByVal createdBy As String, ByVal t_phone As String, ByVal t_address As String, ByVal t_abn As String, ByVal t_businessName As String)

        End Sub

        ''' <summary>
        ''' Every property here follows one pattern: the getter returns the stored reference, and
        ''' the setter replaces it with the value passed as ans, with no trimming, parsing or null
        ''' check.
        ''' </summary>
        Property CreatedByProperty() As String
            Get
                Return createdBy
            End Get
            Set(ByVal ans As String)
                createdBy = ans
            End Set
        End Property

        Property PrintingStringProperty() As String
            Get
                Return printingString
            End Get
            Set(ByVal ans As String)
                printingString = ans
            End Set
        End Property

        Property t_abnProperty() As String
            Get
                Return t_abn
            End Get
            Set(ByVal ans As String)
                t_abn = ans
            End Set
        End Property

        Property t_addressProperty() As String
            Get
                Return t_address
            End Get
            Set(ByVal ans As String)
                t_address = ans
            End Set
        End Property

        Property t_businessNameProperty() As String
            Get
                Return t_businessName
            End Get
            Set(ByVal ans As String)
                t_businessName = ans
            End Set
        End Property

        ''' <summary>
        ''' Returns whatever total was last assigned. Setting t_gstProperty later does not change
        ''' it, so both must be updated together to keep the two values consistent.
        ''' </summary>
        Property t_gst_totalProperty() As String
            Get
                Return t_gst_total
            End Get
            Set(ByVal ans As String)
                t_gst_total = ans
            End Set
        End Property

        ''' <summary>
        ''' GST is a preformatted String, so any currency symbol or number of decimal places the
        ''' caller included is kept unchanged.
        ''' </summary>
        Property t_gstProperty() As String
            Get
                Return t_gst
            End Get
            Set(ByVal ans As String)
                t_gst = ans
            End Set
        End Property

        ''' <summary>
        ''' Paired with t_paidProperty, but neither setter touches the other. The caller decides the
        ''' order and must keep the two in step.
        ''' </summary>
        Property t_paid_totalProperty() As String
            Get
                Return t_paid_total
            End Get
            Set(ByVal ans As String)
                t_paid_total = ans
            End Set
        End Property

        ''' <summary>
        ''' The paid amount is text, so an empty string and Nothing are both stored as given and
        ''' neither is treated as zero.
        ''' </summary>
        Property t_paidProperty() As String
            Get
                Return t_paid
            End Get
            Set(ByVal ans As String)
                t_paid = ans
            End Set
        End Property

        Property t_phoneProperty() As String
            Get
                Return t_phone
            End Get
            Set(ByVal ans As String)
                t_phone = ans
            End Set
        End Property

        ''' <summary>
        ''' The class holds a single t_product string, so nothing here counts products to produce
        ''' this total.
        ''' </summary>
        Property t_product_totalProperty() As String
            Get
                Return t_product_total
            End Get
            Set(ByVal ans As String)
                t_product_total = ans
            End Set
        End Property

        Property t_productProperty() As String
            Get
                Return t_product
            End Get
            Set(ByVal ans As String)
                t_product = ans
            End Set
        End Property

        ''' <summary>
        ''' Profit is text, so a loss is stored in whatever form the caller wrote it.
        ''' </summary>
        Property t_profit_totalProperty() As String
            Get
                Return t_profit_total
            End Get
            Set(ByVal ans As String)
                t_profit_total = ans
            End Set
        End Property

        ''' <summary>
        ''' Per-product profit has no link to value or paid. No margin is computed from them, so the
        ''' caller must supply the figure already worked out.
        ''' </summary>
        Property t_profitProperty() As String
            Get
                Return t_profit
            End Get
            Set(ByVal ans As String)
                t_profit = ans
            End Set
        End Property

        ''' <summary>
        ''' The quantity total is text, so "3" and "3.0" are distinct values here, and no sum is
        ''' checked against t_quantity.
        ''' </summary>
        Property t_quantity_totalProperty() As String
            Get
                Return t_quantity_total
            End Get
            Set(ByVal ans As String)
                t_quantity_total = ans
            End Set
        End Property

        ''' <summary>
        ''' A quantity stored as text is not checked to be a whole number or to be non-negative.
        ''' </summary>
        Property t_quantityProperty() As String
            Get
                Return t_quantity
            End Get
            Set(ByVal ans As String)
                t_quantity = ans
            End Set
        End Property

        Property t_value_totalProperty() As String
            Get
                Return t_value_total
            End Get
            Set(ByVal ans As String)
                t_value_total = ans
            End Set
        End Property

        ''' <summary>
        ''' Value is not derived from quantity or from any other field. It is returned exactly as
        ''' set.
        ''' </summary>
        Property t_valueProperty() As String
            Get
                Return t_value
            End Get
            Set(ByVal ans As String)
                t_value = ans
            End Set
        End Property

        ''' <summary>
        ''' Discount is stored independently of value, paid and profit, and setting it does not
        ''' adjust any of them.
        ''' </summary>
        Property t_discountProperty() As String
            Get
                Return t_discount
            End Get
            Set(ByVal ans As String)
                t_discount = ans
            End Set
        End Property

    End Class

End Namespace
