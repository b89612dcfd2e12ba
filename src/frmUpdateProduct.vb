Public Class frmUpdateProduct
    Inherits System.Windows.Forms.Form
    Public productID As Integer
    Public catID As Integer
    Public positionID As Integer
    Public productDescription As String
    Public productColor As String
End Class
