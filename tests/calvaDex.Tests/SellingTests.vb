Imports System.Reflection
Imports calvaDex.DAO.Product
Imports calvaDex.DAO.Quick
Imports calvaDex.DTO.Product

''' <summary>
''' Category and product pages, cart (variants, stock reminders, edit, delete, clear),
''' discount, tickets, payment (cash, Eftpos, part payment, Pay Later) and the reprint
''' from the recent orders grid; all through frmMain's own handlers, checked in the database.
''' </summary>
<Collection("db")>
Public Class SellingTests
    Private ReadOnly fixture As DatabaseFixture
    ''' <summary>Quick category 5 holds the test products (the first run fills only 1 and 2).</summary>
    Private Const TestCategory As Integer = 5

    ''' <summary>
    ''' xUnit passes in the DatabaseFixture shared by the "db" collection. Classes in one collection
    ''' never run in parallel, and these tests need that because they share one database and read
    ''' the highest order ID.
    ''' </summary>
    Public Sub New(fixture As DatabaseFixture)
        Me.fixture = fixture
    End Sub

#Region "Helpers"

    ''' <summary>
    ''' Returns the highest order ID, or 0 when the orders table is empty. Tests read it right after
    ''' a payment to find the order just written, or before and after a press to prove no order was
    ''' written.
    ''' </summary>
    Private Shared Function LastOrderID() As Integer
        Return CInt(Scalar("select isnull(max(t_orderID), 0) from orders"))
    End Function

    ''' <summary>
    ''' A stock-tracked product (11.00 inc 10% GST, cost 4.00) on slot position of the test
    ''' category, made once through the program's DAOs; returns its ID.
    ''' </summary>
    Private Shared Function StockProduct(name As String, stock As Integer, notify As Integer, position As Integer) As Integer
        Dim dao As New ProductDAOImpl
        ' Products are looked up by exact description, so a rerun reuses the row an earlier run
        ' made instead of adding a second one.
        Dim found = dao.getProduct(name, "Product Description Exact", 0, 0)
        Dim id As Integer
        If found.Count = 0 Then
            ' A new product costs 4.00 ex or 4.40 inc and sells at 10.00 ex or 11.00 inc, both at
            ' 10% tax. Its ignore-stock flag is 0, so sales count its t_stock down.
            dao.addProduct(New productDTO With {.t_productProperty = name, .t_categoryProperty = "Test Shelf", .t_stockProperty = stock,
                           .t_notifyProperty = notify, .t_Tax_cProperty = 10, .t_ExTax_cProperty = 4, .t_IncTax_cProperty = 4.4,
                           .t_Tax_sProperty = 10, .t_ExTax_sProperty = 10, .t_IncTax_sProperty = 11, .t_ignoreStockProperty = 0})
            ' The new ID is taken from the last product added. This holds only while nothing else
            ' adds a product in between.
            id = dao.getLastProduct().t_productIDProperty
        Else
            id = found(0).t_productIDProperty
            ' An existing product has its stock reset to the count asked for, so stock checks
            ' start from a known figure on every run. For example, 10 less two sold gives 8.
            Scalar("update products set t_stock = " & stock & " where t_productID = " & id)
        End If
        ' Names quick category 5 Test Shelf and marks it shown, so its button appears on frmMain.
        dao.updateQuickCategory(New quickCategoriesDTO With {.categoryProperty = "Test Shelf", .t_showProperty = 1}, TestCategory)
        ' Places the product on the given position of the test category. ProductPages passes 36
        ' here to land a product on page 2.
        Call New quickDAOImpl().updateProduct(position, TestCategory, id, name)
        Return id
    End Function

    ''' <summary>frmMain shown as doLogin leaves it (default instance, admin staff member).</summary>
    Private Shared Function ShowMain() As frmMain
        ' The program is written for an Australian machine: it parses its en-AU money texts
        ' ("$7.50") back with CDbl.
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-AU")
        ' Sets the shared staff values and admin flag before the default form is fetched and
        ' shown, matching the state a login leaves.
        frmNumpad.theStaffID = 1000
        frmNumpad.theStaffName = "Tester"
        Common.Constants.isAdmin = 1
        ' Default instances belong to the calling thread, and each UI.Run uses a new thread, so
        ' each test gets its own frmMain.
        Dim main = DefaultForm(Of frmMain)()
        main.Show()
        ' Lets pending window messages from Show be handled before any button is pressed.
        Application.DoEvents()
        Return main
    End Function

    ''' <summary>Keys an amount on frmMain's numpad.</summary>
    Private Shared Sub Key(main As frmMain, amount As String)
        ' Each character becomes a numpad press. "." goes to btn_Dot, and a digit d goes to the
        ' control named btn_d, searched through nested containers. Any other character finds
        ' nothing, and indexing the empty result throws.
        For Each c As Char In amount
            Press(If(c = "."c, main.btn_Dot, CType(main.Controls.Find("btn_" & c, True)(0), Button)))
        Next
    End Sub

    Private Shared Function Cart(main As frmMain) As List(Of cartDTO)
        ' The cart is frmMain's non-public field cartDTO. Reflection returns the list object
        ' itself, so it shows each press as soon as it happens.
        Return CType(GetType(frmMain).GetField("cartDTO", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(main), List(Of cartDTO))
    End Function

    ''' <summary>Picks a row of a grid as a mouse click on its first visible cell does.</summary>
    Private Shared Sub ClickRow(grid As DataGridView, row As Integer, Optional doubleClick As Boolean = False)
        ' Takes the first visible column, because a hidden column cannot hold the current cell.
        Dim column = grid.Columns.Cast(Of DataGridViewColumn)().First(Function(c) c.Visible).Index
        grid.CurrentCell = grid.Rows(row).Cells(column)
        ' Clears the selection first, so only the chosen row ends up selected, as after a real
        ' click.
        grid.ClearSelection()
        grid.Rows(row).Selected = True
        If doubleClick Then
            ' OnDoubleClick is protected, so reflection calls it to raise the grid's DoubleClick
            ' event.
            GetType(Control).GetMethod("OnDoubleClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(grid, {EventArgs.Empty})
        Else
            ' Raises CellMouseClick with a single left click at (1,1) inside the cell, the
            ' arguments a real click would give.
            GetType(DataGridView).GetMethod("OnCellMouseClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(grid, {New DataGridViewCellMouseEventArgs(column, row, 1, 1, New MouseEventArgs(MouseButtons.Left, 1, 1, 1, 0))})
        End If
    End Sub

#End Region

    <Fact>
    Public Sub CashSaleOfSeveralProducts_RecordsTotalsGstChangeItemsPaymentAndStock()
        ' Wax Tin starts with 10 in stock and notify level 2, on slot 8 of category 5.
        Dim waxID = StockProduct("Wax Tin", 10, 2, 8)
        Dim change As String = ""
        Dim receipt As String = ""
        Dim orderID As Integer
        UI.Run(Sub()
                   Dim main = ShowMain()
                   Press(main.btn_cat_5)
                   ' Pressing slot 8 twice adds two tins. With the Coca Cola that makes three
                   ' order rows totalling 11.00 + 11.00 + 2.20 = 24.20.
                   Press(main.btn_pro_8)
                   Press(main.btn_pro_8)
                   Press(main.btn_cat_2)
                   Press(main.btn_pro_1) ' Coca Cola - 350ml, 2.20
                   ' The tender is keyed before Cash. 50.00 less 24.20 leaves the 25.80 change
                   ' expected below.
                   Key(main, "50")
                   ' The answer is registered before Cash is pressed, because Cash does not return
                   ' until the modal change box closes. The timer then fires inside that box's
                   ' message loop.
                   UI.WhenShown(Of frmChange)(Sub(f)
                                                  change = f.lblChange.Text
                                                  f.btnOK.PerformClick()
                                              End Sub)
                   ' The receipt is whatever reaches Console.Out while Cash runs.
                   receipt = Printed(Sub() Press(main.btnCash))
                   orderID = LastOrderID()
                   main.Dispose()
               End Sub)

        Assert.Equal("$25.80", change)
        Assert.Equal(24.2, CDbl(Scalar("select t_orderTotal from orders where t_orderID = " & orderID)), 2)
        ' The 10% GST included in 11.00 is 1.00. The two tins therefore carry 2.00, and the Coca
        ' Cola the other 0.20.
        Assert.Equal(2.2, CDbl(Scalar("select t_gst from orders where t_orderID = " & orderID)), 2)
        Assert.Equal(50.0, CDbl(Scalar("select t_given from orders where t_orderID = " & orderID)), 2)
        Assert.Equal(25.8, CDbl(Scalar("select t_change from orders where t_orderID = " & orderID)), 2)
        ' A sale with no ticket chosen still gets the "TICKET: " prefix in its notes.
        Assert.StartsWith("TICKET: ", CStr(Scalar("select t_orderNotes from orders where t_orderID = " & orderID)))
        Assert.Equal(3, CInt(Scalar("select count(*) from orderItems where t_orderID = " & orderID)))
        ' 22.00 is 10.00 + 10.00 + 2.00, the three prices net of 10% GST.
        Assert.Equal(22.0, CDbl(Scalar("select sum(t_amta) from orderItems where t_orderID = " & orderID)), 2)
        ' 4.00 is the ex-tax cost StockProduct gave the tin.
        Assert.Equal(4.0, CDbl(Scalar("select t_copr from orderItems where t_orderID = " & orderID & " and t_productID = " & waxID)), 2)
        Assert.Equal(3, CInt(Scalar("select count(*) from orderItemsTemp where t_orderID = " & orderID)))
        Assert.Equal("Cash", Scalar("select t_paymentMethod from payments where t_orderID = " & orderID))
        Assert.Equal(24.2, CDbl(Scalar("select sum(t_paid) from payments where t_orderID = " & orderID)), 2)
        ' Two tins sold from the 10 set by StockProduct leave 8.
        Assert.Equal(8, CInt(Scalar("select t_stock from products where t_productID = " & waxID)))
        Assert.Contains("=== printOrderSmall", receipt)
        Assert.Contains("Wax Tin", receipt)
        Assert.Contains("Coca Cola", receipt)
    End Sub

    <Fact>
    Public Sub CashSaleWhoseReceiptCannotPrint_ShowsWhy()
        StockProduct("Wax Tin", 10, 2, 8)
        ' The report path is relative to the working directory. Moving the file away makes the
        ' receipt step unable to find it.
        Dim report = ".rpt/printOrderSmall.rpt"
        Dim shown As String = ""
        IO.File.Move(report, report & ".away")
        Try
            UI.Run(Sub()
                       Dim main = ShowMain()
                       Press(main.btn_cat_5)
                       Press(main.btn_pro_8)
                       ' The box is matched by its type name MessageBoxForm, and its text is read
                       ' from the non-public field msgbox_text before it is closed. The timer
                       ' polls every 50 ms while Cash is blocked.
                       Dim timer As New Windows.Forms.Timer With {.Interval = 50}
                       AddHandler timer.Tick, Sub()
                                                  For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                                      If f.GetType().Name = "MessageBoxForm" AndAlso f.Visible Then
                                                          shown = CStr(f.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(f))
                                                          f.Close()
                                                      End If
                                                  Next
                                              End Sub
                       ' The timer must start before Cash is pressed, since Cash only returns once
                       ' the box is closed.
                       timer.Start()
                       Press(main.btnCash)
                       timer.Stop()
                       main.Dispose()
                   End Sub)
        Finally
            ' The Finally block puts the report back even when the run fails, so later tests can
            ' still print.
            IO.File.Move(report & ".away", report)
        End Try
        Assert.Equal("CRITICAL ERROR. Unable to locate report file:" & vbCrLf & report, shown)
    End Sub

    <Fact>
    Public Sub ProductPages_NextAndFirstPage_AndCategoryPages()
        StockProduct("Wax Tin", 10, 2, 8)
        ' Position 36 lies past the 35 slots of page 1, so Page Two Polish lands on slot 1 of page
        ' 2.
        StockProduct("Page Two Polish", 10, 2, 36)
        Dim firstPage, secondPage, backAgain, categoryPage2 As String
        Dim nextShown, nextShownOnPage2 As Boolean
        Dim added As String = ""
        UI.Run(Sub()
                   Dim main = ShowMain()
                   Press(main.btn_cat_5)
                   firstPage = main.btn_pro_8.Text
                   ' Next Page is expected to be visible on page 1 and hidden on page 2, the last
                   ' page that holds products.
                   nextShown = main.btnNextPage.Visible
                   Press(main.btnNextPage)
                   secondPage = main.btn_pro_1.Text
                   nextShownOnPage2 = main.btnNextPage.Visible
                   ' Pressing slot 1 while page 2 is showing must add page 2's product, not page
                   ' 1's.
                   Press(main.btn_pro_1)
                   added = Cart(main).Last().t_productProperty
                   Press(main.btnFirstPage)
                   backAgain = main.btn_pro_8.Text
                   ' btn_down pages through the category buttons. The expected "|True" means
                   ' btn_cat_1 is blank on that page and the up button shows.
                   Press(main.btn_down)
                   categoryPage2 = main.btn_cat_1.Text & "|" & main.btn_up.Visible
                   main.Dispose()
               End Sub)
        Assert.Equal("Wax Tin", firstPage)
        Assert.True(nextShown)
        Assert.Equal("Page Two Polish", secondPage)
        Assert.False(nextShownOnPage2)
        Assert.Equal("Page Two Polish", added)
        Assert.Equal("Wax Tin", backAgain)
        Assert.Equal("|True", categoryPage2)
    End Sub

    <Fact>
    Public Sub Cart_VariantStockRemindersEditDeleteAndClear()
        ' Last Tin has one in stock and notify level 0, on slot 2.
        StockProduct("Last Tin", 1, 0, 2)
        Dim variants As Integer
        Dim reminder As String = ""
        Dim question As String = ""
        Dim questionHadCancel As Boolean
        Dim afterAdds, afterEdit, afterDelete As String
        Dim afterClear As Integer = -1
        Dim emptyQtyKeptOpen As Boolean
        UI.Run(Sub()
                   Dim main = ShowMain()
                   ' Standard Wash has three variants: the dialog lists them, the second is Wagon.
                   UI.WhenShown(Of frmSelectSubProduct)(Sub(f)
                                                            ' The variant rows are counted before row 1, the
                                                            ' second variant, is clicked to pick it.
                                                            variants = f.dgProducts.Rows.Count
                                                            ClickRow(f.dgProducts, 1)
                                                        End Sub)
                   Press(main.btn_cat_1)
                   ' The wash's slot on page 1 of category 1 is looked up, not fixed, so the test
                   ' does not depend on its position.
                   Press(CType(main.Controls.Find("btn_pro_" & ProductSlot(1, "Standard Wash"), True)(0), Button))
                   Press(main.btn_cat_5)
                   UI.WhenShown(Of frmError)(Sub(f)
                                                 reminder = f.lblError.Text
                                                 f.btnOK.PerformClick()
                                             End Sub)
                   Press(main.btn_pro_2) ' the last one in stock: reminder only
                   UI.WhenShown(Of frmError)(Sub(f)
                                                 question = f.lblError.Text
                                                 questionHadCancel = f.btnCancel.Visible
                                                 f.btnCancel.PerformClick()
                                             End Sub)
                   Press(main.btn_pro_2) ' a second one: asked, and refused
                   ' Each line reads "description total". The expected "Standard Wash (Wagon)
                   ' 30,Last Tin 11" shows that the refused second tin added nothing.
                   afterAdds = String.Join(",", Cart(main).Select(Function(c) c.t_productProperty & " " & c.t_totalProperty))

                   ' Edit the wash line (row 0) to two, through the Edit Item button; an empty
                   ' quantity is not taken.
                   ClickRow(main.dgCart, 0)
                   UI.WhenShown(Of frmUpdateCartProduct)(Sub(f)
                                                             ' An empty quantity is tried first, and OK must
                                                             ' leave the form visible. Then 2 is entered and
                                                             ' accepted.
                                                             f.t_qty.Text = ""
                                                             f.btnOK.PerformClick()
                                                             emptyQtyKeptOpen = f.Visible
                                                             f.t_qty.Text = "2"
                                                             f.btnOK.PerformClick()
                                                         End Sub)
                   Press(main.btnEditItem)
                   ' The expected text puts the wash last at 2 x 30 = 60, with a total of 60 + 11
                   ' = 71.00. So an edited line moves to the end of the cart.
                   afterEdit = String.Join(",", Cart(main).Select(Function(c) c.t_productProperty & " " & c.t_totalProperty)) & " " & main.txtTotal.Text

                   ' Delete the tin (now row 0) by double-clicking its line.
                   UI.WhenShown(Of frmUpdateCartProduct)(Sub(f) f.btnDelete.PerformClick())
                   ClickRow(main.dgCart, 0, doubleClick:=True)
                   ' Only the wash should remain, and the total drops from 71.00 to 60.00.
                   afterDelete = String.Join(",", Cart(main).Select(Function(c) c.t_productProperty)) & " " & main.txtTotal.Text

                   Press(main.btnClearSale)
                   ' afterClear starts at -1, so if this line never runs the check for 0 fails.
                   afterClear = Cart(main).Count
                   main.Dispose()
               End Sub)
        Assert.Equal(3, variants)
        Assert.Equal("REMINDER: You are running out of stock for" & vbNewLine & "Product: 'Last Tin'.", reminder)
        Assert.StartsWith("You are about to add: 2 (Last Tin).", question)
        Assert.True(questionHadCancel)
        Assert.Equal("Standard Wash (Wagon) 30,Last Tin 11", afterAdds)
        Assert.True(emptyQtyKeptOpen)
        Assert.Equal("Last Tin 11,Standard Wash (Wagon) 60 $71.00", afterEdit)
        Assert.Equal("Standard Wash (Wagon) $60.00", afterDelete)
        Assert.Equal(0, afterClear)
    End Sub

    ''' <summary>The slot (1-35) of a description on page 1 of a quick category.</summary>
    Private Shared Function ProductSlot(category As Integer, description As String) As Integer
        ' FindIndex is zero-based, so adding 1 turns it into a slot number. A description that is
        ' absent gives 0.
        Return New ProductDAOImpl().getQuickProducts(1, category).FindIndex(Function(p) p.descriptionProperty = description) + 1
    End Function

    <Fact>
    Public Sub Discount_TenPercentOff_PaidByEftposInFull_ThenPlusRaisesTheTotal()
        StockProduct("Wax Tin", 10, 2, 8)
        Dim orderID, raisedID As Integer
        Dim raisedReceipt As String = ""
        UI.Run(Sub()
                   Dim main = ShowMain()
                   Press(main.btn_cat_5)
                   ' Two tins make 22.00. Ten percent off is 2.20, leaving 19.80, whose included
                   ' GST is 19.80 / 11 = 1.80.
                   Press(main.btn_pro_8)
                   Press(main.btn_pro_8)
                   UI.WhenShown(Of frmDiscountOrder)(Sub(f) f.btn_10.PerformClick())
                   Press(main.btnAddDiscount)
                   UI.WhenShown(Of frmChange)(Sub(f) f.btnOK.PerformClick())
                   ' Eftpos with nothing keyed is expected to pay the whole 19.80.
                   Printed(Sub() Press(main.btnEftpos))
                   orderID = LastOrderID()

                   ' The paid sale left the cart empty, so this starts a new order of one tin at
                   ' 11.00.
                   Press(main.btn_pro_8)
                   UI.WhenShown(Of frmDiscountOrder)(Sub(f)
                                                         ' After Plus, applying 5 is expected to raise 11.00
                                                         ' to 16.00, which the cash payment then settles in
                                                         ' full.
                                                         f.btnPlus.PerformClick()
                                                         f.t_discount.Text = "5"
                                                         f.btnApply.PerformClick()
                                                     End Sub)
                   Press(main.btnAddDiscount)
                   UI.WhenShown(Of frmChange)(Sub(f) f.btnOK.PerformClick())
                   raisedReceipt = Printed(Sub() Press(main.btnCash))
                   raisedID = LastOrderID()
                   main.Dispose()
               End Sub)
        Assert.Equal(19.8, CDbl(Scalar("select t_orderTotal from orders where t_orderID = " & orderID)), 2)
        Assert.Equal(2.2, CDbl(Scalar("select t_discount from orders where t_orderID = " & orderID)), 2)
        Assert.Equal(1.8, CDbl(Scalar("select t_gst from orders where t_orderID = " & orderID)), 2)
        Assert.Equal("Eftpos", Scalar("select t_paymentMethod from payments where t_orderID = " & orderID))
        Assert.Equal(19.8, CDbl(Scalar("select sum(t_paid) from payments where t_orderID = " & orderID)), 2)
        Assert.Equal(16.0, CDbl(Scalar("select t_orderTotal from orders where t_orderID = " & raisedID)), 2)
        Assert.Equal(16.0, CDbl(Scalar("select sum(t_paid) from payments where t_orderID = " & raisedID)), 2)
        Assert.Contains("T_totalProperty=$16.00", raisedReceipt)
    End Sub

    <Fact>
    Public Sub PayLaterOnAChosenTicket_ShowsOnTheTicketMap()
        StockProduct("Wax Tin", 10, 2, 8)
        Dim ticketText As String = ""
        Dim mapButton As String = ""
        Dim mapOrders As Integer
        Dim orderID As Integer
        Dim receipt As String = ""
        UI.Run(Sub()
                   Dim main = ShowMain()
                   ' The answer is registered before Select Table opens the floor plan. It presses
                   ' ticket 47's button, found by name in the tickets panel.
                   UI.WhenShown(Of floorPlan)(Sub(f) Press(CType(f.pnlTickets.Controls("btnTicket_47"), Button)))
                   Press(main.btnSelectTable)
                   ticketText = main.btnSelectTable.Text
                   Press(main.btn_cat_5)
                   Press(main.btn_pro_8)
                   ' Pay Later records an Account payment and prints nothing, so the captured
                   ' output is expected to be empty.
                   receipt = Printed(Sub() Press(main.btnAccount))
                   orderID = LastOrderID()
                   UI.WhenShown(Of floorPlan)(Sub(f)
                                                  Dim ticket = CType(f.pnlTickets.Controls("btnTicket_47"), Button)
                                                  ' Takes the part of the button text before the
                                                  ' carriage return, the ticket number, and compares
                                                  ' the button colour with the RGB value expected.
                                                  mapButton = ticket.Text.Split(ChrW(13))(0) & " " & (ticket.BackColor = Drawing.Color.FromArgb(243, 73, 74))
                                                  Press(ticket)
                                                  ' The ticket's order grid is read after the ticket
                                                  ' is pressed on the map. One row is expected: the
                                                  ' pay-later order.
                                                  mapOrders = f.dgTicketOrders.Rows.Count
                                                  f.btnCancel.PerformClick()
                                              End Sub)
                   Press(main.btnFloorMap)
                   main.Dispose()
               End Sub)
        Assert.Equal("Ticket: 47", ticketText)
        Assert.Equal("TICKET: 47", Scalar("select t_orderNotes from orders where t_orderID = " & orderID))
        Assert.Equal("Account", Scalar("select t_paymentMethod from payments where t_orderID = " & orderID))
        Assert.Equal(11.0, CDbl(Scalar("select t_paid from payments where t_orderID = " & orderID)), 2)
        Assert.Equal("", receipt)
        Assert.Equal("47 True", mapButton)
        Assert.Equal(1, mapOrders)
    End Sub

    <Fact>
    Public Sub PayLaterWithNoTicket_AsksForOne()
        StockProduct("Wax Tin", 10, 2, 8)
        ' Inserts an account customer with loyalty ID 424201, which selectCustomer then picks
        ' below.
        Scalar("insert into customers (t_company, t_name, t_surname, t_account, t_loyaltyID, t_loyaltyDiscount, t_show) values ('Fleet Co', 'Jo', 'Driver', 1, 424201, 0, 1)")
        Dim message As String = ""
        Dim before, after As Integer
        UI.Run(Sub()
                   Dim main = ShowMain()
                   ' Cancelling the floor plan leaves no ticket chosen, which is the case under
                   ' test.
                   UI.WhenShown(Of floorPlan)(Sub(f) f.btnCancel.PerformClick())
                   Press(main.btnSelectTable)
                   main.selectCustomer("424201")
                   Press(main.btn_cat_5)
                   Press(main.btn_pro_8)
                   ' Equal before and after IDs prove that the refused Pay Later wrote no order.
                   before = LastOrderID()
                   UI.WhenShown(Of frmError)(Sub(f)
                                                 message = f.lblError.Text
                                                 f.btnOK.PerformClick()
                                             End Sub)
                   Press(main.btnAccount)
                   after = LastOrderID()
                   main.Dispose()
               End Sub)
        Assert.Equal("Please Select a Ticket ID!", message)
        Assert.Equal(before, after)
    End Sub

    <Fact>
    Public Sub PartPaymentByEftpos_ThenTheRestInCash()
        StockProduct("Wax Tin", 10, 2, 8)
        Dim dueAfterPart As String = ""
        Dim ordersAfterPart, orderID As Integer
        Dim dueAfterUnkeyedCash As String = ""
        Dim ordersAfterUnkeyedCash As Integer
        UI.Run(Sub()
                   Dim main = ShowMain()
                   Press(main.btn_cat_5)
                   Press(main.btn_pro_8)
                   ' Two tins make 22.00. 15 keyed and paid by Eftpos leaves 7.00 due, and no
                   ' order is written yet.
                   Press(main.btn_pro_8)
                   Key(main, "15")
                   Press(main.btnEftpos)
                   dueAfterPart = main.txtTotal.Text
                   ordersAfterPart = LastOrderID()
                   ' Cash pressed with nothing keyed must not tender the 15.00 keyed before. The
                   ' change box of a sale made by mistake is closed too, so the test goes on.
                   UI.WhenShown(Of frmChange)(Sub(f) f.btnOK.PerformClick())
                   Printed(Sub() Press(main.btnCash))
                   dueAfterUnkeyedCash = main.txtTotal.Text
                   ordersAfterUnkeyedCash = LastOrderID()
                   ' The rest is paid only if the unkeyed Cash made no sale. Tendering 10 gives 15
                   ' + 10 = 25.00 given and 25.00 - 22.00 = 3.00 change.
                   If ordersAfterUnkeyedCash = ordersAfterPart Then
                       Key(main, "10")
                       UI.WhenShown(Of frmChange)(Sub(f) f.btnOK.PerformClick())
                       Printed(Sub() Press(main.btnCash))
                   End If
                   orderID = LastOrderID()
                   main.Dispose()
               End Sub)
        Assert.Equal("$7.00", dueAfterPart)
        Assert.Equal("$7.00", dueAfterUnkeyedCash)
        Assert.Equal(ordersAfterPart, ordersAfterUnkeyedCash)
        ' The part payment and the cash together must become exactly one new order.
        Assert.Equal(ordersAfterPart + 1, orderID)
        Assert.Equal(25.0, CDbl(Scalar("select t_given from orders where t_orderID = " & orderID)), 2)
        Assert.Equal(3.0, CDbl(Scalar("select t_change from orders where t_orderID = " & orderID)), 2)
        Assert.Equal(15.0, CDbl(Scalar("select t_paid from payments where t_orderID = " & orderID & " and t_paymentMethod = 'Eftpos'")), 2)
        Assert.Equal(7.0, CDbl(Scalar("select t_paid from payments where t_orderID = " & orderID & " and t_paymentMethod = 'Cash'")), 2)
    End Sub

    <Fact>
    Public Sub RecentOrdersDoubleClick_ReprintsTheReceiptInTheViewer()
        Dim orderID As Integer
        Dim firstRow As Object = Nothing
        Dim lines As New List(Of DTO.Printing.printOrderSmallDTO)
        UI.Run(Sub()
                   Dim main = ShowMain()
                   Press(main.btn_cat_2)
                   Press(main.btn_pro_1)
                   UI.WhenShown(Of frmChange)(Sub(f) f.btnOK.PerformClick())
                   Printed(Sub() Press(main.btnCash))
                   orderID = LastOrderID()
                   ' The newest order is expected on the first row of the recent orders grid.
                   firstRow = main.dgRecentOrders.Rows(0).Cells(0).Value
                   ' receiptToPrint is read while the viewer is open. The viewer is then closed so
                   ' that the double-click call returns.
                   UI.WhenShown(Of printController)(Sub(f)
                                                        lines = printController.receiptToPrint
                                                        f.Close()
                                                    End Sub)
                   ClickRow(main.dgRecentOrders, 0, doubleClick:=True)
                   main.Dispose()
               End Sub)
        Assert.Equal(orderID, CInt(firstRow))
        ' formNumber is read after the run, and 1 is expected for this reprint.
        Assert.Equal(1, printController.formNumber)
        Assert.NotEmpty(lines)
        Assert.Contains(lines, Function(l) l.TheLineProperty.Contains("Coca Cola"))
    End Sub

    <Fact>
    Public Sub UnknownProductID_IsReported_AndTheNextQuestionStillOffersCancel()
        ' A stock of 0 makes every add of the tin ask first.
        StockProduct("Last Tin", 0, 0, 2)
        Dim boxes As New List(Of String)
        UI.Run(Sub()
                   Dim main = ShowMain()
                   ' Each box shown is noted with whether it offers Cancel, and answered.
                   Dim answer = Sub(f As frmError)
                                    boxes.Add(f.btnCancel.Visible & " " & f.lblError.Text)
                                    If f.btnCancel.Visible Then f.btnCancel.PerformClick() Else f.btnOK.PerformClick()
                                End Sub
                   UI.WhenShown(Of frmError)(answer)
                   ' No product has this ID. Its box has no Cancel, so the answer presses OK.
                   main.updateCart(999999, 0)
                   Press(main.btn_cat_5)
                   UI.WhenShown(Of frmError)(answer)
                   Press(main.btn_pro_2) ' none in stock: asked whether to add it anyway
                   main.Dispose()
               End Sub)
        ' Exactly two boxes are expected: one for the unknown ID, then the stock question. The
        ' "True" prefix on the second shows it still offers Cancel.
        Assert.Equal(2, boxes.Count)
        Assert.Contains("(999999)" & vbNewLine & " doesn't exist in the database!", boxes(0))
        Assert.StartsWith("True You are about to add: 1 (Last Tin).", boxes(1))
    End Sub

    <Fact>
    Public Sub KeyFilters_AndOpenTicketTimes()
        Dim f As New Common.mainFunctions
        Dim box As New TextBox With {.Text = "12.5"}
        ' Each filter is called directly with a KeyPressEventArgs. Handled set to True means the
        ' key is refused.
        Dim typed = Function(filter As Action(Of Object, KeyPressEventArgs), c As Char)
                        Dim e As New KeyPressEventArgs(c)
                        filter(box, e)
                        Return e.Handled
                    End Function
        ' With the caret at the end of "12.5", a second dot is refused, a digit and backspace
        ' (ChrW(8)) are allowed, and a letter is refused.
        box.SelectionStart = 4
        Assert.True(typed(AddressOf f.checkIfNumberIsDouble, "."c))
        Assert.False(typed(AddressOf f.checkIfNumberIsDouble, "7"c))
        Assert.True(typed(AddressOf f.checkIfNumberIsDouble, "a"c))
        Assert.False(typed(AddressOf f.checkIfNumberIsDouble, ChrW(8)))
        ' The integer filter refuses a dot.
        Assert.True(typed(AddressOf f.checkIfNumberIsInteger, "."c))
        box.Text = "3"
        ' With "3" fully selected, a typed minus would replace it and is allowed. With the caret
        ' after the 3, a minus is refused.
        box.SelectAll()
        Assert.False(typed(AddressOf f.checkIfNumberIsIntegerMinus, "-"c))
        box.SelectionStart = 1
        Assert.True(typed(AddressOf f.checkIfNumberIsIntegerMinus, "-"c))
        ' Quotes and the tilde are removed, and the parentheses are kept.
        Assert.Equal("Gloss Wax (Tin)", Common.mainFunctions.removeSpecialCharacters("Gloss 'Wax' (Tin)~"))
        ' Takes minutes and returns text. 75 minutes is 1 hour 15 minutes, and 1500 minutes is 25
        ' hours, shown as 1 day 1 hour.
        Assert.Equal("1 hour 15 minutes", f.returnCompleteTime("75"))
        Assert.Equal("1 day 1 hour", f.returnCompleteTime("1500"))
    End Sub
End Class
