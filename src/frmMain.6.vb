' Part of the main form that edits cart lines and opens the customer, delivery, statement and
' setup dialogs. returnID turns a product-button position and page number into a product ID. Every
' click handler first checks barcodeFlag; when it is 1, the click goes to enterKeyPressed instead
' of opening a dialog. dgDoubleClick links the dgCart grid to the cartDTO list through the 1-based
' position held in column 8, and calls populateDatagridBG after each change to redraw the grid.
' Dialogs exchange data through fields that are set on the form instances before ShowDialog and
' read after it returns.
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Maps productClicked (button 1–35) and productPage to a product ID. Each page covers a block
    ''' of 35 IDs: page 1 gives n, page 3 gives 70+n, page 4 gives 105+n, and any other page gives
    ''' 35+n. For example, button 5 on page 3 returns 75. With no As clause, the result comes back
    ''' as Object.
    ''' </summary>
    Function returnID()
        ' Starting value that is returned unchanged when productClicked is outside 1–35.
        Dim ID As Integer = 1

        ' Each branch below follows the same pattern, differing only in the button number n added
        ' to its page's base.
        If productClicked = 1 Then
            If productPage = 1 Then
                ID = 1
            ElseIf productPage = 3 Then
                ID = 71
            ElseIf productPage = 4 Then
                ID = 106
            Else
                ' The Else covers page 2 and any page value other than 1, 3 or 4, so an unexpected
                ' page still yields an ID in the 36–70 block.
                ID = 36
            End If
        ElseIf productClicked = 2 Then
            If productPage = 1 Then
                ID = 2
            ElseIf productPage = 3 Then
                ID = 72
            ElseIf productPage = 4 Then
                ID = 107
            Else
                ID = 37
            End If
        ElseIf productClicked = 3 Then
            If productPage = 1 Then
                ID = 3
            ElseIf productPage = 3 Then
                ID = 73
            ElseIf productPage = 4 Then
                ID = 108
            Else
                ID = 38
            End If
        ElseIf productClicked = 4 Then
            If productPage = 1 Then
                ID = 4
            ElseIf productPage = 3 Then
                ID = 74
            ElseIf productPage = 4 Then
                ID = 109
            Else
                ID = 39
            End If
        ElseIf productClicked = 5 Then
            If productPage = 1 Then
                ID = 5
            ElseIf productPage = 3 Then
                ID = 75
            ElseIf productPage = 4 Then
                ID = 110
            Else
                ID = 40
            End If
        ElseIf productClicked = 6 Then
            If productPage = 1 Then
                ID = 6
            ElseIf productPage = 3 Then
                ID = 76
            ElseIf productPage = 4 Then
                ID = 111
            Else
                ID = 41
            End If
        ElseIf productClicked = 7 Then
            If productPage = 1 Then
                ID = 7
            ElseIf productPage = 3 Then
                ID = 77
            ElseIf productPage = 4 Then
                ID = 112
            Else
                ID = 42
            End If
        ElseIf productClicked = 8 Then
            If productPage = 1 Then
                ID = 8
            ElseIf productPage = 3 Then
                ID = 78
            ElseIf productPage = 4 Then
                ID = 113
            Else
                ID = 43
            End If
        ElseIf productClicked = 9 Then
            If productPage = 1 Then
                ID = 9
            ElseIf productPage = 3 Then
                ID = 79
            ElseIf productPage = 4 Then
                ID = 114
            Else
                ID = 44
            End If
        ElseIf productClicked = 10 Then
            If productPage = 1 Then
                ID = 10
            ElseIf productPage = 3 Then
                ID = 80
            ElseIf productPage = 4 Then
                ID = 115
            Else
                ID = 45
            End If
        ElseIf productClicked = 11 Then
            If productPage = 1 Then
                ID = 11
            ElseIf productPage = 3 Then
                ID = 81
            ElseIf productPage = 4 Then
                ID = 116
            Else
                ID = 46
            End If
        ElseIf productClicked = 12 Then
            If productPage = 1 Then
                ID = 12
            ElseIf productPage = 3 Then
                ID = 82
            ElseIf productPage = 4 Then
                ID = 117
            Else
                ID = 47
            End If
        ElseIf productClicked = 13 Then
            If productPage = 1 Then
                ID = 13
            ElseIf productPage = 3 Then
                ID = 83
            ElseIf productPage = 4 Then
                ID = 118
            Else
                ID = 48
            End If
        ElseIf productClicked = 14 Then
            If productPage = 1 Then
                ID = 14
            ElseIf productPage = 3 Then
                ID = 84
            ElseIf productPage = 4 Then
                ID = 119
            Else
                ID = 49
            End If
        ElseIf productClicked = 15 Then
            If productPage = 1 Then
                ID = 15
            ElseIf productPage = 3 Then
                ID = 85
            ElseIf productPage = 4 Then
                ID = 120
            Else
                ID = 50
            End If
        ElseIf productClicked = 16 Then
            If productPage = 1 Then
                ID = 16
            ElseIf productPage = 3 Then
                ID = 86
            ElseIf productPage = 4 Then
                ID = 121
            Else
                ID = 51
            End If
        ElseIf productClicked = 17 Then
            If productPage = 1 Then
                ID = 17
            ElseIf productPage = 3 Then
                ID = 87
            ElseIf productPage = 4 Then
                ID = 122
            Else
                ID = 52
            End If
        ElseIf productClicked = 18 Then
            If productPage = 1 Then
                ID = 18
            ElseIf productPage = 3 Then
                ID = 88
            ElseIf productPage = 4 Then
                ID = 123
            Else
                ID = 53
            End If
        ElseIf productClicked = 19 Then
            If productPage = 1 Then
                ID = 19
            ElseIf productPage = 3 Then
                ID = 89
            ElseIf productPage = 4 Then
                ID = 124
            Else
                ID = 54
            End If
        ElseIf productClicked = 20 Then
            If productPage = 1 Then
                ID = 20
            ElseIf productPage = 3 Then
                ID = 90
            ElseIf productPage = 4 Then
                ID = 125
            Else
                ID = 55
            End If
        ElseIf productClicked = 21 Then
            If productPage = 1 Then
                ID = 21
            ElseIf productPage = 3 Then
                ID = 91
            ElseIf productPage = 4 Then
                ID = 126
            Else
                ID = 56
            End If
        ElseIf productClicked = 22 Then
            If productPage = 1 Then
                ID = 22
            ElseIf productPage = 3 Then
                ID = 92
            ElseIf productPage = 4 Then
                ID = 127
            Else
                ID = 57
            End If
        ElseIf productClicked = 23 Then
            If productPage = 1 Then
                ID = 23
            ElseIf productPage = 3 Then
                ID = 93
            ElseIf productPage = 4 Then
                ID = 128
            Else
                ID = 58
            End If
        ElseIf productClicked = 24 Then
            If productPage = 1 Then
                ID = 24
            ElseIf productPage = 3 Then
                ID = 94
            ElseIf productPage = 4 Then
                ID = 129
            Else
                ID = 59
            End If
        ElseIf productClicked = 25 Then
            If productPage = 1 Then
                ID = 25
            ElseIf productPage = 3 Then
                ID = 95
            ElseIf productPage = 4 Then
                ID = 130
            Else
                ID = 60
            End If
        ElseIf productClicked = 26 Then
            If productPage = 1 Then
                ID = 26
            ElseIf productPage = 3 Then
                ID = 96
            ElseIf productPage = 4 Then
                ID = 131
            Else
                ID = 61
            End If
        ElseIf productClicked = 27 Then
            If productPage = 1 Then
                ID = 27
            ElseIf productPage = 3 Then
                ID = 97
            ElseIf productPage = 4 Then
                ID = 132
            Else
                ID = 62
            End If
        ElseIf productClicked = 28 Then
            If productPage = 1 Then
                ID = 28
            ElseIf productPage = 3 Then
                ID = 98
            ElseIf productPage = 4 Then
                ID = 133
            Else
                ID = 63
            End If
        ElseIf productClicked = 29 Then
            If productPage = 1 Then
                ID = 29
            ElseIf productPage = 3 Then
                ID = 99
            ElseIf productPage = 4 Then
                ID = 134
            Else
                ID = 64
            End If
        ElseIf productClicked = 30 Then
            If productPage = 1 Then
                ID = 30
            ElseIf productPage = 3 Then
                ID = 100
            ElseIf productPage = 4 Then
                ID = 135
            Else
                ID = 65
            End If
        ElseIf productClicked = 31 Then
            If productPage = 1 Then
                ID = 31
            ElseIf productPage = 3 Then
                ID = 101
            ElseIf productPage = 4 Then
                ID = 136
            Else
                ID = 66
            End If
        ElseIf productClicked = 32 Then
            If productPage = 1 Then
                ID = 32
            ElseIf productPage = 3 Then
                ID = 102
            ElseIf productPage = 4 Then
                ID = 137
            Else
                ID = 67
            End If
        ElseIf productClicked = 33 Then
            If productPage = 1 Then
                ID = 33
            ElseIf productPage = 3 Then
                ID = 103
            ElseIf productPage = 4 Then
                ID = 138
            Else
                ID = 68
            End If
        ElseIf productClicked = 34 Then
            If productPage = 1 Then
                ID = 34
            ElseIf productPage = 3 Then
                ID = 104
            ElseIf productPage = 4 Then
                ID = 139
            Else
                ID = 69
            End If
        ElseIf productClicked = 35 Then
            ' Button 35 is the highest position handled, which gives IDs 35, 70, 105 and 140, so
            ' the four blocks fill 1–140 with no overlap.
            If productPage = 1 Then
                ID = 35
            ElseIf productPage = 3 Then
                ID = 105
            ElseIf productPage = 4 Then
                ID = 140
            Else
                ID = 70
            End If
        End If

        Return ID

    End Function

    ''' <summary>
    ''' Opens the customer search from the main screen. The isCustomerMain flag is raised only while
    ''' the modal dialog is open.
    ''' </summary>
    Private Sub btnMyCustomer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMyCustomer.Click
        ' While barcodeFlag is 1, the click is passed to enterKeyPressed and no dialog opens. The
        ' other handlers in this class use the same guard.
        If barcodeFlag = 1 Then
            enterKeyPressed()
        Else
            frmSearch.isCustomer = 1
            frmSearch.isCustomerMain = 1
            frmSearch.ShowDialog()
            ' ShowDialog blocks until the search closes, so this reset happens only afterwards.
            ' isCustomer is not cleared here.
            frmSearch.isCustomerMain = 0
        End If
    End Sub
    Private Sub btnDelivery_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelivery.Click
        If barcodeFlag = 1 Then
            enterKeyPressed()
        Else
            frmDelivery.ShowDialog()
        End If
    End Sub
    Private Sub lnkCustomerStatement_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkCustomerStatement.LinkClicked
        If barcodeFlag = 1 Then
            enterKeyPressed()
        Else
            frmStatement.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Opens the customer maintenance dialog and keeps reopening it for as long as it leaves addNew
    ''' at 1, so several customers can be entered one after another.
    ''' </summary>
    Private Sub AddCustomerToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddCustomerToolStripMenuItem.Click
        If barcodeFlag = 1 Then
            enterKeyPressed()
        Else
            frmMaintainCustomers.ShowDialog()

            ' addNew is read after each close. The loop ends only when the dialog leaves it at a
            ' value other than 1.
            Do While frmMaintainCustomers.addNew = 1
                frmMaintainCustomers.ShowDialog()
            Loop
        End If

    End Sub
    ''' <summary>
    ''' Edits an existing customer in two steps: a customer search, then the maintenance dialog.
    ''' </summary>
    Private Sub EditCustomerToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditCustomerToolStripMenuItem.Click
        If barcodeFlag = 1 Then
            enterKeyPressed()
        Else
            frmSearch.isCustomer = 1
            frmSearch.ShowDialog()

            ' The maintenance dialog opens only if frmMaintainCustomers.customerID is above zero
            ' once the search has closed. Otherwise nothing further happens.
            If frmMaintainCustomers.customerID > 0 Then
                frmMaintainCustomers.ShowDialog()

                Do While frmMaintainCustomers.addNew = 1
                    frmMaintainCustomers.ShowDialog()
                Loop
            End If
        End If

    End Sub

    ''' <summary>
    ''' After the quick-setup dialog closes, populateAllProducts rebuilds the product list so that
    ''' setup changes appear at once.
    ''' </summary>
    Private Sub SetupHomepageToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetupHomepageToolStripMenuItem.Click
        If barcodeFlag = 1 Then
            enterKeyPressed()
        Else
            frmQuickSetup.ShowDialog()
            populateAllProducts()
        End If
    End Sub

    ''' <summary>
    ''' The Edit button runs the same routine as a double-click on a cart row.
    ''' </summary>
    Private Sub btnEditItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEditItem.Click
        If barcodeFlag = 1 Then
            enterKeyPressed()
        Else
            dgDoubleClick()
        End If
    End Sub

    ''' <summary>
    ''' Edits or removes the selected cart row. Column 8 of the row holds its 1-based position in
    ''' cartDTO, so position 3 maps to index 2. Marker rows and rows containing "(+) " or "(-) " are
    ''' removed without a dialog. Any other row opens frmUpdateCartProduct and is then replaced,
    ''' deleted or left as it is.
    ''' </summary>
    Sub dgDoubleClick()
        ' An index above -1 means the grid has a current row. Each of the three blocks repeats
        ' this check before reading the selected row.
        If dgCart.Rows.IndexOf(dgCart.CurrentRow) > -1 Then
            ' Column 1 holding one of these exact marker texts marks a row that has no product to
            ' edit, so it is removed instead.
            If dgCart.SelectedRows(0).Cells(1).Value = "******************************" Or _
           dgCart.SelectedRows(0).Cells(1).Value = "****** Hold Beverages ******" Or _
            dgCart.SelectedRows(0).Cells(1).Value = "****** Hold Kitchen ******" Or _
            dgCart.SelectedRows(0).Cells(1).Value = "**** Ignore Beverages ****" Or _
            dgCart.SelectedRows(0).Cells(1).Value = "**** Ignore Kitchen ****" Or _
            dgCart.SelectedRows(0).Cells(1).Value = "****** Hurry Please ******" Then

                ' The row's column-8 position minus one gives the index in cartDTO. After the
                ' removal the grid is rebuilt from the list, then the routine exits.
                cartDTO.RemoveAt((dgCart.SelectedRows(0).Cells(8).Value - 1))
                populateDatagridBG()

                Exit Sub
            End If
        End If

        If dgCart.Rows.IndexOf(dgCart.CurrentRow) > -1 Then
            ' Rows whose text contains "(+) " or "(-) " are also removed directly and never reach
            ' the edit dialog.
            If dgCart.SelectedRows(0).Cells(1).Value.ToString.Contains("(+) ") Or dgCart.SelectedRows(0).Cells(1).Value.ToString.Contains("(-) ") Then
                cartDTO.RemoveAt((dgCart.SelectedRows(0).Cells(8).Value - 1))
                populateDatagridBG()

                Exit Sub
            End If
        End If

        If dgCart.Rows.IndexOf(dgCart.CurrentRow) > -1 Then

            frmUpdateCartProduct.t_productID = dgCart.SelectedRows(0).Cells(10).Value
            frmUpdateCartProduct.t_product.Text = dgCart.SelectedRows(0).Cells(1).Value
            frmUpdateCartProduct.t_sellingPrice.Text = dgCart.SelectedRows(0).Cells(4).Value
            frmUpdateCartProduct.t_qty.Text = dgCart.SelectedRows(0).Cells(5).Value
            frmUpdateCartProduct.t_barcode = dgCart.SelectedRows(0).Cells(14).Value
            frmUpdateCartProduct.t_line1 = dgCart.SelectedRows(0).Cells(2).Value
            frmUpdateCartProduct.ShowDialog()


            ' saveButtonClicked and doDelete are read after the modal dialog closes. If neither is
            ' 1, the cart is left unchanged.
            If frmUpdateCartProduct.saveButtonClicked = 1 Then
                Dim dto As New calvaDex.DTO.Product.cartDTO

                dto.t_productProperty = frmUpdateCartProduct.t_product.Text
                dto.t_qtyProperty = frmUpdateCartProduct.t_qty.Text
                dto.t_sellingPriceProperty = frmUpdateCartProduct.t_sellingPrice.Text
                dto.t_productIDProperty = dgCart.SelectedRows(0).Cells(10).Value
                ' The total is the two text boxes multiplied with late-bound conversion to
                ' numbers. For example, "2.50" times "4" gives 10.
                dto.t_totalProperty = frmUpdateCartProduct.t_sellingPrice.Text * frmUpdateCartProduct.t_qty.Text
                dto.t_line1Property = dgCart.SelectedRows(0).Cells(2).Value
                dto.t_line2Property = dgCart.SelectedRows(0).Cells(3).Value
                dto.t_barcodeProperty = dgCart.SelectedRows(0).Cells(14).Value
                dto.t_pictureProperty = dgCart.SelectedRows(0).Cells(15).Value
                dto.t_ignoreStockProperty = dgCart.SelectedRows(0).Cells(16).Value
                dto.t_taxProperty = dgCart.SelectedRows(0).Cells(7).Value

                ' The grid does not show P1–P12, so these values are copied from the existing
                ' cartDTO entry at the same position. This preserves them when the entry is
                ' replaced.
                dto.P1_Property = cartDTO.Item((dgCart.SelectedRows(0).Cells(8).Value - 1)).P1_Property
                dto.P2_Property = cartDTO.Item((dgCart.SelectedRows(0).Cells(8).Value - 1)).P2_Property
                dto.P3_Property = cartDTO.Item((dgCart.SelectedRows(0).Cells(8).Value - 1)).P3_Property
                dto.P4_Property = cartDTO.Item((dgCart.SelectedRows(0).Cells(8).Value - 1)).P4_Property
                dto.P5_Property = cartDTO.Item((dgCart.SelectedRows(0).Cells(8).Value - 1)).P5_Property
                dto.P6_Property = cartDTO.Item((dgCart.SelectedRows(0).Cells(8).Value - 1)).P6_Property
                dto.P7_Property = cartDTO.Item((dgCart.SelectedRows(0).Cells(8).Value - 1)).P7_Property
                dto.P8_Property = cartDTO.Item((dgCart.SelectedRows(0).Cells(8).Value - 1)).P8_Property
                dto.P9_Property = cartDTO.Item((dgCart.SelectedRows(0).Cells(8).Value - 1)).P9_Property
                dto.P10_Property = cartDTO.Item((dgCart.SelectedRows(0).Cells(8).Value - 1)).P10_Property
                dto.P11_Property = cartDTO.Item((dgCart.SelectedRows(0).Cells(8).Value - 1)).P11_Property
                dto.P12_Property = cartDTO.Item((dgCart.SelectedRows(0).Cells(8).Value - 1)).P12_Property

                ' Stock checks run only when the line's ignore-stock value is 0. Otherwise the
                ' edit is written back without any prompt.
                If dto.t_ignoreStockProperty = 0 Then
                    Dim ds As New calvaDex.DAO.Product.ProductDAOImpl
                    Dim df As List(Of calvaDex.DTO.Product.productDTO) = New List(Of calvaDex.DTO.Product.productDTO)
                    ' Loads the product by ID. Only the first item of the returned list is used
                    ' below.
                    df = ds.getProduct(dto.t_productIDProperty, "Product ID", 0, 0)
                    Dim qty As Double = frmUpdateCartProduct.t_qty.Text

                    ' Warns when the requested quantity exceeds stock, and only if the
                    ' out-of-stock reminder option is 1. For example, stock 5 and quantity 8
                    ' trigger the prompt.
                    If df.Item(0).t_stockProperty < qty Then

                        If calvaDex.Common.Constants.optionsDTO.outOfStockReminderProperty = 1 Then
                            frmError.noError = 1
                            frmError.lblError.Text = "You are about to add: " & qty & " (" & dto.t_productProperty & ")." & vbCrLf & " We only have " & df.Item(0).t_stockProperty & " in Stock! " & vbCrLf & vbCrLf & "Would you like to continue anyway?"
                            frmError.ShowDialog()

                            ' A returnClick of 2 leaves the routine before the cart is touched, so
                            ' the whole edit is discarded.
                            If frmError.returnClick = 2 Then
                                Exit Sub
                            End If
                        End If

                    End If

                    ' Reminder check on the stock that would remain. For example, stock 10, notify
                    ' 3 and quantity 8 leave 2, which is at or below 3, so the reminder shows even
                    ' though no out-of-stock prompt appeared.
                    If df.Item(0).t_stockProperty - qty <= df.Item(0).t_notifyProperty Then
                        ' A zero or negative quantity never triggers the low-stock reminder.
                        If qty > 0 Then
                            If calvaDex.Common.Constants.optionsDTO.stockReminderProperty = 1 Then
                                frmError.noError = 1
                                frmError.lblError.Text = "REMINDER: You are running out of stock for" & vbCrLf & "Product: '" & dto.t_productProperty & "'."
                                ' Cancel is hidden so that the reminder offers only
                                ' acknowledgement. Its result is not checked.
                                frmError.btnCancel.Visible = False
                                frmError.ShowDialog()
                            End If

                        End If
                    End If
                End If

                ' The old entry is removed by the row's position before the grid is rebuilt, while
                ' column 8 still matches cartDTO. The new DTO is then added at the end, so the
                ' edited line moves to the end of the list instead of keeping its slot.
                cartDTO.RemoveAt((dgCart.SelectedRows(0).Cells(8).Value - 1))
                cartDTO.Add(dto)
                populateDatagridBG()

            ElseIf frmUpdateCartProduct.doDelete = 1 Then
                ' The delete choice in the edit dialog removes the entry by the same position
                ' mapping and then redraws the grid.
                cartDTO.RemoveAt((dgCart.SelectedRows(0).Cells(8).Value - 1))
                populateDatagridBG()
            End If
        End If
    End Sub
End Class
