Imports System.Reflection
Imports calvaDex.DAO.Order
Imports calvaDex.DTO.Order

''' <summary>
''' Scanner input (product barcode, loyalty card, CARWASH ticket paid in full or split), the
''' sale's customer, delivery address and statement, Reprint Order; all through frmMain, frmSearch,
''' frmPayOrder, frmSplitBill, frmDelivery and frmStatement.
''' </summary>
<Collection("db")>
Public Class SearchTests
    Private ReadOnly fixture As DatabaseFixture
    ''' <summary>
    ''' Shared counter, so tags made within the same tick still differ.
    ''' </summary>
    Private Shared tagCounter As Integer = 0

    Public Sub New(fixture As DatabaseFixture)
        Me.fixture = fixture
    End Sub

#Region "Helpers"

    ''' <summary>A number no other test uses, for names, barcodes and card numbers.</summary>
    Private Shared Function NewTag() As Integer
        tagCounter += 1
        ' Example: TickCount ending in 345 and counter 2 give 700000 + 34500 + 2 = 734502; the
        ' tick part separates runs, the counter separates calls within a run.
        Return 700000 + (Environment.TickCount Mod 1000) * 100 + tagCounter
    End Function

    Private Shared Function NewProduct(barcode As String, price As Double) As Integer
        ' Inserted straight into the table: name "Wash " plus barcode, ex-GST price as price /
        ' 1.1, stock ignored and shown. The new ID is read as the largest one, which holds because
        ' the db collection runs its tests one at a time.
        Scalar("insert into products (t_product, t_barcode, t_category, t_stock, t_notify, t_Tax_s, t_ExTax_s, t_IncTax_s, t_ExTax_c, t_picture, t_ignoreStock, t_show) values ('Wash " & barcode & "', '" & barcode & "', 'Washes', 50, 0, 10, " & price / 1.1 & ", " & price & ", 1, '', 1, 1)")
        Return CInt(Scalar("select max(t_productID) from products"))
    End Function

    Private Shared Function NewCustomer(company As String, loyaltyID As Integer, discount As Double, account As Integer) As Integer
        ' loyaltyID is what a card scan matches and the discount is a percentage: 10 on a $50 cart
        ' gives -$5.00. The address line is what becomes the sale's delivery address.
        Scalar("insert into customers (t_company, t_name, t_surname, t_account, t_loyaltyID, t_loyaltyDiscount, t_add1_1, t_show) values ('" & company & "', 'Jo', 'Driver', " & account & ", " & loyaltyID & ", " & discount & ", '1 Card Road', 1)")
        Return CInt(Scalar("select max(t_customerID) from customers"))
    End Function

    ''' <summary>Opens the sale screen as the login does (its default instance, Load included).</summary>
    Private Shared Function OpenMain() As frmMain
        ' The program parses its own en-AU money texts ("$7.50") back with CDbl.
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-AU")
        ' Staff 1000 makes the sale; the tests also expect frmMain.customerID to be 1000 for the
        ' Cash Sale customer.
        frmNumpad.theStaffID = 1000
        frmNumpad.theStaffName = "Tester"
        Dim main = DefaultForm(Of frmMain)()
        main.Show()
        ' Lets pending messages run so the form's load and show work finish before the test drives
        ' it.
        Application.DoEvents()
        Return main
    End Function

    ''' <summary>Sends a scan as the scanner types it: "~", the code, Enter.</summary>
    Private Shared Sub Scan(main As frmMain, code As String)
        ' Each character goes straight to the form's key handler: "~" first, then the code, then a
        ' carriage return to end it.
        For Each ch As Char In "~" & code & vbCr
            main.me_KeyPress(main, New KeyPressEventArgs(ch))
        Next
    End Sub

    ''' <summary>Sells the product on Pay Later (btnAccount), leaving an open ticket; returns its order.</summary>
    Private Shared Function PayLater(main As frmMain, productID As Integer) As Integer
        ' Adds one cart line and pays on account; the order ID is taken as the newest one.
        main.updateCart(productID, 0)
        main.btnAccount.PerformClick()
        Return CInt(Scalar("select max(t_orderID) from orders"))
    End Function

    Private Shared Function Payments(orderID As Integer) As String
        Dim list As New List(Of String)
        For Each p As paymentDTO In New orderDAOImpl().getPayments(orderID)
            ' Builds text such as "Account 30, Cash 30", in the order getPayments returns the
            ' payments.
            list.Add(p.t_paymentMethodProperty & " " & p.paidProperty)
        Next
        Return String.Join(", ", list)
    End Function

    Private Shared Sub CloseMain(main As frmMain)
        ' Disposing the default instance makes the next OpenMain start on a new form.
        main.Dispose()
    End Sub

#End Region

