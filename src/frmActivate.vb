Public Class frmActivate
    Inherits System.Windows.Forms.Form
    Public dontEnd As Integer
End Class
