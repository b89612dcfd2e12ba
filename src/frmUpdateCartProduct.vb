' A dialog for editing one cart line: the product text, its selling price and its quantity. The
' caller sets the shared fields, shows the form, and reads the public fields after it closes. OK
' checks the input and sets saveButtonClicked. Delete sets doDelete instead. Cancel and Escape
' close the form and leave both flags at 0. Only admins can edit the price; the +/- buttons change
' the quantity.
Imports calvaDex.Common
Imports calvaDex.DTO.Product
Imports calvaDex.DAO.Product

Public Class frmUpdateCartProduct

    ''' <summary>
    ''' Provides the keystroke filters used by the price and quantity boxes.
    ''' </summary>
    Dim mainFunctions As New mainFunctions

    Public product As String
    Public sellingPrice As Double
    Public qty As Double

    ''' <summary>
    ''' These are shared, so a caller can set them without a form instance. Load reads t_productID,
    ''' so it must be set before the form is shown.
    ''' </summary>
    Public Shared t_barcode As String
    Public Shared t_line1 As String
    Public Shared t_productID As Integer

    ''' <summary>
    ''' Load resets both flags to 0, so a reused instance does not report a result from an earlier
    ''' showing.
    ''' </summary>
    Public saveButtonClicked As Integer
    Public doDelete As Integer

    Public Sub me_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Escape closes the form without setting either flag, just like Cancel.
        If e.KeyChar = Chr(Keys.Escape) Then
            e.Handled = True
            Me.Close()
        End If
    End Sub

    Private Sub frmUpdateCartProduct_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.t_sellingPrice.Select()
    End Sub

    Private Sub t_sellingPrice_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles t_sellingPrice.KeyPress
        mainFunctions.checkIfNumberIsDouble(sender, e)
    End Sub

    Private Sub t_qty_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles t_qty.KeyPress
        mainFunctions.checkIfNumberIsIntegerMinus(sender, e)
    End Sub

    Private Sub t_product_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles t_product.GotFocus
        ' The focused box turns to (51,102,153) and the others return to (135,135,135). t_qty is
        ' reset here as well because the +/- buttons color it without giving it focus, so its
        ' LostFocus never fires.
        Me.t_qty.BackColor = Color.FromArgb(135, 135, 135)
        Me.t_product.BackColor = Color.FromArgb(51, 102, 153)
        Me.t_product.SelectAll()
    End Sub

    Private Sub t_product_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles t_product.LostFocus
        Me.t_product.BackColor = Color.FromArgb(135, 135, 135)
    End Sub

    Private Sub t_sellingPrice_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles t_sellingPrice.GotFocus
        Me.t_qty.BackColor = Color.FromArgb(135, 135, 135)
        Me.t_sellingPrice.BackColor = Color.FromArgb(51, 102, 153)
        Me.t_sellingPrice.SelectAll()
    End Sub

    Private Sub t_sellingPrice_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles t_sellingPrice.LostFocus
        Me.t_sellingPrice.BackColor = Color.FromArgb(135, 135, 135)
    End Sub

    Private Sub t_qty_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles t_qty.GotFocus
        Me.t_qty.BackColor = Color.FromArgb(51, 102, 153)
        Me.t_qty.SelectAll()
    End Sub

    Private Sub t_qty_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles t_qty.LostFocus
        Me.t_qty.BackColor = Color.FromArgb(135, 135, 135)
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        ' Only doDelete is set, so the caller sees a removal and not an update.
        doDelete = 1
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub frmUpdateCartProduct_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        saveButtonClicked = 0
        doDelete = 0

        ' For non-admins the price box is disabled, but OK still reads its current text.
        If Constants.isAdmin = 0 Then
            Me.t_sellingPrice.Enabled = False
        End If

        'get a product 
        Dim getProduct As New ProductDAOImpl
        Dim products As New List(Of productDTO)

        products = getProduct.getProduct(t_productID, "Product ID", 0, 0)

        ' Sets the starting focus and highlight on the price box. When the box is disabled, it
        ' cannot take focus.
        Me.t_sellingPrice.Select()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click


        ' The result is left in public fields: saveButtonClicked 1 means update, doDelete 1 means
        ' remove.
        ' Empty or non-numeric text leaves the dialog open with nothing saved. The price box may
        ' hold currency text such as $15.00, which converts.
        If Not IsNumeric(Me.t_sellingPrice.Text) OrElse Not IsNumeric(Me.t_qty.Text) Then Exit Sub
        saveButtonClicked = 1
        ' The product text is stripped of special characters before the caller receives it.
        Me.product = Common.mainFunctions.removeSpecialCharacters(Me.t_product.Text)
        ' This is an implicit String-to-Double conversion. The IsNumeric check above means it does
        ' not throw here.
        Me.sellingPrice = Me.t_sellingPrice.Text
        Me.qty = Me.t_qty.Text

        Me.Close()
    End Sub

    Private Sub btnPlus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPlus.Click
        ' The box is colored as if active, even though focus stays on the button.
        Me.t_qty.BackColor = Color.FromArgb(51, 102, 153)

        Try
            ' The text converts implicitly; empty or non-numeric text throws, and the box is
            ' reset to 1.
            Dim qty As Integer = Me.t_qty.Text
            ' For example, "4" becomes "5". At Integer.MaxValue the addition overflows and throws,
            ' so the Catch block resets the box to 1.
            qty = qty + 1
            Me.t_qty.Text = qty

        Catch ex As Exception
            Me.t_qty.Text = "1"
        End Try
    End Sub

    Private Sub btnMinus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMinus.Click
        Me.t_qty.BackColor = Color.FromArgb(51, 102, 153)

        Try
            ' This uses the same conversion as the plus button, but any failure sets the box to 0.
            ' There is no lower limit, so "0" becomes "-1".
            Dim qty As Integer = Me.t_qty.Text
            qty = qty - 1
            Me.t_qty.Text = qty

        Catch ex As Exception
            Me.t_qty.Text = "0"
        End Try
    End Sub

End Class
