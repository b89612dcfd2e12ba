' Lets the user produce a stock report for the current calendar month, either shown through
' printController or exported to Excel through a grid. Both buttons build the same month-start and
' month-end strings, choosing month-first or day-first order from what renroViaDAO.getSQLDate
' returns for a probe query. They pass these, with a show-all flag taken from chk1_1, to
' printDAO.printStockReport. chk1_1 and chk1_2 behave as a mutually exclusive pair, and chk1_1's
' handler also swaps their colours. Pressing Escape closes the form.
Imports calvaDex.DTO.Printing
Imports calvaDex.DAO.renroViaForCarWash
Imports calvaDex.DAO.Printing
Imports calvaDex.DTO.Excel

Public Class frmStockReport

#Region "Form control and security enforcement"

    ' Form Control to close open form when the escape key is hit
    Sub me_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Escape arrives here as a character; marking it handled before closing keeps the key from
        ' being processed further.
        If e.KeyChar = Chr(Keys.Escape) Then
            e.Handled = True
            Me.Close()
        End If
    End Sub

#End Region

    Private Sub frmStockReport_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If (e.KeyCode = System.Windows.Forms.Keys.F1) Then
        End If
    End Sub


    Private Sub frmStockReport_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
    End Sub

    Private Sub frmStockReport_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load

        ' Focus starts on the export button when the form opens.
        Me.btnExport.Select()

    End Sub

    Private Sub btnExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExport.Click
        Dim printDAO As printDAOImpl = New printDAOImpl
        Dim printStockReportDTOs As List(Of printStockReportDTO) = New List(Of printStockReportDTO)

        Dim daysInMonth As Integer
        ' Month lengths are fixed except February, whose length comes from Date.DaysInMonth, so a
        ' leap year gives 29; in April, for example, daysInMonth is 30.
        If Month(Now) = 1 Then
            daysInMonth = 31
        ElseIf Month(Now) = 2 Then
            daysInMonth = Date.DaysInMonth(Year(Now), 2)
        ElseIf Month(Now) = 3 Then
            daysInMonth = 31
        ElseIf Month(Now) = 4 Then
            daysInMonth = 30
        ElseIf Month(Now) = 5 Then
            daysInMonth = 31
        ElseIf Month(Now) = 6 Then
            daysInMonth = 30
        ElseIf Month(Now) = 7 Then
            daysInMonth = 31
        ElseIf Month(Now) = 8 Then
            daysInMonth = 31
        ElseIf Month(Now) = 9 Then
            daysInMonth = 30
        ElseIf Month(Now) = 10 Then
            daysInMonth = 31
        ElseIf Month(Now) = 11 Then
            daysInMonth = 30
        ElseIf Month(Now) = 12 Then
            daysInMonth = 31
        End If


        Dim renroViaDAO As renroViaDAOImpl = New renroViaDAOImpl

        Dim dateFormat As Integer

        ' The probe query sets a datetime from a month-first literal, and the value getSQLDate
        ' returns decides the order of the date strings built below.
        dateFormat = renroViaDAO.getSQLDate("DECLARE @dt DATETIME SET @dt = '1/31/2011' SELECT @dt as test")

        Dim startDate As String = ""
        Dim endDate As String = ""

        ' With a return of 1 the strings are month/day/year, otherwise day/month/year; in April
        ' that is "4/1/year" to "4/30/year" versus "1/4/year" to "30/4/year".
        If dateFormat = 1 Then
            startDate = Month(Now) & "/" & "1" & "/" + CStr(Year(Now))
            endDate = Month(Now) & "/" + CStr(daysInMonth) & "/" + CStr(Year(Now))
        Else
            startDate = "1" & "/" & Month(Now) & "/" & CStr(Year(Now))
            endDate = daysInMonth & "/" + CStr(Month(Now)) & "/" & CStr(Year(Now))
        End If


        Dim showAll As Integer
        ' A checked chk1_1 sends 1 to printStockReport, and a checked chk1_2 sends 0.
        If chk1_1.Checked Then
            showAll = 1
        Else
            showAll = 0
        End If

        printStockReportDTOs = printDAO.printStockReport(startDate, endDate, showAll)

        ' printController's properties are set before ShowDialog, so the dialog opens with the
        ' rows and the first day of the current month.
        printController.stockFromDate = New Date(Now.Year, Now.Month, 1)
        printController.formNumber = 4
        printController.stockDTO = printStockReportDTOs
        printController.ShowDialog()


    End Sub

    ''' <summary>
    ''' Set to 1 while chk1_1's handler writes to chk1_2, so chk1_2's handler writing back to chk1_1
    ''' does not re-run chk1_1's colour and state logic.
    ''' </summary>
    Dim goThroughCheck As Integer = 0

    ''' <summary>
    ''' This handler runs whichever box the user changes: directly for chk1_1, or through chk1_2's
    ''' handler flipping chk1_1. It highlights the checked box and forces chk1_2 to the opposite
    ''' state.
    ''' </summary>
    Private Sub chk1_1CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk1_1.CheckedChanged
        If goThroughCheck = 0 Then
            If chk1_1.Checked = True Then
                goThroughCheck = 1
                chk1_1.ForeColor = Color.FromArgb(51, 102, 153)
                chk1_2.ForeColor = Color.White
                chk1_2.Checked = False
                goThroughCheck = 0
            Else
                goThroughCheck = 1
                chk1_1.ForeColor = Color.White
                chk1_2.ForeColor = Color.FromArgb(51, 102, 153)
                chk1_2.Checked = True
                goThroughCheck = 0
            End If
        End If
    End Sub

    Private Sub chk2_2CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chk1_2.CheckedChanged
        ' Keeps chk1_1 the inverse of chk1_2; changing chk1_1 here fires chk1_1's handler, which
        ' then updates the colours.
        If chk1_2.Checked Then
            chk1_1.Checked = False
        Else
            chk1_1.Checked = True
        End If
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub btnExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExcel.Click


        ' Uses the same range, format probe and flag as the export button, so both outputs cover
        ' the same rows.
        Dim printDAO As printDAOImpl = New printDAOImpl
        Dim printStockReportDTOs As List(Of printStockReportDTO) = New List(Of printStockReportDTO)

        Dim daysInMonth As Integer
        If Month(Now) = 1 Then
            daysInMonth = 31
        ElseIf Month(Now) = 2 Then
            daysInMonth = Date.DaysInMonth(Year(Now), 2)
        ElseIf Month(Now) = 3 Then
            daysInMonth = 31
        ElseIf Month(Now) = 4 Then
            daysInMonth = 30
        ElseIf Month(Now) = 5 Then
            daysInMonth = 31
        ElseIf Month(Now) = 6 Then
            daysInMonth = 30
        ElseIf Month(Now) = 7 Then
            daysInMonth = 31
        ElseIf Month(Now) = 8 Then
            daysInMonth = 31
        ElseIf Month(Now) = 9 Then
            daysInMonth = 30
        ElseIf Month(Now) = 10 Then
            daysInMonth = 31
        ElseIf Month(Now) = 11 Then
            daysInMonth = 30
        ElseIf Month(Now) = 12 Then
            daysInMonth = 31
        End If


        Dim renroViaDAO As renroViaDAOImpl = New renroViaDAOImpl

        Dim dateFormat As Integer

        dateFormat = renroViaDAO.getSQLDate("DECLARE @dt DATETIME SET @dt = '1/31/2011' SELECT @dt as test")

        Dim startDate As String = ""
        Dim endDate As String = ""

        If dateFormat = 1 Then
            startDate = Month(Now) & "/" & "1" & "/" + CStr(Year(Now))
            endDate = Month(Now) & "/" + CStr(daysInMonth) & "/" + CStr(Year(Now))
        Else
            startDate = "1" & "/" & Month(Now) & "/" & CStr(Year(Now))
            endDate = daysInMonth & "/" + CStr(Month(Now)) & "/" & CStr(Year(Now))
        End If


        Dim showAll As Integer
        If chk1_1.Checked Then
            showAll = 1
        Else
            showAll = 0
        End If

        printStockReportDTOs = printDAO.printStockReport(startDate, endDate, showAll)

        Dim StockReportExcel As List(Of StockDTO) = New List(Of StockDTO)

        ' Each report row is copied into a StockDTO, with the three monthly columns mapped in
        ' order to MonthOne, MonthTwo and MonthThree, plus the average and stock values.
        For i As Integer = 0 To printStockReportDTOs.Count - 1
            Dim stockExcel As StockDTO = New StockDTO
            stockExcel.Product = printStockReportDTOs(i).t_productProperty
            stockExcel.MonthOne = printStockReportDTOs(i).JanProperty
            stockExcel.MonthTwo = printStockReportDTOs(i).FebProperty
            stockExcel.MonthThree = printStockReportDTOs(i).MarProperty
            stockExcel.Average = printStockReportDTOs(i).AverageProperty
            stockExcel.Stock_Notify = printStockReportDTOs(i).t_stockProperty
            StockReportExcel.Add(stockExcel)
        Next

        Dim clsExcel As clsExcelReport

        clsExcel = New clsExcelReport

        Try
            ' The list is bound to dgSales, and the grid, not the list, is handed to
            ' openExcelReport.
            dgSales.DataSource = StockReportExcel


            clsExcel.openExcelReport(dgSales, False, True)
        Catch ex As Exception

        End Try


    End Sub

End Class
