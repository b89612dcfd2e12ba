' Holds one order's ID, table name and a whole-number minute difference as plain get/set
' properties, with no validation or derived values.
Namespace DTO.Order
Public Class openOrders
    Private tableName As String
    Private minuteDifference As Integer
    ''' <summary>
    ''' Stored as text, so any ordering by this value is textual, e.g. 10 sorts before 9.
    ''' </summary>
    Private orderID As String

    Public Property MinuteDifferenceProperty() As Integer
        Get
            Return minuteDifference
        End Get
        Set(ByVal value As Integer)
            minuteDifference = value
        End Set
    End Property

    Public Property OrderIDProperty() As String
        Get
            Return orderID
        End Get
        Set(ByVal value As String)
            orderID = value
        End Set
    End Property

    Public Property TableNameProperty() As String
        Get
            Return tableName
        End Get
        Set(ByVal value As String)
            tableName = value
        End Set
    End Property

    Public Sub New()

    End Sub

    Public Sub New(ByVal orderID As String, ByVal tableName As String, ByVal minuteDifference As Integer)

    End Sub
End Class
End Namespace
