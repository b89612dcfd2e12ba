Public Class frmChangePicture
    Inherits System.Windows.Forms.Form
    Public initialPicture As String
End Class
