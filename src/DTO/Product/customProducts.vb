' Holds one item's ID, a productID, an item name and a cost as plain get/set properties without
' validation.
Namespace DTO.Product
Public Class customProducts
    Private ID As Integer
    Private productID As Integer
    Private t_item As String
    ''' <summary>
    ''' Double is binary floating point, so a cost like 0.1 is stored approximately, and sums of
    ''' costs can show tiny rounding differences.
    ''' </summary>
    Private t_itemCost As Double

    Public Property IDProperty() As Integer
        Get
            Return ID
        End Get
        Set(ByVal value As Integer)
            ID = value
        End Set
    End Property

    Public Property productIDProperty() As Integer
        Get
            Return productID
        End Get
        Set(ByVal value As Integer)
            productID = value
        End Set
    End Property

    Public Property t_itemProperty() As String
        Get
            Return t_item
        End Get
        Set(ByVal value As String)
            t_item = value
        End Set
    End Property

    Public Property t_itemCostProperty() As Double
        Get
            Return t_itemCost
        End Get
        Set(ByVal value As Double)
            t_itemCost = value
        End Set
    End Property

    Public Sub New()

    End Sub

    Public Sub New(ByVal t_itemCost As Double, ByVal t_item As String, ByVal productID As Integer, ByVal ID As Integer)

    End Sub
End Class
End Namespace
