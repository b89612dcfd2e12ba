' Pairs a store and a size, both text, with an integer stock count through plain get/set
' properties.
Namespace DTO.Product
Public Class linkedDTO
    Private t_store As String
    Private t_size As String
    Private t_stock As Integer

    Public Property T_storeProperty() As String
        Get
            Return t_store
        End Get
        Set(ByVal value As String)
            t_store = value
        End Set
    End Property

    Public Property T_sizeProperty() As String
        Get
            Return t_size
        End Get
        Set(ByVal value As String)
            t_size = value
        End Set
    End Property

    ''' <summary>
    ''' No range check, so negative stock values are stored as given.
    ''' </summary>
    Public Property T_stockProperty() As Integer
        Get
            Return t_stock
        End Get
        Set(ByVal value As Integer)
            t_stock = value
        End Set
    End Property

    Public Sub New()
    End Sub

    Public Sub New(ByVal t_store As String, ByVal t_size As String, ByVal t_stock As Integer)
    End Sub
End Class
End Namespace
