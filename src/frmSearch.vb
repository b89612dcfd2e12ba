Imports calvaDex.DAO.Order
Imports calvaDex.DTO.Order
Imports calvaDex.DAO.Customer
Imports calvaDex.DTO.Customer
Imports calvaDex.DTO.Product
Imports calvaDex.DTO.Staff

''' <summary>
''' One search window for products, customers, staff and orders. Callers set the mode flags (and
''' t_search for a scanned code) on the default instance before ShowDialog. The chosen row is handed
''' back the way each caller reads it, and every flag and the search text are cleared on closing.
''' </summary>
Public Class frmSearch
    Public isBarcode As Integer
    Public isPayOrder As Integer
    Public isProduct As Integer
    Public addCart As Integer
    Public isUnprintedOrders As Integer
    Public isStaff As Integer
    Public isOrder As Integer
    Public isCustomer As Integer
    Public isCustomerMain As Integer
    Private caller As Form

    Sub me_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = Chr(27) Then
            e.Handled = True
            Me.DialogResult = DialogResult.Cancel
        End If
    End Sub

    Private Sub frmSearch_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        caller = Form.ActiveForm
        ' enterKeyPressed fills t_search for every scan, also a loyalty card that never opens this
        ' window, so only a scan keeps its text.
        If isBarcode = 0 Then t_search.Text = ""
        cmbSearchOption.Items.Clear()
        dgResults.Columns.Clear()
        ' isPayOrder comes with isBarcode from a scanned ticket, so it is tested first.
        If isPayOrder = 1 Then
            Me.Text = "Pay an Order"
            cmbSearchOption.Items.AddRange(New String() {"Order ID", "Order Notes", "Company Name", "Show All"})
            setColumns("Order ID", "Customer", "Date", "Order Total", "Remaining")
            If isBarcode = 1 Then
                ' The code after CARWASH is the 4-digit customer ID followed by the order ID.
                t_search.Text = Mid(t_search.Text, 5)
            End If
        ElseIf isUnprintedOrders = 1 Or isOrder = 1 Then
            Me.Text = "Reprint Order"
            cmbSearchOption.Items.AddRange(New String() {"Order ID", "Order Notes", "Product Description", "Show All"})
            If isOrder = 1 Then cmbSearchOption.Items.Insert(3, "Company Name")
            setColumns("Order ID", "Details", "Staff", "Date", "Order Total")
        ElseIf isProduct = 1 Then
            Me.Text = "Search Products"
            cmbSearchOption.Items.AddRange(New String() {"Product Description", "Barcode", "Product ID"})
            setColumns("Product ID", "Product", "Barcode", "Category", "Price", "Stock")
        ElseIf isStaff = 1 Then
            Me.Text = "Search Staff"
            cmbSearchOption.Items.AddRange(New String() {"Staff Name", "Staff ID", "Show All"})
            setColumns("Staff ID", "Name", "Position")
        Else
            Me.Text = "Search Customers"
            cmbSearchOption.Items.AddRange(New String() {"Company", "Customer Name", "customer ID", "Show All"})
            setColumns("Customer ID", "Company", "Name", "Phone", "Rego")
        End If

        ' A scan searches by its code; otherwise everything is listed (an empty "Product
        ' Description" matches every product).
        If isBarcode = 1 And isProduct = 1 Then
            cmbSearchOption.SelectedItem = "Barcode"
        ElseIf isBarcode = 0 And cmbSearchOption.Items.Contains("Show All") Then
            cmbSearchOption.SelectedItem = "Show All"
        Else
            cmbSearchOption.SelectedIndex = 0
        End If
        doSearch()
        ' A scanned code that names exactly one row is taken at once, once the window is up.
        If isBarcode = 1 And dgResults.Rows.Count = 1 Then
            Me.BeginInvoke(New MethodInvoker(AddressOf chooseRow))
        Else
            Me.ActiveControl = t_search
        End If
    End Sub

    Private Sub frmSearch_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        isBarcode = 0
        isPayOrder = 0
        isProduct = 0
        addCart = 0
        isUnprintedOrders = 0
        isStaff = 0
        isOrder = 0
        isCustomer = 0
        isCustomerMain = 0
        t_search.Text = ""
        dgResults.Rows.Clear()
        ' Mono does not give the keyboard back to the window that opened this one, so the next scan
        ' would be lost: its focused control takes the focus again once this window has gone.
        If caller IsNot Nothing AndAlso caller.ActiveControl IsNot Nothing Then
            Dim callerControl As Control = caller.ActiveControl
            caller.BeginInvoke(New MethodInvoker(Sub() callerControl.Focus()))
        End If
    End Sub

    Sub setColumns(ByVal ParamArray headers() As String)
        For Each header As String In headers
            dgResults.Columns.Add(header.Replace(" ", ""), header)
        Next
    End Sub

    Sub doSearch()
        Dim theOption As String = cmbSearchOption.Text
        Dim theText As String = Trim(t_search.Text)
        dgResults.Rows.Clear()

        If isPayOrder = 1 Then
            Dim orderDAO As New orderDAOImpl
            For Each o As orderDTO In orderDAO.searchUnpaidOrders(theText, theOption)
                ' A scanned ticket names one order, so a partial ID match is not taken.
                If isBarcode = 0 Or CStr(o.t_orderIDProperty) = theText Then
                    dgResults.Rows.Add(o.t_orderIDProperty, o.t_staffStringProperty, o.DateStringProperty, o.OrderTotalStringProperty, o.t_givenStringProperty)
                End If
            Next
        ElseIf isUnprintedOrders = 1 Or isOrder = 1 Then
            Dim orderDAO As New orderDAOImpl
            Dim orders As List(Of orderDTO)
            If isUnprintedOrders = 1 Then
                orders = orderDAO.searchUnprintedOrders(theText, theOption)
            Else
                orders = orderDAO.searchOrder(theText, theOption)
            End If
            For Each o As orderDTO In orders
                dgResults.Rows.Add(o.t_orderIDProperty, o.t_customerProperty, o.t_staffStringProperty, o.DateStringProperty, o.OrderTotalStringProperty)
            Next
        ElseIf isProduct = 1 Then
            Dim productDAO As New DAO.Product.ProductDAOImpl
            For Each p As productDTO In productDAO.getProduct(theText, theOption, 0, 0)
                dgResults.Rows.Add(p.t_productIDProperty, p.t_productProperty, p.t_barcodeProperty, p.t_categoryProperty, String.Format("{0:C}", p.t_IncTax_sProperty), p.t_stockProperty)
            Next
        ElseIf isStaff = 1 Then
            ' getStaff ends the program when the server rejects a non-numeric ID, so such text is
            ' not looked up.
            If theOption <> "Staff ID" Or IsNumeric(theText) Then
                Dim staffDAO As New DAO.Staff.staffDAOImpl
                For Each s As staffDTO In staffDAO.getStaff(theText, theOption)
                    dgResults.Rows.Add(s.t_staffIDProperty, s.t_nameProperty, s.t_positionProperty)
                Next
            End If
        Else
            Dim customerDAO As New CustomerDAOImpl
            For Each c As customerDTO In customerDAO.getCustomer(theText, theOption, 0, 0)
                dgResults.Rows.Add(c.t_customerIDProperty, c.t_companyProperty, Trim(c.t_nameProperty & " " & c.t_surnameProperty), c.t_phoneProperty, c.t_regoProperty)
            Next
        End If

        If dgResults.Rows.Count = 0 Then
            If isPayOrder = 1 Then
                lblStatus.Text = "No unpaid order found."
            Else
                lblStatus.Text = "Nothing found."
            End If
        Else
            lblStatus.Text = dgResults.Rows.Count & " found. Double-click a row or press Select."
            dgResults.CurrentCell = dgResults.Rows(0).Cells(0)
        End If
    End Sub

    ''' <summary>
    ''' Hands the selected row back to the caller, then closes.
    ''' </summary>
    Sub chooseRow()
        If dgResults.CurrentRow Is Nothing Then Exit Sub
        Dim theID As Integer = CInt(dgResults.CurrentRow.Cells(0).Value)

        If isPayOrder = 1 Then
            frmPayOrder.orderID = theID
            frmPayOrder.ShowDialog()
        ElseIf isUnprintedOrders = 1 Or isOrder = 1 Then
            reprintOrder(theID)
            If isUnprintedOrders = 1 Then
                Dim orderDAO As New orderDAOImpl
                orderDAO.updateUnprintedOrderStatus(theID)
            End If
        ElseIf isProduct = 1 Then
            If addCart = 1 Then
                frmMain.updateCart(theID, 0)
            Else
                frmMaintainProduts.ProductID = theID
            End If
        ElseIf isStaff = 1 Then
            frmMaintainStaff.staffID = theID
        ElseIf isCustomerMain = 1 Then
            setSaleCustomer(theID)
        Else
            frmMaintainCustomers.customerID = theID
        End If
        Me.DialogResult = DialogResult.OK
    End Sub

    ''' <summary>
    ''' Shows the order's receipt in the report viewer, as a double-click on the recent orders does.
    ''' </summary>
    Sub reprintOrder(ByVal orderID As Integer)
        Dim orderDAO As New orderDAOImpl
        Dim paymentMethod As String = orderDAO.getPaymentMethod(orderID, 1)
        printController.receiptToPrint = mainFunctions.printSmallReceipt(orderID, paymentMethod, "")
        printController.formNumber = 1
        printController.ShowDialog()
    End Sub

    ''' <summary>
    ''' Makes the customer the one on the sale, the same way frmMain.selectCustomer does for a
    ''' loyalty card.
    ''' </summary>
    Sub setSaleCustomer(ByVal customerID As Integer)
        Dim customerDAO As New CustomerDAOImpl
        Dim customerList As List(Of customerDTO) = customerDAO.getCustomer(CStr(customerID), "customer ID", 0, 0)
        If customerList.Count > 0 Then
            Dim c As customerDTO = customerList.Item(0)
            frmMain.customerID = c.t_customerIDProperty
            frmMain.customerName = c.t_companyProperty
            frmMain.btnMyCustomer.Text = c.t_companyProperty
            frmMain.customerActualName = c.t_nameProperty & " " & c.t_surnameProperty
            frmMain.deliveryAdd1 = c.t_add1_1Property
            frmMain.postalAdd2 = c.t_add2Property & " " & c.t_add3Property
            frmMain.postalAdd3 = c.t_cityProperty & " " & c.t_postcodeProperty & " " & c.t_regionProperty & " " & c.t_countryProperty
            frmMain.btnAccount.Visible = (c.t_accountProperty = 1)
            frmMain.lnkCustomerStatement.Visible = True
            frmMain.populateDatagridBG()
        End If
    End Sub

    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        doSearch()
    End Sub

    Private Sub t_search_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t_search.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            doSearch()
        End If
    End Sub

    Private Sub dgResults_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgResults.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            chooseRow()
        End If
    End Sub

    Private Sub dgResults_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgResults.CellDoubleClick
        If e.RowIndex > -1 Then chooseRow()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        chooseRow()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = DialogResult.Cancel
    End Sub
End Class
