' Carries one row of a sales report as five text values (product, quantity, value, profit and
' GST), each read and written through its own property with no parsing or checking. Because the
' numbers are held as strings, a reader gets back exactly the formatting the caller applied. An
' unset row reads back Nothing rather than an empty string.
Namespace DTO.Excel

    Public Class salesReportDTO
        ''' <summary>
        ''' All five fields start as Nothing and keep that value until their property is set, so a
        ''' consumer reading an unfilled row must handle Nothing in every column.
        ''' </summary>
        Private t_product, t_gst, t_quantity, t_profit, t_value As String

        Public Sub New()

        End Sub

        Public Sub New(ByVal t_discount As String, ByVal t_value_total As String, ByVal t_profit_total As String, ByVal t_quantity_total As String, ByVal t_paid_total As String, ByVal t_gst_total As String, ByVal t_product_total As String, ByVal t_value As String, ByVal t_profit As String, ByVal t_quantity As String, ByVal t_paid As String, ByVal t_gst As String, ByVal t_product As String, ByVal printingString As String, ByVal createdBy As String, ByVal t_phone As String, ByVal t_address As String, ByVal t_abn As String, ByVal t_businessName As String)

        End Sub

        Property Product() As String
            Get
                Return t_product
            End Get
            Set(ByVal ans As String)
                Me.t_product = ans
            End Set
        End Property

        ''' <summary>
        ''' Quantity is text, so nothing here checks that it is a whole or positive number before it
        ''' is stored.
        ''' </summary>
        Property Quantity() As String
            Get
                Return t_quantity
            End Get
            Set(ByVal ans As String)
                Me.t_quantity = ans
            End Set
        End Property


        ''' <summary>
        ''' Value and Profit are independent strings; setting one never recomputes the other, so a
        ''' row with Value "50" and an unset Profit reads Profit back as Nothing.
        ''' </summary>
        Property Value() As String
            Get
                Return t_value
            End Get
            Set(ByVal ans As String)
                Me.t_value = ans
            End Set
        End Property

        Property Profit() As String
            Get
                Return t_profit
            End Get
            Set(ByVal ans As String)
                Me.t_profit = ans
            End Set
        End Property

        Property GST() As String
            Get
                Return t_gst
            End Get
            Set(ByVal ans As String)
                Me.t_gst = ans
            End Set
        End Property

    End Class

End Namespace
