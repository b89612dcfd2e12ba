' Builds the row lists that printed dockets and reports bind to: an order docket, two till balance
' reports, a stock report, a sales report and a payment type report. Each public method runs one
' SQL query, turns every result row into a DTO, and stamps it with the business header fields from
' Constants.invoiceDTO. Where the report needs grand totals, the method makes a second pass over
' the finished list and writes the same total into every row. The report methods add a placeholder
' row when the query returns nothing. Any exception is logged through errorDAO with a short code,
' and the list built so far is returned.
Imports System.Data.Sql
Imports System.Data.SqlClient
Imports calvaDex.Common
Imports calvaDex.DTO.Printing
Imports calvaDex.DAO.Order
Imports calvaDex.DAO.renroViaForCarWash

Namespace DAO.Printing
''' <summary>
''' Each report method opens the shared DBConnection at the start of its Try block and closes it in
''' Finally. Calls on one instance must therefore run one at a time, because opening an already open
''' SqlConnection throws.
''' </summary>
Public Class printDAOImpl
    Implements printDAO

    ''' <summary>
    ''' Used by every query method except returnAllNonAccount.
    ''' </summary>
    Dim DBConnection As SqlConnection
    ''' <summary>
    ''' A second connection to the same database for returnAllNonAccount. printPaymentTypeReport
    ''' calls that method while DBConnection is still open with its reader active.
    ''' </summary>
    Dim DBConnection1 As SqlConnection
    ''' <summary>
    ''' Receives the exception message, prefixed with a code that identifies the method (B1, B2, B3,
    ''' B4, B7), when a query or row mapping fails.
    ''' </summary>
    Public errorDAO As renroViaDAOImpl = New renroViaDAOImpl
    ''' <summary>
    ''' Both connections are created from the same connection string but are not opened here; each
    ''' method opens and closes them around its own query.
    ''' </summary>
    Sub New()
        Dim c As calvaDex.Common.Constants = New calvaDex.Common.Constants
        DBConnection = New SqlConnection(c.dbConnectionString)
        DBConnection1 = New SqlConnection(c.dbConnectionString)
    End Sub
    ''' <summary>
    ''' Returns one row per order item. The order header fields (sold-to, delivered-to, notes, GST,
    ''' discount, order total) are repeated on every row. paymentMethods is copied as-is into
    ''' PaymentDetailProperty.
    ''' </summary>
    Function printOrder(ByVal orderID As Integer, ByVal paymentMethods As String) As List(Of printOrderDTO) Implements printDAO.printOrder
        ' Subquery A is the order header and subquery B is every order item. Joining them on
        ' t_orderID yields one row per item of this order, so an order with no items returns no
        ' rows. isnull gives blank text or '0' instead of NULL, which lets the reader values be
        ' assigned directly.
        Dim qs As String = "select A.*, B.* " & _
        "" & _
            "" & _
                  "from (" & _
                  "SELECT " & _
                  "isnull(t_orderID, '0') as t_orderID," & _
                  "isnull(t_staffString, '') as t_staffString,t_date,isnull(t_soldTo1, '') as t_soldTo1,isnull(t_deliveredTo1, '') as t_deliveredTo1,isnull(t_deliveredTo2, '') as t_deliveredTo2,isnull(t_deliveredTo3, '') as t_deliveredTo3,isnull(t_orderNotes, '') as t_orderNotes,isnull(t_discount, '0') as t_discount,isnull(t_gst, '0') as t_gst,isnull(t_orderTotal, '0') as t_orderTotal " & _
                  "" & "FROM orders " & _
                  "WHERE t_orderID = '" & orderID & "') A,(" & _
                      "SELECT " & _
                          "isnull(t_orderID, '0') as t_orderID," & _
                          "isnull(t_dsca, '') as t_dsca," & _
                          "isnull(t_qana, '0') as t_qana," & _
                          "isnull(t_amta, '0') as t_amta," & _
                          "isnull(t_copr, '0') as t_copr," & _
                          "isnull(t_tax, '0') as t_tax " & _
                      "FROM orderItems" & _
                      ") B where A.t_orderID = B.t_orderID"
        Dim b As SqlCommand = New SqlCommand(qs, DBConnection)
        Dim objPrintOrderDTO As New List(Of printOrderDTO)
        Try
            b.Connection.Open()
            Dim r As SqlDataReader = b.ExecuteReader
            While r.Read
                Dim printOrderDTO As New printOrderDTO
                printOrderDTO.t_abnProperty = Constants.invoiceDTO.t_abnProperty
                printOrderDTO.t_addressProperty = Constants.invoiceDTO.t_addressProperty
                printOrderDTO.t_businessNameProperty = Constants.invoiceDTO.t_businessNameProperty
                printOrderDTO.t_phoneProperty = Constants.invoiceDTO.t_phoneProperty
                printOrderDTO.DeliveredTo1Property = r("t_deliveredTo1")
                printOrderDTO.DeliveredTo2Property = r("t_deliveredTo2")
                printOrderDTO.DeliveredTo3Property = r("t_deliveredTo3")
                printOrderDTO.SoldTo1Property = r("t_soldTo1")
                ' Only the first sold-to line is stored in the orders query, so the second and
                ' third lines are left blank.
                printOrderDTO.SoldTo2Property = ""
                printOrderDTO.SoldTo3Property = ""
                printOrderDTO.t_productProperty = r("t_dsca")
                printOrderDTO.t_qtyProperty = r("t_qana")
                ' The unit price comes from the line amount divided by its quantity; a line with
                ' t_amta 30 and t_qana 3 prints as 10 in the current culture's currency format.
                printOrderDTO.t_sellingPriceProperty = String.Format("{0:C}", CDbl(r("t_amta") / r("t_qana")))
                printOrderDTO.t_taxProperty = r("t_tax")
                printOrderDTO.t_totalProperty = String.Format("{0:C}", CType(r("t_amta"), Double))
                printOrderDTO.t_gstProperty = String.Format("{0:C}", CType(r("t_gst"), Double))
                printOrderDTO.AdjustmentProperty = String.Format("{0:C}", CType(r("t_discount"), Double))
                printOrderDTO.DocketNumberProperty = r("t_orderID")
                printOrderDTO.orderNotesProperty = r("t_orderNotes")
                printOrderDTO.PaymentDetailProperty = paymentMethods
                ' The printed date is the current time. The processed date comes from the order's
                ' own t_date.
                printOrderDTO.PrintedStringProperty = FormatDateTime(Now(), DateFormat.LongDate)
                printOrderDTO.ProcessedStringProperty = FormatDateTime(CType(r("t_date"), Date), DateFormat.LongDate)
                printOrderDTO.ServerByProperty = r("t_staffString")
                printOrderDTO.t_totalIncProperty = String.Format("{0:C}", CType(r("t_orderTotal"), Double))

                objPrintOrderDTO.Add(printOrderDTO)
            End While

            ' Second pass: the subtotal is the sum of the line totals, not t_orderTotal. The
            ' formatted currency strings are converted back to numbers as they are added.
            Dim totals As Double = 0
            Dim totalQty As Double = 0
            For i As Integer = 0 To objPrintOrderDTO.Count - 1
                totals += objPrintOrderDTO(i).t_totalProperty
                totalQty += objPrintOrderDTO(i).t_qtyProperty
            Next
            ' Every row carries the same subtotal and item count; for lines of quantity 2 and 3 at
            ' 10.00 and 15.00, each row gets SubTotal 25.00 and NumberOfItems 5.
            For i As Integer = 0 To objPrintOrderDTO.Count - 1
                objPrintOrderDTO(i).SubTotalProperty = String.Format("{0:C}", CType(totals, Double))
                objPrintOrderDTO(i).NumberOfItemsProperty = totalQty
            Next
        Catch ex As Exception
            ' A failure partway through the reader loop returns the rows already added, without
            ' the subtotal pass.
            errorDAO.insertError("B1 " & ex.Message)
        Finally
            b.Connection.Close()
        End Try
        Return objPrintOrderDTO
    End Function
    ''' <summary>
    ''' Sums payments per cash drawer and payment method for payment IDs greater than paymentID.
    ''' lastID, startingDate and fromID are not used in the query; they only fill the display fields
    ''' on each row.
    ''' </summary>
    Function printTillReport(ByVal lastID As Integer, ByVal startingDate As String, ByVal fromID As Integer, ByVal paymentID As Integer) As List(Of printTillBalanceDTO) Implements printDAO.printTillReport
        ' 'Account' payments are excluded, as are payments against orders whose t_show is not 1.
        ' Rows come back ordered by cash drawer.
        Dim qs As String = "select sum(t_paid) as totalPaid, t_paymentMethod, cashDrawer from [payments] " & _
                            "where ID > '" & paymentID & "' and t_paymentMethod <> 'Account' and t_orderID in (SELECT [t_orderID] FROM [orders] where t_show = 1) " & _
                            "group by cashDrawer, t_paymentMethod order by cashDrawer asc"
        Dim b As SqlCommand = New SqlCommand(qs, DBConnection)
        Dim objPrintTillBalance As New List(Of printTillBalanceDTO)
        Try
            b.Connection.Open()
            Dim r As SqlDataReader = b.ExecuteReader
            While r.Read
                Dim printTillBalance As New printTillBalanceDTO
                printTillBalance.t_abnProperty = Constants.invoiceDTO.t_abnProperty
                printTillBalance.t_addressProperty = Constants.invoiceDTO.t_addressProperty
                printTillBalance.t_businessNameProperty = Constants.invoiceDTO.t_businessNameProperty
                printTillBalance.t_phoneProperty = Constants.invoiceDTO.t_phoneProperty
                printTillBalance.TransactionsProperty = fromID & " to " & lastID
                printTillBalance.SessionOpenedProperty = startingDate
                printTillBalance.PaymentTypeProperty = r("t_paymentMethod")
                ' ExpectedProperty holds the formatted sum and is read back as a number in the
                ' totals pass below.
                printTillBalance.ExpectedProperty = String.Format("{0:C}", CType(r("totalPaid"), Double))
                printTillBalance.CashDrawerProperty = r("cashDrawer")
                objPrintTillBalance.Add(printTillBalance)
            End While

            ' The grand total across all drawers and methods is written into t_totalProperty on
            ' every row.
            Dim totals As Double = 0
            For i As Integer = 0 To objPrintTillBalance.Count - 1
                totals += objPrintTillBalance(i).ExpectedProperty
            Next
            For i As Integer = 0 To objPrintTillBalance.Count - 1
                objPrintTillBalance(i).t_totalProperty = String.Format("{0:C}", CType(totals, Double))
            Next

            ' With no matching payments, a single row still carries the header, the transaction
            ' range and a message in PaymentTypeProperty, so the printout is not blank. It has no
            ' expected amount or total.
            If objPrintTillBalance.Count = 0 Then
                Dim printTillBalance As New printTillBalanceDTO
                printTillBalance.t_abnProperty = Constants.invoiceDTO.t_abnProperty
                printTillBalance.t_addressProperty = Constants.invoiceDTO.t_addressProperty
                printTillBalance.t_businessNameProperty = Constants.invoiceDTO.t_businessNameProperty
                printTillBalance.t_phoneProperty = Constants.invoiceDTO.t_phoneProperty
                printTillBalance.TransactionsProperty = fromID & " to " & lastID
                printTillBalance.SessionOpenedProperty = startingDate
                printTillBalance.PaymentTypeProperty = "No transactions within selection!"
                objPrintTillBalance.Add(printTillBalance)
            End If
        Catch ex As Exception
            ' Logs with the same B2 code as printTillReportAdvanced.
            errorDAO.insertError("B2 " & ex.Message)
        Finally
            b.Connection.Close()
        End Try
        Return objPrintTillBalance
    End Function

    ''' <summary>
    ''' Same selection and output shape as printTillReport, but with one row per order, staff
    ''' member, drawer and payment method. The label shows the order ID, staff name and method.
    ''' </summary>
    Function printTillReportAdvanced(ByVal lastID As Integer, ByVal startingDate As String, ByVal fromID As Integer, ByVal paymentID As Integer) As List(Of printTillBalanceDTO) Implements printDAO.printTillReportAdvanced
        ' Only payments with paidBy above 0 whose paidBy matches a staff t_staffID appear, because
        ' the join to staff is an inner join. Payments recorded by an unknown staff ID are left
        ' out of both the rows and the total.
        Dim qs As String = "Select A.t_orderID, B.t_name, A.totalPaid, A.t_paymentMethod, A.cashDrawer  from " & _
                            "(Select paidBy, t_orderID, sum(t_paid) as totalPaid, t_paymentMethod, cashDrawer from [payments] where ID > " & paymentID & _
                            " and paidBy > 0 and t_paymentMethod <> 'Account' and " & _
                            "t_orderID in (SELECT [t_orderID] FROM [orders] where t_show = 1) group by t_orderID, paidBy, cashDrawer, t_paymentMethod) A," & _
                            " (select t_staffID, t_name from staff) B where A.paidBy = B.t_staffID order by A.cashDrawer asc, A.t_orderID ASC"
        Dim b As SqlCommand = New SqlCommand(qs, DBConnection)
        Dim objPrintTillBalance As New List(Of printTillBalanceDTO)
        Try
            b.Connection.Open()
            Dim r As SqlDataReader = b.ExecuteReader
            While r.Read
                Dim printTillBalance As New printTillBalanceDTO
                printTillBalance.t_abnProperty = Constants.invoiceDTO.t_abnProperty
                printTillBalance.t_addressProperty = Constants.invoiceDTO.t_addressProperty
                printTillBalance.t_businessNameProperty = Constants.invoiceDTO.t_businessNameProperty
                printTillBalance.t_phoneProperty = Constants.invoiceDTO.t_phoneProperty
                printTillBalance.TransactionsProperty = fromID & " to " & lastID
                printTillBalance.SessionOpenedProperty = startingDate
                ' The label comes out as, for example, "1042: Sam (Cash)".
                printTillBalance.PaymentTypeProperty = r("t_orderID") & ": " & r("t_name") & " (" & r("t_paymentMethod") & ")"
                printTillBalance.ExpectedProperty = String.Format("{0:C}", CType(r("totalPaid"), Double))
                printTillBalance.CashDrawerProperty = r("cashDrawer")
                objPrintTillBalance.Add(printTillBalance)
            End While
            ' The totals pass and the empty-result row work the same way as in printTillReport.
            Dim totals As Double = 0
            For i As Integer = 0 To objPrintTillBalance.Count - 1
                totals += objPrintTillBalance(i).ExpectedProperty
            Next
            For i As Integer = 0 To objPrintTillBalance.Count - 1
                objPrintTillBalance(i).t_totalProperty = String.Format("{0:C}", CType(totals, Double))
            Next
            If objPrintTillBalance.Count = 0 Then
                Dim printTillBalance As New printTillBalanceDTO
                printTillBalance.t_abnProperty = Constants.invoiceDTO.t_abnProperty
                printTillBalance.t_addressProperty = Constants.invoiceDTO.t_addressProperty
                printTillBalance.t_businessNameProperty = Constants.invoiceDTO.t_businessNameProperty
                printTillBalance.t_phoneProperty = Constants.invoiceDTO.t_phoneProperty
                printTillBalance.TransactionsProperty = fromID & " to " & lastID
                printTillBalance.SessionOpenedProperty = startingDate
                printTillBalance.PaymentTypeProperty = "No transactions within selection!"
                objPrintTillBalance.Add(printTillBalance)
            End If
        Catch ex As Exception
            errorDAO.insertError("B2 " & ex.Message)
        Finally
            b.Connection.Close()
        End Try
        Return objPrintTillBalance
    End Function
    ''' <summary>
    ''' Lists products that have t_show set to 1, with quantities sold in three one-month windows
    ''' before fromDate, their three-month average, and current stock against the notify level.
    ''' showAll decides whether only low-stock products are kept.
    ''' </summary>
    Function printStockReport(ByVal fromDate As String, ByVal toDate As String, ByVal showAll As Integer) As List(Of printStockReportDTO) Implements printDAO.printStockReport
        Dim qs As String = ""
        ' t_average is the total sold across the full three-month window divided by 3, so 30 units
        ' sold gives 10. The jan, feb and mar columns are the oldest, middle and most recent month
        ' before fromDate, whatever the calendar months actually are.
        qs &= "Select (A.t_dsca + ' - ' + A.t_line1 + ' - ' + A.t_line2) as t_dsca," _
            & "ISNULL((select case ISNULL(F.totalSold,0) when 0 then 0 else (F.totalSold/3) end), 0) as t_average, A.*, E.t_stock, E.t_notify, E.t_ignoreStock, isnull(B.totalSold, '0') as jan, isnull(C.totalSold, '0') as feb, isnull(D.totalSold, '0') as mar from"
        ' A holds each product's description parts with blanks for NULLs, so the concatenated
        ' t_dsca is never NULL because one part is missing.
        qs &= " (Select t_productID, isnull(t_product, '') as t_dsca, isnull(t_line1, '') as t_line1, isnull(t_line2, '') as t_line2 from products where t_show = 1) A"
        qs &= " left join"
        ' B, C and D each count items sold on visible orders in one month-long window counted back
        ' from fromDate: -3 to -2, -2 to -1, and -1 to fromDate.
        qs &= " (Select t_productID, SUM(t_qana) as totalSold from orderItems where t_orderID in (SELECT t_orderID FROM orders where t_show = 1 and t_date between DATEADD(m, -3, @fromDate) and DATEADD(m, -2, @fromDate)) group by t_productID) B"
        qs &= " on A.t_productID = B.t_productID"
        qs &= " left join"
        qs &= " (Select t_productID, SUM(t_qana) as totalSold from orderItems where t_orderID in (SELECT t_orderID FROM orders where t_show = 1 and t_date between DATEADD(m, -2, @fromDate) and DATEADD(m, -1, @fromDate)) group by t_productID) C"
        qs &= " on A.t_productID = C.t_productID"
        qs &= " left join"
        qs &= " (Select t_productID, SUM(t_qana) as totalSold from orderItems where t_orderID in (SELECT t_orderID FROM orders where t_show = 1 and t_date between DATEADD(m, -1, @fromDate) and DATEADD(m, -0, @fromDate)) group by t_productID) D"
        qs &= " on A.t_productID = D.t_productID"
        qs &= " left join"
        ' F spans the whole three months, from -3 months to fromDate, and feeds t_average.
        qs &= " (Select t_productID, SUM(t_qana) as totalSold from orderItems where t_orderID in (SELECT t_orderID FROM orders where t_show = 1 and t_date between DATEADD(m, -3, @fromDate) and DATEADD(m, -0, @fromDate)) group by t_productID) F"
        qs &= " on A.t_productID = F.t_productID"
        qs &= " left join"
        ' E reads the stock fields with NULLs replaced by 0. The filtering below compares these
        ' values directly, so a missing notify level behaves as 0.
        qs &= " (Select t_productID, isnull(t_stock, 0) as t_stock, isnull(t_notify, 0) as t_notify, isnull(t_ignoreStock, 0) as t_ignoreStock from products) E"
        qs &= " on A.t_productID = E.t_productID"
        qs &= " left join"
        ' The day range runs from the start of fromDate to the end of toDate. fromDate and toDate
        ' must be date-only text that SQL Server can parse.
        qs &= " (Select distinct t_productID from orderItems where t_orderID in (SELECT t_orderID FROM orders where t_show = 1 and t_date >= @fromDate and t_date < dateadd(day, 1, @toDate))) G"
        qs &= " on A.t_productID = G.t_productID order by t_average desc"
        ' Unlike printOrder and the till reports, the date values are sent as parameters, and the
        ' text is converted on the server.
        Dim c As SqlCommand = New SqlCommand(qs, DBConnection)
        c.Parameters.AddWithValue("@fromDate", fromDate)
        c.Parameters.AddWithValue("@toDate", toDate)
        Dim objPrintStockReport As New List(Of printStockReportDTO)
        Try
            c.Connection.Open()
            Dim r As SqlDataReader = c.ExecuteReader
            While r.Read
                Dim hasStock As Integer = 0
                Dim shown As Integer = 0
                ' Products with t_ignoreStock set are never listed. Otherwise, showAll 0 keeps
                ' only products whose stock is at or below the notify level (stock 2 with notify 5
                ' is kept, stock 6 is not), and any other showAll value keeps them all.
                If r("t_ignoreStock") = 0 Then
                    If showAll = 0 Then
                        If r("t_stock") <= r("t_notify") Then
                            shown = 1
                        End If
                    Else
                        shown = 1
                    End If
                End If
                If shown = 1 Then
                    Dim stockReportDTO As New printStockReportDTO
                    stockReportDTO.t_abnProperty = Constants.invoiceDTO.t_abnProperty
                    stockReportDTO.t_addressProperty = Constants.invoiceDTO.t_addressProperty
                    stockReportDTO.t_businessNameProperty = Constants.invoiceDTO.t_businessNameProperty
                    stockReportDTO.t_phoneProperty = Constants.invoiceDTO.t_phoneProperty
                    ' The creator shown on the report is the staff name currently held by
                    ' frmNumpad.
                    stockReportDTO.CreatedByProperty = frmNumpad.theStaffName
                    stockReportDTO.t_productProperty = r("t_dsca")
                    stockReportDTO.JanProperty = r("jan")
                    stockReportDTO.FebProperty = r("feb")
                    stockReportDTO.MarProperty = r("mar")
                    stockReportDTO.AverageProperty = r("t_average")
                    ' Stock is shown with the notify level in brackets, for example "2 (5)".
                    stockReportDTO.t_stockProperty = r("t_stock") & " (" & r("t_notify") & ")"
                    objPrintStockReport.Add(stockReportDTO)
                End If
            End While
            ' When no product passes the filter, one placeholder row with zero counts is returned.
            ' Its stock text is set twice, and the later blank value is the one that stays.
            If objPrintStockReport.Count = 0 Then
                Dim stockReportDTO As New printStockReportDTO
                stockReportDTO.t_abnProperty = Constants.invoiceDTO.t_abnProperty
                stockReportDTO.t_addressProperty = Constants.invoiceDTO.t_addressProperty
                stockReportDTO.t_businessNameProperty = Constants.invoiceDTO.t_businessNameProperty
                stockReportDTO.t_phoneProperty = Constants.invoiceDTO.t_phoneProperty
                stockReportDTO.CreatedByProperty = frmNumpad.theStaffName
                stockReportDTO.t_productProperty = "No data within selection, try a different time frame?"
                stockReportDTO.t_stockProperty = "0(0)"
                stockReportDTO.JanProperty = 0
                stockReportDTO.FebProperty = 0
                stockReportDTO.MarProperty = 0
                stockReportDTO.AverageProperty = 0
                stockReportDTO.t_stockProperty = ""
                objPrintStockReport.Add(stockReportDTO)
            End If
        Catch ex As Exception
            ' An exception while reading returns the rows collected so far, with no placeholder
            ' row.
            errorDAO.insertError("B3 " & ex.Message)
        Finally
            c.Connection.Close()
        End Try
        Return objPrintStockReport
    End Function
    ''' <summary>
    ''' Builds the sales report for the inclusive date range. t_option 0 groups by product and
    ''' t_option 1 groups by the order's t_staffString. For any other value the command text stays
    ''' empty, so ExecuteReader throws, the error is logged as B4, and an empty list is returned.
    ''' </summary>
    Function printSalesReport(ByVal fromDate As String, ByVal toDate As String, ByVal t_option As Integer) As List(Of printSalesReportDTO) Implements printDAO.printSalesReport
        Dim qs As String = ""
        If t_option = 0 Then
            ' Per item, value is amount plus tax percent of amount: t_amta 100 with t_tax 10 gives
            ' 110. Profit is amount minus quantity times t_copr: 100 - 2 × 30 = 40. GST is t_amta
            ' divided by t_tax; NULLIF turns a zero tax into NULL, so those items add nothing to
            ' the sum instead of dividing by zero.
            qs = "Select C.t_product, C.t_line1,B.* from (Select t_productID, isnull(SUM(t_qana),0) as totalQty, isnull(SUM((t_amta) + ((t_tax * t_amta)/100)),0) as totalValue, isnull(SUM(t_amta-((t_qana*t_copr))),0) as totalProfit, isnull(SUM(t_amta/NULLIF(t_tax, 0)),0) as totalGST From orderItems where t_orderID in (SELECT t_orderID FROM orders where t_show = 1 and t_date >= @fromDate and t_date < dateadd(day, 1, @toDate)) Group by t_productID) B, (SELECT [t_productID],[t_product], t_line1 FROM [products]) C where  B.t_productID = C.t_productID"
        Else
            If t_option = 1 Then
                ' Here the per-order sums are computed over all items and then limited to visible
                ' orders in the date range through the join on B. They are then summed again per
                ' t_staffString.
                qs = "Select B.t_staffString, Sum(A.totalQty) as totalQty, Sum(A.totalValue) as totalValue, Sum(A.totalProfit) as totalProfit, Sum(A.totalGST) as totalGST From (Select t_orderID, isnull(SUM(t_qana),0) as totalQty, isnull(SUM((t_amta) + ((t_tax * t_amta)/100)),0) as totalValue, isnull(SUM(t_amta-((t_qana*t_copr))),0) as totalProfit, isnull(SUM(t_amta/NULLIF(t_tax, 0)),0) as totalGST from orderItems group by t_orderID) A, (Select t_orderID, t_staffString from orders where t_show = 1 and t_date >= @fromDate and t_date < dateadd(day, 1, @toDate)) B where A.t_orderID = B.t_orderID Group by B.t_staffString"
            End If
        End If
        Dim b As SqlCommand = New SqlCommand(qs, DBConnection)
        b.Parameters.AddWithValue("@fromDate", fromDate)
        b.Parameters.AddWithValue("@toDate", toDate)
        Dim objPrintOrderDTO As New List(Of printSalesReportDTO)
        Dim o As orderDAOImpl = New orderDAOImpl
        ' The discount total for the range comes from orderDAOImpl. It is fetched before the Try
        ' block, and the same figure is shown in every data row's t_discountProperty.
        Dim totalDiscount As Double = o.getTotalDiscount(fromDate, toDate)
        Try
            b.Connection.Open()
            Dim r As SqlDataReader = b.ExecuteReader
            While r.Read
                Dim printSalesReportDTO As New printSalesReportDTO
                printSalesReportDTO.t_discountProperty = String.Format("{0:C}", CType(totalDiscount, Double))
                printSalesReportDTO.t_abnProperty = Constants.invoiceDTO.t_abnProperty
                printSalesReportDTO.t_addressProperty = Constants.invoiceDTO.t_addressProperty
                printSalesReportDTO.t_businessNameProperty = Constants.invoiceDTO.t_businessNameProperty
                printSalesReportDTO.t_phoneProperty = Constants.invoiceDTO.t_phoneProperty
                printSalesReportDTO.CreatedByProperty = frmNumpad.theStaffName
                ' The product label takes the form "name- line1" when grouping by product; when
                ' grouping by staff it is the staff string itself.
                If t_option = 0 Then
                    printSalesReportDTO.t_productProperty = r("t_product") & "- " & r("t_line1")
                Else
                    printSalesReportDTO.t_productProperty = r("t_staffString")
                End If
                printSalesReportDTO.t_gstProperty = String.Format("{0:C}", CType(r("totalGST"), Double))
                printSalesReportDTO.t_quantityProperty = CType(r("totalQty"), Double)
                printSalesReportDTO.t_profitProperty = String.Format("{0:C}", CType(r("totalProfit"), Double))
                printSalesReportDTO.t_valueProperty = String.Format("{0:C}", CType(r("totalValue"), Double))
                objPrintOrderDTO.Add(printSalesReportDTO)
            End While
            ' A non-zero discount adds one extra row before totalling, so the discount is included
            ' in the grand totals.
            If totalDiscount <> 0 Then
                Dim printSalesReportDTO As New printSalesReportDTO

                printSalesReportDTO.t_abnProperty = Constants.invoiceDTO.t_abnProperty
                printSalesReportDTO.t_addressProperty = Constants.invoiceDTO.t_addressProperty
                printSalesReportDTO.t_businessNameProperty = Constants.invoiceDTO.t_businessNameProperty
                printSalesReportDTO.t_phoneProperty = Constants.invoiceDTO.t_phoneProperty
                printSalesReportDTO.CreatedByProperty = frmNumpad.theStaffName

                printSalesReportDTO.t_productProperty = "*** BULK DISCOUNT ***"
                printSalesReportDTO.t_discountProperty = 0
                ' The discount is split as total minus total/1.1 for GST and total/1.1 for profit,
                ' so a discount of 11.00 gives GST 1.00, profit 10.00 and value 11.00.
                printSalesReportDTO.t_gstProperty = String.Format("{0:C}", CType(totalDiscount - (totalDiscount / 1.1), Double))
                printSalesReportDTO.t_quantityProperty = 0
                printSalesReportDTO.t_profitProperty = String.Format("{0:C}", CType(totalDiscount - (totalDiscount - (totalDiscount / 1.1)), Double))
                printSalesReportDTO.t_valueProperty = String.Format("{0:C}", CType(totalDiscount, Double))
                objPrintOrderDTO.Add(printSalesReportDTO)
            End If
            ' The grand totals are added from the formatted strings converted back to numbers, and
            ' are then copied into the *_total fields of every row, including the discount row.
            Dim totalGST As Double = 0
            Dim totalQty As Double = 0
            Dim totalProfit As Double = 0
            Dim totalValue As Double = 0
            For i As Integer = 0 To objPrintOrderDTO.Count - 1
                totalGST += objPrintOrderDTO(i).t_gstProperty
                totalQty += objPrintOrderDTO(i).t_quantityProperty
                totalProfit += objPrintOrderDTO(i).t_profitProperty
                totalValue += objPrintOrderDTO(i).t_valueProperty
            Next
            For i As Integer = 0 To objPrintOrderDTO.Count - 1
                objPrintOrderDTO(i).t_gst_totalProperty = String.Format("{0:C}", CType(totalGST, Double))
                objPrintOrderDTO(i).t_quantity_totalProperty = CType(totalQty, Double)
                objPrintOrderDTO(i).t_profit_totalProperty = String.Format("{0:C}", CType(totalProfit, Double))
                objPrintOrderDTO(i).t_value_totalProperty = String.Format("{0:C}", CType(totalValue, Double))
            Next
            ' The placeholder row appears only when there were no sales rows and no discount, and
            ' it carries no totals.
            If objPrintOrderDTO.Count = 0 Then
                Dim printSalesReportDTO As New printSalesReportDTO
                printSalesReportDTO.t_abnProperty = Constants.invoiceDTO.t_abnProperty
                printSalesReportDTO.t_addressProperty = Constants.invoiceDTO.t_addressProperty
                printSalesReportDTO.t_businessNameProperty = Constants.invoiceDTO.t_businessNameProperty
                printSalesReportDTO.t_phoneProperty = Constants.invoiceDTO.t_phoneProperty
                printSalesReportDTO.CreatedByProperty = frmNumpad.theStaffName
                printSalesReportDTO.t_productProperty = "No data within selection, try a different time frame?"
                printSalesReportDTO.t_gstProperty = ""
                printSalesReportDTO.t_profitProperty = ""
                printSalesReportDTO.t_quantityProperty = ""
                printSalesReportDTO.t_valueProperty = ""
                objPrintOrderDTO.Add(printSalesReportDTO)
            End If
        Catch ex As Exception
            errorDAO.insertError("B4 " & ex.Message)
        Finally
            b.Connection.Close()
        End Try
        Return objPrintOrderDTO
    End Function
    ''' <summary>
    ''' Lists the amount paid per payment method in the date range, plus one "ON ACCOUNT" row for
    ''' the unpaid balance of visible orders in the same range. A grand total is copied onto every
    ''' row.
    ''' </summary>
    Function printPaymentTypeReport(ByVal fromDate As String, ByVal toDate As String) As List(Of printPaymentTypeReportDTO) Implements printDAO.printPaymentTypeReport
        Dim qs As String
        ' Payments are filtered by their own t_datePaid, and 'Account' payments are excluded. They
        ' are also excluded when they belong to an order that is hidden (t_show not 1) and dated
        ' within the range. Payments for hidden orders dated outside the range still count.
        qs = "Select [t_paymentMethod], sum([t_paid]) as totalPaid FROM [payments] where t_paymentMethod <> 'Account' and t_datePaid " & _
            ">= @fromDate and t_datePaid < dateadd(day, 1, @toDate) and t_orderID not in " & _
            "(SELECT t_orderID FROM orders where t_show <> 1 and t_date >= @fromDate and t_date < dateadd(day, 1, @toDate)) group by [t_paymentMethod]"
        Dim b As SqlCommand = New SqlCommand(qs, DBConnection)
        b.Parameters.AddWithValue("@fromDate", fromDate)
        b.Parameters.AddWithValue("@toDate", toDate)
        Dim objPrintPaymentType As New List(Of printPaymentTypeReportDTO)
        Dim o As orderDAOImpl = New orderDAOImpl
        Try
            b.Connection.Open()
            Dim r As SqlDataReader = b.ExecuteReader
            While r.Read
                Dim printPaymentTypeReportDTO As New printPaymentTypeReportDTO
                printPaymentTypeReportDTO.t_abnProperty = Constants.invoiceDTO.t_abnProperty
                printPaymentTypeReportDTO.t_addressProperty = Constants.invoiceDTO.t_addressProperty
                printPaymentTypeReportDTO.t_businessNameProperty = Constants.invoiceDTO.t_businessNameProperty
                printPaymentTypeReportDTO.t_phoneProperty = Constants.invoiceDTO.t_phoneProperty
                printPaymentTypeReportDTO.CreatedByProperty = frmNumpad.theStaffName
                printPaymentTypeReportDTO.t_productProperty = r("t_paymentMethod")
                printPaymentTypeReportDTO.t_valueProperty = String.Format("{0:C}", CType(r("totalPaid"), Double))
                objPrintPaymentType.Add(printPaymentTypeReportDTO)
            End While

            ' This runs while the reader on DBConnection is still open. returnAllNonAccount
            ' therefore uses DBConnection1, because reopening DBConnection would throw.
            Dim allAccount As Double = 0
            allAccount = returnAllNonAccount(fromDate, toDate)
            ' The on-account row is added only for a non-zero balance, and before totalling, so it
            ' counts in the grand total.
            If allAccount <> 0 Then
                Dim printPaymentTypeReportDTO As New printPaymentTypeReportDTO

                printPaymentTypeReportDTO.t_abnProperty = Constants.invoiceDTO.t_abnProperty
                printPaymentTypeReportDTO.t_addressProperty = Constants.invoiceDTO.t_addressProperty
                printPaymentTypeReportDTO.t_businessNameProperty = Constants.invoiceDTO.t_businessNameProperty
                printPaymentTypeReportDTO.t_phoneProperty = Constants.invoiceDTO.t_phoneProperty
                printPaymentTypeReportDTO.CreatedByProperty = frmNumpad.theStaffName
                printPaymentTypeReportDTO.t_productProperty = "*** ON ACCOUNT ***"
                printPaymentTypeReportDTO.t_valueProperty = String.Format("{0:C}", CType(allAccount, Double))
                objPrintPaymentType.Add(printPaymentTypeReportDTO)
            End If

            ' The total is added from the formatted t_valueProperty strings converted back to
            ' numbers.
            Dim totalValue As Double = 0.0
            For i As Integer = 0 To objPrintPaymentType.Count - 1
                totalValue += objPrintPaymentType(i).t_valueProperty
            Next
            For i As Integer = 0 To objPrintPaymentType.Count - 1
                objPrintPaymentType(i).t_value_totalProperty = String.Format("{0:C}", CType(totalValue, Double))
            Next
            ' A single placeholder row is returned when there are no payment rows and no
            ' outstanding balance.
            If objPrintPaymentType.Count = 0 Then
                Dim printPaymentTypeReportDTO As New printPaymentTypeReportDTO
                printPaymentTypeReportDTO.t_abnProperty = Constants.invoiceDTO.t_abnProperty
                printPaymentTypeReportDTO.t_addressProperty = Constants.invoiceDTO.t_addressProperty
                printPaymentTypeReportDTO.t_businessNameProperty = Constants.invoiceDTO.t_businessNameProperty
                printPaymentTypeReportDTO.t_phoneProperty = Constants.invoiceDTO.t_phoneProperty
                printPaymentTypeReportDTO.CreatedByProperty = frmNumpad.theStaffName
                printPaymentTypeReportDTO.t_productProperty = "No data within selection, try a different time frame?"
                printPaymentTypeReportDTO.t_valueProperty = ""
                objPrintPaymentType.Add(printPaymentTypeReportDTO)
            End If
        Catch ex As Exception
            errorDAO.insertError("B7 " & ex.Message)
        Finally
            b.Connection.Close()
        End Try
        Return objPrintPaymentType
    End Function
    ''' <summary>
    ''' Adds up, over visible orders dated in the inclusive range, each order's total minus its
    ''' non-Account payments. An order total of 50 with 30 paid in cash contributes 20. An overpaid
    ''' order contributes a negative amount, for example 50 - 60 = -10, which lowers the sum.
    ''' </summary>
    Function returnAllNonAccount(ByVal fromDate As String, ByVal toDate As String) As Double
        ' The correlated subquery gives 0 through isnull when an order has no non-Account
        ' payments, so an unpaid order contributes its full total.
        Dim qs As String = "Select (C.t_orderTotal - (Select isnull(sum(t_paid), 0) as totalPaid from payments where t_paymentMethod <> 'Account' and t_orderID = A.t_orderID)) as totalRemaining from " _
        & "(SELECT * FROM orders where t_show = 1 and t_date >= @fromDate and t_date < dateadd(day, 1, @toDate)) A, (Select t_orderID, t_orderTotal from orders) C where A.t_orderID = C.t_orderID"
        Dim b As SqlCommand = New SqlCommand(qs, DBConnection1)
        b.Parameters.AddWithValue("@fromDate", fromDate)
        b.Parameters.AddWithValue("@toDate", toDate)
        Dim returnVal As Double = 0
        Try
            b.Connection.Open()
            Dim r As SqlDataReader = b.ExecuteReader
            While r.Read
                returnVal += r("totalRemaining")
            End While
        Catch ex As Exception
            ' On failure the error is logged with the same B7 code as printPaymentTypeReport, and
            ' the partial sum is returned, which is 0 if the query never ran.
            errorDAO.insertError("B7 " & ex.Message)
        Finally
            b.Connection.Close()
        End Try
        Return returnVal
    End Function

End Class
End Namespace
