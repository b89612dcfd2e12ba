Public Class frmTillReport
    Inherits System.Windows.Forms.Form

End Class
