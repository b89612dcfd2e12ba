''' <summary>
''' Opens the rows of a report grid in a new Excel sheet, through Excel's own automation object.
''' </summary>
Public Class clsExcelReport
    ''' <summary>
    ''' Copies the grid's visible columns into the sheet, row by row from row 1, and then shows
    ''' Excel. selectedRowsOnly limits the copy to the selected rows; withHeaders puts the column
    ''' headers in the first row.
    ''' </summary>
    Public Sub openExcelReport(ByVal grid As DataGridView, ByVal selectedRowsOnly As Boolean, ByVal withHeaders As Boolean)
        Dim xlApp As Object = CreateObject("Excel.Application")
        xlApp.Workbooks.Add()
        Dim xlSheet As Object = xlApp.ActiveSheet

        Dim sheetRow As Integer = 1
        Dim sheetColumn As Integer
        If withHeaders Then
            sheetColumn = 1
            For Each column As DataGridViewColumn In grid.Columns
                If column.Visible Then
                    xlSheet.Cells(sheetRow, sheetColumn).Value = column.HeaderText
                    sheetColumn += 1
                End If
            Next
            sheetRow += 1
        End If

        For Each row As DataGridViewRow In grid.Rows
            If Not row.IsNewRow And (row.Selected Or Not selectedRowsOnly) Then
                sheetColumn = 1
                For Each column As DataGridViewColumn In grid.Columns
                    If column.Visible Then
                        xlSheet.Cells(sheetRow, sheetColumn).Value = row.Cells(column.Index).Value
                        sheetColumn += 1
                    End If
                Next
                sheetRow += 1
            End If
        Next

        xlApp.Visible = True
    End Sub
End Class
