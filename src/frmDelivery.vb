Public Class frmDelivery
    Inherits System.Windows.Forms.Form
    Friend WithEvents t_address1 As New TextBox
End Class
