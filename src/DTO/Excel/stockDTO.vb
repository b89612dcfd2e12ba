' Holds one product's stock row: a product string, three monthly integer figures, an integer
' average and a notification string. Each value sits in a private field behind a plain get/set
' property that stores and returns it unchanged, with no checks or conversion.
Namespace DTO.Excel
Public Class StockDTO
    Private t_product As String
    Private jan As Integer
    Private feb As Integer
    Private mar As Integer
    Private avg As Integer
    Private t_stock As String

    'Empty constructor
    Public Sub New()

    End Sub

    'Parameters constructor
    Sub New(ByVal t_stock As String, ByVal avg As Integer, ByVal mar As Integer, ByVal feb As Integer, ByVal jan As Integer, ByVal t_product As String, ByVal printingString As String, ByVal createdBy As String, ByVal t_phone As String, ByVal t_address As String, ByVal t_abn As String, ByVal t_businessName As String)

    End Sub

    Public Property Product() As String
        Get
            Return t_product
        End Get
        Set(ByVal value As String)
            t_product = value
        End Set
    End Property

    ''' <summary>
    ''' MonthOne, MonthTwo and MonthThree read and write the fields jan, feb and mar, in that order.
    ''' </summary>
    Public Property MonthOne() As Integer
        Get
            Return jan
        End Get
        Set(ByVal value As Integer)
            jan = value
        End Set
    End Property
    Public Property MonthTwo() As Integer
        Get
            Return feb
        End Get
        Set(ByVal value As Integer)
            feb = value
        End Set
    End Property

    Public Property MonthThree() As Integer
        Get
            Return mar
        End Get
        Set(ByVal value As Integer)
            mar = value
        End Set
    End Property
    ''' <summary>
    ''' Average is kept exactly as set; nothing here derives it from the three month values.
    ''' </summary>
    Public Property Average() As Integer
        Get
            Return avg
        End Get
        Set(ByVal value As Integer)
            avg = value
        End Set
    End Property

    ''' <summary>
    ''' Stock_Notify exposes t_stock as free text, and no format is checked.
    ''' </summary>
    Public Property Stock_Notify() As String
        Get
            Return t_stock
        End Get
        Set(ByVal value As String)
            t_stock = value
        End Set
    End Property

End Class
End Namespace
