' Carries a barcode's text, a product, two text lines, raw bytes and an integer index, all through
' plain get/set properties with no checks. Nothing ties t_barcodeData to t_barcode, so callers
' must keep the two consistent when either changes.
Namespace DTO.Product
Public Class barcodeDTO
    Private t_barcode As String
    Private t_product As String
    Private t_line1 As String
    Private t_line2 As String

    Private t_barcodeData As Byte()
    Private t_index As Integer

    Public Property t_barcodeProperty() As String
        Get
            Return t_barcode
        End Get
        Set(ByVal value As String)
            t_barcode = value
        End Set
    End Property

    Public Property t_barcodeDataProperty() As Byte()
        Get
            ' Returns the stored array itself, not a copy, so a caller that edits the bytes
            ' changes this object too. The setter likewise keeps the caller's array reference.
            Return t_barcodeData
        End Get
        Set(ByVal value As Byte())
            t_barcodeData = value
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

    Public Property t_productProperty() As String
        Get
            Return t_product
        End Get
        Set(ByVal value As String)
            t_product = value
        End Set
    End Property

    Public Sub New()

    End Sub

    Public Sub New(ByVal t_index As Integer, ByVal t_barcodeData As Byte(), ByVal t_line2 As String, ByVal t_line1 As String, ByVal t_product As String, ByVal t_barcode As String)


    End Sub
End Class
End Namespace
