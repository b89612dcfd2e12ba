' Collects a date range and a grouping choice, then builds a report for that range and either
' shows it through printController or sends it to Excel. Both the export and Excel handlers follow
' the same path. They ask renroViaDAOImpl which day and month order the database expects, format
' both dates as plain strings in that order, and pass them to printDAOImpl. Product and Staff
' become group codes 0 and 1 for the sales report, while Payment Type is read from a separate
' payment report. Escape, Cancel and closing all end the form, and focus changes recolor the input
' controls.
Imports calvaDex.DAO.Printing
Imports calvaDex.DTO.Printing
Imports calvaDex.DAO.renroViaForCarWash
Imports calvaDex.DTO.Excel
Public Class frmSalesReport

    Public Sub me_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = Convert.ToChar(Keys.Escape) Then
            ' Marks Escape as handled before closing, so no control also acts on the key.
            e.Handled = True
            Me.Close()
        End If
    End Sub

    Private Sub frmSalesReport_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Select Case e.KeyCode
            Case Keys.F1

        End Select
    End Sub

    Private Sub frmSalesReport_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Disposing here means this instance cannot be shown again once closed.
        Me.Dispose()
    End Sub

    Private Sub frmSalesReport_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Defaults the grouping to the combo's first item and puts the cursor in the start date,
        ' ready for typing.
        cboGroupBy.SelectedIndex = 0
        Me.dateFrom.Select()
    End Sub

    Private Sub dateFrom_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dateFrom.GotFocus
        ' Each input turns blue while it has focus and goes back to grey when it loses focus, so
        ' the active field stands out.
        dateFrom.BackColor = Color.FromArgb(51, 102, 153)
    End Sub

    Private Sub dateFrom_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles dateFrom.LostFocus
        dateFrom.BackColor = Color.FromArgb(135, 135, 135)
    End Sub

    Private Sub dateUntil_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dateUntil.GotFocus
        dateUntil.BackColor = Color.FromArgb(51, 102, 153)
    End Sub

    Private Sub dateUntil_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles dateUntil.LostFocus
        dateUntil.BackColor = Color.FromArgb(135, 135, 135)
    End Sub

    Private Sub cboGroupBy_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboGroupBy.GotFocus
        cboGroupBy.BackColor = Color.FromArgb(51, 102, 153)
        ' Selecting the current text lets typing replace the grouping choice outright.
        cboGroupBy.SelectAll()
    End Sub

    Private Sub cboGroupBy_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboGroupBy.LostFocus
        cboGroupBy.BackColor = Color.FromArgb(135, 135, 135)
    End Sub

    Private Sub btnExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExport.Click
        Dim print As New printDAOImpl
        Dim reportList As New List(Of printSalesReportDTO)
        Dim sqlDateCheck As Integer
        Dim db As New renroViaDAOImpl

        ' The probe result picks the order of day and month in the strings below: a result of 1
        ' gives month first, and any other result gives day first.
        sqlDateCheck = db.getSQLDate("DECLARE @dt DATETIME SET @dt = '1/31/2011' SELECT @dt as test")

        Dim sqlDateFrom As String = ""
        Dim sqlDateUntil As String = ""
        ' Converting the picker text to Date uses the current culture, and text that does not
        ' parse throws here, before any report query runs.
        Dim vbDateFrom As Date = dateFrom.Text
        Dim vbDateUntil As Date = dateUntil.Text

        If sqlDateCheck = 1 Then 'sql date format: month/date/year
            Dim monthNum As Integer = Month(vbDateFrom)
            Dim date_ As Integer = vbDateFrom.Day
            Dim yearNum As Integer = Year(vbDateFrom)

            ' For day 5 of month 3 this gives 3/5/year, while the other branch gives 5/3/year; no
            ' leading zeros are added to either part.
            sqlDateFrom = CStr(monthNum) + "/" + CStr(date_) + "/" + CStr(yearNum)

            monthNum = Month(vbDateUntil)
            date_ = vbDateUntil.Day
            yearNum = Year(vbDateUntil)

            sqlDateUntil = CStr(monthNum) + "/" + CStr(date_) + "/" + CStr(yearNum)
        Else  'sql date format: date/month/year
            Dim monthNum As Integer = Month(vbDateFrom)
            Dim date_ As Integer = vbDateFrom.Day
            Dim yearNum As Integer = Year(vbDateFrom)

            sqlDateFrom = CStr(date_) + "/" + CStr(monthNum) + "/" + CStr(yearNum)

            monthNum = Month(vbDateUntil)
            date_ = vbDateUntil.Day
            yearNum = Year(vbDateUntil)

            sqlDateUntil = CStr(date_) + "/" + CStr(monthNum) + "/" + CStr(yearNum)
        End If

        Dim groupCode As Integer
        ' Any text other than Product or Staff, including Payment Type, falls to code 2. Code 2
        ' reads the payment report rather than the sales report.
        If cboGroupBy.Text = "Product" Then
            groupCode = 0
        ElseIf cboGroupBy.Text = "Staff" Then
            groupCode = 1
        Else
            groupCode = 2
        End If

        If groupCode = 2 Then
            Dim paymentList As New List(Of printPaymentTypeReportDTO)
            paymentList = print.printPaymentTypeReport(sqlDateFrom, sqlDateUntil)
            printController.formNumber = 10
            printController.paymentTypeDTO = paymentList
            ' ShowDialog blocks this handler until the report window closes.
            printController.ShowDialog()
        Else
            reportList = print.printSalesReport(sqlDateFrom, sqlDateUntil, groupCode)
            printController.formNumber = 5
            printController.saleDTO = reportList
            printController.ShowDialog()
        End If
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub btnExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExcel.Click
        Dim print As New printDAOImpl
        Dim reportList As New List(Of printSalesReportDTO)

        Dim sqlDateCheck As Integer
        Dim db As New renroViaDAOImpl

        ' Repeats the export handler's date probe and formatting, so a change to one must be
        ' copied to the other.
        sqlDateCheck = db.getSQLDate("DECLARE @dt DATETIME SET @dt = '1/31/2011' SELECT @dt as test")

        Dim sqlDateFrom As String = ""
        Dim sqlDateUntil As String = ""
        Dim vbDateFrom As Date = dateFrom.Text
        Dim vbDateUntil As Date = dateUntil.Text

        If sqlDateCheck = 1 Then 'sql date format: month/date/year
            Dim monthNum As Integer = Month(vbDateFrom)
            Dim date_ As Integer = vbDateFrom.Day
            Dim yearNum As Integer = Year(vbDateFrom)

            sqlDateFrom = CStr(monthNum) + "/" + CStr(date_) + "/" + CStr(yearNum)

            monthNum = Month(vbDateUntil)
            date_ = vbDateUntil.Day
            yearNum = Year(vbDateUntil)

            sqlDateUntil = CStr(monthNum) + "/" + CStr(date_) + "/" + CStr(yearNum)
        Else  'sql date format: date/month/year
            Dim monthNum As Integer = Month(vbDateFrom)
            Dim date_ As Integer = vbDateFrom.Day
            Dim yearNum As Integer = Year(vbDateFrom)

            sqlDateFrom = CStr(date_) + "/" + CStr(monthNum) + "/" + CStr(yearNum)

            monthNum = Month(vbDateUntil)
            date_ = vbDateUntil.Day
            yearNum = Year(vbDateUntil)

            sqlDateUntil = CStr(date_) + "/" + CStr(monthNum) + "/" + CStr(yearNum)
        End If

        ' Payment Type is exported from its own report: each method and the amount paid.
        Dim groupCode As Integer
        ' For Payment Type, groupCode keeps its default of 0 and goes unused, because that choice
        ' takes the payment report branch below.
        If cboGroupBy.Text = "Product" Then
            groupCode = 0
        ElseIf cboGroupBy.Text = "Staff" Then
            groupCode = 1
        End If

        If cboGroupBy.Text = "Payment Type" Then
            For Each paymentRow As printPaymentTypeReportDTO In print.printPaymentTypeReport(sqlDateFrom, sqlDateUntil)
                ' Payment rows are copied into sales-report DTOs that carry only product and
                ' value, so GST, profit and quantity are left unset for these rows.
                reportList.Add(New printSalesReportDTO With {.t_productProperty = paymentRow.t_productProperty, .t_valueProperty = paymentRow.t_valueProperty})
            Next
        Else
            reportList = print.printSalesReport(sqlDateFrom, sqlDateUntil, groupCode)
        End If

        Dim excelList As New List(Of salesReportDTO)
        ' Copies each report row into the Excel DTO field by field. An empty report gives an empty
        ' list, which is still bound and opened.
        For j = 0 To reportList.Count - 1
            Dim dto As New salesReportDTO
            dto.GST = reportList(j).t_gstProperty
            dto.Product = reportList(j).t_productProperty
            dto.Profit = reportList(j).t_profitProperty
            dto.Quantity = reportList(j).t_quantityProperty
            dto.Value = reportList(j).t_valueProperty
            excelList.Add(dto)
        Next

        Dim cls As New clsExcelReport
        Try
            ' The list is bound to the grid first, because openExcelReport takes the grid rather
            ' than the list.
            dgSales.DataSource = excelList
            ' An exception from binding the grid or from opening the Excel report is caught here
            ' and goes no further.
            cls.openExcelReport(dgSales, False, True)
        Catch ex As Exception

        End Try

    End Sub

End Class
