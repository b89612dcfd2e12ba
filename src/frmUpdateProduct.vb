Imports calvaDex.DTO.Product
Imports calvaDex.DAO.Quick

''' <summary>
''' Sets one homepage button: the product it adds, its caption and its colour. The caller
''' (frmQuickSetup) sets the fields below before ShowDialog; catID is the quick category (the
''' column set of quickProducts) and positionID the button position across pages (the row ID).
''' </summary>
Public Class frmUpdateProduct
    Public productID As Integer
    Public catID As Integer
    Public positionID As Integer
    Public productDescription As String
    Public productColor As String

    Dim quickDAO As New quickDAOImpl
    ''' <summary>The products of the chosen category, in the order of t_product's items.</summary>
    Dim categoryProducts As New List(Of productDTO)
    ''' <summary>1 while Load fills the boxes, so picking the current product keeps its caption.</summary>
    Dim loading As Integer = 0

    Public Sub me_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = Chr(27) Then
            e.Handled = True
            Me.Close()
        End If
    End Sub

    Private Sub frmUpdateProduct_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        loading = 1
        t_category.Items.Clear()
        t_product.Items.Clear()
        categoryProducts = New List(Of productDTO)
        For Each category As String In quickDAO.getAllCategories()
            t_category.Items.Add(category)
        Next

        ' A button that already holds a product opens on that product's category and name.
        If productID > 0 Then
            Dim productDAO As New DAO.Product.ProductDAOImpl
            Dim product As List(Of productDTO) = productDAO.getProduct(productID, "Product ID", 0, 0)
            If product.Count > 0 Then
                t_category.SelectedIndex = t_category.Items.IndexOf(product(0).t_categoryProperty)
                For i As Integer = 0 To categoryProducts.Count - 1
                    If categoryProducts(i).t_productIDProperty = productID Then
                        t_product.SelectedIndex = i
                    End If
                Next
            End If
        End If

        t_description.Text = If(productDescription, "")
        If productColor = "red" Then
            chkRed.Checked = True
        Else
            chkGray.Checked = True
        End If
        loading = 0
    End Sub

    Private Sub t_category_SelectedIndexChanged(sender As Object, e As EventArgs) Handles t_category.SelectedIndexChanged
        t_product.Items.Clear()
        categoryProducts = New List(Of productDTO)
        If t_category.SelectedIndex < 0 Then Exit Sub
        categoryProducts = quickDAO.getAllProductForCategory(t_category.Text)
        For Each product As productDTO In categoryProducts
            t_product.Items.Add(product.t_productProperty)
        Next
    End Sub

    Private Sub t_product_SelectedIndexChanged(sender As Object, e As EventArgs) Handles t_product.SelectedIndexChanged
        ' The caption follows the product picked, and can then be edited.
        If loading = 0 AndAlso t_product.SelectedIndex >= 0 Then
            t_description.Text = categoryProducts(t_product.SelectedIndex).t_productProperty
        End If
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        If t_product.SelectedIndex < 0 Or Trim(t_description.Text) = "" Then
            frmError.btnCancel.Visible = False
            frmError.lblError.Text = "Please select a Product and enter the Button Text!"
            frmError.ShowDialog()
            Exit Sub
        End If

        quickDAO.updateProduct(positionID, catID, categoryProducts(t_product.SelectedIndex).t_productIDProperty, Trim(t_description.Text))
        quickDAO.updateProductColor(positionID, catID, If(chkRed.Checked, "red", "gray"))
        Me.Close()
    End Sub

    ''' <summary>Empties the button: no product and no caption.</summary>
    Private Sub btnClear_Click(sender As Object, e As EventArgs) Handles btnClear.Click
        quickDAO.updateProduct(positionID, catID, 0, "")
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
End Class
