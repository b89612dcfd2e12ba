' Runs the main sale screen's menu commands and its touch grid of quick category and product
' buttons. Each menu handler and the Clear button first checks barcodeFlag, and when it is 1 hands
' the click to enterKeyPressed instead of acting. Category buttons, the up/down arrows and the
' product paging buttons change the shared fields catPage, categoryClicked and productPage, then
' call populateAllProducts. That method reads the quick categories and products for those fields
' and writes them onto six fixed category buttons and 35 fixed product buttons. The mapping from
' catPage and categoryClicked to a category ID is written out in three methods and must stay the
' same in all of them. A product button click looks up the product for its category and slot, then
' either adds it to the cart or opens a sub-product chooser.
Imports System.Globalization

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Clear resets the amount being keyed, the decimal-point state and the cash, account and
    ''' EFTPOS tender totals. It then calls makeDouble before showing orderTotal.
    ''' </summary>
    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click

        ' With barcodeFlag at 1, the click is treated as the end of a barcode entry:
        ' enterKeyPressed runs and nothing else in the handler does. The same guard opens every
        ' menu handler below.
        If barcodeFlag = 1 Then
            enterKeyPressed()
            Exit Sub
        End If

        theLabel = ""
        AmountEntered = 0
        totalCash = 0
        totalAccount = 0
        totalEftpos = 0
        DotEntered = 0

        makeDouble()
        ' The culture is fixed to en-AU whatever the machine's regional settings are, so 12.5
        ' shows as "$12.50". Passing False for useUserOverride ignores any user customisation of
        ' that culture.
        txtTotal.Text = orderTotal.ToString("c", New CultureInfo("en-AU", False))
    End Sub

    Private Sub FILEToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FILEToolStripMenuItem.Click
        If barcodeFlag = 1 Then
            enterKeyPressed()
            Exit Sub
        End If
        ' The FILE menu item opens the on-screen number pad through showNumpad.
        showNumpad()
    End Sub

    Private Sub AddProductsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddProductsToolStripMenuItem.Click
        If barcodeFlag = 1 Then
            enterKeyPressed()
            Exit Sub
        End If
        ' frmMaintainProduts is the form's default instance, so its fields, such as addNew, keep
        ' their values between ShowDialog calls.
        frmMaintainProduts.ShowDialog()
        ' The test runs before each reopen. The editor is shown again for as long as addNew is
        ' still 1 after it closes, and any other value ends the loop. For example, addNew values
        ' of 1, 1 and 0 after successive closes give three showings in all.
        Do Until frmMaintainProduts.addNew <> 1
            frmMaintainProduts.ShowDialog()
        Loop

    End Sub

    Private Sub EditProductToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditProductToolStripMenuItem.Click
        If barcodeFlag = 1 Then
            enterKeyPressed()
            Exit Sub
        End If

        ' isProduct is set on frmSearch's default instance before it opens, so the dialog can read
        ' which kind of record is wanted.
        frmSearch.isProduct = 1
        frmSearch.ShowDialog()
        ' After the search closes, ProductID is read from the maintenance form's default instance.
        ' A value of 0 or less skips the editor; otherwise the editor runs with the same reopen
        ' loop as Add Products.
        If frmMaintainProduts.ProductID > 0 Then
            frmMaintainProduts.ShowDialog()
            Do Until frmMaintainProduts.addNew <> 1
                frmMaintainProduts.ShowDialog()
            Loop

        End If


    End Sub

    Private Sub AddStaffToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddStaffToolStripMenuItem.Click
        If barcodeFlag = 1 Then
            enterKeyPressed()
            Exit Sub
        End If
        frmMaintainStaff.ShowDialog()
    End Sub

    Private Sub EditStaffToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditStaffToolStripMenuItem.Click
        If barcodeFlag = 1 Then
            enterKeyPressed()
            Exit Sub
        End If

        ' Same pattern as Edit Product, but with the staff flag and staffID, and the staff editor
        ' opens once with no reopen loop.
        frmSearch.isStaff = 1
        frmSearch.ShowDialog()
        If frmMaintainStaff.staffID > 0 Then
            frmMaintainStaff.ShowDialog()
        End If
    End Sub

    Private Sub ReprintOrderToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReprintOrderToolStripMenuItem.Click
        If barcodeFlag = 1 Then
            enterKeyPressed()
            Exit Sub
        End If
        ' Only the search dialog is opened, with isOrder set; nothing in this handler runs after
        ' it closes.
        frmSearch.isOrder = 1
        frmSearch.ShowDialog()
    End Sub

    Private Sub SalesReportToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalesReportToolStripMenuItem.Click
        If barcodeFlag = 1 Then
            enterKeyPressed()
            Exit Sub
        End If
        frmSalesReport.ShowDialog()
    End Sub

    Private Sub StockReportToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StockReportToolStripMenuItem.Click
        If barcodeFlag = 1 Then
            enterKeyPressed()
            Exit Sub
        End If
        frmStockReport.ShowDialog()
    End Sub

    Private Sub TillReportToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TillReportToolStripMenuItem.Click
        If barcodeFlag = 1 Then
            enterKeyPressed()
            Exit Sub
        End If
        frmTillReport.ShowDialog()
    End Sub

    Private Sub InvoiceLayoutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InvoiceLayoutToolStripMenuItem.Click
        If barcodeFlag = 1 Then
            enterKeyPressed()
            Exit Sub
        End If
        frmInvoice.ShowDialog()
    End Sub

    Private Sub POSOptionsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles POSOptionsToolStripMenuItem.Click
        If barcodeFlag = 1 Then
            enterKeyPressed()
            Exit Sub
        End If
        frmOptions.ShowDialog()
    End Sub

    Private Sub CreateBarcodesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CreateBarcodesToolStripMenuItem.Click
        If barcodeFlag = 1 Then
            enterKeyPressed()
            Exit Sub
        End If
        ' The notification form's default instance keeps whatever a previous caller left on it.
        ' Cancel is therefore hidden and the message set before every show; Update POS and Backup
        ' Database repeat these three steps.
        frmNotification.btnCancel.Visible = False
        frmNotification.lblError.Text = "Option not available to Trial Users."
        frmNotification.ShowDialog()
    End Sub

    Private Sub UpdatePOSToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UpdatePOSToolStripMenuItem.Click
        If barcodeFlag = 1 Then
            enterKeyPressed()
            Exit Sub
        End If
        frmNotification.btnCancel.Visible = False
        frmNotification.lblError.Text = "Option not available to Trial Users."
        frmNotification.ShowDialog()
    End Sub

    Private Sub ActivateSoftwareToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActivateSoftwareToolStripMenuItem.Click
        If barcodeFlag = 1 Then
            enterKeyPressed()
            Exit Sub
        End If
        ' dontEnd is set to 1 on the activation form before it opens from the menu.
        frmActivate.dontEnd = 1
        frmActivate.ShowDialog()
    End Sub

    Private Sub BackupDatabaseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BackupDatabaseToolStripMenuItem.Click
        If barcodeFlag = 1 Then
            enterKeyPressed()
            Exit Sub
        End If
        frmNotification.btnCancel.Visible = False
        frmNotification.lblError.Text = "Option not available to Trial Users."
        frmNotification.ShowDialog()
    End Sub

    ''' <summary>
    ''' Callers must set catPage, categoryClicked and productPage before calling, because all three
    ''' are read here. The method fills the category buttons for catPage, derives the category ID,
    ''' then fills up to 35 product buttons for productPage.
    ''' </summary>
    Public Sub populateAllProducts()


        Dim liste_Categories As New List(Of calvaDex.DTO.Product.quickCategoriesDTO)
        Dim liste_Products As New List(Of calvaDex.DTO.Product.quickProductsDTO)
        Dim productDao As New calvaDex.DAO.Product.ProductDAOImpl

        ' catPage selects which quick categories come back, and the item at index i-1 goes onto
        ' btn_cat_i.
        liste_Categories = productDao.getQuickCategories(catPage)

        Dim btn As New Button
        For i = 1 To liste_Categories.Count
            If i = 1 Then btn = Me.btn_cat_1
            If i = 2 Then btn = Me.btn_cat_2
            If i = 3 Then btn = Me.btn_cat_3
            If i = 4 Then btn = Me.btn_cat_4
            If i = 5 Then btn = Me.btn_cat_5
            If i = 6 Then btn = Me.btn_cat_6
            btn.Text = liste_Categories.Item(i - 1).categoryProperty
            ' A category button is shown only when its t_show value is 1; any other value hides
            ' it.
            If liste_Categories(i - 1).t_showProperty = 1 Then
                btn.Visible = True
            Else
                btn.Visible = False
            End If


        Next


        ' Six category slots per page, offset by 0, 6, 12 or 18 for catPage 1, 2, 3 or 4. Any
        ' other catPage value takes the +6 branch. Example: catPage 3 with categoryClicked 2 gives
        ' category ID 14.
        Dim CategoryID As Integer = 0
        If catPage = 1 Then
            CategoryID = categoryClicked
        ElseIf catPage = 3 Then
            CategoryID = categoryClicked + 12
        ElseIf catPage = 4 Then
            CategoryID = categoryClicked + 18
        Else
            CategoryID = categoryClicked + 6
        End If

        ' productPage is passed as it stands. showFirstNextPageButtons counts each page as 35
        ' products.
        liste_Products = productDao.getQuickProducts(productPage, CategoryID)

        For i = 1 To liste_Products.Count
            btn = New Button
            If i = 1 Then btn = Me.btn_pro_1
            If i = 2 Then btn = Me.btn_pro_2
            If i = 3 Then btn = Me.btn_pro_3
            If i = 4 Then btn = Me.btn_pro_4
            If i = 5 Then btn = Me.btn_pro_5
            If i = 6 Then btn = Me.btn_pro_6
            If i = 7 Then btn = Me.btn_pro_7
            If i = 8 Then btn = Me.btn_pro_8
            If i = 9 Then btn = Me.btn_pro_9
            If i = 10 Then btn = Me.btn_pro_10
            If i = 11 Then btn = Me.btn_pro_11
            If i = 12 Then btn = Me.btn_pro_12
            If i = 13 Then btn = Me.btn_pro_13
            If i = 14 Then btn = Me.btn_pro_14
            If i = 15 Then btn = Me.btn_pro_15
            If i = 16 Then btn = Me.btn_pro_16
            If i = 17 Then btn = Me.btn_pro_17
            If i = 18 Then btn = Me.btn_pro_18
            If i = 19 Then btn = Me.btn_pro_19
            If i = 20 Then btn = Me.btn_pro_20
            If i = 21 Then btn = Me.btn_pro_21
            If i = 22 Then btn = Me.btn_pro_22
            If i = 23 Then btn = Me.btn_pro_23
            If i = 24 Then btn = Me.btn_pro_24
            If i = 25 Then btn = Me.btn_pro_25
            If i = 26 Then btn = Me.btn_pro_26
            If i = 27 Then btn = Me.btn_pro_27
            If i = 28 Then btn = Me.btn_pro_28
            If i = 29 Then btn = Me.btn_pro_29
            If i = 30 Then btn = Me.btn_pro_30
            If i = 31 Then btn = Me.btn_pro_31
            If i = 32 Then btn = Me.btn_pro_32
            If i = 33 Then btn = Me.btn_pro_33
            If i = 34 Then btn = Me.btn_pro_34
            If i = 35 Then btn = Me.btn_pro_35

            ' The 36th item leaves the whole method, not just the loop, so only the first 35
            ' returned products are placed.
            If i > 35 Then
                Exit Sub
            End If

            btn.Text = liste_Products.Item(i - 1).descriptionProperty
            ' A picture value that is empty or "0" counts as no picture: any image is cleared and
            ' the caption is centred. Otherwise resizePictureMain puts the picture on the button,
            ' and the caption moves to the bottom over a dark grey background.
            If liste_Products.Item(i - 1).pictureProperty <> "" And liste_Products.Item(i - 1).pictureProperty <> "0" Then
                resizePictureMain(liste_Products.Item(i - 1).pictureProperty, btn)
                btn.BackColor = Color.FromArgb(64, 64, 64)
                btn.TextAlign = ContentAlignment.BottomCenter
            Else
                btn.Image = Nothing
                btn.TextAlign = ContentAlignment.MiddleCenter
            End If


            If liste_Products(i - 1).t_showProperty = 1 Then
                btn.Visible = True
            Else
                btn.Visible = False
            End If

            ' This colour replaces the dark grey set for pictured products whenever the caption is
            ' not empty, so the grey stays only on a button with an empty description. Example: a
            ' pictured product with caption "Coffee" and colour "red" ends up with the red
            ' background.
            If btn.Text <> "" Then
                btn.BackColor = returnColor(liste_Products.Item(i - 1).colorProperty)
            End If
        Next

    End Sub

    Private Sub btnFirstPage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFirstPage.Click
        ' Back lowers the page, then calls showFirstNextPageButtons with 1 so the more-products
        ' lookup is skipped, and only then reloads the grid.
        productPage -= 1
        showFirstNextPageButtons(1)
        populateAllProducts()
    End Sub

    Private Sub btnNextPage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNextPage.Click
        ' Next raises the page and passes 0, so the lookup can hide Next when nothing follows; the
        ' grid is reloaded after the buttons are set.
        productPage += 1
        showFirstNextPageButtons(0)
        populateAllProducts()
    End Sub

    ''' <summary>
    ''' currentIndex is how many products the pages up to and including the current one hold at 35
    ''' each: 35, 70 or 105 for pages 1 to 3. Page 4 or any other value hides Next and uses 200,
    ''' which fails the "&lt; 200" test and so skips the lookup.
    ''' </summary>
    Public Sub showFirstNextPageButtons(ByVal isBackClicked As Integer)

        Dim currentIndex As Integer = 0

        If productPage = 1 Then
            btnFirstPage.Visible = False
            btnNextPage.Visible = True
            currentIndex = 35
        ElseIf productPage = 2 Then
            btnFirstPage.Visible = True
            btnNextPage.Visible = True
            currentIndex = 70
        ElseIf productPage = 3 Then
            btnFirstPage.Visible = True
            btnNextPage.Visible = True
            currentIndex = 105
        Else
            btnFirstPage.Visible = True
            btnNextPage.Visible = False
            currentIndex = 200
        End If


        ' The lookup runs only when moving forward, with Next still visible, on pages 1 to 3. If
        ' checkAnyMoreProducts returns 0 for the category ID and currentIndex, Next is hidden.
        ' Example: page 2 asks with index 70.
        If btnNextPage.Visible = True And isBackClicked = 0 And currentIndex < 200 Then
            Dim quickDao As New calvaDex.DAO.Quick.quickDAOImpl
            ' This must match the mapping in populateAllProducts, or the lookup checks a different
            ' category from the one on screen.
            Dim CategoryID As Integer = 0
            If catPage = 1 Then
                CategoryID = categoryClicked
            ElseIf catPage = 3 Then
                CategoryID = categoryClicked + 12
            ElseIf catPage = 4 Then
                CategoryID = categoryClicked + 18
            Else
                CategoryID = categoryClicked + 6
            End If

            If quickDao.checkAnyMoreProducts(CategoryID, currentIndex) = 0 Then
                btnNextPage.Visible = False
            End If

        End If


    End Sub

    ''' <summary>
    ''' catPage 1 hides Up, pages 2 and 3 show both arrows, and 4 or any other value hides Down.
    ''' With the arrows alone, catPage therefore stays within 1 to 4.
    ''' </summary>
    Public Sub showUpDownPageButtons()

        If catPage = 1 Then
            btn_up.Visible = False
            btn_down.Visible = True
        ElseIf catPage = 2 Then
            btn_up.Visible = True
            btn_down.Visible = True
        ElseIf catPage = 3 Then
            btn_up.Visible = True
            btn_down.Visible = True
        Else
            btn_up.Visible = True
            btn_down.Visible = False
        End If


    End Sub

    Private Sub btn_down_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_down.Click

        ' catPage has to change before btn_cat_1_Click runs, because that call repopulates the
        ' grid from the new page. It also selects slot 1, returns to product page 1 and highlights
        ' the first category.
        catPage += 1
        showUpDownPageButtons()

        categoryClicked = 1

        btn_cat_1_Click(sender, e)

    End Sub

    Private Sub btn_up_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_up.Click

        ' Mirror of btn_down_Click, one category page back.
        catPage -= 1
        showUpDownPageButtons()

        categoryClicked = 1

        btn_cat_1_Click(sender, e)


    End Sub

    Private Sub btn_pro_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_pro_1.Click, btn_pro_2.Click, btn_pro_3.Click, _
        btn_pro_4.Click, btn_pro_5.Click, btn_pro_6.Click, btn_pro_7.Click, btn_pro_8.Click, btn_pro_9.Click, btn_pro_10.Click, _
        btn_pro_11.Click, btn_pro_12.Click, btn_pro_13.Click, btn_pro_14.Click, btn_pro_15.Click, btn_pro_16.Click, _
        btn_pro_17.Click, btn_pro_18.Click, btn_pro_19.Click, btn_pro_20.Click, btn_pro_21.Click, btn_pro_22.Click, _
        btn_pro_23.Click, btn_pro_24.Click, btn_pro_25.Click, btn_pro_26.Click, btn_pro_27.Click, btn_pro_28.Click, _
        btn_pro_29.Click, btn_pro_30.Click, btn_pro_31.Click, btn_pro_32.Click, btn_pro_33.Click, btn_pro_34.Click, btn_pro_35.Click
        ' Under Mono a click on the sale screen just after a dialog closes can leave the focus
        ' elsewhere; the clicked button takes it here so the checks below find it.
        CType(sender, Button).Focus()
        ' Each check maps a focused button to slot 1 to 35. If no button reports focus,
        ' productClicked keeps its earlier value.
        If btn_pro_1.Focused = True Then productClicked = 1
        If btn_pro_2.Focused = True Then productClicked = 2
        If btn_pro_3.Focused = True Then productClicked = 3
        If btn_pro_4.Focused = True Then productClicked = 4
        If btn_pro_5.Focused = True Then productClicked = 5
        If btn_pro_6.Focused = True Then productClicked = 6
        If btn_pro_7.Focused = True Then productClicked = 7
        If btn_pro_8.Focused = True Then productClicked = 8
        If btn_pro_9.Focused = True Then productClicked = 9
        If btn_pro_10.Focused = True Then productClicked = 10
        If btn_pro_11.Focused = True Then productClicked = 11
        If btn_pro_12.Focused = True Then productClicked = 12
        If btn_pro_13.Focused = True Then productClicked = 13
        If btn_pro_14.Focused = True Then productClicked = 14
        If btn_pro_15.Focused = True Then productClicked = 15
        If btn_pro_16.Focused = True Then productClicked = 16
        If btn_pro_17.Focused = True Then productClicked = 17
        If btn_pro_18.Focused = True Then productClicked = 18
        If btn_pro_19.Focused = True Then productClicked = 19
        If btn_pro_20.Focused = True Then productClicked = 20
        If btn_pro_21.Focused = True Then productClicked = 21
        If btn_pro_22.Focused = True Then productClicked = 22
        If btn_pro_23.Focused = True Then productClicked = 23
        If btn_pro_24.Focused = True Then productClicked = 24
        If btn_pro_25.Focused = True Then productClicked = 25
        If btn_pro_26.Focused = True Then productClicked = 26
        If btn_pro_27.Focused = True Then productClicked = 27
        If btn_pro_28.Focused = True Then productClicked = 28
        If btn_pro_29.Focused = True Then productClicked = 29
        If btn_pro_30.Focused = True Then productClicked = 30
        If btn_pro_31.Focused = True Then productClicked = 31
        If btn_pro_32.Focused = True Then productClicked = 32
        If btn_pro_33.Focused = True Then productClicked = 33
        If btn_pro_34.Focused = True Then productClicked = 34
        If btn_pro_35.Focused = True Then productClicked = 35

        'to search from list of products
        Dim subCategory As String = ""
        Dim indexCategory As String = ""
        Dim prodDao As New calvaDex.DAO.Product.ProductDAOImpl
        Dim listeProd As New List(Of calvaDex.DTO.Product.productDTO)

        ' Same category mapping as populateAllProducts; the else branch writes the +6 offset with
        ' its operands reversed.
        Dim CategoryID As Integer = 0
        If catPage = 1 Then
            CategoryID = categoryClicked
        ElseIf catPage = 3 Then
            CategoryID = categoryClicked + 12
        ElseIf catPage = 4 Then
            CategoryID = categoryClicked + 18
        Else
            CategoryID = 6 + categoryClicked
        End If

        Dim idproduct As Integer = 0

        ' getProductByQuick resolves the product from the category ID and the value returnID()
        ' gives. A result of 0 or less stops the handler at the check below.
        idproduct = prodDao.getProductByQuick(CategoryID, returnID())

        ' The full record is fetched by "Product ID". When the list is empty, indexCategory and
        ' subCategory stay as empty strings.
        listeProd = prodDao.getProduct(idproduct, "Product ID", 0, 0)

        If listeProd.Count > 0 Then
            indexCategory = listeProd(0).t_productProperty 'index product
            subCategory = listeProd(0).t_categoryProperty 'subcategory
        End If


        If idproduct > 0 Then
            Dim checkifNext As Integer = 0
            checkifNext = prodDao.isProductDistinct(indexCategory, subCategory)

            ' A count above 1 from isProductDistinct opens frmSelectSubProduct with t_product
            ' preset so the user can choose a variant. A count of 1 or less adds the product
            ' straight to the cart through updateCart with 0 as the second argument.
            If checkifNext > 1 Then

                frmSelectSubProduct.t_product = indexCategory
                frmSelectSubProduct.ShowDialog()

            Else
                updateCart(idproduct, 0)
            End If

        End If

    End Sub

    ''' <summary>
    ''' categoryClicked and productPage are set before populateAllProducts reads them, and the
    ''' paging buttons are set after the grid. All six category buttons then lose their border and
    ''' image, and the chosen one gets a border of 2, so exactly one is highlighted.
    ''' </summary>
    Private Sub btn_cat_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_cat_1.Click
        categoryClicked = 1
        productPage = 1
        populateAllProducts()

        showFirstNextPageButtons(0)

        btn_cat_1.FlatAppearance.BorderSize = 0
        btn_cat_1.Image = Nothing
        btn_cat_2.FlatAppearance.BorderSize = 0
        btn_cat_2.Image = Nothing
        btn_cat_3.FlatAppearance.BorderSize = 0
        btn_cat_3.Image = Nothing
        btn_cat_4.FlatAppearance.BorderSize = 0
        btn_cat_4.Image = Nothing
        btn_cat_5.FlatAppearance.BorderSize = 0
        btn_cat_5.Image = Nothing
        btn_cat_6.FlatAppearance.BorderSize = 0
        btn_cat_6.Image = Nothing


        btn_cat_1.FlatAppearance.BorderSize = 2

        btn_cat_1.ImageAlign = ContentAlignment.MiddleLeft

    End Sub

    Private Sub btn_cat_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_cat_2.Click
        ' Same steps as btn_cat_1_Click for slot 2: the slot is set first, the grid reloaded, then
        ' only this button keeps the border.
        categoryClicked = 2
        productPage = 1
        populateAllProducts()

        showFirstNextPageButtons(0)


        btn_cat_1.FlatAppearance.BorderSize = 0
        btn_cat_1.Image = Nothing
        btn_cat_2.FlatAppearance.BorderSize = 0
        btn_cat_2.Image = Nothing
        btn_cat_3.FlatAppearance.BorderSize = 0
        btn_cat_3.Image = Nothing
        btn_cat_4.FlatAppearance.BorderSize = 0
        btn_cat_4.Image = Nothing
        btn_cat_5.FlatAppearance.BorderSize = 0
        btn_cat_5.Image = Nothing
        btn_cat_6.FlatAppearance.BorderSize = 0
        btn_cat_6.Image = Nothing

        btn_cat_2.FlatAppearance.BorderSize = 2
        btn_cat_2.ImageAlign = ContentAlignment.MiddleLeft

    End Sub

    Private Sub btn_cat_3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_cat_3.Click
        categoryClicked = 3
        productPage = 1
        populateAllProducts()

        showFirstNextPageButtons(0)

        btn_cat_1.FlatAppearance.BorderSize = 0
        btn_cat_1.Image = Nothing
        btn_cat_2.FlatAppearance.BorderSize = 0
        btn_cat_2.Image = Nothing
        btn_cat_3.FlatAppearance.BorderSize = 0
        btn_cat_3.Image = Nothing
        btn_cat_4.FlatAppearance.BorderSize = 0
        btn_cat_4.Image = Nothing
        btn_cat_5.FlatAppearance.BorderSize = 0
        btn_cat_5.Image = Nothing
        btn_cat_6.FlatAppearance.BorderSize = 0
        btn_cat_6.Image = Nothing

        btn_cat_3.FlatAppearance.BorderSize = 2
        btn_cat_3.ImageAlign = ContentAlignment.MiddleLeft

    End Sub

    Private Sub btn_cat_4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_cat_4.Click
        categoryClicked = 4
        productPage = 1
        populateAllProducts()

        showFirstNextPageButtons(0)

        btn_cat_1.FlatAppearance.BorderSize = 0
        btn_cat_1.Image = Nothing
        btn_cat_2.FlatAppearance.BorderSize = 0
        btn_cat_2.Image = Nothing
        btn_cat_3.FlatAppearance.BorderSize = 0
        btn_cat_3.Image = Nothing
        btn_cat_4.FlatAppearance.BorderSize = 0
        btn_cat_4.Image = Nothing
        btn_cat_5.FlatAppearance.BorderSize = 0
        btn_cat_5.Image = Nothing
        btn_cat_6.FlatAppearance.BorderSize = 0
        btn_cat_6.Image = Nothing

        btn_cat_4.FlatAppearance.BorderSize = 2
        btn_cat_4.ImageAlign = ContentAlignment.MiddleLeft

    End Sub

    Private Sub btn_cat_5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_cat_5.Click
        ' Slot 5 follows the same order: fields first, grid and paging next, highlight last.
        categoryClicked = 5
        productPage = 1
        populateAllProducts()

        showFirstNextPageButtons(0)

        btn_cat_1.FlatAppearance.BorderSize = 0
        btn_cat_1.Image = Nothing
        btn_cat_2.FlatAppearance.BorderSize = 0
        btn_cat_2.Image = Nothing
        btn_cat_3.FlatAppearance.BorderSize = 0
        btn_cat_3.Image = Nothing
        btn_cat_4.FlatAppearance.BorderSize = 0
        btn_cat_4.Image = Nothing
        btn_cat_5.FlatAppearance.BorderSize = 0
        btn_cat_5.Image = Nothing
        btn_cat_6.FlatAppearance.BorderSize = 0
        btn_cat_6.Image = Nothing

        btn_cat_5.FlatAppearance.BorderSize = 2
        btn_cat_5.ImageAlign = ContentAlignment.MiddleLeft

    End Sub

    Private Sub btn_cat_6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_cat_6.Click
        ' Slot 6 is the last on each category page. On catPage 4 it maps to category ID 24.
        categoryClicked = 6
        productPage = 1
        populateAllProducts()


        showFirstNextPageButtons(0)


        btn_cat_1.FlatAppearance.BorderSize = 0
        btn_cat_1.Image = Nothing
        btn_cat_2.FlatAppearance.BorderSize = 0
        btn_cat_2.Image = Nothing
        btn_cat_3.FlatAppearance.BorderSize = 0
        btn_cat_3.Image = Nothing
        btn_cat_4.FlatAppearance.BorderSize = 0
        btn_cat_4.Image = Nothing
        btn_cat_5.FlatAppearance.BorderSize = 0
        btn_cat_5.Image = Nothing
        btn_cat_6.FlatAppearance.BorderSize = 0
        btn_cat_6.Image = Nothing

        btn_cat_6.FlatAppearance.BorderSize = 2
        btn_cat_6.ImageAlign = ContentAlignment.MiddleLeft

    End Sub


    ''' <summary>
    ''' Only the string "red" gives RGB(243, 73, 74). Every other value, including an empty string,
    ''' gives Gray.
    ''' </summary>
    Function returnColor(ByVal color As String) As Color

        Dim theColor As New System.Drawing.Color

        If color = "red" Then
            theColor = System.Drawing.Color.FromArgb(243, 73, 74)
        Else
            theColor = System.Drawing.Color.Gray
        End If

        Return theColor

    End Function

End Class
