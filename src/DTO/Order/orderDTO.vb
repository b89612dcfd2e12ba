' Holds one order's header data in private fields exposed through plain get/set properties, so a
' caller fills an instance field by field and later reads the same values back unchanged. Several
' amounts exist twice, once as a Double and once as a String, and the two forms are stored
' separately with no conversion between them. Nothing here computes totals, change or dates. The
' class only keeps what it is given, so keeping related fields consistent is left to the code that
' fills it.
Namespace DTO.Order

    ''' <summary>
    ''' Instances created with New() begin with zero for every Int32 and Double field, Nothing for
    ''' every String, and the Date type's default value for t_date.
    ''' </summary>
    Public Class orderDTO
        Private t_orderID As Int32
        Private t_customer As String
        ''' <summary>
        ''' t_staff and t_staffString are separate fields; changing the number does not update the
        ''' text, or the reverse.
        ''' </summary>
        Private t_staff As Int32
        Private t_staffString As String
        ''' <summary>
        ''' Sold-to and delivered-to are each split into three lines that are stored and returned
        ''' independently, so an empty or Nothing line in the middle is kept as it is.
        ''' </summary>
        Private t_soldTo1, t_soldTo2, t_soldTo3, t_deliveredTo1, t_deliveredTo2, t_deliveredTo3 As String
        Private t_orderNotes As String
        ''' <summary>
        ''' No rule ties t_orderTotal to t_gst or t_discount; for example, setting t_discount to 5
        ''' leaves t_orderTotal unchanged.
        ''' </summary>
        Private t_gst, t_discount, t_orderTotal As Double
        ''' <summary>
        ''' t_change is not derived from t_given and t_orderTotal: with a total of 20 and 50 given,
        ''' t_change stays 0 until the caller sets it to 30.
        ''' </summary>
        Private t_given, t_change As Double
        Private t_date As Date
        Private t_show As Int32
        ''' <summary>
        ''' These string forms sit beside t_orderTotal, t_given, t_change and t_date but are filled
        ''' independently, so a reader of a string must not assume it matches the numeric or Date
        ''' field.
        ''' </summary>
        Private orderTotalString, t_givenString, t_changeString, dateString As String
        ''' <summary>
        ''' t_customerID is kept apart from the t_customer text; both must be set if both are read.
        ''' </summary>
        Private t_customerID, numberOfPeople As Int32

        Public Sub New()

        End Sub

        Public Sub New(ByVal numberOfPeople As Int32, ByVal t_customerID As Int32, ByVal t_changeString As String, ByVal t_givenString As String, ByVal t_change As Double, ByVal t_given As Double, ByVal dateString As String, ByVal orderTotalString As String, ByVal t_staff As Int32, ByVal t_date As Date, ByVal t_orderTotal As Double, ByVal t_discount As Double, ByVal t_gst As Double, ByVal t_orderNotes As String, ByVal t_deliveredTo3 As String, ByVal t_deliveredTo2 As String, ByVal t_deliveredTo1 As String, ByVal t_soldTo3 As String, ByVal t_soldTo2 As String, ByVal t_soldTo1 As String, ByVal t_staffString As String, ByVal t_customer As String, ByVal t_orderID As Int32, ByVal t_show As Int32)

        End Sub

        ''' <summary>
        ''' Each property below is a pass-through: the getter returns its field and the setter
        ''' stores the value unchanged with no range check, so zero or negative IDs are accepted.
        ''' </summary>
        Property t_orderIDProperty() As Int32
            Get
                Return t_orderID
            End Get
            Set(ByVal ans As Int32)
                Me.t_orderID = ans
            End Set
        End Property

        Property t_staffStringProperty() As String
            Get
                Return t_staffString
            End Get
            Set(ByVal ans As String)
                Me.t_staffString = ans
            End Set
        End Property

        Property t_customerProperty() As String
            Get
                Return t_customer
            End Get
            Set(ByVal ans As String)
                Me.t_customer = ans
            End Set
        End Property

        ''' <summary>
        ''' Returns the stored text, not a formatting of t_date; it is Nothing until set.
        ''' </summary>
        Property DateStringProperty() As String
            Get
                Return dateString
            End Get
            Set(ByVal ans As String)
                Me.dateString = ans
            End Set
        End Property

        Property OrderTotalStringProperty() As String
            Get
                Return orderTotalString
            End Get
            Set(ByVal ans As String)
                Me.orderTotalString = ans
            End Set
        End Property

        Property t_givenStringProperty() As String
            Get
                Return t_givenString
            End Get
            Set(ByVal ans As String)
                Me.t_givenString = ans
            End Set
        End Property

        Property t_changeStringProperty() As String
            Get
                Return t_changeString
            End Get
            Set(ByVal ans As String)
                Me.t_changeString = ans
            End Set
        End Property

        ''' <summary>
        ''' Stores the Double exactly as given; t_givenStringProperty is not touched.
        ''' </summary>
        Property t_givenProperty() As Double
            Get
                Return t_given
            End Get
            Set(ByVal ans As Double)
                Me.t_given = ans
            End Set
        End Property

        ''' <summary>
        ''' Stores whatever change value the caller computed; nothing here checks it against the
        ''' given amount or the total.
        ''' </summary>
        Property t_changeProperty() As Double
            Get
                Return t_change
            End Get
            Set(ByVal ans As Double)
                Me.t_change = ans
            End Set
        End Property

        Property t_orderTotalProperty() As Double
            Get
                Return t_orderTotal
            End Get
            Set(ByVal ans As Double)
                Me.t_orderTotal = ans
            End Set
        End Property

        Property t_dateProperty() As Date
            Get
                Return t_date
            End Get
            Set(ByVal ans As Date)
                Me.t_date = ans
            End Set
        End Property

        Property t_staffProperty() As Int32
            Get
                Return t_staff
            End Get
            Set(ByVal ans As Int32)
                Me.t_staff = ans
            End Set
        End Property

        Property t_deliveredTo1Property() As String
            Get
                Return t_deliveredTo1
            End Get
            Set(ByVal ans As String)
                Me.t_deliveredTo1 = ans
            End Set
        End Property

        Property t_deliveredTo2Property() As String
            Get
                Return t_deliveredTo2
            End Get
            Set(ByVal ans As String)
                Me.t_deliveredTo2 = ans
            End Set
        End Property

        Property t_deliveredTo3Property() As String
            Get
                Return t_deliveredTo3
            End Get
            Set(ByVal ans As String)
                Me.t_deliveredTo3 = ans
            End Set
        End Property

        Property t_discountProperty() As Double
            Get
                Return t_discount
            End Get
            Set(ByVal ans As Double)
                Me.t_discount = ans
            End Set
        End Property

        Property t_gstProperty() As Double
            Get
                Return t_gst
            End Get
            Set(ByVal ans As Double)
                Me.t_gst = ans
            End Set
        End Property

        Property t_orderNotesProperty() As String
            Get
                Return t_orderNotes
            End Get
            Set(ByVal ans As String)
                Me.t_orderNotes = ans
            End Set
        End Property

        Property t_soldTo1Property() As String
            Get
                Return t_soldTo1
            End Get
            Set(ByVal ans As String)
                Me.t_soldTo1 = ans
            End Set
        End Property

        Property t_soldTo2Property() As String
            Get
                Return t_soldTo2
            End Get
            Set(ByVal ans As String)
                Me.t_soldTo2 = ans
            End Set
        End Property

        Property t_soldTo3Property() As String
            Get
                Return t_soldTo3
            End Get
            Set(ByVal ans As String)
                Me.t_soldTo3 = ans
            End Set
        End Property

        ''' <summary>
        ''' t_show is an Int32 stored without limits, so any value is kept, not just 0 or 1.
        ''' </summary>
        Property t_showProperty() As Int32
            Get
                Return t_show
            End Get
            Set(ByVal ans As Int32)
                Me.t_show = ans
            End Set
        End Property

        Property t_customerIDProperty() As Int32
            Get
                Return t_customerID
            End Get
            Set(ByVal ans As Int32)
                Me.t_customerID = ans
            End Set
        End Property

        ''' <summary>
        ''' numberOfPeople has no lower bound; zero or negative counts are stored as given.
        ''' </summary>
        Property NumberOfPeopleProperty() As Int32
            Get
                Return numberOfPeople
            End Get
            Set(ByVal ans As Int32)
                Me.numberOfPeople = ans
            End Set
        End Property


    End Class

End Namespace
