Public Class frmPayOrder
    Inherits System.Windows.Forms.Form
    Public Shared allPayments As New List(Of DTO.Order.paymentDTO)
End Class
