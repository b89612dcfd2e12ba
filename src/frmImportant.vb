Public Class frmImportant
    Inherits System.Windows.Forms.Form

End Class
