Public Class frmStatement
    Inherits System.Windows.Forms.Form

End Class
