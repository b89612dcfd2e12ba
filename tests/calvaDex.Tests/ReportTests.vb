Imports System.IO
Imports System.Text.RegularExpressions
Imports calvaDex.DAO.Printing
Imports calvaDex.DAO.Product
Imports calvaDex.DAO.Staff
Imports calvaDex.DTO.Product
Imports calvaDex.DTO.Staff
Imports CrystalDecisions.CrystalReports.Engine

''' <summary>
''' Sales report (by product, staff, payment type), stock report (all items, low stock),
''' till report and the Excel export, over two sales made on the sale screen by a staff member
''' of their own; and the receipt (printSmallReceipt + doPrint.printReceipt) of the first sale.
''' Sale 1 (cash): 2 x Report Wash (22.00 inc 10% GST, cost 5.00) and 1 x Report Polish (33.00,
''' cost 12.00) = 77.00, GST 7.00. Sale 2 (Eftpos): 1 x Report Wash = 22.00, GST 2.00.
''' </summary>
<Collection("db")>
Public Class ReportTests
    ''' <summary>
    ''' Both sales are made as this staff member, so the by-staff row and the per-order till rows
    ''' can be found by this name.
    ''' </summary>
    Private Const StaffName As String = "Report Staff"
    ''' <summary>
    ''' xUnit builds a new instance for each test, so this shared flag makes the constructor's setup
    ''' and both sales run once for the whole class, and every test reads the same two sales.
    ''' </summary>
    Private Shared prepared As Boolean
    ''' <summary>
    ''' IDs of the staff member and the three products made in setup; waxID is never sold, so its
    ''' stock stays at 2, below its notify level of 5.
    ''' </summary>
    Private Shared staffID, washID, polishID, waxID As Integer
    ''' <summary>
    ''' The receipt text captured while the first (cash) sale was paid, checked by the receipt test.
    ''' </summary>
    Private Shared firstReceipt As String
    ''' <summary>The payment type report's rows before the two sales (other tests sell too).</summary>
    Private Shared paidBefore As Dictionary(Of String, Double)

    ''' <summary>
    ''' Order matters: the products exist before the payment type totals are taken, and the till is
    ''' closed before selling, so the till report later shows only these two sales (Cash 77, Eftpos
    ''' 22).
    ''' </summary>
    Public Sub New(fixture As DatabaseFixture)
        If prepared Then Return
        prepared = True
        Dim staff As New staffDAOImpl
        ' The same PIN 7311 is used to log in on the next line, which returns the new staff row's
        ' ID.
        staff.addStaff(New staffDTO With {.t_nameProperty = StaffName, .t_positionProperty = "Washer", .t_adminProperty = 1, .t_defaultProperty = 0, .T_passProperty = 7311})
        staffID = staff.staffLogin(7311).t_staffIDProperty
        ' Arguments are name, line1, sell price inc GST, cost ex GST, stock and notify level; Wash
        ' starts at 50, so after 3 are sold it reads 47.
        washID = AddProduct("Report Wash", "Sedan", 22, 5, 50, 5)
        polishID = AddProduct("Report Polish", "", 33, 12, 20, 5)
        waxID = AddProduct("Report Wax", "", 11, 4, 2, 5)
        ' Taken before selling, because other tests in the collection also sell and the payment
        ' type test checks before plus this class's amounts.
        paidBefore = PaymentTypeTotals()
        UI.Run(Sub()
                   Dim till As New frmTillReport
                   CloseTill(till)
                   till.Close()
                   ' washID twice gives two Report Wash cart lines, quantity 2 in this sale and 3
                   ' with the Eftpos sale.
                   firstReceipt = Sell("Cash", washID, washID, polishID)
                   Sell("Eftpos", washID)
               End Sub)
    End Sub

#Region "Helpers"

    ''' <summary>
    ''' Uses the current thread's culture, which is how the report grids and till form show money;
    ''' Dollars fixes en-AU instead.
    ''' </summary>
    Private Shared Function Money(amount As Double) As String
        Return String.Format("{0:C}", amount)
    End Function

    ''' <summary>An amount as the sale screen's thread (en-AU) formats it.</summary>
    Private Shared Function Dollars(amount As Double) As String
        Return amount.ToString("C", New Globalization.CultureInfo("en-AU"))
    End Function

    ''' <summary>
    ''' Stores both sides at 10% GST: a 22.00 price gives an ex-GST sell price of 20.00, and a 5.00
    ''' cost gives 5.50 inc GST. The ID is taken from the newest product, read straight after the
    ''' insert.
    ''' </summary>
    Private Shared Function AddProduct(name As String, line1 As String, price As Double, cost As Double, stock As Integer, notify As Integer) As Integer
        Dim dao As New ProductDAOImpl
        dao.addProduct(New productDTO With {.t_productProperty = name, .t_line1Property = line1, .t_line2Property = "", .t_categoryProperty = "Report Shelf",
                       .t_stockProperty = stock, .t_notifyProperty = notify, .t_Tax_cProperty = 10, .t_ExTax_cProperty = cost, .t_IncTax_cProperty = cost * 1.1,
                       .t_Tax_sProperty = 10, .t_ExTax_sProperty = price / 1.1, .t_IncTax_sProperty = price, .t_ignoreStockProperty = 0})
        Return dao.getLastProduct().t_productIDProperty
    End Function

    Private Shared Function PaymentTypeTotals() As Dictionary(Of String, Double)
        ' Queries today only, with dates written month first. Rows with an empty value are dropped
        ' before CDbl converts the rest; keys are t_productProperty, which holds the payment
        ' method here, and a repeated method would make ToDictionary throw.
        Return New printDAOImpl().printPaymentTypeReport(Today.ToString("M/d/yyyy"), Today.ToString("M/d/yyyy")).
            Where(Function(r) r.t_valueProperty <> "").ToDictionary(Function(r) r.t_productProperty, Function(r) CDbl(r.t_valueProperty))
    End Function

    ''' <summary>Sells one of each product on the sale screen (frmMain's default instance) and pays in full; returns the printed receipt.</summary>
    Private Shared Function Sell(method As String, ParamArray productIDs As Integer()) As String
        ' The order is attributed to whoever these shared fields name, so the report rows group
        ' under StaffName.
        frmNumpad.theStaffID = staffID
        frmNumpad.theStaffName = StaffName
        ' The sale screen writes and reads back its amounts in Australian dollars.
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-AU")
        ' The default instance is disposed at the end, so the next Sell gets a new one with an
        ' empty cart.
        Dim main = calvaDex.My.MyProject.Forms.frmMain
        main.Show()
        For Each id In productIDs
            ' Each ID adds one cart line, so a repeated ID sells that product again.
            main.updateCart(id, 0)
        Next
        ' Set up before paying, so the change dialog that paying opens is confirmed and the sale
        ' can finish.
        UI.WhenShown(Of frmChange)(Sub(f) f.btnOK.PerformClick())
        Dim pay = If(method = "Cash", main.btnCash, main.btnEftpos)
        ' Printed returns the text produced while paying, which carries the receipt.
        Dim receipt = Printed(Sub()
                                  pay.Focus()
                                  pay.PerformClick()
                              End Sub)
        main.Dispose()
        Return receipt
    End Function

    ''' <summary>
    ''' Used by setup and by the till test; the frmError handler is set up before the click so the
    ''' dialog that closing raises is answered with OK.
    ''' </summary>
    Private Shared Sub CloseTill(till As frmTillReport)
        till.Show()
        UI.WhenShown(Of frmError)(Sub(f) f.btnOK.PerformClick())
        till.btnCloseTill.PerformClick()
    End Sub

    ''' <summary>Clicks the button that opens printController, and returns the viewer's grid and report.</summary>
    Private Shared Function Viewer(click As Action, Optional ByRef report As ReportDocument = Nothing) As DataGridView
        Dim grid As DataGridView = Nothing
        Dim shown As ReportDocument = Nothing
        ' Registered before click runs, because the click is what opens the viewer; the handler
        ' copies out the report and the grid found by name, then closes it.
        UI.WhenShown(Of printController)(Sub(p)
                                             shown = CType(p.CrystalReportViewer1.ReportSource, ReportDocument)
                                             grid = CType(p.CrystalReportViewer1.Controls("grid"), DataGridView)
                                             p.Close()
                                         End Sub)
        click()
        ' A ByRef parameter cannot be captured by a lambda, so the handler writes a local that is
        ' copied out here; it stays Nothing if the viewer never opened.
        report = shown
        Return grid
    End Function

    ''' <summary>The viewer row whose column has this value, as column name → shown text.</summary>
    Private Shared Function RowOf(grid As DataGridView, column As String, value As String) As Dictionary(Of String, String)
        ' Returns the first matching row only, or Nothing when none matches, which the low stock
        ' test checks with Assert.Null.
        For Each row As DataGridViewRow In grid.Rows
            If CStr(row.Cells(column).Value) = value Then
                Return grid.Columns.Cast(Of DataGridViewColumn).ToDictionary(Function(c) c.Name, Function(c) CStr(row.Cells(c.Index).Value))
            End If
        Next
        Return Nothing
    End Function

    ''' <summary>The sales report form's viewer for a grouping ("Product", "Staff", "Payment Type").</summary>
    Private Shared Function SalesReport(groupBy As String, Optional day As Date = Nothing) As DataGridView
        Dim grid As DataGridView = Nothing
        UI.Run(Sub()
                   Dim form As New frmSalesReport
                   form.Show()
                   form.cboGroupBy.Text = groupBy
                   ' day is a Date, so Nothing is its default value: with no day passed the form
                   ' keeps its own date range, otherwise From and Until are both set to that day.
                   If day <> Nothing Then
                       form.dateFrom.Value = day
                       form.dateUntil.Value = day
                   End If
                   ' btnExport on this form opens the report viewer rather than writing a file.
                   grid = Viewer(Sub() form.btnExport.PerformClick())
                   form.Close()
               End Sub)
        Return grid
    End Function

    Private Shared Function StockReport(lowStockOnly As Boolean, Optional ByRef report As ReportDocument = Nothing) As DataGridView
        Dim grid As DataGridView = Nothing
        Dim shown As ReportDocument = Nothing
        UI.Run(Sub()
                   Dim form As New frmStockReport
                   form.Show()
                   ' Checked asks for the low stock list only; unchecked lists all items.
                   form.chk1_2.Checked = lowStockOnly
                   grid = Viewer(Sub() form.btnExport.PerformClick(), shown)
                   form.Close()
               End Sub)
        ' Copied out after Run for the same ByRef-and-lambda reason as in Viewer.
        report = shown
        Return grid
    End Function

    ''' <summary>Clicks a report form's Excel button and reads back the CSV the Excel stand-in wrote.</summary>
    Private Shared Function ExcelRows(button As Button) As List(Of String)
        Dim output = Printed(Sub() button.PerformClick())
        ' The path is the text after "Excel sheet: " in the captured output; the whole CSV is then
        ' read back line by line.
        Dim file = Regex.Match(output, "Excel sheet: (.+)").Groups(1).Value.Trim()
        Return IO.File.ReadAllLines(file).ToList()
    End Function

#End Region

    <Fact>
    Public Sub SaleReceipt_PrintsTheOrderLinesPricesAndTotals()
        Assert.Contains("=== printOrderSmall", firstReceipt)
        Dim lines = Regex.Match(firstReceipt, "formula 1: (.*)").Groups(1).Value.Trim()
        Dim prices = Regex.Match(firstReceipt, "formula 0: (.*)").Groups(1).Value.Trim()
        ' Formula 1 joins the line texts with chr(10); Wash shows its line1 in brackets, Polish
        ' has an empty line1 and shows none.
        Assert.Equal("'1 x Report Wash (Sedan)' + chr(10) + '1 x Report Wash (Sedan)' + chr(10) + '1 x Report Polish' + chr(10) + 'Subtotal (3 items)'", lines)
        ' Prices are ex GST: 22 / 1.1 = 20 per Wash, 33 / 1.1 = 30 for Polish, subtotal 70, so GST
        ' is 77 - 70 = 7.
        Assert.Equal("'" & Dollars(20) & "' + chr(10) + '" & Dollars(20) & "' + chr(10) + '" & Dollars(30) & "' + chr(10) + '" & Dollars(70) & "'", prices)
        ' Dollars rather than Money, since the sale ran in en-AU; the trailing space stops a
        ' longer amount matching.
        Assert.Contains("T_gstProperty=" & Dollars(7) & " ", firstReceipt)
        Assert.Contains("T_totalProperty=" & Dollars(77) & " ", firstReceipt)
        Assert.Contains("T_paymentProperty=Cash: " & Dollars(77) & ". ", firstReceipt)
        Assert.Contains("served by " & StaffName, firstReceipt)
        Assert.Contains("T_businessNameProperty=" & Common.Constants.invoiceDTO.t_businessNameProperty & " ", firstReceipt)
    End Sub

    <Fact>
    Public Sub SalesReportByProduct_ShowsQuantityValueProfitAndGstOfEachProduct()
        Dim grid = SalesReport("Product")
        ' By-product rows join name and line1 with "- ", so Polish with an empty line1 is "Report
        ' Polish- ".
        Dim wash = RowOf(grid, "t_productProperty", "Report Wash- Sedan")
        ' Wash over both sales: value 3 x 22 = 66, GST 66 / 11 = 6, profit 66 - 6 - 3 x 5 = 45.
        Assert.Equal("3", wash("t_quantityProperty"))
        Assert.Equal(Money(66), wash("t_valueProperty"))
        Assert.Equal(Money(6), wash("t_gstProperty"))
        Assert.Equal(Money(45), wash("t_profitProperty"))
        Dim polish = RowOf(grid, "t_productProperty", "Report Polish- ")
        ' Polish: value 33, GST 3, profit 33 - 3 - 12 = 18.
        Assert.Equal("1", polish("t_quantityProperty"))
        Assert.Equal(Money(33), polish("t_valueProperty"))
        Assert.Equal(Money(3), polish("t_gstProperty"))
        Assert.Equal(Money(18), polish("t_profitProperty"))
    End Sub

    <Fact>
    Public Sub SalesReportByStaff_AddsUpTheStaffMembersOrders()
        ' The staff name sits in the t_productProperty column; 4 items (3 Wash + 1 Polish), value
        ' 66 + 33 = 99, GST 9, profit 45 + 18 = 63.
        Dim mine = RowOf(SalesReport("Staff"), "t_productProperty", StaffName)
        Assert.Equal("4", mine("t_quantityProperty"))
        Assert.Equal(Money(99), mine("t_valueProperty"))
        Assert.Equal(Money(9), mine("t_gstProperty"))
        Assert.Equal(Money(63), mine("t_profitProperty"))
    End Sub

    <Fact>
    Public Sub SalesReportByPaymentType_AddsEachSaleToItsMethod()
        Dim grid = SalesReport("Payment Type")
        For Each sale In {New With {.method = "Cash", .paid = 77.0}, New With {.method = "Eftpos", .paid = 22.0}}
            Dim before As Double = 0
            ' TryGetValue leaves before at 0 when the method had no row before this class's sales.
            paidBefore.TryGetValue(sale.method, before)
            ' Compared to 2 decimal places, so rounding in the summed doubles does not fail the
            ' check.
            Assert.Equal(before + sale.paid, CDbl(RowOf(grid, "t_productProperty", sale.method)("t_valueProperty")), 2)
        Next
    End Sub

    <Fact>
    Public Sub SalesReports_WithNoSalesInTheRange_ShowOneNoDataRow()
        For Each groupBy In {"Product", "Staff", "Payment Type"}
            ' A day with no sales; each grouping is expected to give a single placeholder row.
            Dim grid = SalesReport(groupBy, New Date(2001, 1, 1))
            Assert.Equal(1, grid.Rows.Count)
            Assert.Equal("No data within selection, try a different time frame?", CStr(grid.Rows(0).Cells("t_productProperty").Value))
        Next
    End Sub

    <Fact>
    Public Sub StockReport_AllItems_ShowsStockLeftAndMonthHeadings()
        Dim report As ReportDocument = Nothing
        Dim grid = StockReport(False, report)
        ' Stock rows read "stock (notify)", with name, line1 and line2 joined by " - ": Wash 50 -
        ' 3 = 47, Polish 20 - 1 = 19, Wax unsold at 2.
        Assert.Equal("47 (5)", RowOf(grid, "t_productProperty", "Report Wash - Sedan - ")("t_stockProperty"))
        Assert.Equal("19 (5)", RowOf(grid, "t_productProperty", "Report Polish -  - ")("t_stockProperty"))
        Assert.Equal("2 (5)", RowOf(grid, "t_productProperty", "Report Wax -  - ")("t_stockProperty"))
        ' The first month heading is three months before the first day of the current month, shown
        ' as the short month name and a two-digit year in the report's Text22 object.
        Dim firstMonth = New Date(Today.Year, Today.Month, 1).AddMonths(-3)
        Assert.Equal(MonthName(firstMonth.Month, True) & " " & (firstMonth.Year Mod 100).ToString("00"), CType(report.ReportDefinition.ReportObjects("Text22"), TextObject).Text)
    End Sub

    <Fact>
    Public Sub StockReport_LowStockOnly_LeavesOutProductsAboveTheirNotifyLevelAndUntrackedOnes()
        Dim grid = StockReport(True)
        ' Wax at 2 is within its notify level of 5; Wash at 47 is above it.
        Assert.NotNull(RowOf(grid, "t_productProperty", "Report Wax -  - "))
        Assert.Null(RowOf(grid, "t_productProperty", "Report Wash - Sedan - "))
        ' The first run's services are not stock-tracked (t_ignoreStock 1) and stand at 0 (0).
        Assert.Null(RowOf(grid, "t_productProperty", "Standard Wash - Sedan - "))
    End Sub

    <Fact>
    Public Sub TillReport_ShowsEachMethodSinceTheTillWasClosed_PrintsIt_AndClosingStartsAgain()
        Dim rows, perOrder, afterClose As New List(Of String)
        Dim total As String = ""
        Dim tillPrint As String = ""
        UI.Run(Sub()
                   Dim till As New frmTillReport
                   till.Show()
                   ' Column 1 holds the method and column 2 its total; because setup closed the
                   ' till, only this class's two sales count.
                   For Each r As DataGridViewRow In till.dgTill.Rows
                       rows.Add(r.Cells(1).Value & "=" & r.Cells(2).Value)
                   Next
                   total = till.lblTotal.Text
                   tillPrint = Printed(Sub() till.btnPrint.PerformClick())
                   ' Advanced mode lists each order as "n: staff (method)"; the leading number is
                   ' stripped so the check does not depend on order IDs.
                   till.chkAdvanced.Checked = True
                   For Each r As DataGridViewRow In till.dgTill.Rows
                       perOrder.Add(Regex.Replace(CStr(r.Cells(1).Value), "^\d+: ", "") & "=" & r.Cells(2).Value)
                   Next
                   till.chkAdvanced.Checked = False
                   ' After closing, the grid is expected to hold only the no-transactions row.
                   CloseTill(till)
                   For Each r As DataGridViewRow In till.dgTill.Rows
                       afterClose.Add(CStr(r.Cells(1).Value))
                   Next
                   till.Close()
               End Sub)
        Assert.Equal({"Cash=" & Money(77), "Eftpos=" & Money(22)}, rows)
        Assert.Equal("Total: " & Money(99), total)
        Assert.Contains("=== printTillBalance_Receipt.rpt", tillPrint)
        ' The printed till balance puts methods then TOTAL in formula 1 and their amounts in
        ' formula 0.
        Assert.Contains("formula 1: 'Cash' + chr(10) + 'Eftpos' + chr(10) + 'TOTAL'", tillPrint)
        Assert.Contains("formula 0: '" & Money(77) & "' + chr(10) + '" & Money(22) & "' + chr(10) + '" & Money(99) & "'", tillPrint)
        Assert.Equal({StaffName & " (Cash)=" & Money(77), StaffName & " (Eftpos)=" & Money(22)}, perOrder)
        Assert.Equal({"No transactions within selection!"}, afterClose)
    End Sub

    <Fact>
    Public Sub ExcelExport_OfTheSalesAndStockReports_WritesTheirRowsAsCsv()
        Dim byProduct, byPayment, stock As List(Of String)
        UI.Run(Sub()
                   Dim sales As New frmSalesReport
                   sales.Show()
                   ' Exported first with the grouping the form starts with, which gives the
                   ' product rows, then again after switching to Payment Type.
                   byProduct = ExcelRows(sales.btnExcel)
                   sales.cboGroupBy.Text = "Payment Type"
                   byPayment = ExcelRows(sales.btnExcel)
                   sales.Close()
                   Dim stockForm As New frmStockReport
                   stockForm.Show()
                   stock = ExcelRows(stockForm.btnExcel)
                   stockForm.Close()
               End Sub)
        Assert.Equal("Product,Quantity,Value,Profit,GST", byProduct(0))
        Assert.Contains("Report Wash- Sedan,3," & Money(66) & "," & Money(45) & "," & Money(6), byProduct)
        ' Payment type lines have an empty second field, hence "Eftpos,,", and none of the first
        ' export's product rows may remain.
        Assert.Contains(byPayment, Function(l) l.StartsWith("Eftpos,,"))
        Assert.DoesNotContain(byPayment, Function(l) l.StartsWith("Report Wash"))
        Assert.Equal("Product,MonthOne,MonthTwo,MonthThree,Average,Stock_Notify", stock(0))
        Assert.Contains("Report Wash - Sedan - ,0,0,0,0,47 (5)", stock)
    End Sub

End Class
