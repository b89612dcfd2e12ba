' Runs the sale cycle of the main point-of-sale screen. It resets to a new Cash Sale order, picks
' the lowest free ticket number, takes amounts from the keypad, and records Cash, EFTPOS or
' Account payments until they cover orderTotal, at which point createOrder is called. The handlers
' share form-level fields such as orderTotal, the three payment totals, AmountEntered, theLabel,
' DotEntered, CarWashIDNumber and the customer fields, so each one reads what the earlier ones
' left behind. Every value written to txtChange passes through removeDecimalDigit, which rounds to
' the nearest five cents. While barcodeFlag is 1, every button handler here hands control to
' enterKeyPressed, which sends the scanned text to a pay-order search, a product search or a
' loyalty-card customer lookup.
Imports System.Globalization
Imports calvaDex.DTO.Product
Imports calvaDex.DAO.Order
Imports calvaDex.DTO.Order
Imports calvaDex.DAO.Customer
Imports calvaDex.DTO.Customer
Imports calvaDex.DAO.Product

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sets the Cash Sale defaults (customer 1000 and blank address lines) only on the first call,
    ''' counted by firstLoad. The options and invoice details are reloaded into Common.Constants on
    ''' every call.
    ''' </summary>
    Sub populateStaffAndCustomers()
        If firstLoad = 0 Then
            btnMyCustomer.Text = "Cash Sale"
            customerName = "Cash Sale"
            customerID = 1000
            deliveryAdd1 = ""
            postalAdd2 = ""
            postalAdd3 = ""
            firstLoad = firstLoad + 1
        End If
        'Get the Options and store them into the backStage global variables.
        Common.Constants.optionsDTO = renroViaDAO.getOptions()
        'Get the Invoice Details that are stored in the Backstage and put into global variable to keep track.
        Common.Constants.invoiceDTO = renroViaDAO.getInvoiceDetails()
    End Sub
    ''' <summary>
    ''' Refreshes the keypad boxes. delta is what is still owed after the recorded payments, and the
    ''' change is AmountEntered minus delta, rounded to five cents. With orderTotal 23.47, nothing
    ''' paid and 30 entered, 6.53 is shown as $6.55. With 20 entered, -3.47 is shown as a negative
    ''' $3.45.
    ''' </summary>
    Sub makeDouble()
        Dim delta As Double

        delta = CDbl(orderTotal) - CDbl(totalEftpos + totalCash + totalAccount)
        txtAmountEntered.Text = CDbl(AmountEntered).ToString("c", New CultureInfo("en-AU", False))
        txtChange.Text = removeDecimalDigit((CDbl(AmountEntered) - CDbl(delta)).ToString("c", New CultureInfo("en-AU", False)), CDbl(AmountEntered) - CDbl(delta))
    End Sub
    ''' <summary>
    ''' Rounds a currency amount to the nearest five cents by reading the last character of its
    ''' formatted text as the cents digit. Digits 1 and 2 move down to 0, 3 and 4 move up to 5, 6
    ''' and 7 move down to 5, and 8 and 9 move up to the next 0. For a negative number the same
    ''' moves are made on the magnitude, so the sign of each adjustment flips. Zero, and any amount
    ''' already on a five-cent step, comes back as the string passed in.
    ''' </summary>
    Public Function removeDecimalDigit(ByVal theNumberString As String, ByVal theNumber As Double) As String
        Dim theLastDigit As Integer
        Dim dou As Double
        Dim newString As String = ""
        Dim subString As String

        ' Callers pass the same value both as "c" text and as a Double, so the last character is
        ' the second decimal place. CInt needs it to be a digit.
        subString = theNumberString.Substring(theNumberString.Length - 1)
        theLastDigit = CInt(subString)
        newString = theNumberString

        ' Example: 12.38 ends in 8, so 0.02 is added and $12.40 is returned. Formatting to two
        ' places hides any tiny binary error left by the Double arithmetic.
        If theNumber > 0 Then
            If theLastDigit = 0 Then
            ElseIf theLastDigit = 1 Then
                dou = theNumber - 0.01
                newString = dou.ToString("c", New CultureInfo("en-AU", False))
            ElseIf theLastDigit = 2 Then
                dou = theNumber - 0.02
                newString = dou.ToString("c", New CultureInfo("en-AU", False))
            ElseIf theLastDigit = 3 Then
                dou = theNumber + 0.02
                newString = dou.ToString("c", New CultureInfo("en-AU", False))
            ElseIf theLastDigit = 4 Then
                dou = theNumber + 0.01
                newString = dou.ToString("c", New CultureInfo("en-AU", False))
            ElseIf theLastDigit = 5 Then
            ElseIf theLastDigit = 6 Then
                dou = theNumber - 0.01
                newString = dou.ToString("c", New CultureInfo("en-AU", False))
            ElseIf theLastDigit = 7 Then
                dou = theNumber - 0.02
                newString = dou.ToString("c", New CultureInfo("en-AU", False))
            ElseIf theLastDigit = 8 Then
                dou = theNumber + 0.02
                newString = dou.ToString("c", New CultureInfo("en-AU", False))
            ElseIf theLastDigit = 9 Then
                dou = theNumber + 0.01
                newString = dou.ToString("c", New CultureInfo("en-AU", False))
            End If

        ElseIf theNumber < 0 Then
            ' Example: -12.38 ends in 8, so 0.02 is subtracted, giving -12.40. The magnitude is
            ' rounded exactly as a positive amount would be.
            If theLastDigit = 0 Then
            ElseIf theLastDigit = 1 Then
                dou = theNumber + 0.01
                newString = dou.ToString("c", New CultureInfo("en-AU", False))
            ElseIf theLastDigit = 2 Then
                dou = theNumber + 0.02
                newString = dou.ToString("c", New CultureInfo("en-AU", False))
            ElseIf theLastDigit = 3 Then
                dou = theNumber - 0.02
                newString = dou.ToString("c", New CultureInfo("en-AU", False))
            ElseIf theLastDigit = 4 Then
                dou = theNumber - 0.01
                newString = dou.ToString("c", New CultureInfo("en-AU", False))
            ElseIf theLastDigit = 5 Then
            ElseIf theLastDigit = 6 Then
                dou = theNumber + 0.01
                newString = dou.ToString("c", New CultureInfo("en-AU", False))
            ElseIf theLastDigit = 7 Then
                dou = theNumber + 0.02
                newString = dou.ToString("c", New CultureInfo("en-AU", False))
            ElseIf theLastDigit = 8 Then
                dou = theNumber - 0.02
                newString = dou.ToString("c", New CultureInfo("en-AU", False))
            ElseIf theLastDigit = 9 Then
                dou = theNumber - 0.01
                newString = dou.ToString("c", New CultureInfo("en-AU", False))
            End If
        End If
        Return newString
    End Function
    ''' <summary>
    ''' Returns the screen to a Cash Sale with no payments and an empty cart, rebinds the grid and
    ''' reloads recent orders. It then lets getNextTicketID pick a ticket, and that choice also
    ''' decides which payment buttons end up visible.
    ''' </summary>
    Sub startNewOrder()
        CarWashIDNumber = 0
        btnSelectTable.Text = "Select Ticket"
        'Sign the Order Cash or Account Buttons Invisible
        btnCash.Visible = False
        btnEftpos.Visible = False
        btnAccount.Visible = True
        btnAccount.Width = 233
        lnkCustomerStatement.Visible = False

        btnMyCustomer.Text = "Cash Sale"
        customerName = "Cash Sale"
        customerID = 1000
        deliveryAdd1 = ""
        postalAdd2 = ""
        postalAdd3 = ""
        ' The address box on frmDelivery is cleared as well, so the previous customer's delivery
        ' line does not carry into the next order.
        frmDelivery.t_address1.Text = ""

        numberOfPeople = 0
        deliveryAdd1 = ""
        AmountEntered = 0.0
        theLabel = ""
        DotEntered = 0
        txtDiscount.Text = "$0.00"
        txtTotal.Text = "$0.00"
        orderTotal = 0.0
        totalCash = 0.0
        totalEftpos = 0.0
        totalAccount = 0.0
        loyaltyDiscount = 0
        orderDiscount = 0.0
        orderGST = 0.0
        orderTotalAfterDiscount = 0.0
        orderProfit = 0.0
        orderDiscountExtra = 0.0 'Extra Spot Discount
        t_notes = ""

        'Clear/Initialize Cart from Previous Order.
        cartDTO.Clear()
        ' Called after AmountEntered and all totals are zeroed, so the amount and change boxes
        ' both show $0.00.
        makeDouble()

        'Clear the DataGrid and LineItemOrder.
        Dim cart As New List(Of cartDTO)
        ' Binding an empty List(Of cartDTO) clears the rows but keeps the columns generated from
        ' the type. The index-based settings below need at least 29 columns (0 to 28) and leave
        ' only columns 1, 5 and 6 visible.
        dgCart.DataSource = cart
        dgCart.Columns(1).Width = "179"
        dgCart.Columns(5).Width = "29"
        dgCart.Columns(6).Width = "70"
        dgCart.Columns(2).Visible = False
        dgCart.Columns(3).Visible = False
        dgCart.Columns(4).Visible = False
        dgCart.Columns(0).Visible = False
        dgCart.Columns(7).Visible = False
        dgCart.Columns(8).Visible = False
        dgCart.Columns(9).Visible = False
        dgCart.Columns(10).Visible = False
        dgCart.Columns(11).Visible = False
        dgCart.Columns(12).Visible = False
        dgCart.Columns(13).Visible = False
        dgCart.Columns(14).Visible = False
        dgCart.Columns(15).Visible = False
        dgCart.Columns(16).Visible = False
        dgCart.Columns(17).Visible = False
        dgCart.Columns(18).Visible = False
        dgCart.Columns(19).Visible = False
        dgCart.Columns(20).Visible = False
        dgCart.Columns(21).Visible = False
        dgCart.Columns(22).Visible = False
        dgCart.Columns(23).Visible = False
        dgCart.Columns(24).Visible = False
        dgCart.Columns(25).Visible = False
        dgCart.Columns(26).Visible = False
        dgCart.Columns(27).Visible = False
        dgCart.Columns(28).Visible = False
        'Load the New Order Data again
        populateRecentOrders()
        btnSelectTable.Select()
        ' Runs last, so its ticket result overrides the button visibility and btnAccount width set
        ' at the top of this method.
        getNextTicketID()
    End Sub
    ''' <summary>
    ''' Finds the lowest ticket number from 1 to 60 that has no open restaurant order named "TICKET:
    ''' n". It upper-cases the table name first, so a name such as "Ticket: 3" also counts as taken.
    ''' With tickets 1, 2 and 4 open, ticket 3 is chosen.
    ''' </summary>
    Sub getNextTicketID()

        'open orders
        Dim orderDAOImp As orderDAOImpl = New orderDAOImpl()
        Dim openOrdersDTO As List(Of openOrders) = New List(Of openOrders)
        Dim nextTicketID As Integer
        Dim found As Integer
        openOrdersDTO = orderDAOImp.getOpenRestaurantOrders()
        nextTicketID = 0
        found = 0
        For i As Integer = 1 To 60
            ' found is reset for each candidate number, and the inner loop stops at the first open
            ' order holding that number.
            found = 0
            For a As Integer = 0 To openOrdersDTO.Count - 1
                If UCase(openOrdersDTO.Item(a).TableNameProperty) = "TICKET: " & i Then
                    found = 1
                    Exit For
                End If
            Next
            If found = 0 Then
                nextTicketID = i
                Exit For
            End If
        Next

        ' nextTicketID is still 0 only when all 60 numbers are taken. In that case no ticket is
        ' set, and the Cash, EFTPOS, Account and Delivery buttons are all hidden.
        If nextTicketID = 0 Then
            CarWashIDNumber = 0
            btnSelectTable.Text = "PLEASE SELECT"
            'Sign the Order Cash or Account Buttons Invisible
            btnCash.Visible = False
            btnEftpos.Visible = False
            btnAccount.Visible = False
            btnAccount.Width = 76
            btnDelivery.Visible = False
        Else
            CarWashIDNumber = nextTicketID
            btnSelectTable.Text = "TICKET: " & nextTicketID
            'Sign the Order Cash or Account Buttons to Visible
            btnCash.Visible = True
            btnEftpos.Visible = True
            btnAccount.Visible = True
            btnAccount.Width = 76
            btnDelivery.Visible = True
        End If
    End Sub
    ''' <summary>
    ''' Clears barcodeFlag and acts on barcodeData; an empty barcodeData does nothing more. Text
    ''' containing CARWASH opens the search in pay-order mode. Otherwise, a barcode that
    ''' checkBarcode counts above 0 opens the search in add-to-cart mode. Anything else is tried as
    ''' a loyalty card number through selectCustomer, and the method returns without showing a
    ''' dialog.
    ''' </summary>
    Sub enterKeyPressed()
        barcodeFlag = 0 'Make Flag 0, because an Enter Key Was Pressed
        If barcodeData <> "" Then
            frmSearch.t_search.Text = barcodeData
            If barcodeData.Contains("CARWASH") Then
                'Check that the BarCode has the format CARWASHXXXXNNNN where XXXX is the Customer ID
                'and NNNN is the Unique Order ID. So get the Unique Order ID and fetch the Order for that
                'Order ID and do a Click & Pay for the items in the Order.
                frmSearch.t_search.Text = barcodeData.Substring(7, barcodeData.Length - 7)
                frmSearch.isBarcode = 1
                frmSearch.isPayOrder = 1


            Else
                'Check if the Barcode is a registered product in our LineItem Database. If Yes - Open Up the
                'Product Search with the Product to add it to the Cart.
                Dim productDAO As ProductDAOImpl = New ProductDAOImpl()
                If productDAO.checkBarcode(barcodeData) > 0 Then
                    frmSearch.t_search.Text = barcodeData
                    frmSearch.isProduct = 1
                    frmSearch.addCart = 1
                    frmSearch.isBarcode = 1
                Else
                    'Get the customer with the ScannedBarCode and set as the Customer.
                    selectCustomer(barcodeData)
                    Exit Sub
                End If

            End If
            ' isBarcode is set on all paths that reach the dialog, including the CARWASH one.
            frmSearch.isBarcode = 1
            frmSearch.ShowDialog()
            ' A ProductID above 0 left on frmMaintainProduts after the search opens that form. It
            ' is shown again for as long as its addNew flag stays 1.
            If frmMaintainProduts.ProductID > 0 Then
                frmMaintainProduts.ShowDialog()
                Do While frmMaintainProduts.addNew = 1
                    'show the Add product again because it wasn't added
                    frmMaintainProduts.ShowDialog()
                Loop
            End If
        End If
    End Sub
    ''' <summary>
    ''' Puts a picture on a button, scaled so its longer side is 55 pixels with the aspect ratio
    ''' kept; pictures whose longer side is under 55 keep their own size. When
    ''' Common.Constants.isServer is 1, the sample image is used and no file is read. The text
    ''' "sampleProduct" selects the built-in sample, a blank path selects noPict, and any exception
    ''' while loading or drawing also falls back to noPict.
    ''' </summary>
    Sub resizePictureMain(ByVal picturePath As String, ByVal theButton As Button)
        Dim size As Integer = 0
        size = 55
        If (Common.Constants.isServer = 1) Then
            theButton.Image = My.Resources.sampleProduct
        Else
            Try
                If (picturePath = "sampleProduct") Then
                    theButton.Image = My.Resources.sampleProduct
                    Exit Sub
                End If
                If (Trim(picturePath) = "") Then
                    theButton.Image = My.Resources.noPict
                    Exit Sub
                End If
                Dim newB As Bitmap
                Dim oldB As Bitmap
                Dim f As Single = 0
                Dim resH As Integer = 0
                Dim resW As Integer = 0
                oldB = New Bitmap(picturePath)
                ' Example: a 200 x 120 picture is wider than tall, so f = 55 / 200 = 0.275 and it
                ' becomes 55 x 33. A square picture takes the height branch and gets the same
                ' scale.
                If (oldB.Width > oldB.Height) Then
                    If (oldB.Width < size) Then
                        resH = oldB.Height
                        resW = oldB.Width
                    Else
                        f = size / oldB.Width
                        resH = CInt(oldB.Height * f)
                        resW = CInt(oldB.Width * f)
                    End If
                Else
                    If (oldB.Height < size) Then
                        resH = oldB.Height
                        resW = oldB.Width
                    Else
                        f = size / oldB.Height
                        resH = CInt(oldB.Height * f)
                        resW = CInt(oldB.Width * f)
                    End If
                End If
                newB = New Bitmap(resW, resH)
                Dim g As Graphics = Graphics.FromImage(newB)
                ' The picture is drawn one pixel wider and taller than newB, and the part that
                ' falls outside the bitmap is clipped.
                g.DrawImage(oldB, 0, 0, newB.Width + 1, newB.Height + 1)
                theButton.Image = newB
            Catch ex As Exception
                theButton.Image = My.Resources.noPict
            End Try

        End If
    End Sub
    ''' <summary>
    ''' Performs no resizing. It returns the file loaded at full size, Nothing for a blank path, the
    ''' sample resource for "sampleProduct", and the blank 30 x 30 bitmap created above if loading
    ''' the file throws.
    ''' </summary>
    Function resizePicture(ByVal picturePath As String) As Bitmap
        Dim theBitMap As Bitmap = New Bitmap(30, 30)
        Dim theNewBitMap As Bitmap
        Try
            If (Trim(picturePath) = "") Then
                Return Nothing
            End If
            If (picturePath = "sampleProduct") Then
                theBitMap = My.Resources.sampleProduct
                Return theBitMap
            End If
            theNewBitMap = New Bitmap(picturePath)
            theBitMap = theNewBitMap
        Catch ex As Exception
        End Try
        Return theBitMap
    End Function
    ''' <summary>
    ''' Looks up customers by loyalty card number and, if any match, makes the first one the current
    ''' customer. Its company becomes the display name, its first name and surname are joined with a
    ''' space, and the two postal lines are built by joining fields with spaces. The Account button
    ''' follows the customer's account flag, which must equal 1 to show it. When nothing matches,
    ''' none of the current customer fields change.
    ''' </summary>
    Sub selectCustomer(ByVal loyaltyCardNo As String)
        Dim customerDAOMpl As CustomerDAOImpl = New CustomerDAOImpl()
        Dim customerList As New List(Of customerDTO)
        customerList = customerDAOMpl.getCustomerByLoyaltyCardNo(loyaltyCardNo)
        If customerList.Count > 0 Then
            customerID = customerList.Item(0).t_customerIDProperty
            customerName = customerList.Item(0).t_companyProperty
            btnMyCustomer.Text = customerList.Item(0).t_companyProperty
            customerActualName = customerList.Item(0).t_nameProperty & " " & customerList.Item(0).t_surnameProperty
            deliveryAdd1 = customerList.Item(0).t_add1_1Property
            postalAdd2 = customerList.Item(0).t_add2Property & " " & customerList.Item(0).t_add3Property
            postalAdd3 = customerList.Item(0).t_cityProperty & " " & customerList.Item(0).t_postcodeProperty & " " & customerList.Item(0).t_regionProperty & " " & customerList.Item(0).t_countryProperty
            If customerList.Item(0).t_accountProperty = 1 Then ' This is if the Customer has an Account
                btnAccount.Visible = True
            Else
                btnAccount.Visible = False
            End If
            lnkCustomerStatement.Visible = True
            ' populateDatagridBG runs only when a customer was found.
            populateDatagridBG()
        End If

    End Sub

    ''' <summary>
    ''' As in every handler in this file, while barcodeFlag is 1 the click only calls
    ''' enterKeyPressed and the button's own action is skipped.
    ''' </summary>
    Private Sub btnAddDiscount_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddDiscount.Click
        If barcodeFlag = 1 Then
            enterKeyPressed()
        Else
            ' The dialog receives the current orderTotal before it is shown.
            frmDiscountOrder.orderTotal = orderTotal
            frmDiscountOrder.ShowDialog()
            ' A discount is stored as a negative and a raise ("+") as a positive, and they add up: two
            ' $5.00 discounts give orderDiscountExtra = -10.
            If frmDiscountOrder.theAmount <> 0 Then
                orderDiscountExtra = orderDiscountExtra + (frmDiscountOrder.theAmount * -1)
                Call populateDatagridBG()
            End If

        End If
    End Sub

    ''' <summary>
    ''' Refuses payment, through frmError with its Cancel button hidden, when the cart is empty or
    ''' no ticket is selected. When nothing is typed and no cash or account payment exists, the
    ''' whole orderTotal becomes the EFTPOS amount. addCashAccountEftpos then decides whether the
    ''' order is fully paid.
    ''' </summary>
    Private Sub btnEftpos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEftpos.Click
        If barcodeFlag = 1 Then
            enterKeyPressed()
        Else
            Dim errormessage As String = ""
            Dim errorcounter As Integer = 0
            'Check if the Cart has items.
            If cartDTO.Count <= 0 Then
                errorcounter += 1
                errormessage += vbCrLf & errorcounter & " - Added at least 1 Item to your Cart."
            End If
            If errorcounter > 0 Then
                frmError.btnCancel.Visible = False
                frmError.lblError.Text = "Please make sure that you have:" & vbCrLf & errormessage
                frmError.ShowDialog()
                Exit Sub
            End If
            If CarWashIDNumber = 0 Then
                frmError.btnCancel.Visible = False
                frmError.lblError.Text = "Please Select a Ticket ID!"
                frmError.ShowDialog()
                Exit Sub
            End If

            'fix for eftpos when no numbers entered eftpos should put total into eft box.

            If totalCash = 0.0 And totalAccount = 0.0 And AmountEntered = 0.0 Then
                ' The default is the full orderTotal, not the amount still owed. The three lines
                ' below repeat makeDouble so the boxes show this amount and its rounded change.
                AmountEntered = orderTotal
                Dim delta As Double

                delta = CDbl(orderTotal) - CDbl(totalEftpos + totalCash + totalAccount)
                txtAmountEntered.Text = CDbl(AmountEntered).ToString("c", New CultureInfo("en-AU", False))
                txtChange.Text = removeDecimalDigit((CDbl(AmountEntered) - CDbl(delta)).ToString("c", New CultureInfo("en-AU", False)), CDbl(AmountEntered) - CDbl(delta))
            End If

            paymentButtonClicked = "Eftpos"
            ' totalEftpos is assigned, not added to, so a second EFTPOS press replaces the earlier
            ' EFTPOS amount.
            totalEftpos = AmountEntered
            addCashAccountEftpos()
        End If

    End Sub

    ''' <summary>
    ''' Applies the same cart and ticket checks as btnEftpos_Click before recording cash.
    ''' </summary>
    Private Sub btnCash_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCash.Click
        If barcodeFlag = 1 Then
            enterKeyPressed()
        Else
            Dim errormessage As String = ""
            Dim errorcounter As Integer = 0
            'Check if the Cart has items.
            If cartDTO.Count <= 0 Then
                errorcounter += 1
                errormessage += vbCrLf & errorcounter & " - Added at least 1 Item to your Cart."
            End If
            If errorcounter > 0 Then
                frmError.btnCancel.Visible = False
                frmError.lblError.Text = "Please make sure that you have:" & vbCrLf & errormessage
                frmError.ShowDialog()
                Exit Sub
            End If
            If CarWashIDNumber = 0 Then
                frmError.btnCancel.Visible = False
                frmError.lblError.Text = "Please Select a Ticket ID!"
                frmError.ShowDialog()
                Exit Sub
            End If

            paymentButtonClicked = "Cash"

            ' With no amount typed and no account or EFTPOS payment yet, the full orderTotal is
            ' recorded as cash. After a partial EFTPOS payment, the remainder must be typed in.
            If totalAccount = 0.0 And totalEftpos = 0.0 And AmountEntered = 0.0 Then
                AmountEntered = orderTotal
                Dim delta As Double

                delta = CDbl(orderTotal) - CDbl(totalEftpos + totalCash + totalAccount)
                txtAmountEntered.Text = CDbl(AmountEntered).ToString("c", New CultureInfo("en-AU", False))
                txtChange.Text = removeDecimalDigit((CDbl(AmountEntered) - CDbl(delta)).ToString("c", New CultureInfo("en-AU", False)), CDbl(AmountEntered) - CDbl(delta))
            End If

            ' Assigned, not added: a second Cash press replaces the earlier cash amount.
            totalCash = AmountEntered
            addCashAccountEftpos()
        End If
    End Sub

    ''' <summary>
    ''' Unlike Cash and EFTPOS, the cart is not checked for items before an Account payment.
    ''' </summary>
    Private Sub btnAccount_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAccount.Click
        If barcodeFlag = 1 Then
            enterKeyPressed()
        Else
            ' Like Cash and EFTPOS, a Pay Later sale needs a ticket; an account customer shows the
            ' button even when no ticket is chosen.
            If CarWashIDNumber = 0 Then
                frmError.btnCancel.Visible = False
                frmError.lblError.Text = "Please Select a Ticket ID!"
                frmError.ShowDialog()
                Exit Sub
            End If
            paymentButtonClicked = "Account"
            If totalCash = 0.0 And totalEftpos = 0.0 And AmountEntered = 0.0 Then
                AmountEntered = orderTotal
                Dim delta As Double

                delta = CDbl(orderTotal) - CDbl(totalEftpos + totalCash + totalAccount)
                txtAmountEntered.Text = CDbl(AmountEntered).ToString("c", New CultureInfo("en-AU", False))
                txtChange.Text = removeDecimalDigit((CDbl(AmountEntered) - CDbl(delta)).ToString("c", New CultureInfo("en-AU", False)), CDbl(AmountEntered) - CDbl(delta))
            End If
            totalAccount = AmountEntered
            addCashAccountEftpos()

        End If


    End Sub
    ''' <summary>
    ''' Compares the sum of the three payment totals with orderTotal. While it falls short, txtTotal
    ''' shows what is left, the amount box is zeroed, and the change box shows the shortfall as a
    ''' negative amount rounded to five cents. Example: a 50.00 total with 30.00 by EFTPOS shows
    ''' $20.00 left; typing 20 and pressing Cash brings the sum to 50, and createOrder runs.
    ''' </summary>
    Sub addCashAccountEftpos()
        If totalAccount + totalCash + totalEftpos < orderTotal Then
            'The order has not been paid or total.
            'do not do a checkout but give the amount that was asked 
            'for when you asked for the customer to pay by EFTPOS.
            makeDouble()
            txtTotal.Text = CDbl(orderTotal - (totalAccount + totalCash + totalEftpos)).ToString("c", New CultureInfo("en-AU", False))
            txtAmountEntered.Text = (0).ToString("c", New CultureInfo("en-AU", False))
            txtChange.Text = removeDecimalDigit(CDbl(totalAccount + totalCash + totalEftpos - orderTotal).ToString("c", New CultureInfo("en-AU", False)), CDbl(totalAccount + totalCash + totalEftpos - orderTotal))
            ' Resets the keypad text, amount and dot count so the next payment is typed from
            ' scratch.
            theLabel = ""
            AmountEntered = 0
            DotEntered = 0
        Else
            ' A sum equal to or above orderTotal ends the sale.
            createOrder()
        End If
    End Sub

    Private Sub btnClearSale_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearSale.Click
        If barcodeFlag = 1 Then
            enterKeyPressed()
        Else
            startNewOrder()
        End If
    End Sub
    Private Sub dgCart_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dgCart.DoubleClick
        If barcodeFlag = 1 Then
            enterKeyPressed()
        Else
            dgDoubleClick()
        End If
    End Sub

    ''' <summary>
    ''' Opens the search dialog in unprinted-orders mode by setting isUnprintedOrders to 1 first.
    ''' </summary>
    Private Sub lnkUnprintedOrders_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        If barcodeFlag = 1 Then
            enterKeyPressed()
        Else
            frmSearch.isUnprintedOrders = 1
            frmSearch.ShowDialog()
        End If
    End Sub

    Private Sub btnFloorMap_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFloorMap.Click
        If barcodeFlag = 1 Then
            enterKeyPressed()
        Else
            ' Opens the floor plan with doNotProcess set to 1. Unlike btnSelectTable_Click, it
            ' does not set selectOnly and does not read tableNumber back.
            floorPlan.doNotProcess = 1
            floorPlan.ShowDialog()
        End If
    End Sub
    ''' <summary>
    ''' Opens the floor plan with selectOnly set to 1, then reads tableNumber back as the ticket. A
    ''' value of 0 means no ticket and hides all four payment and delivery buttons; any other value
    ''' shows them. The button text uses "Ticket: " in mixed case, while getNextTicketID writes
    ''' "TICKET: ".
    ''' </summary>
    Private Sub btnSelectTable_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectTable.Click
        If barcodeFlag = 1 Then
            enterKeyPressed()
        Else
            floorPlan.selectOnly = 1
            floorPlan.ShowDialog()
            btnCash.Visible = False
            btnEftpos.Visible = False
            btnAccount.Visible = True
            btnAccount.Width = 76
            btnDelivery.Visible = False
            If floorPlan.tableNumber = 0 Then
                CarWashIDNumber = 0
                btnSelectTable.Text = "Select Ticket"
                'Sign the Order Cash or Account Buttons Invisible
                btnAccount.Visible = False
                btnDelivery.Visible = False
            Else
                CarWashIDNumber = floorPlan.tableNumber
                btnSelectTable.Text = "Ticket: " & floorPlan.tableNumber
                'Sign the Order Cash or Account Buttons to Visible
                btnCash.Visible = True
                btnEftpos.Visible = True
                btnAccount.Visible = True
                btnAccount.Width = 76
                btnDelivery.Visible = True
            End If

        End If
    End Sub
    ''' <summary>
    ''' Does nothing unless barcodeFlag is 1.
    ''' </summary>
    Private Sub dgCart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dgCart.Click
        If barcodeFlag = 1 Then
            enterKeyPressed()
        Else
        End If
    End Sub

    ''' <summary>
    ''' theLabel holds the keypad text and DotEntered counts dot presses. Only the first dot is
    ''' appended, and later ones are counted but ignored. A lone "." is not converted, so
    ''' AmountEntered keeps its previous value until a digit follows.
    ''' </summary>
    Private Sub btn_Dot_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Dot.Click
        If barcodeFlag = 1 Then
            enterKeyPressed()
        Else
            DotEntered = DotEntered + 1
            If DotEntered = 1 Then
                theLabel = theLabel + "."
                If theLabel <> "." Then
                    AmountEntered = CDbl(theLabel)
                End If
            End If
            makeDouble()
        End If
    End Sub
    ''' <summary>
    ''' Each digit is appended to theLabel and the whole text is converted again. For example,
    ''' pressing 1, 2, dot and 5 gives theLabel "12.5" and AmountEntered 12.5, after which
    ''' makeDouble refreshes the amount and change boxes.
    ''' </summary>
    Private Sub btn_0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_0.Click
        If barcodeFlag = 1 Then
            enterKeyPressed()
        Else
            theLabel = theLabel + "0"
            AmountEntered = CDbl(theLabel)
            makeDouble()
        End If

    End Sub
    Private Sub btn_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_1.Click
        If barcodeFlag = 1 Then
            enterKeyPressed()
        Else
            theLabel = theLabel + "1"
            AmountEntered = CDbl(theLabel)
            makeDouble()
        End If

    End Sub
    Private Sub btn_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_2.Click
        If barcodeFlag = 1 Then
            enterKeyPressed()
        Else
            theLabel = theLabel + "2"
            AmountEntered = CDbl(theLabel)
            makeDouble()
        End If

    End Sub
    Private Sub btn_3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_3.Click
        If barcodeFlag = 1 Then
            enterKeyPressed()
        Else
            theLabel = theLabel + "3"
            AmountEntered = CDbl(theLabel)
            makeDouble()
        End If

    End Sub
    Private Sub btn_4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_4.Click
        If barcodeFlag = 1 Then
            enterKeyPressed()
        Else
            theLabel = theLabel + "4"
            AmountEntered = CDbl(theLabel)
            makeDouble()
        End If

    End Sub
    Private Sub btn_5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_5.Click
        If barcodeFlag = 1 Then
            enterKeyPressed()
        Else
            theLabel = theLabel + "5"
            AmountEntered = CDbl(theLabel)
            makeDouble()
        End If

    End Sub
    Private Sub btn_6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_6.Click
        If barcodeFlag = 1 Then
            enterKeyPressed()
        Else
            theLabel = theLabel + "6"
            AmountEntered = CDbl(theLabel)
            makeDouble()
        End If

    End Sub
    Private Sub btn_7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_7.Click
        If barcodeFlag = 1 Then
            enterKeyPressed()
        Else
            theLabel = theLabel + "7"
            AmountEntered = CDbl(theLabel)
            makeDouble()
        End If

    End Sub
    Private Sub btn_8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_8.Click
        If barcodeFlag = 1 Then
            enterKeyPressed()
        Else
            theLabel = theLabel + "8"
            AmountEntered = CDbl(theLabel)
            makeDouble()
        End If

    End Sub
    ''' <summary>
    ''' The number of digits after the dot is not limited here. The boxes show the amount formatted
    ''' to two decimal places, while AmountEntered keeps the full typed value.
    ''' </summary>
    Private Sub btn_9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_9.Click
        If barcodeFlag = 1 Then
            enterKeyPressed()
        Else
            theLabel = theLabel + "9"
            AmountEntered = CDbl(theLabel)
            makeDouble()
        End If

    End Sub

End Class
