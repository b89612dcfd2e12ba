Public Class clsExcelReport
    Public Sub openExcelReport(ByVal grid As DataGridView, ByVal a As Boolean, ByVal b As Boolean)
        Throw New NotImplementedException()
    End Sub
End Class
