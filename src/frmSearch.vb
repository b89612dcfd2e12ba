Public Class frmSearch
    Inherits System.Windows.Forms.Form
    Friend WithEvents t_search As New TextBox
    Public isBarcode As Integer
    Public isPayOrder As Integer
    Public isProduct As Integer
    Public addCart As Integer
    Public isUnprintedOrders As Integer
    Public isStaff As Integer
    Public isOrder As Integer
    Public isCustomer As Integer
    Public isCustomerMain As Integer
End Class
