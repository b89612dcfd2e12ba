' Runs a quick-setup screen with a paged grid of up to six category buttons and up to 35 product
' buttons, and opens an edit dialog for whichever one the user clicks. Category names, product
' descriptions and product colors come from ProductDAOImpl through populateAllProducts. Every
' navigation and click handler first changes the shared page and selection fields, then calls
' populateAllProducts. For pages 1 to 4, a category is addressed by the absolute ID (catPage − 1)
' × 6 + slot and a product by the absolute position (productPage − 1) × 35 + slot, each worked out
' inline with If chains. After frmUpdateCategory or frmUpdateProduct returns from ShowDialog, the
' grid is reloaded so the result shows straight away.
Imports calvaDex.DTO.Product
Imports calvaDex.DAO.Product

Public Class frmQuickSetup
    ''' <summary>
    ''' Current category page, used from 1 to 4 in the ID formulas. Each page holds six categories,
    ''' so page 2 covers absolute IDs 7 to 12. Only the visibility of btn_up and btn_down keeps it
    ''' in that range.
    ''' </summary>
    Dim catPage As Integer = 1
    ''' <summary>
    ''' Current product page. Each page holds 35 slots, so page 3 starts at absolute position 71.
    ''' Only the visibility of btnFirstPage and btnNextPage keeps it between 1 and 4.
    ''' </summary>
    Dim productPage As Integer = 1
    ''' <summary>
    ''' Slot of the selected category button on the current category page, 1 to 6, not the absolute
    ''' category ID. Starts at 1 so the first load shows the first category.
    ''' </summary>
    Dim categoryClicked As Integer = 1
    ''' <summary>
    ''' Slot of the clicked product button, 1 to 35, until btn_pro_1_Click adds the page offset to
    ''' it. Its meaning therefore depends on whether it is read before or after that step.
    ''' </summary>
    Dim productClicked As Integer = 0
    Public Sub me_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Escape is compared as a character code. Setting Handled stops further processing of the
        ' key before the form closes.
        If e.KeyChar = Chr(System.Windows.Forms.Keys.Escape) Then ' ESC
            e.Handled = True
            Me.Close()
        End If
    End Sub
    ''' <summary>
    ''' Flag read only by btn_cat_1_Click: 1 lets a click on the first category open the category
    ''' dialog, 0 selects that category silently. Callers set it to 0, call the handler, then set it
    ''' back to 1, so the user's own clicks always get the dialog.
    ''' </summary>
    Dim doDisplayPopup As Integer = 1
    Private Sub frmQuickSetup_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        ' Selecting the first category also loads the categories and the first product page, so
        ' the form opens with a full grid and no dialog.
        doDisplayPopup = 0
        btn_cat_1_Click(sender, e)
        doDisplayPopup = 1
    End Sub

    ''' <summary>
    ''' Refreshes both grids from the DAO using the current catPage, productPage and
    ''' categoryClicked. Callers change those fields first and then call this; it does not change
    ''' them itself.
    ''' </summary>
    Sub populateAllProducts()

        Dim listOfCategories As New List(Of quickCategoriesDTO)
        Dim listOfProducts As New List(Of quickProductsDTO)
        ' A fresh DAO per refresh; this method keeps no connection or cache between calls.
        Dim DAO As New ProductDAOImpl

        ' The category list depends only on catPage, so product paging alone does not change the
        ' category buttons.
        listOfCategories = DAO.getQuickCategories(catPage)
        'display the categories
        Dim categoryButton As New Button

        ' List position n is written to btn_cat_n. Category buttons are filled only for as many
        ' entries as the DAO returns for this page.
        For catItemPos As Integer = 1 To listOfCategories.Count
            If catItemPos = 1 Then
                categoryButton = btn_cat_1
            ElseIf catItemPos = 2 Then
                categoryButton = btn_cat_2
            ElseIf catItemPos = 3 Then
                categoryButton = btn_cat_3
            ElseIf catItemPos = 4 Then
                categoryButton = btn_cat_4
            ElseIf catItemPos = 5 Then
                categoryButton = btn_cat_5
            ElseIf catItemPos = 6 Then
                categoryButton = btn_cat_6
            End If

            ' The name is written first and blanked below when hidden, so a hidden category always
            ' ends up with empty text.
            categoryButton.Text = listOfCategories(catItemPos - 1).categoryProperty

            ' A t_showProperty of 0 hides the name by blanking the text; the button itself stays
            ' visible and clickable.
            If listOfCategories(catItemPos - 1).t_showProperty = 0 Then
                categoryButton.Text = ""
            End If

        Next

        'get the selected category
        Dim quickCategoryID As Integer = 0

        ' Converts the selected slot into the absolute category ID, for example catPage 2 with
        ' slot 3 gives 6 + 3 = 9. A catPage outside 1 to 4 leaves the ID at 0.
        If catPage = 1 Then
            quickCategoryID = categoryClicked
        ElseIf catPage = 2 Then
            quickCategoryID = 6 + categoryClicked
        ElseIf catPage = 3 Then
            quickCategoryID = 12 + categoryClicked
        ElseIf catPage = 4 Then
            quickCategoryID = 18 + categoryClicked
        End If
        ' Products are fetched by page and absolute category, so the DAO decides which products
        ' land on this page.
        listOfProducts = DAO.getQuickProducts(productPage, quickCategoryID)
        Dim productButton As New Button

        ' Walks the returned products in order, filling btn_pro_1 onward. An entry after the 35th
        ' reaches the Else branch and ends the loop.
        For proItemPos As Integer = 1 To listOfProducts.Count

            productButton = New Button
            'SHOW QUICK SETUP PRODUCTS
            If proItemPos = 1 Then
                productButton = btn_pro_1
            ElseIf proItemPos = 2 Then
                productButton = btn_pro_2
            ElseIf proItemPos = 3 Then
                productButton = btn_pro_3
            ElseIf proItemPos = 4 Then
                productButton = btn_pro_4
            ElseIf proItemPos = 5 Then
                productButton = btn_pro_5
            ElseIf proItemPos = 6 Then
                productButton = btn_pro_6
            ElseIf proItemPos = 7 Then
                productButton = btn_pro_7
            ElseIf proItemPos = 8 Then
                productButton = btn_pro_8
            ElseIf proItemPos = 9 Then
                productButton = btn_pro_9
            ElseIf proItemPos = 10 Then
                productButton = btn_pro_10
            ElseIf proItemPos = 11 Then
                productButton = btn_pro_11
            ElseIf proItemPos = 12 Then
                productButton = btn_pro_12
            ElseIf proItemPos = 13 Then
                productButton = btn_pro_13
            ElseIf proItemPos = 14 Then
                productButton = btn_pro_14
            ElseIf proItemPos = 15 Then
                productButton = btn_pro_15
            ElseIf proItemPos = 16 Then
                productButton = btn_pro_16
            ElseIf proItemPos = 17 Then
                productButton = btn_pro_17
            ElseIf proItemPos = 18 Then
                productButton = btn_pro_18
            ElseIf proItemPos = 19 Then
                productButton = btn_pro_19
            ElseIf proItemPos = 20 Then
                productButton = btn_pro_20
            ElseIf proItemPos = 21 Then
                productButton = btn_pro_21
            ElseIf proItemPos = 22 Then
                productButton = btn_pro_22
            ElseIf proItemPos = 23 Then
                productButton = btn_pro_23
            ElseIf proItemPos = 24 Then
                productButton = btn_pro_24
            ElseIf proItemPos = 25 Then
                productButton = btn_pro_25
            ElseIf proItemPos = 26 Then
                productButton = btn_pro_26
            ElseIf proItemPos = 27 Then
                productButton = btn_pro_27
            ElseIf proItemPos = 28 Then
                productButton = btn_pro_28
            ElseIf proItemPos = 29 Then
                productButton = btn_pro_29
            ElseIf proItemPos = 30 Then
                productButton = btn_pro_30
            ElseIf proItemPos = 31 Then
                productButton = btn_pro_31
            ElseIf proItemPos = 32 Then
                productButton = btn_pro_32
            ElseIf proItemPos = 33 Then
                productButton = btn_pro_33
            ElseIf proItemPos = 34 Then
                productButton = btn_pro_34
            ElseIf proItemPos = 35 Then
                productButton = btn_pro_35
            Else
                Exit For
            End If
            ' Reset to gray before anything else, so a hidden item never keeps the color it showed
            ' for an earlier category or page.
            productButton.BackColor = Color.Gray
            ' descriptionProperty becomes the button text, which btn_pro_1_Click later reads back
            ' as the product description.
            productButton.Text = listOfProducts(proItemPos - 1).descriptionProperty
            ' As with categories, a t_showProperty of 0 blanks the text but leaves the button in
            ' place.
            If listOfProducts(proItemPos - 1).t_showProperty = 0 Then
                productButton.Text = ""
            End If
            ' Only buttons showing text get their stored color. colorProperty goes through
            ' returnColor, so any value other than "red" stays gray.
            If productButton.Text <> "" Then
                productButton.BackColor = returnColor(listOfProducts(proItemPos - 1).colorProperty)
            End If
        Next

    End Sub

    ''' <summary>
    ''' Steps back one product page and reloads. The button is hidden on page 1, which keeps the
    ''' page from dropping below 1.
    ''' </summary>
    Private Sub btnFirstPage_Click(sender As System.Object, e As System.EventArgs) Handles btnFirstPage.Click
        productPage = productPage - 1
        showFirstNextPageButtons()
        populateAllProducts()
    End Sub

    ''' <summary>
    ''' Steps forward one product page and reloads. showFirstNextPageButtons hides this button from
    ''' page 4 on, which caps forward paging.
    ''' </summary>
    Private Sub btnNextPage_Click(sender As System.Object, e As System.EventArgs) Handles btnNextPage.Click
        productPage = productPage + 1
        showFirstNextPageButtons()
        populateAllProducts()
    End Sub

    ''' <summary>
    ''' Sets the product paging buttons for productPage: page 1 hides the backward button, pages 2
    ''' and 3 show both, and any other value, page 4 included, hides the forward button.
    ''' </summary>
    Sub showFirstNextPageButtons()
        If productPage = 1 Then
            btnFirstPage.Visible = False
            btnNextPage.Visible = True
        ElseIf productPage = 2 Then
            btnFirstPage.Visible = True
            btnNextPage.Visible = True
        ElseIf productPage = 3 Then
            btnFirstPage.Visible = True
            btnNextPage.Visible = True
        Else
            btnFirstPage.Visible = True
            btnNextPage.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Same rule for the category page buttons: catPage 1 hides btn_up, pages 2 and 3 show both,
    ''' and any other value hides btn_down, so catPage stays between 1 and 4.
    ''' </summary>
    Sub showUpDownPageButtons()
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


    ''' <summary>
    ''' Moves to the next category page and selects its first category without a dialog.
    ''' btn_cat_1_Click also resets productPage to 1 and reloads both grids.
    ''' </summary>
    Private Sub btn_down_Click(sender As System.Object, e As System.EventArgs) Handles btn_down.Click
        catPage = catPage + 1
        showUpDownPageButtons()
        ' After this, the products loaded belong to the first category of the new page. Going from
        ' page 1 to page 2 makes the absolute ID 7.
        categoryClicked = 1
        ' Suppresses the category dialog for this programmatic selection and restores the flag
        ' afterwards, so later clicks on btn_cat_1 still open it.
        doDisplayPopup = 0
        btn_cat_1_Click(sender, e)
        doDisplayPopup = 1
    End Sub


    ''' <summary>
    ''' Mirror of btn_down_Click one page back. The slot resets to 1, so going from page 3 to page 2
    ''' selects absolute ID 7.
    ''' </summary>
    Private Sub btn_up_Click(sender As System.Object, e As System.EventArgs) Handles btn_up.Click
        catPage = catPage - 1
        showUpDownPageButtons()
        categoryClicked = 1
        doDisplayPopup = 0
        btn_cat_1_Click(sender, e)
        doDisplayPopup = 1
    End Sub


    ''' <summary>
    ''' Maps a button's background back to the color name stored for products. Only the exact red
    ''' that returnColor produces gives "red"; any other color gives "gray". It is the inverse of
    ''' returnColor for those two names.
    ''' </summary>
    Function ret(ByVal t_button As Button) As String
        Dim productColor As String = "gray"
        If t_button.BackColor = Color.FromArgb(243, 73, 74) Then
            productColor = "red"
        Else
            productColor = "gray"
        End If
        Return productColor
    End Function
    ''' <summary>
    ''' Shared handler for all 35 product buttons. It finds which slot was clicked, looks up the
    ''' product stored for the category and position, and hands the ID, position, description and
    ''' color to frmUpdateProduct. The grid is reloaded once that dialog closes.
    ''' </summary>
    Private Sub btn_pro_1_Click(sender As System.Object, e As System.EventArgs) Handles btn_pro_1.Click, btn_pro_2.Click, btn_pro_3.Click, _
        btn_pro_4.Click, btn_pro_5.Click, btn_pro_6.Click, btn_pro_7.Click, btn_pro_8.Click, btn_pro_9.Click, btn_pro_10.Click, _
        btn_pro_11.Click, btn_pro_12.Click, btn_pro_13.Click, btn_pro_14.Click, btn_pro_15.Click, btn_pro_16.Click, _
        btn_pro_17.Click, btn_pro_18.Click, btn_pro_19.Click, btn_pro_20.Click, btn_pro_21.Click, btn_pro_22.Click, _
        btn_pro_23.Click, btn_pro_24.Click, btn_pro_25.Click, btn_pro_26.Click, btn_pro_27.Click, btn_pro_28.Click, _
        btn_pro_29.Click, btn_pro_30.Click, btn_pro_31.Click, btn_pro_32.Click, btn_pro_33.Click, btn_pro_34.Click, btn_pro_35.Click
        Dim productDescription As String = ""
        Dim productColor As String = "gray"

        ' The clicked button is found by focus, not by sender. Text and color are read back from
        ' the button, so they are exactly what populateAllProducts last displayed.
        If btn_pro_1.Focused Then
            productClicked = 1
            productDescription = btn_pro_1.Text
            productColor = ret(btn_pro_1)
        ElseIf btn_pro_2.Focused Then
            productClicked = 2
            productDescription = btn_pro_2.Text
            productColor = ret(btn_pro_2)
        ElseIf btn_pro_3.Focused Then
            productClicked = 3
            productDescription = btn_pro_3.Text
            productColor = ret(btn_pro_3)
        ElseIf btn_pro_4.Focused Then
            productClicked = 4
            productDescription = btn_pro_4.Text
            productColor = ret(btn_pro_4)
        ElseIf btn_pro_5.Focused Then
            productClicked = 5
            productDescription = btn_pro_5.Text
            productColor = ret(btn_pro_5)
        ElseIf btn_pro_6.Focused Then
            productClicked = 6
            productDescription = btn_pro_6.Text
            productColor = ret(btn_pro_6)
        ElseIf btn_pro_7.Focused Then
            productClicked = 7
            productDescription = btn_pro_7.Text
            productColor = ret(btn_pro_7)
        ElseIf btn_pro_8.Focused Then
            productClicked = 8
            productDescription = btn_pro_8.Text
            productColor = ret(btn_pro_8)
        ElseIf btn_pro_9.Focused Then
            productClicked = 9
            productDescription = btn_pro_9.Text
            productColor = ret(btn_pro_9)
        ElseIf btn_pro_10.Focused Then
            productClicked = 10
            productDescription = btn_pro_10.Text
            productColor = ret(btn_pro_10)
        ElseIf btn_pro_11.Focused Then
            productClicked = 11
            productDescription = btn_pro_11.Text
            productColor = ret(btn_pro_11)
        ElseIf btn_pro_12.Focused Then
            productClicked = 12
            productDescription = btn_pro_12.Text
            productColor = ret(btn_pro_12)
        ElseIf btn_pro_13.Focused Then
            productClicked = 13
            productDescription = btn_pro_13.Text
            productColor = ret(btn_pro_13)
        ElseIf btn_pro_14.Focused Then
            productClicked = 14
            productDescription = btn_pro_14.Text
            productColor = ret(btn_pro_14)
        ElseIf btn_pro_15.Focused Then
            productClicked = 15
            productDescription = btn_pro_15.Text
            productColor = ret(btn_pro_15)
        ElseIf btn_pro_16.Focused Then
            productClicked = 16
            productDescription = btn_pro_16.Text
            productColor = ret(btn_pro_16)
        ElseIf btn_pro_17.Focused Then
            productClicked = 17
            productDescription = btn_pro_17.Text
            productColor = ret(btn_pro_17)
        ElseIf btn_pro_18.Focused Then
            productClicked = 18
            productDescription = btn_pro_18.Text
            productColor = ret(btn_pro_18)
        ElseIf btn_pro_19.Focused Then
            productClicked = 19
            productDescription = btn_pro_19.Text
            productColor = ret(btn_pro_19)
        ElseIf btn_pro_20.Focused Then
            productClicked = 20
            productDescription = btn_pro_20.Text
            productColor = ret(btn_pro_20)
        ElseIf btn_pro_21.Focused Then
            productClicked = 21
            productDescription = btn_pro_21.Text
            productColor = ret(btn_pro_21)
        ElseIf btn_pro_22.Focused Then
            productClicked = 22
            productDescription = btn_pro_22.Text
            productColor = ret(btn_pro_22)
        ElseIf btn_pro_23.Focused Then
            productClicked = 23
            productDescription = btn_pro_23.Text
            productColor = ret(btn_pro_23)
        ElseIf btn_pro_24.Focused Then
            productClicked = 24
            productDescription = btn_pro_24.Text
            productColor = ret(btn_pro_24)
        ElseIf btn_pro_25.Focused Then
            productClicked = 25
            productDescription = btn_pro_25.Text
            productColor = ret(btn_pro_25)
        ElseIf btn_pro_26.Focused Then
            productClicked = 26
            productDescription = btn_pro_26.Text
            productColor = ret(btn_pro_26)
        ElseIf btn_pro_27.Focused Then
            productClicked = 27
            productDescription = btn_pro_27.Text
            productColor = ret(btn_pro_27)
        ElseIf btn_pro_28.Focused Then
            productClicked = 28
            productDescription = btn_pro_28.Text
            productColor = ret(btn_pro_28)
        ElseIf btn_pro_29.Focused Then
            productClicked = 29
            productDescription = btn_pro_29.Text
            productColor = ret(btn_pro_29)
        ElseIf btn_pro_30.Focused Then
            productClicked = 30
            productDescription = btn_pro_30.Text
            productColor = ret(btn_pro_30)
        ElseIf btn_pro_31.Focused Then
            productClicked = 31
            productDescription = btn_pro_31.Text
            productColor = ret(btn_pro_31)
        ElseIf btn_pro_32.Focused Then
            productClicked = 32
            productDescription = btn_pro_32.Text
            productColor = ret(btn_pro_32)
        ElseIf btn_pro_33.Focused Then
            productClicked = 33
            productDescription = btn_pro_33.Text
            productColor = ret(btn_pro_33)
        ElseIf btn_pro_34.Focused Then
            productClicked = 34
            productDescription = btn_pro_34.Text
            productColor = ret(btn_pro_34)
        ElseIf btn_pro_35.Focused Then
            productClicked = 35
            productDescription = btn_pro_35.Text
            productColor = ret(btn_pro_35)
        End If


        ' Same slot-to-ID conversion as in populateAllProducts: catPage 4 with slot 2 gives 20.
        Dim quickCategoryID As Integer = 0

        If catPage = 1 Then
            quickCategoryID = categoryClicked
        ElseIf catPage = 2 Then
            quickCategoryID = 6 + categoryClicked
        ElseIf catPage = 3 Then
            quickCategoryID = 12 + categoryClicked
        ElseIf catPage = 4 Then
            quickCategoryID = 18 + categoryClicked
        End If

        Dim DAO As New ProductDAOImpl
        Dim productID As Integer = 0
        ' returnID has to run here, while productClicked is still a slot from 1 to 35. Once the
        ' offset below is added, values above 35 fall outside its branches and would yield 1. For
        ' example, slot 4 on productPage 3 gives position 74.
        productID = DAO.getProductByQuick(quickCategoryID, returnID())

        'get the position based on the quick items
        If productPage = 2 Then
            productClicked = productClicked + 35
        ElseIf productPage = 3 Then
            productClicked = productClicked + 70
        ElseIf productPage = 4 Then
            productClicked = productClicked + 105
        End If

        If productID > 0 Then
            ' The looked-up product ID goes to the dialog along with the category and position
            ' below.
            frmUpdateProduct.productID = productID
        Else
            frmUpdateProduct.productID = productID
        End If


        ' The dialog gets the absolute category ID, computed the same way as quickCategoryID.
        If catPage = 1 Then
            frmUpdateProduct.catID = categoryClicked
        ElseIf catPage = 2 Then
            frmUpdateProduct.catID = 6 + categoryClicked
        ElseIf catPage = 3 Then
            frmUpdateProduct.catID = 12 + categoryClicked
        ElseIf catPage = 4 Then
            frmUpdateProduct.catID = 18 + categoryClicked
        End If

        'fill up the values you already have

        frmUpdateProduct.positionID = productClicked
        ' Description and color are taken from the button, so a hidden item arrives with empty
        ' text and "gray".
        frmUpdateProduct.productDescription = productDescription
        frmUpdateProduct.productColor = productColor
        ' frmUpdateProduct is used through its default instance. ShowDialog blocks until the
        ' dialog closes, so the reload below runs only after the dialog has finished.
        frmUpdateProduct.ShowDialog()
        'After the update product is done show it to the page
        populateAllProducts()
    End Sub

    ''' <summary>
    ''' Selects the first category slot. Unlike the other five handlers, it opens the category
    ''' dialog only when doDisplayPopup is 1, because the form load and the up and down buttons
    ''' reuse it to select a category silently.
    ''' </summary>
    Private Sub btn_cat_1_Click(sender As System.Object, e As System.EventArgs) Handles btn_cat_1.Click
        categoryClicked = 1
        productPage = 1
        ' The grid loads for this category before the highlight changes. The paging buttons are
        ' set by hand to match productPage 1 rather than through showFirstNextPageButtons.
        populateAllProducts()
        btnFirstPage.Visible = False
        btnNextPage.Visible = True

        ' Clears the border and pin on all six category buttons, so only the selected one stays
        ' marked.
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

        ' A border of 2 plus the Pin image on the left marks the selected category.
        btn_cat_1.FlatAppearance.BorderSize = 2
        btn_cat_1.Image = My.Resources.Pin
        btn_cat_1.ImageAlign = ContentAlignment.MiddleLeft
        If doDisplayPopup = 1 Then

            ' Absolute ID of slot 1 on each category page is 1, 7, 13 or 19.
            If catPage = 1 Then
                frmUpdateCategory.catID = 1
            ElseIf catPage = 2 Then
                frmUpdateCategory.catID = 7
            ElseIf catPage = 3 Then
                frmUpdateCategory.catID = 13
            ElseIf catPage = 4 Then
                frmUpdateCategory.catID = 19
            End If
            ' The dialog receives the text currently on the button, which is empty when the
            ' category is hidden.
            frmUpdateCategory.categoryName = btn_cat_1.Text
            frmUpdateCategory.ShowDialog()
            ' Re-applies the selection and reloads once the dialog has closed, so the grids show
            ' the category as it stands afterwards.
            categoryClicked = 1
            productPage = 1
            populateAllProducts()
        End If

    End Sub

    ''' <summary>
    ''' Same steps as btn_cat_1_Click for slot 2, except that the category dialog always opens.
    ''' </summary>
    Private Sub btn_cat_2_Click(sender As System.Object, e As System.EventArgs) Handles btn_cat_2.Click
        categoryClicked = 2
        productPage = 1
        populateAllProducts()
        btnFirstPage.Visible = False
        btnNextPage.Visible = True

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
        btn_cat_2.Image = My.Resources.Pin
        btn_cat_2.ImageAlign = ContentAlignment.MiddleLeft

        ' Slot 2 maps to absolute ID 2, 8, 14 or 20 depending on catPage.
        If catPage = 1 Then
            frmUpdateCategory.catID = 2
        ElseIf catPage = 2 Then
            frmUpdateCategory.catID = 8
        ElseIf catPage = 3 Then
            frmUpdateCategory.catID = 14
        ElseIf catPage = 4 Then
            frmUpdateCategory.catID = 20
        End If

        frmUpdateCategory.categoryName = btn_cat_2.Text
        frmUpdateCategory.ShowDialog()
        ' Reloads after the dialog so a changed name or visibility appears on the button.
        categoryClicked = 2
        productPage = 1
        populateAllProducts()
    End Sub

    ''' <summary>
    ''' Same steps as btn_cat_2_Click for slot 3.
    ''' </summary>
    Private Sub btn_cat_3_Click(sender As System.Object, e As System.EventArgs) Handles btn_cat_3.Click
        categoryClicked = 3
        productPage = 1
        populateAllProducts()
        btnFirstPage.Visible = False
        btnNextPage.Visible = True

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
        btn_cat_3.Image = My.Resources.Pin
        btn_cat_3.ImageAlign = ContentAlignment.MiddleLeft

        ' Slot 3 maps to absolute ID 3, 9, 15 or 21.
        If catPage = 1 Then
            frmUpdateCategory.catID = 3
        ElseIf catPage = 2 Then
            frmUpdateCategory.catID = 9
        ElseIf catPage = 3 Then
            frmUpdateCategory.catID = 15
        ElseIf catPage = 4 Then
            frmUpdateCategory.catID = 21
        End If

        frmUpdateCategory.categoryName = btn_cat_3.Text
        frmUpdateCategory.ShowDialog()
        categoryClicked = 3
        productPage = 1
        populateAllProducts()
    End Sub

    ''' <summary>
    ''' Same steps for slot 4.
    ''' </summary>
    Private Sub btn_cat_4_Click(sender As System.Object, e As System.EventArgs) Handles btn_cat_4.Click
        categoryClicked = 4
        productPage = 1
        populateAllProducts()
        btnFirstPage.Visible = False
        btnNextPage.Visible = True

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
        btn_cat_4.Image = My.Resources.Pin
        btn_cat_4.ImageAlign = ContentAlignment.MiddleLeft

        ' Slot 4 maps to absolute ID 4, 10, 16 or 22.
        If catPage = 1 Then
            frmUpdateCategory.catID = 4
        ElseIf catPage = 2 Then
            frmUpdateCategory.catID = 10
        ElseIf catPage = 3 Then
            frmUpdateCategory.catID = 16
        ElseIf catPage = 4 Then
            frmUpdateCategory.catID = 22
        End If

        frmUpdateCategory.categoryName = btn_cat_4.Text
        frmUpdateCategory.ShowDialog()
        categoryClicked = 4
        productPage = 1
        populateAllProducts()
    End Sub

    ''' <summary>
    ''' Same steps for slot 5.
    ''' </summary>
    Private Sub btn_cat_5_Click(sender As System.Object, e As System.EventArgs) Handles btn_cat_5.Click
        categoryClicked = 5
        productPage = 1
        populateAllProducts()
        btnFirstPage.Visible = False
        btnNextPage.Visible = True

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
        btn_cat_5.Image = My.Resources.Pin
        btn_cat_5.ImageAlign = ContentAlignment.MiddleLeft

        ' Slot 5 maps to absolute ID 5, 11, 17 or 23.
        If catPage = 1 Then
            frmUpdateCategory.catID = 5
        ElseIf catPage = 2 Then
            frmUpdateCategory.catID = 11
        ElseIf catPage = 3 Then
            frmUpdateCategory.catID = 17
        ElseIf catPage = 4 Then
            frmUpdateCategory.catID = 23
        End If

        frmUpdateCategory.categoryName = btn_cat_5.Text
        frmUpdateCategory.ShowDialog()
        categoryClicked = 5
        productPage = 1
        populateAllProducts()
    End Sub

    ''' <summary>
    ''' Same steps for slot 6, the last category on each page.
    ''' </summary>
    Private Sub btn_cat_6_Click(sender As System.Object, e As System.EventArgs) Handles btn_cat_6.Click
        categoryClicked = 6
        productPage = 1
        populateAllProducts()
        btnFirstPage.Visible = False
        btnNextPage.Visible = True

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
        btn_cat_6.Image = My.Resources.Pin
        btn_cat_6.ImageAlign = ContentAlignment.MiddleLeft

        ' Slot 6 maps to absolute ID 6, 12, 18 or 24, the highest ID any page reaches.
        If catPage = 1 Then
            frmUpdateCategory.catID = 6
        ElseIf catPage = 2 Then
            frmUpdateCategory.catID = 12
        ElseIf catPage = 3 Then
            frmUpdateCategory.catID = 18
        ElseIf catPage = 4 Then
            frmUpdateCategory.catID = 24
        End If

        frmUpdateCategory.categoryName = btn_cat_6.Text
        frmUpdateCategory.ShowDialog()
        categoryClicked = 6
        productPage = 1
        populateAllProducts()
    End Sub

    ''' <summary>
    ''' Converts a stored color name into a button color. Only the string "red" gets the custom red
    ''' (243, 73, 74); any other value, empty included, gives gray. ret performs the reverse
    ''' mapping.
    ''' </summary>
    Function returnColor(ByVal colorName As String) As Color
        Dim productColor As Color = New Color()
        If colorName = "red" Then
            productColor = Color.FromArgb(243, 73, 74)
        Else
            productColor = Color.Gray
        End If
        Return productColor
    End Function

    ''' <summary>
    ''' Computes the absolute position of the clicked slot on the current product page without
    ''' changing productClicked. Page 1 keeps the slot, page 3 adds 70, page 4 adds 105, and any
    ''' other page, page 2 included, adds 35. Slot 10 on page 2 gives 45. A productClicked outside 1
    ''' to 35 leaves the default of 1.
    ''' </summary>
    Function returnID()
        Dim positionID As Integer = 1
        If productClicked = 1 Then
            If productPage = 1 Then
                positionID = 1
            ElseIf productPage = 3 Then
                positionID = 1 + 70
            ElseIf productPage = 4 Then
                positionID = 1 + 105
            Else
                positionID = 1 + 35
            End If
        ElseIf productClicked = 2 Then
            If productPage = 1 Then
                positionID = 2
            ElseIf productPage = 3 Then
                positionID = 2 + 70
            ElseIf productPage = 4 Then
                positionID = 2 + 105
            Else
                positionID = 2 + 35
            End If
        ElseIf productClicked = 3 Then
            If productPage = 1 Then
                positionID = 3
            ElseIf productPage = 3 Then
                positionID = 3 + 70
            ElseIf productPage = 4 Then
                positionID = 3 + 105
            Else
                positionID = 3 + 35
            End If
        ElseIf productClicked = 4 Then
            If productPage = 1 Then
                positionID = 4
            ElseIf productPage = 3 Then
                positionID = 4 + 70
            ElseIf productPage = 4 Then
                positionID = 4 + 105
            Else
                positionID = 4 + 35
            End If
        ElseIf productClicked = 5 Then
            If productPage = 1 Then
                positionID = 5
            ElseIf productPage = 3 Then
                positionID = 5 + 70
            ElseIf productPage = 4 Then
                positionID = 5 + 105
            Else
                positionID = 5 + 35
            End If
        ElseIf productClicked = 6 Then
            If productPage = 1 Then
                positionID = 6
            ElseIf productPage = 3 Then
                positionID = 6 + 70
            ElseIf productPage = 4 Then
                positionID = 6 + 105
            Else
                positionID = 6 + 35
            End If
        ElseIf productClicked = 7 Then
            If productPage = 1 Then
                positionID = 7
            ElseIf productPage = 3 Then
                positionID = 7 + 70
            ElseIf productPage = 4 Then
                positionID = 7 + 105
            Else
                positionID = 7 + 35
            End If
        ElseIf productClicked = 8 Then
            If productPage = 1 Then
                positionID = 8
            ElseIf productPage = 3 Then
                positionID = 8 + 70
            ElseIf productPage = 4 Then
                positionID = 8 + 105
            Else
                positionID = 8 + 35
            End If
        ElseIf productClicked = 9 Then
            If productPage = 1 Then
                positionID = 9
            ElseIf productPage = 3 Then
                positionID = 9 + 70
            ElseIf productPage = 4 Then
                positionID = 9 + 105
            Else
                positionID = 9 + 35
            End If
        ElseIf productClicked = 10 Then
            If productPage = 1 Then
                positionID = 10
            ElseIf productPage = 3 Then
                positionID = 10 + 70
            ElseIf productPage = 4 Then
                positionID = 10 + 105
            Else
                positionID = 10 + 35
            End If
        ElseIf productClicked = 11 Then
            If productPage = 1 Then
                positionID = 11
            ElseIf productPage = 3 Then
                positionID = 11 + 70
            ElseIf productPage = 4 Then
                positionID = 11 + 105
            Else
                positionID = 11 + 35
            End If
        ElseIf productClicked = 12 Then
            If productPage = 1 Then
                positionID = 12
            ElseIf productPage = 3 Then
                positionID = 12 + 70
            ElseIf productPage = 4 Then
                positionID = 12 + 105
            Else
                positionID = 12 + 35
            End If
        ElseIf productClicked = 13 Then
            If productPage = 1 Then
                positionID = 13
            ElseIf productPage = 3 Then
                positionID = 13 + 70
            ElseIf productPage = 4 Then
                positionID = 13 + 105
            Else
                positionID = 13 + 35
            End If
        ElseIf productClicked = 14 Then
            If productPage = 1 Then
                positionID = 14
            ElseIf productPage = 3 Then
                positionID = 14 + 70
            ElseIf productPage = 4 Then
                positionID = 14 + 105
            Else
                positionID = 14 + 35
            End If
        ElseIf productClicked = 15 Then
            If productPage = 1 Then
                positionID = 15
            ElseIf productPage = 3 Then
                positionID = 15 + 70
            ElseIf productPage = 4 Then
                positionID = 15 + 105
            Else
                positionID = 15 + 35
            End If
        ElseIf productClicked = 16 Then
            If productPage = 1 Then
                positionID = 16
            ElseIf productPage = 3 Then
                positionID = 16 + 70
            ElseIf productPage = 4 Then
                positionID = 16 + 105
            Else
                positionID = 16 + 35
            End If
        ElseIf productClicked = 17 Then
            If productPage = 1 Then
                positionID = 17
            ElseIf productPage = 3 Then
                positionID = 17 + 70
            ElseIf productPage = 4 Then
                positionID = 17 + 105
            Else
                positionID = 17 + 35
            End If
        ElseIf productClicked = 18 Then
            If productPage = 1 Then
                positionID = 18
            ElseIf productPage = 3 Then
                positionID = 18 + 70
            ElseIf productPage = 4 Then
                positionID = 18 + 105
            Else
                positionID = 18 + 35
            End If
        ElseIf productClicked = 19 Then
            If productPage = 1 Then
                positionID = 19
            ElseIf productPage = 3 Then
                positionID = 19 + 70
            ElseIf productPage = 4 Then
                positionID = 19 + 105
            Else
                positionID = 19 + 35
            End If
        ElseIf productClicked = 20 Then
            If productPage = 1 Then
                positionID = 20
            ElseIf productPage = 3 Then
                positionID = 20 + 70
            ElseIf productPage = 4 Then
                positionID = 20 + 105
            Else
                positionID = 20 + 35
            End If
        ElseIf productClicked = 21 Then
            If productPage = 1 Then
                positionID = 21
            ElseIf productPage = 3 Then
                positionID = 21 + 70
            ElseIf productPage = 4 Then
                positionID = 21 + 105
            Else
                positionID = 21 + 35
            End If
        ElseIf productClicked = 22 Then
            If productPage = 1 Then
                positionID = 22
            ElseIf productPage = 3 Then
                positionID = 22 + 70
            ElseIf productPage = 4 Then
                positionID = 22 + 105
            Else
                positionID = 22 + 35
            End If
        ElseIf productClicked = 23 Then
            If productPage = 1 Then
                positionID = 23
            ElseIf productPage = 3 Then
                positionID = 23 + 70
            ElseIf productPage = 4 Then
                positionID = 23 + 105
            Else
                positionID = 23 + 35
            End If
        ElseIf productClicked = 24 Then
            If productPage = 1 Then
                positionID = 24
            ElseIf productPage = 3 Then
                positionID = 24 + 70
            ElseIf productPage = 4 Then
                positionID = 24 + 105
            Else
                positionID = 24 + 35
            End If
        ElseIf productClicked = 25 Then
            If productPage = 1 Then
                positionID = 25
            ElseIf productPage = 3 Then
                positionID = 25 + 70
            ElseIf productPage = 4 Then
                positionID = 25 + 105
            Else
                positionID = 25 + 35
            End If
        ElseIf productClicked = 26 Then
            If productPage = 1 Then
                positionID = 26
            ElseIf productPage = 3 Then
                positionID = 26 + 70
            ElseIf productPage = 4 Then
                positionID = 26 + 105
            Else
                positionID = 26 + 35
            End If
        ElseIf productClicked = 27 Then
            If productPage = 1 Then
                positionID = 27
            ElseIf productPage = 3 Then
                positionID = 27 + 70
            ElseIf productPage = 4 Then
                positionID = 27 + 105
            Else
                positionID = 27 + 35
            End If
        ElseIf productClicked = 28 Then
            If productPage = 1 Then
                positionID = 28
            ElseIf productPage = 3 Then
                positionID = 28 + 70
            ElseIf productPage = 4 Then
                positionID = 28 + 105
            Else
                positionID = 28 + 35
            End If
        ElseIf productClicked = 29 Then
            If productPage = 1 Then
                positionID = 29
            ElseIf productPage = 3 Then
                positionID = 29 + 70
            ElseIf productPage = 4 Then
                positionID = 29 + 105
            Else
                positionID = 29 + 35
            End If
        ElseIf productClicked = 30 Then
            If productPage = 1 Then
                positionID = 30
            ElseIf productPage = 3 Then
                positionID = 30 + 70
            ElseIf productPage = 4 Then
                positionID = 30 + 105
            Else
                positionID = 30 + 35
            End If
        ElseIf productClicked = 31 Then
            If productPage = 1 Then
                positionID = 31
            ElseIf productPage = 3 Then
                positionID = 31 + 70
            ElseIf productPage = 4 Then
                positionID = 31 + 105
            Else
                positionID = 31 + 35
            End If
        ElseIf productClicked = 32 Then
            If productPage = 1 Then
                positionID = 32
            ElseIf productPage = 3 Then
                positionID = 32 + 70
            ElseIf productPage = 4 Then
                positionID = 32 + 105
            Else
                positionID = 32 + 35
            End If
        ElseIf productClicked = 33 Then
            If productPage = 1 Then
                positionID = 33
            ElseIf productPage = 3 Then
                positionID = 33 + 70
            ElseIf productPage = 4 Then
                positionID = 33 + 105
            Else
                positionID = 33 + 35
            End If
        ElseIf productClicked = 34 Then
            If productPage = 1 Then
                positionID = 34
            ElseIf productPage = 3 Then
                positionID = 34 + 70
            ElseIf productPage = 4 Then
                positionID = 34 + 105
            Else
                positionID = 34 + 35
            End If
        ElseIf productClicked = 35 Then
            If productPage = 1 Then
                positionID = 35
            ElseIf productPage = 3 Then
                positionID = 35 + 70
            ElseIf productPage = 4 Then
                positionID = 35 + 105
            Else
                positionID = 35 + 35
            End If
        End If


        ' The result has no declared type, so it is returned as Object and converted to the
        ' integer the DAO call expects.
        Return positionID
    End Function

    ''' <summary>
    ''' Closes the form with no further action; any edits were handled by the dialogs as they
    ''' closed.
    ''' </summary>
    Private Sub btnCancel_Click(sender As System.Object, e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
End Class