#Region "Scanner input"

    <Fact>
    Public Sub ScanProductBarcode_AddsItToTheCartOnce()
        ' "93" plus a fresh tag keeps the barcode unique across tests and runs.
        Dim barcode = "93" & NewTag()
        NewProduct(barcode, 22)
        UI.Run(Sub()
                   Dim main = OpenMain()
                   Scan(main, barcode)
                   Assert.Equal(1, main.dgCart.Rows.Count)
                   Assert.Equal("Wash " & barcode, main.dgCart.Rows(0).Cells(1).Value)
                   Assert.Equal("$22.00", main.txtTotal.Text)
                   ' The search window gave back its modes when it closed.
                   Dim search = DefaultForm(Of frmSearch)()
                   ' All three search modes are expected back at 0 once the scan is handled.
                   Assert.Equal(0, search.isProduct + search.addCart + search.isBarcode)
                   CloseMain(main)
               End Sub)
    End Sub

    <Fact>
    Public Sub ScanLoyaltyCard_SetsTheCustomerAndTheirDiscount()
        Dim card = NewTag()
        ' The same tag serves as company suffix, card number and loyalty ID; 10% discount, account
        ' flag 1.
        Dim customerID = NewCustomer("Loyal Cars " & card, card, 10, 1)
        Dim productID = NewProduct("93" & NewTag(), 50)
        UI.Run(Sub()
                   Dim main = OpenMain()
                   main.updateCart(productID, 0)
                   ' The card is scanned after the product is in the cart, so the discount applies
                   ' to the $50 already there: 50 x 10% = 5, total 45.
                   Scan(main, CStr(card))
                   Assert.Equal(customerID, frmMain.customerID)
                   Assert.Equal("Loyal Cars " & card, main.btnMyCustomer.Text)
                   Assert.Equal("-$5.00", main.txtDiscount.Text)
                   Assert.Equal("$45.00", main.txtTotal.Text)
                   CloseMain(main)
               End Sub)
    End Sub

    <Fact>
    Public Sub ScanCarwashTicket_PaysWhatIsOwedInCash()
        Dim productID = NewProduct("93" & NewTag(), 30)
        Dim orderID As Integer
        UI.Run(Sub()
                   Dim main = OpenMain()
                   ' Pay Later records an Account payment of 30 and leaves the order open.
                   orderID = PayLater(main, productID)
                   ' Set up before the scan, because scanning the ticket opens frmPayOrder; the
                   ' handler checks the $30.00 still owed and pays it in cash.
                   UI.WhenShown(Of frmPayOrder)(Sub(f)
                                                    Assert.Equal("$30.00", f.lblRemaining.Text)
                                                    f.btnCash.PerformClick()
                                                End Sub)
                   ' A ticket code is "CARWASH1000" followed by the order ID.
                   Scan(main, "CARWASH1000" & orderID)
                   CloseMain(main)
               End Sub)
        Assert.Equal("Account 30, Cash 30", Payments(orderID))
        ' isOrderActive 0 means the ticket is closed once fully paid.
        Assert.Equal(0, New orderDAOImpl().isOrderActive(orderID))
    End Sub

    <Fact>
    Public Sub ScanCarwashTicket_SplitBillWithChange()
        Dim productID = NewProduct("93" & NewTag(), 22)
        Dim orderID As Integer
        Dim change As String = ""
        UI.Run(Sub()
                   Dim main = OpenMain()
                   orderID = PayLater(main, productID)
                   ' Handlers are nested in the order the dialogs open: pay order, then split
                   ' bill, then the change dialog raised by the second payment.
                   UI.WhenShown(Of frmPayOrder)(
                       Sub(f)
                           UI.WhenShown(Of frmSplitBill)(
                               Sub(s)
                                   ' btn_5 enters 5 and btnCash pays it, leaving 22 - 5 = 17.
                                   s.btn_5.PerformClick()
                                   s.btnCash.PerformClick()
                                   UI.WhenShown(Of frmChangeSimple)(Sub(c)
                                                                        change = c.lblChange.Text
                                                                        c.btnOK.PerformClick()
                                                                    End Sub)
                                   ' 2 then 0 enters 20, more than the 17 left, which brings up
                                   ' the change dialog set up above.
                                   s.btn_2.PerformClick()
                                   s.btn_0.PerformClick()
                                   s.btnEftpos.PerformClick()
                               End Sub)
                           f.btnSplitBill.PerformClick()
                       End Sub)
                   Scan(main, "CARWASH1000" & orderID)
                   CloseMain(main)
               End Sub)
        ' $5 cash, then $20 Eftpos against the $17 left: $3 change and the Eftpos part trimmed to 17.
        Assert.Equal("$3.00", change)
        Assert.Equal("Account 22, Cash 5, Eftpos 17", Payments(orderID))
        Assert.Equal(0, New orderDAOImpl().isOrderActive(orderID))
    End Sub

    ''' <summary>A ticket already paid, a split bill cancelled, and an unknown card change nothing.</summary>
    <Fact>
    Public Sub PaidTicketCancelledSplitAndUnknownCard_ChangeNothing()
        Dim productID = NewProduct("93" & NewTag(), 12)
        Dim paidID, openID As Integer
        Dim status As String = ""
        UI.Run(Sub()
                   Dim main = OpenMain()
                   paidID = PayLater(main, productID)
                   openID = PayLater(main, productID)
                   ' Adds a full 12 cash payment so this order owes nothing when scanned.
                   Call New orderDAOImpl().addPayment(New paymentDTO With {.t_orderIDProperty = paidID, .paidProperty = 12, .t_paymentMethodProperty = "Cash"})

                   ' With nothing owed, the scan opens frmSearch with a status text instead of a
                   ' pay screen; cancelling leaves the order unchanged.
                   UI.WhenShown(Of frmSearch)(Sub(s)
                                                  status = s.lblStatus.Text
                                                  s.btnCancel.PerformClick()
                                              End Sub)
                   Scan(main, "CARWASH1000" & paidID)
                   Assert.Equal("No unpaid order found.", status)

                   ' Opens the split bill and cancels it, then cancels the pay screen, so no
                   ' payment is added to openID.
                   UI.WhenShown(Of frmPayOrder)(Sub(f)
                                                    UI.WhenShown(Of frmSplitBill)(Sub(s) s.btnCancel.PerformClick())
                                                    f.btnSplitBill.PerformClick()
                                                    f.btnCancel.PerformClick()
                                                End Sub)
                   Scan(main, "CARWASH1000" & openID)

                   ' A card number no customer has leaves the Cash Sale customer in place.
                   Scan(main, "55" & NewTag())
                   Assert.Equal(1000, frmMain.customerID)
                   Assert.Equal("Cash Sale", main.btnMyCustomer.Text)
                   CloseMain(main)
               End Sub)
        Assert.Equal("Account 12, Cash 12", Payments(paidID))
        Assert.Equal("Account 12", Payments(openID))
    End Sub

#End Region

#Region "Customer on the sale"

    <Fact>
    Public Sub MyCustomer_ChoosesTheSaleCustomerFromTheSearch()
        Dim tag = NewTag()
        Dim customerID = NewCustomer("Sparkle Fleet " & tag, 0, 0, 0)
        UI.Run(Sub()
                   Dim main = OpenMain()
                   ' A card scan leaves its number in t_search without opening the search; the
                   ' next search starts empty. Cancelling it leaves the Cash Sale customer.
                   Scan(main, "55" & tag)
                   Dim firstText As String = Nothing
                   UI.WhenShown(Of frmSearch)(Sub(s)
                                                  ' Records search text and option as "text|option";
                                                  ' an empty search with Show All gives "|Show All".
                                                  firstText = s.t_search.Text & "|" & s.cmbSearchOption.Text
                                                  s.btnCancel.PerformClick()
                                              End Sub)
                   main.btnMyCustomer.PerformClick()
                   Assert.Equal("|Show All", firstText)
                   Assert.Equal(1000, frmMain.customerID)

                   UI.WhenShown(Of frmSearch)(Sub(s)
                                                  ' The tag appears only in this customer's company
                                                  ' name, so a Company search finds exactly one row.
                                                  s.t_search.Text = CStr(tag)
                                                  s.cmbSearchOption.SelectedItem = "Company"
                                                  s.btnSearch.PerformClick()
                                                  Assert.Equal(1, s.dgResults.Rows.Count)
                                                  ' OK takes the result as the sale's customer, which
                                                  ' fills the button text and delivery address from
                                                  ' the record.
                                                  s.btnOK.PerformClick()
                                              End Sub)
                   main.btnMyCustomer.PerformClick()
                   Assert.Equal(customerID, frmMain.customerID)
                   Assert.Equal("Sparkle Fleet " & tag, main.btnMyCustomer.Text)
                   Assert.Equal("1 Card Road", frmMain.deliveryAdd1)
                   Assert.True(main.lnkCustomerStatement.Visible)
                   Assert.False(main.btnAccount.Visible)
                   CloseMain(main)
               End Sub)
    End Sub

    <Fact>
    Public Sub Delivery_AddressGoesOnTheOrder()
        Dim productID = NewProduct("93" & NewTag(), 15)
        UI.Run(Sub()
                   Dim main = OpenMain()
                   main.updateCart(productID, 0)
                   ' Set up before btnDelivery opens the delivery form, so the address is entered
                   ' and confirmed.
                   UI.WhenShown(Of frmDelivery)(Sub(d)
                                                    d.t_address1.Text = "12 Foam Street"
                                                    d.btnOK.PerformClick()
                                                End Sub)
                   main.btnDelivery.PerformClick()
                   Dim orderID = PayLater(main, productID)
                   ' The entered address is saved on the order as t_deliveredTo1.
                   Assert.Equal("12 Foam Street", Scalar("select t_deliveredTo1 from orders where t_orderID = " & orderID))
                   ' A new sale starts with no delivery address.
                   Assert.Equal("", frmMain.deliveryAdd1)
                   ' Both the shared address and the delivery form's own field are expected empty
                   ' after the sale.
                   Assert.Equal("", DefaultForm(Of frmDelivery)().t_address1.Text)
                   CloseMain(main)
               End Sub)
    End Sub

    ''' <summary>Account payments are not payments: a Pay Later order stays owing on the statement.</summary>
    <Fact>
    Public Sub Statement_ListsTheCustomersOrdersAndWhatIsOwed()
        Dim card = NewTag()
        NewCustomer("Statement Co " & card, card, 0, 1)
        Dim productID = NewProduct("93" & NewTag(), 30)
        Dim rows, unpaidRows As Integer
        Dim owing As String = ""
        UI.Run(Sub()
                   Dim main = OpenMain()
                   ' The customer is chosen by card number, again before the second sale and
                   ' before opening the statement.
                   main.selectCustomer(CStr(card))
                   Dim paidID = PayLater(main, productID)
                   ' The order's sold-to line is built from the customer's first name and surname.
                   Assert.Equal("Jo Driver", Scalar("select t_soldTo1 from orders where t_orderID = " & paidID))
                   ' Pays the first order in full by Eftpos; the second Pay Later order stays
                   ' owing.
                   Call New orderDAOImpl().addPayment(New paymentDTO With {.t_orderIDProperty = paidID, .paidProperty = 30, .t_paymentMethodProperty = "Eftpos"})
                   main.selectCustomer(CStr(card))
                   PayLater(main, productID)
                   main.selectCustomer(CStr(card))
                   ' Expected: 2 orders listed, 1 when unpaid only, and $30.00 owing from the
                   ' second order.
                   UI.WhenShown(Of frmStatement)(Sub(s)
                                                     rows = s.dgOrders.Rows.Count
                                                     owing = s.lblOwing.Text
                                                     s.chkUnpaidOnly.Checked = True
                                                     unpaidRows = s.dgOrders.Rows.Count
                                                     s.btnClose.PerformClick()
                                                 End Sub)
                   Dim link = main.lnkCustomerStatement
                   ' LinkLabel has no public click method, so its protected OnLinkClicked is
                   ' called through reflection with the link's first Link.
                   GetType(LinkLabel).GetMethod("OnLinkClicked", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(link, {New LinkLabelLinkClickedEventArgs(link.Links(0))})
                   CloseMain(main)
               End Sub)
        Assert.Equal(2, rows)
        Assert.Equal(1, unpaidRows)
        Assert.Equal("$30.00", owing)
    End Sub

#End Region

#Region "Reprint Order"

    <Fact>
    Public Sub ReprintOrder_ShowsTheChosenOrdersReceipt()
        Dim productID = NewProduct("93" & NewTag(), 18)
        Dim shown As Boolean
        UI.Run(Sub()
                   Dim main = OpenMain()
                   Dim orderID = PayLater(main, productID)
                   ' Pays the order in full in cash before it is looked up for reprint.
                   Call New orderDAOImpl().addPayment(New paymentDTO With {.t_orderIDProperty = orderID, .paidProperty = 18, .t_paymentMethodProperty = "Cash"})
                   ' The search is filled with the order ID under Order ID; the viewer handler is
                   ' set up before OK, since OK is what opens it.
                   UI.WhenShown(Of frmSearch)(Sub(s)
                                                  s.t_search.Text = CStr(orderID)
                                                  s.cmbSearchOption.SelectedItem = "Order ID"
                                                  s.btnSearch.PerformClick()
                                                  UI.WhenShown(Of printController)(Sub(p)
                                                                                       shown = True
                                                                                       p.Close()
                                                                                   End Sub)
                                                  s.btnOK.PerformClick()
                                              End Sub)
                   main.ReprintOrderToolStripMenuItem.PerformClick()
                   Assert.True(shown)
                   ' formNumber 1 and a receipt line naming the product ("Wash 93...") show the
                   ' viewer held this order's receipt.
                   Assert.Equal(1, printController.formNumber)
                   Assert.Contains(printController.receiptToPrint, Function(r) r.TheLineProperty.Contains("Wash 93"))
                   CloseMain(main)
               End Sub)
    End Sub

#End Region

End Class
