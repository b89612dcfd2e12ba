Namespace DTO.Printing

    ''' <summary>
    ''' Text for a payment-type report. Besides the header fields it keeps only product, value and
    ''' their totals.
    ''' </summary>
    Public Class printPaymentTypeReportDTO
        ''' <summary>
        ''' Header fields identifying the business. They are plain Strings with no format checks, so
        ''' an ABN or phone number keeps the exact text it was given.
        ''' </summary>
        Private t_businessName, t_abn, t_address, t_phone As String
        ''' <summary>
        ''' Neither value is parsed or combined with the other fields here. Whatever text is set is
        ''' what the getter returns.
        ''' </summary>
        Private createdBy, printingString As String
        ''' <summary>
        ''' All of these are Strings, so t_value_total is not summed from t_value and must be
        ''' supplied separately.
        ''' </summary>
        Private t_product, t_value, t_product_total, t_value_total As String

        ''' <summary>
        ''' Leaves every field as Nothing. The object is filled through the property setters one at
        ''' a time, and any property that is never set reads back as Nothing.
        ''' </summary>
        Public Sub New()

        End Sub

        Public Sub New(ByVal t_discount As String, ByVal t_value_total As String, ByVal t_profit_total As String, ByVal t_quantity_total As String, ByVal t_paid_total As String, ByVal t_gst_total As String, ByVal t_product_total As String, ByVal t_value As String, ByVal t_profit As String, ByVal t_quantity As String, ByVal t_paid As String, ByVal t_gst As String, ByVal t_product As String, ByVal printingString As String, ByVal createdBy As String, ByVal t_phone As String, ByVal t_address As String, ByVal t_abn As String, ByVal t_businessName As String)

        End Sub

        ''' <summary>
        ''' Like every property in this class, the getter returns the stored reference and the
        ''' setter replaces it without validation, so Nothing or an empty string is accepted as it
        ''' stands.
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

        ''' <summary>
        ''' The ABN is kept as free text, so any spacing or digit grouping stays exactly as the
        ''' caller wrote it.
        ''' </summary>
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

        Property t_phoneProperty() As String
            Get
                Return t_phone
            End Get
            Set(ByVal ans As String)
                t_phone = ans
            End Set
        End Property

        ''' <summary>
        ''' The property names match printSalesReportDTO, but this class has no gst, paid, quantity,
        ''' profit or discount fields.
        ''' </summary>
        Property t_product_totalProperty() As String
            Get
                Return t_product_total
            End Get
            Set(ByVal ans As String)
                t_product_total = ans
            End Set
        End Property

        ''' <summary>
        ''' Holds one product entry as text. Nothing here links it to t_value, so keeping the two in
        ''' step is left to the caller.
        ''' </summary>
        Property t_productProperty() As String
            Get
                Return t_product
            End Get
            Set(ByVal ans As String)
                t_product = ans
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
        ''' The ans argument is stored as given. No trimming or numeric formatting happens on the
        ''' way in or on the way out.
        ''' </summary>
        Property t_valueProperty() As String
            Get
                Return t_value
            End Get
            Set(ByVal ans As String)
                t_value = ans
            End Set
        End Property

    End Class

End Namespace
