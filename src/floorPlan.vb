Public Class floorPlan
    Inherits System.Windows.Forms.Form
    Public doNotProcess As Integer
    Public selectOnly As Integer
    Public tableNumber As Integer
End Class
