' Holds part of the main till form: it rebuilds the on-screen cart and its running totals from the
' shared cartDTO list, saves the cart as an order with its payments and stock changes, and handles
' a few start-up and exit checks. populateDatagridBG sets the form-level fields orderTotal,
' orderGST, orderDiscount and loyaltyDiscount. createOrder later reads orderTotal, orderGST and
' loyaltyDiscount. So populateDatagridBG must run after each cart change and before an order is
' saved. orderDiscountExtra is shared by both and holds extra discount as a negative amount.
' createOrder folds the loyalty discount into it, and adds it back on every failure path it
' reports.
Imports System
Imports System.Globalization
Imports System.Object
Imports calvaDex.Common.mainFunctions
Imports calvaDex.Common.DateTimeFunctions
Imports calvaDex.Common.ProductFunctions
Imports calvaDex.Common.CreateUsefulFiles
Imports calvaDex.DAO.renroViaForCarWash.renroViaDAOImpl
Imports calvaDex.Common.doPrint
Imports calvaDex.Common.Constants
Imports calvaDex.DAO.Customer
Imports calvaDex.DAO.Printer
Imports calvaDex.DTO.Printing
Imports Microsoft.VisualBasic.Interaction

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds the grid rows and every order total from scratch. Each cart line is copied into a
    ''' display DTO with currency-formatted strings and a bitmap of its picture. Prices, tax,
    ''' discount and GST are summed, the customer's loyalty percentage is applied, and the grid's
    ''' layout and row colours are then set.
    ''' </summary>
    Sub populateDatagridBG()
        Dim i, y As Integer

        ' Display copies go into this separate list, so the formatted strings and images never
        ' touch the cartDTO entries that createOrder saves.
        Dim cartDTOtemp As New List(Of calvaDex.DTO.Product.cartDTO)
        Dim productDAO As DAO.Product.ProductDAOImpl = New DAO.Product.ProductDAOImpl()

        ' The totals are reset here because the loop below adds to them. Without the reset, each
        ' call would count the whole cart again.
        orderDiscount = 0
        orderTotal = 0
        orderGST = 0
        orderTotalAfterDiscount = 0

        ' A product ID above zero marks a stocked product. Any other ID is a money or coin line,
        ' which gets a fixed image and a zero list price.
        For i = 0 To cartDTO.Count - 1
            Dim originalPrice As Double
            If cartDTO(i).t_productIDProperty > 0 Then
                Try
                    Dim cartDTOTemp2 As New calvaDex.DTO.Product.cartDTO
                    Dim barcode As Image
                    ' A line with a picture path is resized from that path. Otherwise the built-in
                    ' no-picture image is used.
                    If Not (cartDTO(i).t_pictureProperty = "") Then
                        barcode = resizePicture(cartDTO(i).t_pictureProperty)
                    Else
                        If (cartDTO(i).t_pictureProperty = "sampleProduct") Then
                            barcode = My.Resources.sampleProduct
                        Else
                            barcode = My.Resources.noPict
                        End If
                    End If

                    ' The image is stored as BMP bytes so the grid can show it from
                    ' BarcodeByteProperty.
                    Dim BM As New System.IO.MemoryStream()
                    barcode.Save(BM, System.Drawing.Imaging.ImageFormat.Bmp)
                    Dim bytes() As Byte = BM.ToArray

                    cartDTOTemp2.BarcodeByteProperty = bytes


                    ' The current list price is fetched from the database for each line. It is the
                    ' baseline against which the selling price is measured as a discount.
                    originalPrice = productDAO.getProductPrice(cartDTO(i).t_productIDProperty)

                    cartDTOTemp2.t_indexProperty = i + 1
                    cartDTOTemp2.t_barcodeProperty = cartDTO(i).t_barcodeProperty
                    cartDTOTemp2.t_line1Property = cartDTO(i).t_line1Property
                    cartDTOTemp2.t_line2Property = cartDTO(i).t_line2Property
                    cartDTOTemp2.t_productIDProperty = cartDTO(i).t_productIDProperty
                    cartDTOTemp2.t_productProperty = cartDTO(i).t_productProperty
                    cartDTOTemp2.t_pictureProperty = cartDTO(i).t_pictureProperty
                    cartDTOTemp2.t_categoryProperty = cartDTO(i).t_categoryProperty

                    ' The quantity is copied into the string property the grid displays. The
                    ' numeric quantity stays in cartDTO for the sums below.
                    cartDTOTemp2.t_qtyStringProperty = cartDTO(i).t_qtyProperty
                    cartDTOTemp2.t_sellingPriceStringProperty = String.Format("{0:C}", cartDTO(i).t_sellingPriceProperty)
                    cartDTOTemp2.t_taxProperty = CStr(CDbl(cartDTO(i).t_taxProperty)) & " %"
                    cartDTOTemp2.t_totalStringProperty = String.Format("{0:C}", cartDTO(i).t_totalProperty)

                    cartDTOTemp2.t_ignoreStockProperty = cartDTO(i).t_ignoreStockProperty


                    cartDTOTemp2.t_taxProperty = cartDTO(i).t_taxProperty
                    cartDTOtemp.Add(cartDTOTemp2)


                    ' orderTotalAfterDiscount always equals orderTotal at this point, because
                    ' discounts are applied only after the loop.
                    orderTotal = orderTotal + cartDTO(i).t_totalProperty
                    orderTotalAfterDiscount = orderTotal

                    'Calculate Discount
                    If cartDTOTemp2.t_categoryProperty <> "RESERVEDSYSPOSID" Then
                        ' Line discount is the price difference times the quantity, so a markdown
                        ' gives a negative value. For example, a list price of 5, a selling price
                        ' of 4 and a quantity of 2 add -2. Lines in the reserved category are
                        ' skipped.
                        orderDiscount = orderDiscount + ((cartDTO(i).t_sellingPriceProperty - originalPrice) * cartDTO(i).t_qtyProperty)
                    End If

                    'Calculate GST
                    Dim GST As New Double

                    ' Selling prices include tax, so the GST part is the price minus the price
                    ' before tax. For example, 11 at 10% gives 11 - 11/1.1 = 1 per unit, which is
                    ' then multiplied by the quantity.
                    GST = cartDTO(i).t_sellingPriceProperty - (cartDTO(i).t_sellingPriceProperty / (1 + (cartDTO(i).t_taxProperty / 100)))
                    orderGST = orderGST + (GST * cartDTO(i).t_qtyProperty)

                Catch ex As Exception
                    ' A failing line is reported and skipped, and the loop goes on with the next
                    ' line. If the failure comes before the Add, that line is missing from both
                    ' the grid and the totals.
                    MsgBox("An error while adding to cart" & Chr(13) & Chr(10) & "Message: " & ex.Message, MsgBoxStyle.OkOnly, Nothing)
                End Try
            Else
                'Item is money, coin etc.
                Dim cartDTOTemp2 As New calvaDex.DTO.Product.cartDTO
                Dim barcode As Image

                ' Money and coin lines always show the no-picture image, because they have no
                ' product record.
                barcode = My.Resources.noPict

                Dim BM As New System.IO.MemoryStream()
                barcode.Save(BM, System.Drawing.Imaging.ImageFormat.Bmp)
                Dim bytes() As Byte = BM.ToArray

                cartDTOTemp2.BarcodeByteProperty = bytes


                ' A zero list price means that, when the discount rule below applies, the whole
                ' selling price times the quantity goes into orderDiscount.
                originalPrice = 0

                cartDTOTemp2.t_indexProperty = i + 1
                cartDTOTemp2.t_barcodeProperty = cartDTO(i).t_barcodeProperty
                cartDTOTemp2.t_line1Property = cartDTO(i).t_line1Property
                cartDTOTemp2.t_line2Property = cartDTO(i).t_line2Property
                cartDTOTemp2.t_productIDProperty = cartDTO(i).t_productIDProperty
                cartDTOTemp2.t_productProperty = cartDTO(i).t_productProperty
                cartDTOTemp2.t_pictureProperty = cartDTO(i).t_pictureProperty

                cartDTOTemp2.t_qtyStringProperty = cartDTO(i).t_qtyProperty
                cartDTOTemp2.t_sellingPriceStringProperty = String.Format("{0:C}", cartDTO(i).t_sellingPriceProperty)
                cartDTOTemp2.t_taxProperty = CStr(CDbl(cartDTO(i).t_taxProperty)) & " %"
                cartDTOTemp2.t_totalStringProperty = String.Format("{0:C}", cartDTO(i).t_totalProperty)
                cartDTOTemp2.t_ignoreStockProperty = cartDTO(i).t_ignoreStockProperty

                cartDTOTemp2.t_taxProperty = cartDTO(i).t_taxProperty
                cartDTOtemp.Add(cartDTOTemp2)

                orderTotal = orderTotal + cartDTO(i).t_totalProperty
                orderTotalAfterDiscount = orderTotal

                'Calculate Discount
                If cartDTOTemp2.t_categoryProperty <> "RESERVEDSYSPOSID" Then
                    orderDiscount = orderDiscount + ((cartDTO(i).t_sellingPriceProperty - originalPrice) * cartDTO(i).t_qtyProperty)
                End If

                'Calculate GST
                Dim GST As New Double

                GST = cartDTO(i).t_sellingPriceProperty - (cartDTO(i).t_sellingPriceProperty / (1 + (cartDTO(i).t_taxProperty / 100)))
                orderGST = orderGST + (GST * cartDTO(i).t_qtyProperty)
            End If
        Next

        'If there is a customer selected check and use it's discount.
        loyaltyDiscount = 0
        Dim discountPercent As Double = 0
        ' Customer IDs 1000 and 1001, and IDs of zero or below, get no loyalty discount. Every
        ' other customer's stored percentage is turned into a fraction.
        If customerID > 0 And customerID <> 1000 And customerID <> 1001 Then
            Dim cus As CustomerDAOImpl = New CustomerDAOImpl()
            discountPercent = cus.getCustomerDiscount(customerID) / 100
        End If

        ' The loyalty discount is taken from the cart total before extra discounts. For example, a
        ' total of 50 with a 10% customer discount gives 5.
        loyaltyDiscount = orderTotal * discountPercent

        ' orderDiscountExtra is negative for a discount, so adding it lowers the total. For
        ' example, 50 + (-3 - 5) = 42.
        orderTotal = orderTotal + (orderDiscountExtra - loyaltyDiscount)

        ' The shown discount combines line markdowns, the extra discount and the loyalty discount,
        ' formatted as Australian currency.
        txtDiscount.Text = (orderDiscount + orderDiscountExtra - loyaltyDiscount).ToString("c", New Globalization.CultureInfo("en-AU", False))

        ' The order-level reduction is turned into a positive amount here. For example, an extra
        ' discount stored as -3 plus a loyalty discount of 5 gives 8.
        Dim discount As Double = (orderDiscountExtra * -1) + loyaltyDiscount 'for gst purposes only (loyalty reduce gst)

        ' The GST share of the order-level reduction is removed at a fixed 10% rate. For example,
        ' a reduction of 11 lowers orderGST by 11 - 11/1.1 = 1.
        orderGST = orderGST - (discount - (discount / 1.1))

        txtTotal.Text = orderTotal.ToString("c", New Globalization.CultureInfo("en-AU", False))

        makeDouble()

        'Re-Sort datagrid
        cartDTOtemp.Sort(New sortCartItems("t_indexProperty"))

        ' hasData and scroll are flags of 0 or 1 that pick the column layout below.
        Dim hasData As Integer = 0
        Dim scroll As Integer = 0
        ' An empty list is still bound when the cart is empty, so the grid clears its old rows.
        If cartDTO.Count > 0 Then
            hasData = 1
            dgCart.DataSource = cartDTOtemp
        Else
            Dim cartDTOEmpty As New List(Of calvaDex.DTO.Product.cartDTO)
            dgCart.DataSource = cartDTOEmpty
        End If

        ' With more than eight lines, the scroll flag makes column 6 narrower (53 instead of 70).
        If cartDTO.Count > 8 Then
            scroll = 1
        End If

        ' Line wrapping in column 1 lets long product names use several lines instead of being cut
        ' off.
        dgCart.Columns(1).DefaultCellStyle.WrapMode = DataGridViewTriState.True

        If hasData = 1 Then
            dgCart.Columns(1).Width = "179"
            dgCart.Columns(5).Width = "29"

            If scroll = 1 Then
                dgCart.Columns(6).Width = "53"
            Else
                dgCart.Columns(6).Width = "70"
            End If

            ' Only columns 1, 5 and 6 stay visible. Every other bound column from 0 to 28 is
            ' hidden.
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
            lblCartEmpty.Visible = False

        Else
            ' With no lines, the empty-cart label is shown and focus moves to the select-table
            ' button.
            lblCartEmpty.Text = "Cart is Empty!"
            lblCartEmpty.Visible = True
            btnSelectTable.Focus()
        End If

        ' Rows alternate between white and Gainsboro, starting with white. The variable y holds
        ' the colour of the next row and flips after each row.
        If dgCart.ColumnCount <> 0 Then
            For Each row As DataGridViewRow In dgCart.Rows
                If y = 0 Then
                    For Each cell As DataGridViewCell In row.Cells
                        cell.Style.BackColor = ColorTranslator.FromHtml("#ffffff")
                        y = 0
                    Next
                Else
                    For Each cell As DataGridViewCell In row.Cells
                        cell.Style.BackColor = Color.Gainsboro
                        y = 1
                    Next
                End If
                If y = 0 Then
                    y = 1
                Else
                    y = 0
                End If
            Next
        End If

        ' The last row, which is the most recently added line, is selected so the edit button acts
        ' on it.
        If cartDTO.Count > 0 Then
            dgCart.Rows(0).Selected = False
            dgCart.Rows(cartDTO.Count - 1).Selected = True
            btnEditItem.Visible = True
        Else
            btnEditItem.Visible = False
        End If

    End Sub
    ''' <summary>
    ''' Saves the current cart as an order, its item lines, payments and stock changes, in that
    ''' order. It then prints a receipt, shows the change dialog and starts a new order. Each
    ''' failure shows a message and undoes the loyalty fold-in on orderDiscountExtra before leaving.
    ''' </summary>
    Sub createOrder()
        Dim isFinalized As Integer
        Dim result2 As Integer

        Dim orderID As Integer

        Dim cal_procName As String
        Dim i As Integer
        Dim emptyCart, i_tmp As Integer

        Try


            ' The car wash ticket number becomes the order note printed on the small receipt.
            t_notes = "TICKET: " & CarWashIDNumber

            'First Check if Cart contains at least 1 item
            emptyCart = 0
            ' The six marker strings are instruction lines, not sale items. The cart counts as
            ' empty unless at least one line is something else.
            For i_tmp = 0 To cartDTO.Count - 1
                If cartDTO(i_tmp).t_productProperty <> "******************************" And cartDTO(i_tmp).t_productProperty <> "****** Hold Beverages ******" And cartDTO(i_tmp).t_productProperty <> "****** Hold Kitchen ******" And cartDTO(i_tmp).t_productProperty <> "**** Ignore Beverages ****" And cartDTO(i_tmp).t_productProperty <> "**** Ignore Kitchen ****" And cartDTO(i_tmp).t_productProperty <> "****** Hurry Please ******" Then
                    emptyCart = 1
                    Exit For
                End If
            Next
            If emptyCart = 0 Then
                frmError.btnCancel.Visible = False
                frmError.lblError.Text = "Please make sure that you have added at least 1 Item to your Cart"
                frmError.ShowDialog()

                Exit Sub
            End If


            ' The loyalty discount is folded into orderDiscountExtra as a further negative amount,
            ' so one discount figure is stored. The failure paths below add it back so the next
            ' recalculation does not count it twice.
            orderDiscountExtra = orderDiscountExtra + (loyaltyDiscount * -1)
            'CREATE ORDER:
            Dim order As New DTO.Order.orderDTO
            Dim orderItems As New List(Of DTO.Order.orderItemsDTO)
            order.t_customerProperty = customerName
            order.t_customerIDProperty = customerID
            order.t_dateProperty = Now()
            ' The sign is flipped so the order record stores the discount as a positive amount.
            order.t_discountProperty = orderDiscountExtra * -1
            order.t_gstProperty = orderGST
            order.t_orderNotesProperty = t_notes 'This is what appears on Small Reciept
            order.t_orderTotalProperty = orderTotal
            order.t_staffProperty = frmNumpad.theStaffID
            order.t_staffStringProperty = frmNumpad.theStaffName

            ' The amount given is the sum of the three tenders. Change is taken from the text box,
            ' converted implicitly.
            order.t_givenProperty = totalEftpos + totalCash + totalAccount
            order.t_changeProperty = txtChange.Text

            ' For customer IDs 1000 and 1001 the display name is used. Other customers use their
            ' real name.
            If customerID = 1000 Or customerID = 1001 Then
                order.t_soldTo1Property = customerName
            Else
                order.t_soldTo1Property = customerActualName
            End If

            order.t_soldTo2Property = postalAdd2
            order.t_soldTo3Property = postalAdd3
            order.t_deliveredTo1Property = deliveryAdd1
            order.t_deliveredTo2Property = ""
            order.t_deliveredTo3Property = ""
            order.NumberOfPeopleProperty = numberOfPeople

            Dim orderDAO As New DAO.Order.orderDAOImpl()
            Dim payment As New DTO.Order.paymentDTO

            result2 = 1
            orderID = 0
            ' createOrder returns the new order ID, and 0 means the order header was not saved.
            ' The last-processed fields are set before this check, so they can also hold 0.
            orderID = orderDAO.createOrder(order)

            lastProcessedOrderID = orderID 'This is to remember the ID of the order (for reprinting feature)
            lastProcessedOrderTotal = orderTotal

            If orderID = 0 Then
                MsgBox("CRITICAL ERROR. Order was partially entered (1)")
                orderDiscountExtra = orderDiscountExtra + loyaltyDiscount
                Exit Sub
            End If

            Dim orderItemsTemp As New List(Of DTO.Order.orderItemsDTO)
            ' Two lists are built in the loop. orderItems skips the marker lines. orderItemsTemp
            ' keeps every cart line and is written as a backup.
            For i = 0 To cartDTO.Count - 1   'passing the query in list to DAO which will hit database and insert it.
                Dim orderItemProperty As New DTO.Order.orderItemsDTO
                Dim productDAO As New DAO.Product.ProductDAOImpl

                If cartDTO(i).t_productProperty <> "******************************" And cartDTO(i).t_productProperty <> "****** Hold Beverages ******" And cartDTO(i).t_productProperty <> "****** Hold Kitchen ******" And cartDTO(i).t_productProperty <> "**** Ignore Beverages ****" And cartDTO(i).t_productProperty <> "**** Ignore Kitchen ****" And cartDTO(i).t_productProperty <> "****** Hurry Please ******" Then
                    orderItemProperty.t_orderIDProperty = orderID
                    orderItemProperty.t_productIDProperty = cartDTO(i).t_productIDProperty
                    orderItemProperty.t_dscaProperty = cartDTO(i).t_productProperty
                    ' The stored amount is the price before tax times the quantity. For example, a
                    ' price of 11 at 10% tax with a quantity of 2 gives 20.
                    orderItemProperty.t_amtaProperty = (cartDTO(i).t_sellingPriceProperty) / (1 + (cartDTO(i).t_taxProperty / 100)) * cartDTO(i).t_qtyProperty
                    orderItemProperty.t_coprProperty = productDAO.getProductCost(cartDTO(i).t_productIDProperty)
                    orderItemProperty.t_qanaProperty = cartDTO(i).t_qtyProperty
                    orderItemProperty.t_taxProperty = cartDTO(i).t_taxProperty

                    orderItems.Add(orderItemProperty)
                End If

                Dim orderItemPropertyTemp As New DTO.Order.orderItemsDTO
                orderItemPropertyTemp.t_orderIDProperty = orderID
                orderItemPropertyTemp.t_productIDProperty = cartDTO(i).t_productIDProperty
                orderItemPropertyTemp.t_dscaProperty = cartDTO(i).t_productProperty
                orderItemPropertyTemp.t_amtaProperty = (cartDTO(i).t_sellingPriceProperty) / (1 + (cartDTO(i).t_taxProperty / 100)) * cartDTO(i).t_qtyProperty
                orderItemPropertyTemp.t_coprProperty = productDAO.getProductCost(cartDTO(i).t_productIDProperty)
                orderItemPropertyTemp.t_qanaProperty = cartDTO(i).t_qtyProperty
                orderItemPropertyTemp.t_taxProperty = cartDTO(i).t_taxProperty

                orderItemsTemp.Add(orderItemPropertyTemp)
            Next

            'This is a backup of Order Items details
            orderDAO.createOrderItemsTemp(orderItemsTemp)

            ' A result of 0 means the item lines failed. The order header already exists, so the
            ' order is left partly saved.
            result2 = orderDAO.createOrderItems(orderItems)
            If result2 = 0 Then
                MsgBox("CRITICAL ERROR. Order was partially entered (2)")
                orderDiscountExtra = orderDiscountExtra + loyaltyDiscount
                Exit Sub
            End If
            '------------------------------------
            'Add Payment (can be Eftpos and Cash at the same time).
            '------------------------------------
            If totalCash <> 0 Then
                'Insert Cash Payment
                payment.t_orderIDProperty = orderID
                payment.t_datePaidProperty = Now()
                payment.t_paymentMethodProperty = "Cash"
                ' The change is taken off the cash tender so only the kept amount is recorded. For
                ' example, 50 given with 7.50 change records 42.50.
                payment.paidProperty = totalCash - txtChange.Text
                If orderDAO.addPayment(payment) = 0 Then result2 = 0
            End If

            If totalEftpos <> 0 Then
                'Insert Eftpos Payment
                payment.t_orderIDProperty = orderID
                payment.t_datePaidProperty = Now()
                payment.t_paymentMethodProperty = "Eftpos"
                ' Eftpos absorbs the change only when it is the only tender. With cash or account
                ' also used, the change was already taken from cash.
                If totalCash = 0 And totalAccount = 0 Then
                    payment.paidProperty = totalEftpos - txtChange.Text
                Else
                    payment.paidProperty = totalEftpos
                End If
                If orderDAO.addPayment(payment) = 0 Then result2 = 0
            End If

            ' The account payment depends on which payment button was pressed, not on totalAccount
            ' being non-zero. The same payment object is reused, and each block overwrites its
            ' fields.
            If paymentButtonClicked = "Account" Then
                'Insert Account Payment
                payment.t_orderIDProperty = orderID
                payment.t_datePaidProperty = Now()
                payment.t_paymentMethodProperty = "Account"
                payment.paidProperty = totalAccount
                If orderDAO.addPayment(payment) = 0 Then result2 = 0
            End If

            ' result2 is 0 when any addPayment call made has failed.
            If result2 = 0 Then
                MsgBox("CRITICAL ERROR. Order was successfully processed, but there was a problem adding payment. (3)")
            End If

            '------------------------------------
            'Update Stock (only if t_ignoreStock = 0)
            '------------------------------------
            cal_procName = ""
            ' Stock changes are gathered into one semicolon-separated batch of UPDATE statements.
            ' Lines marked to ignore stock and the marker lines are left out.
            result2 = 1
            For i = 0 To cartDTO.Count - 1
                If cartDTO(i).t_ignoreStockProperty = 0 Then
                    If cartDTO(i).t_productProperty <> "******************************" And cartDTO(i).t_productProperty <> "****** Hold Beverages ******" And cartDTO(i).t_productProperty <> "****** Hold Kitchen ******" And cartDTO(i).t_productProperty <> "**** Ignore Beverages ****" And cartDTO(i).t_productProperty <> "**** Ignore Kitchen ****" And cartDTO(i).t_productProperty <> "****** Hurry Please ******" Then
                        If cartDTO(i).t_qtyProperty < 0 Then
                            ' A negative quantity is a return, so stock goes up by its absolute
                            ' value. For example, a quantity of -2 adds 2.
                            cal_procName = cal_procName & "update products set t_stock = t_stock+" & cartDTO(i).t_qtyProperty * -1 & " where t_productID = " & cartDTO(i).t_productIDProperty & ";"
                        Else
                            cal_procName = cal_procName & "update products set t_stock = t_stock-" & cartDTO(i).t_qtyProperty & " where t_productID = " & cartDTO(i).t_productIDProperty & ";"
                        End If
                    End If
                End If
            Next

            If cal_procName <> "" Then
                ' When no line needs a stock change, no call is made and result2 stays 1.
                result2 = orderDAO.updateBulkStock(cal_procName)
            End If

            If result2 = 0 Then
                MsgBox("CRITICAL ERROR. Order was successfully processed, but stock was not updated correctly!")
            End If
            isFinalized = 0


            '------------------------------------------------------------
            'Build and Send Small Receipt (-50% Font) TO PRINTER
            '------------------------------------------------------------
            Dim smallSlip As New List(Of DTO.Printing.printOrderSmallDTO)

            ' Receipts are printed only for non-account sales. The payment method read back for
            ' this order labels the slip.
            If paymentButtonClicked <> "Account" Then
                Dim payMethod As String
                Dim smallSlipPayment As New List(Of DTO.Printing.printOrderSmallDTO)
                payMethod = orderDAO.getPaymentMethod(orderID, 0)

                smallSlipPayment = printSmallReceipt(orderID, payMethod, "")


                ' printReceipt reads the slip from doPrint.printReceipt_DTO, so this assignment
                ' must come before the call.
                doPrint.printReceipt_DTO = smallSlipPayment
                printReceipt()
            End If

            If paymentButtonClicked <> "Account" Then
                ' The change dialog opens modally, and new-order reset waits until it is closed.
                frmChange.orderID = orderID

                'FORMAT IT TO CURRENCY
                frmChange.lblCustomer.Text = customerName
                frmChange.lblProductCount.Text = cartDTO.Count & " Product(s) in Total"
                frmChange.lblOrderTotal.Text = String.Format("{0:C}", orderTotal)
                frmChange.lblCustomerPaid.Text = String.Format("{0:C}", totalEftpos + totalCash + totalAccount)
                frmChange.lblChange.Text = txtChange.Text

                frmChange.ShowDialog()
            End If

            ' startNewOrder is reached on every path that saved the header and items, including
            ' account sales that print nothing.
            startNewOrder()


        Catch ex As Exception
            ' Every exception raised in this routine ends here and is logged with the prefix "X2".
            ' Only a report runtime that fails to load (FileNotFoundException) opens the browser at
            ' the download link; any other error is shown as it is, and the cart is kept as above.
            If TypeOf ex Is System.IO.FileNotFoundException Then
                MsgBox("It seems that Crystal Report isn't installed." & Chr(13) & Chr(10) &
                       "Click OK to download/intall Crystal Report and fix this problem." & Chr(13) & Chr(10) & Chr(13) & Chr(10) &
                       " (A new browser will open location 'http://www.posvendor.example/downloads/' and download file: 'Crystal Report 2008')")

                ' Process.Start opens the download address with the system's default handler.
                System.Diagnostics.Process.Start("http://www.posvendor.example/download/CRRedist2008_x86.msi")
            Else
                MsgBox("CRITICAL ERROR. " & ex.Message)
                orderDiscountExtra = orderDiscountExtra + loyaltyDiscount
            End If

            Dim dao As New DAO.renroViaForCarWash.renroViaDAOImpl()
            dao.insertError("X2 " & ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Splits a decimal by truncating toward zero. The whole part goes out through wholePart and
    ''' the fraction is returned. For example, 12.75 gives 12 and 0.75, and -3.4 gives -3 and -0.4.
    ''' </summary>
    Function SplitDecimal(ByVal number As Decimal, ByRef wholePart As Decimal) As Decimal
        wholePart = Math.Truncate(number)
        Return Decimal.Subtract(number, wholePart)
    End Function
    ''' <summary>
    ''' Resets the order and clears the signed-in staff fields before closing this form.
    ''' </summary>
    Sub showNumpad()
        startNewOrder()
        frmNumpad.theStaffID = 0
        frmNumpad.theStaffName = 0
        Me.Close()
    End Sub
    ''' <summary>
    ''' Reads an install-time type flag from a text file under Program Files. Type 1 hides the
    ''' reports and tools menus and disables staff and product editing. Any other value sets type 0
    ''' and only renames the reprint menu item.
    ''' </summary>
    Sub checkRestType()
        'RESTTYPE: Read a file for restaurant type. RenroVia = 1
        Dim restTypeValue As Integer = 0
        Dim sysDrive As String
        Dim sysDirectory As String = ""

        Dim windir As String = System.Environment.GetFolderPath(System.Environment.SpecialFolder.System)
        ' The drive letter is everything before the colon in the system folder path. For example,
        ' a path of C:\Windows\system32 gives C.
        sysDrive = Split(windir, ":")(0)

        'Check if directory: "Program Files (x86)" exists.
        Dim foundX64 As Boolean = System.IO.Directory.Exists(sysDrive & ":\Program Files (x86)")

        ' The x86 program folder is used whenever it exists on that drive. Otherwise the plain
        ' Program Files folder is used.
        If foundX64 = True Then
            sysDirectory = "Program Files (x86)"
        Else
            sysDirectory = "Program Files"
        End If

        Try
            ' Only the character at index 6 of the trimmed file text is read. A missing file,
            ' shorter text or a non-digit throws and falls back to 0, the RenveLix type.
            restTypeValue = System.IO.File.ReadAllText(sysDrive & ":\" & sysDirectory & "\Simply POS\Simply POS for Car Wash\.includes\restType.txt").Trim.Substring(6, 1)
        Catch ex As Exception
            restTypeValue = 0
        End Try


        If restTypeValue = 1 Then
            'RenroVia CarWash system:
            restType = 1
            ReportsToolStripMenuItem.Visible = False
            ToolsToolStripMenuItem.Visible = False
            AddStaffToolStripMenuItem.Enabled = False
            EditStaffToolStripMenuItem.Enabled = False
            AddProductsToolStripMenuItem.Enabled = False
            EditProductToolStripMenuItem.Enabled = False
        Else

            'RenveLix
            restType = 0

            ReprintOrderToolStripMenuItem.Text = "Reprint Order"

        End If
    End Sub
    ''' <summary>
    ''' When isExpired is 1, the reports and all three payment buttons are disabled so no sale can
    ''' be paid. Otherwise nothing is changed here, and nothing disabled earlier is turned back on.
    ''' </summary>
    Sub makeSureAllisOK()
        If isExpired = 1 Then
            SalesReportToolStripMenuItem.Enabled = False
            StockReportToolStripMenuItem.Enabled = False
            TillReportToolStripMenuItem.Enabled = False
            btnCash.Enabled = False
            btnEftpos.Enabled = False
            btnAccount.Enabled = False
        End If

    End Sub

End Class
