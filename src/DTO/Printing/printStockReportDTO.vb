' Carries one product row of a printed stock report, together with the business name, t_abn,
' address and phone, a created-by text and a printing text. The row holds the product name, a
' stock text, three monthly Int32 counts and an Int32 average, all set and read through plain
' properties. Nothing here calculates the average or the stock text, so the row holds whatever the
' caller assigned.
Namespace DTO.Printing

    Public Class printStockReportDTO
        Private t_businessName, t_abn, t_address, t_phone As String
        ''' <summary>
        ''' createdBy and printingString are free text stored as given, and they are Nothing until
        ''' set.
        ''' </summary>
        Private createdBy, printingString As String
        Private t_product As String
        ''' <summary>
        ''' average is not computed from jan, feb and mar: with counts 2, 3 and 4 it stays 0 until
        ''' the caller sets 3. Being Int32, it cannot hold a fractional mean such as the 1.33 of 1,
        ''' 1 and 2.
        ''' </summary>
        Private jan, feb, mar, average As Int32
        ''' <summary>
        ''' Stock is text, unlike the Int32 monthly counts, so it is not checked to be numeric.
        ''' </summary>
        Private t_stock As String

        Public Sub New()

        End Sub

        Public Sub New(ByVal t_stock As String, ByVal average As Int32, ByVal mar As Int32, ByVal feb As Int32, ByVal jan As Int32, ByVal t_product As String, ByVal printingString As String, ByVal createdBy As String, ByVal t_phone As String, ByVal t_address As String, ByVal t_abn As String, ByVal t_businessName As String)

        End Sub

        Property AverageProperty() As Int32
            Get
                Return average
            End Get
            Set(ByVal ans As Int32)
                average = ans
            End Set
        End Property

        Property CreatedByProperty() As String
            Get
                Return createdBy
            End Get
            Set(ByVal ans As String)
                createdBy = ans
            End Set
        End Property

        ''' <summary>
        ''' Monthly counts accept any Int32, including negatives.
        ''' </summary>
        Property FebProperty() As Int32
            Get
                Return feb
            End Get
            Set(ByVal ans As Int32)
                feb = ans
            End Set
        End Property

        Property JanProperty() As Int32
            Get
                Return jan
            End Get
            Set(ByVal ans As Int32)
                jan = ans
            End Set
        End Property

        Property MarProperty() As Int32
            Get
                Return mar
            End Get
            Set(ByVal ans As Int32)
                mar = ans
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

        Property t_phoneProperty() As String
            Get
                Return t_phone
            End Get
            Set(ByVal ans As String)
                t_phone = ans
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

        Property t_stockProperty() As String
            Get
                Return t_stock
            End Get
            Set(ByVal ans As String)
                t_stock = ans
            End Set
        End Property

    End Class

End Namespace
