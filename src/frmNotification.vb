Public Class frmNotification
    Inherits System.Windows.Forms.Form
    Friend WithEvents lblError As New Label
    Friend WithEvents btnCancel As New Button
End Class
