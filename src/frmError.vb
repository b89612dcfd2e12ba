Public Class frmError
    Inherits System.Windows.Forms.Form
    Friend WithEvents lblError As New Label
    Friend WithEvents btnCancel As New Button
    Public noError As Integer
    Public returnClick As Integer
End Class
