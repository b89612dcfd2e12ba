' Holds the text of a till balance printout. It covers the business name, t_abn, address and
' phone, a transaction count, session-opened and report texts, and one payment-type line with its
' expected amount, total and cash drawer value. All fields are strings passed through plain
' properties, so no amount is added, compared or formatted here.
Namespace DTO.Printing

    Public Class printTillBalanceDTO
        Private t_businessName, t_abn, t_address, t_phone As String
        Private transactions, sessionOpened, reportString As String
        ''' <summary>
        ''' The class holds a single paymentType with its expected amount, so one instance describes
        ''' one payment line.
        ''' </summary>
        Private paymentType, expected As String
        ''' <summary>
        ''' t_total, cashDrawer and expected are independent strings; an expected "100.00" and a
        ''' drawer "95.00" produce no difference value here.
        ''' </summary>
        Private t_total, cashDrawer As String

        Public Sub New()

        End Sub

        Public Sub New(ByVal cashDrawer As String, ByVal t_total As String, ByVal expected As String, ByVal paymentType As String, ByVal reportString As String, ByVal sessionOpened As String, ByVal transactions As String, ByVal t_phone As String, ByVal t_address As String, ByVal t_abn As String, ByVal t_businessName As String)

        End Sub

        Property ExpectedProperty() As String
            Get
                Return expected
            End Get
            Set(ByVal ans As String)
                expected = ans
            End Set
        End Property

        Property PaymentTypeProperty() As String
            Get
                Return paymentType
            End Get
            Set(ByVal ans As String)
                paymentType = ans
            End Set
        End Property

        Property ReportStringProperty() As String
            Get
                Return reportString
            End Get
            Set(ByVal ans As String)
                reportString = ans
            End Set
        End Property

        ''' <summary>
        ''' The session opening is kept as text, not a Date, so no parsing or check happens.
        ''' </summary>
        Property SessionOpenedProperty() As String
            Get
                Return sessionOpened
            End Get
            Set(ByVal ans As String)
                sessionOpened = ans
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

        Property t_totalProperty() As String
            Get
                Return t_total
            End Get
            Set(ByVal ans As String)
                t_total = ans
            End Set
        End Property

        ''' <summary>
        ''' Transactions is text, so the count is not checked to be numeric.
        ''' </summary>
        Property TransactionsProperty() As String
            Get
                Return transactions
            End Get
            Set(ByVal ans As String)
                transactions = ans
            End Set
        End Property

        Property CashDrawerProperty() As String
            Get
                Return cashDrawer
            End Get
            Set(ByVal ans As String)
                cashDrawer = ans
            End Set
        End Property


    End Class

End Namespace
