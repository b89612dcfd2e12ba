' Holds the text and barcode bytes for a compact receipt. It covers business details, server,
' notes, a description and price line, spacer lines, GST, adjustment, total, payment, change due,
' date and a closing thanks line. Each property stores and returns its field unchanged, so layout
' such as padding and what the spacer lines contain is fixed by whoever fills the object. Unlike
' printOrderDTO, the fields here are named for receipt positions rather than for order data.
Namespace DTO.Printing

    Public Class printOrderSmallDTO
        Private t_businessName, t_abn, t_address, t_phone As String
        Private serverBy As String
        ''' <summary>
        ''' theLine and theLinePrice are paired description and price texts, and lineGap, lineGap1
        ''' and lineGap2 are three independent spacer texts; none is derived from another, so any
        ''' left unset read back as Nothing.
        ''' </summary>
        Private t_notes, descriptionTotal, lineGap, theLine, theLinePrice, t_gst, t_adjustment, lineGap1, t_total, lineGap2 As String
        ''' <summary>
        ''' t_date here is a String, not a Date, so it is printed in whatever form the caller wrote.
        ''' </summary>
        Private t_payment, t_changeDue, t_date As String
        Private t_thanks As String
        ''' <summary>
        ''' Holds raw bytes for the barcode; a new instance has Nothing here, so readers must handle
        ''' a missing array.
        ''' </summary>
        Private barcodeByte() As Byte

        Public Sub New()

        End Sub

        Public Sub New(ByVal t_notes As String, ByVal t_changeDue As String, ByVal theLinePrice As String, ByVal barcodeByte() As Byte, ByVal t_thanks As String, ByVal t_date As String, ByVal t_payment As String, ByVal lineGap2 As String, ByVal t_total As String, ByVal lineGap1 As String, ByVal t_adjustment As String, ByVal t_gst As String, ByVal theLine As String, ByVal lineGap As String, ByVal descriptionTotal As String, ByVal serverBy As String, ByVal t_phone As String, ByVal t_address As String, ByVal t_abn As String, ByVal t_businessName As String)

        End Sub

        ''' <summary>
        ''' Get returns and Set stores the same array reference without copying, so changes made to
        ''' the array after assignment show through this property.
        ''' </summary>
        Property BarcodeByteProperty() As Byte()
            Get
                Return barcodeByte
            End Get
            Set(ByVal ans As Byte())
                barcodeByte = ans
            End Set
        End Property

        Property DescriptionTotalProperty() As String
            Get
                Return descriptionTotal
            End Get
            Set(ByVal ans As String)
                descriptionTotal = ans
            End Set
        End Property

        Property LineGap1Property() As String
            Get
                Return lineGap1
            End Get
            Set(ByVal ans As String)
                lineGap1 = ans
            End Set
        End Property

        Property LineGap2Property() As String
            Get
                Return lineGap2
            End Get
            Set(ByVal ans As String)
                lineGap2 = ans
            End Set
        End Property

        Property LineGapProperty() As String
            Get
                Return lineGap
            End Get
            Set(ByVal ans As String)
                lineGap = ans
            End Set
        End Property

        Property ServerByProperty() As String
            Get
                Return serverBy
            End Get
            Set(ByVal ans As String)
                serverBy = ans
            End Set
        End Property

        Property T_abnProperty() As String
            Get
                Return t_abn
            End Get
            Set(ByVal ans As String)
                t_abn = ans
            End Set
        End Property

        Property T_addressProperty() As String
            Get
                Return t_address
            End Get
            Set(ByVal ans As String)
                t_address = ans
            End Set
        End Property

        Property T_adjustmentProperty() As String
            Get
                Return t_adjustment
            End Get
            Set(ByVal ans As String)
                t_adjustment = ans
            End Set
        End Property

        Property T_businessNameProperty() As String
            Get
                Return t_businessName
            End Get
            Set(ByVal ans As String)
                t_businessName = ans
            End Set
        End Property

        ''' <summary>
        ''' Change due is stored as given; nothing here subtracts the total from the payment.
        ''' </summary>
        Property T_changeDueProperty() As String
            Get
                Return t_changeDue
            End Get
            Set(ByVal ans As String)
                t_changeDue = ans
            End Set
        End Property

        Property T_dateProperty() As String
            Get
                Return t_date
            End Get
            Set(ByVal ans As String)
                t_date = ans
            End Set
        End Property

        Property T_gstProperty() As String
            Get
                Return t_gst
            End Get
            Set(ByVal ans As String)
                t_gst = ans
            End Set
        End Property

        Property T_notesProperty() As String
            Get
                Return t_notes
            End Get
            Set(ByVal ans As String)
                t_notes = ans
            End Set
        End Property

        Property T_paymentProperty() As String
            Get
                Return t_payment
            End Get
            Set(ByVal ans As String)
                t_payment = ans
            End Set
        End Property

        Property T_phoneProperty() As String
            Get
                Return t_phone
            End Get
            Set(ByVal ans As String)
                t_phone = ans
            End Set
        End Property

        ''' <summary>
        ''' Closing text stored unchanged; it is Nothing until set.
        ''' </summary>
        Property T_thanksProperty() As String
            Get
                Return t_thanks
            End Get
            Set(ByVal ans As String)
                t_thanks = ans
            End Set
        End Property

        Property T_totalProperty() As String
            Get
                Return t_total
            End Get
            Set(ByVal ans As String)
                t_total = ans
            End Set
        End Property

        Property TheLinePriceProperty() As String
            Get
                Return theLinePrice
            End Get
            Set(ByVal ans As String)
                theLinePrice = ans
            End Set
        End Property

        Property TheLineProperty() As String
            Get
                Return theLine
            End Get
            Set(ByVal ans As String)
                theLine = ans
            End Set
        End Property

    End Class

End Namespace
