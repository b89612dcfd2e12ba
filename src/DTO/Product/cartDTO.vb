Namespace DTO.Product
''' <summary>
''' One cart line. Price, quantity and total are held both as Doubles and as display strings, and
''' nothing here keeps the two in step. For example, setting t_qty to 3 leaves t_total, t_qtyString
''' and t_totalString as they were, so the caller updates them as well.
''' </summary>
Public Class cartDTO
    ''' <summary>
    ''' Defaults to 0, and nothing in this class ties it to a position in any list, so if lines are
    ''' removed or reordered the caller has to renumber them.
    ''' </summary>
    Private t_index As Integer
    Private t_barcode As String
    Private t_product As String
    Private t_line1 As String
    Private t_line2 As String

    ''' <summary>
    ''' Category is free text, so "Drinks" and "drinks" differ under the default ordinal
    ''' String.Equals.
    ''' </summary>
    Private t_category As String
    ''' <summary>
    ''' Tax is text, not a number, so any sum has to parse it first, and Double.Parse uses the
    ''' current culture: "1,5" reads as one and a half under a comma-decimal culture but as fifteen
    ''' under en-US.
    ''' </summary>
    Private t_tax As String
    Private t_sellingPriceString As String
    Private t_qtyString As String
    Private t_totalString As String
    ''' <summary>
    ''' The product ID is a String here, so "007" and "7" are different IDs to a string comparison
    ''' even though both parse to 7.
    ''' </summary>
    Private t_productID As String

    ''' <summary>
    ''' Doubles store binary fractions, so 0.1 + 0.2 gives 0.30000000000000004. Round before
    ''' comparing or printing money values.
    ''' </summary>
    Private t_sellingPrice As Double
    ''' <summary>
    ''' A Double quantity allows fractions such as 0.5, and also negatives, which nothing here
    ''' rejects.
    ''' </summary>
    Private t_qty As Double
    Private t_total As Double

    ''' <summary>
    ''' The byte array is held by reference, not copied.
    ''' </summary>
    Private barcodeByte As Byte()
    ''' <summary>
    ''' Held only as a String; no file or image is loaded or checked when it is set.
    ''' </summary>
    Private t_picture As String

    ''' <summary>
    ''' An Integer rather than a Boolean, so values other than 0 and 1 pass through
    ''' t_ignoreStockProperty unchanged.
    ''' </summary>
    Private t_ignoreStock As Integer

    ''' <summary>
    ''' Typed Object, though it holds a Byte(): Mono's DataGridView makes no column for an array
    ''' property, and frmMain's cart grid finds its columns by position (this one is column 0).
    ''' </summary>
    Public Property BarcodeByteProperty() As Object
        Get
            ' A caller that writes into the returned array, for example by setting element 0,
            ' changes this line's stored bytes too.
            Return barcodeByte
        End Get
        Set(ByVal value As Object)
            ' With Object on the outside, the assignment converts at run time: Nothing clears the
            ' field, a Byte() is stored, and any other type, such as a String, throws
            ' InvalidCastException here rather than failing at compile time.
            barcodeByte = value
        End Set

    End Property

    ''' <summary>
    ''' Strings pass through unchanged, so any leading or trailing spaces a caller passes in stay in
    ''' the stored value.
    ''' </summary>
    Public Property t_productProperty() As String
        Get
            Return t_product
        End Get
        Set(ByVal value As String)
            t_product = value
        End Set
    End Property

    Public Property t_line1Property() As String
        Get
            Return t_line1
        End Get
        Set(ByVal value As String)
            t_line1 = value
        End Set
    End Property

    Public Property t_line2Property() As String
        Get
            Return t_line2
        End Get
        Set(ByVal value As String)
            t_line2 = value
        End Set
    End Property

    ''' <summary>
    ''' Nothing here formats t_sellingPrice into this text, so a price of 2.5 shows whatever string
    ''' the caller chose, such as "2.50" or "2.5".
    ''' </summary>
    Public Property t_sellingPriceStringProperty() As String
        Get
            Return t_sellingPriceString
        End Get
        Set(ByVal value As String)
            t_sellingPriceString = value
        End Set
    End Property

    Public Property t_qtyStringProperty() As String
        Get
            Return t_qtyString
        End Get
        Set(ByVal value As String)
            t_qtyString = value
        End Set
    End Property

    Public Property t_totalStringProperty() As String
        Get
            Return t_totalString
        End Get
        Set(ByVal value As String)
            t_totalString = value
        End Set
    End Property

    Public Property t_taxProperty() As String
        Get
            Return t_tax
        End Get
        Set(ByVal value As String)
            t_tax = value
        End Set
    End Property

    Public Property t_indexProperty() As Integer
        Get
            Return t_index
        End Get
        Set(ByVal value As Integer)
            t_index = value
        End Set
    End Property

    Public Property t_categoryProperty() As String
        Get
            Return t_category
        End Get
        Set(ByVal value As String)
            t_category = value
        End Set
    End Property

    Public Property t_productIDProperty() As String
        Get
            Return t_productID
        End Get
        Set(ByVal value As String)
            t_productID = value
        End Set
    End Property

    Public Property t_qtyProperty() As Double
        Get
            Return t_qty
        End Get
        Set(ByVal value As Double)
            t_qty = value
        End Set
    End Property

    Public Property t_sellingPriceProperty() As Double
        Get
            Return t_sellingPrice
        End Get
        Set(ByVal value As Double)
            ' Zero and negative prices are accepted just as positive ones are.
            t_sellingPrice = value
        End Set
    End Property

    Public Property t_totalProperty() As Double
        Get
            Return t_total
        End Get
        Set(ByVal value As Double)
            t_total = value
        End Set
    End Property

    ''' <summary>
    ''' t_barcode and the bytes behind BarcodeByteProperty are set separately, and nothing checks
    ''' that they describe the same barcode.
    ''' </summary>
    Public Property t_barcodeProperty() As String
        Get
            Return t_barcode
        End Get
        Set(ByVal value As String)
            t_barcode = value
        End Set
    End Property

    Public Property t_pictureProperty() As String
        Get
            Return t_picture
        End Get
        Set(ByVal value As String)
            t_picture = value
        End Set
    End Property

    Public Property t_ignoreStockProperty() As Integer
        Get
            Return t_ignoreStock
        End Get
        Set(ByVal value As Integer)
            t_ignoreStock = value
        End Set
    End Property

    ''' <summary>
    ''' Twelve Integer properties follow, each a plain get and set over the matching field declared
    ''' at the end of the class.
    ''' </summary>
    Public Property P1_Property() As Integer
        Get
            Return p1
        End Get
        Set(ByVal value As Integer)
            p1 = value
        End Set
    End Property

    Public Property P2_Property() As Integer
        Get
            Return p2
        End Get
        Set(ByVal value As Integer)
            p2 = value
        End Set
    End Property

    Public Property P3_Property() As Integer
        Get
            Return p3
        End Get
        Set(ByVal value As Integer)
            p3 = value
        End Set
    End Property

    Public Property P4_Property() As Integer
        Get
            Return p4
        End Get
        Set(ByVal value As Integer)
            p4 = value
        End Set
    End Property

    Public Property P5_Property() As Integer
        Get
            Return p5
        End Get
        Set(ByVal value As Integer)
            p5 = value
        End Set
    End Property

    Public Property P6_Property() As Integer
        Get
            Return p6
        End Get
        Set(ByVal value As Integer)
            p6 = value
        End Set
    End Property

    Public Property P7_Property() As Integer
        Get
            Return p7
        End Get
        Set(ByVal value As Integer)
            p7 = value
        End Set
    End Property

    Public Property P8_Property() As Integer
        Get
            Return p8
        End Get
        Set(ByVal value As Integer)
            p8 = value
        End Set
    End Property

    Public Property P9_Property() As Integer
        Get
            Return p9
        End Get
        Set(ByVal value As Integer)
            p9 = value
        End Set
    End Property

    Public Property P10_Property() As Integer
        Get
            Return p10
        End Get
        Set(ByVal value As Integer)
            p10 = value
        End Set
    End Property

    Public Property P11_Property() As Integer
        Get
            Return p11
        End Get
        Set(ByVal value As Integer)
            p11 = value
        End Set
    End Property

    Public Property P12_Property() As Integer
        Get
            Return p12
        End Get
        Set(ByVal value As Integer)
            p12 = value
        End Set
    End Property

    ''' <summary>
    ''' Leaves barcodeByte as Nothing, so BarcodeByteProperty returns Nothing until it is set, and
    ''' every Double and Integer, p1 through p12 included, starts at 0.
    ''' </summary>
    Public Sub New()

    End Sub

    Public Sub New(ByVal p12 As Integer, ByVal p11 As Integer, ByVal p10 As Integer, ByVal p9 As Integer, ByVal p8 As Integer, ByVal p7 As Integer, ByVal p6 As Integer, ByVal p5 As Integer, ByVal p4 As Integer, ByVal p3 As Integer, ByVal p2 As Integer, ByVal p1 As Integer, ByVal t_ignoreStock As Integer, ByVal t_picture As String, ByVal barcodeByte As Byte(), ByVal t_sellingPrice As Double, ByVal t_qty As Double, ByVal t_total As Double, ByVal t_line2 As String, ByVal t_line1 As String, ByVal t_productID As String, ByVal t_totalString As String, ByVal t_qtyString As String, ByVal t_sellingPriceString As String, ByVal t_tax As String, ByVal t_category As String, ByVal t_product As String, ByVal t_barcode As String, ByVal t_index As Integer)


    End Sub

    ''' <summary>
    ''' These are declared after the properties that use them. VB resolves class fields from
    ''' anywhere in the class, so the order has no effect, and each one starts at 0.
    ''' </summary>
    Private p1 As Integer
    Private p2 As Integer
    Private p3 As Integer
    Private p4 As Integer
    Private p5 As Integer
    Private p6 As Integer
    Private p7 As Integer
    Private p8 As Integer
    Private p9 As Integer
    Private p10 As Integer
    Private p11 As Integer
    Private p12 As Integer

End Class
End Namespace
