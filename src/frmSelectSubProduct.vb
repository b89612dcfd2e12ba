''' <summary>
''' Lists the products whose description exactly matches the shared t_product in a grid, and sends
''' the clicked row to the main form's cart. Callers must set t_product before the form loads,
''' because Load reads it only then. Load copies each match into a new DTO holding only the ID,
''' description, line1 and stock (as text in line2), binds that list, and hides every grid column
''' except 6. Clicking a row, Cancel or Escape all close the form, and FormClosing then defers
''' Dispose.
''' </summary>
Public Class frmSelectSubProduct
    ''' <summary>
    ''' Shared, so the value outlives each form instance and is still set the next time the form
    ''' opens unless a caller changes it.
    ''' </summary>
    Public Shared t_product As String = ""

    Public Sub me_KeyPress(ByVal sender As Object, _
     ByVal e As System.Windows.Forms.KeyPressEventArgs) _
     Handles Me.KeyPress

        ' Chr(Keys.Escape) is character 27; setting Handled keeps the key from being processed any
        ' further before the form closes.
        If e.KeyChar = Chr(Keys.Escape) Then
            e.Handled = True
            Me.Close()

        End If

    End Sub

    Private Sub frmSelectSubProduct_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F1 Then

        End If

    End Sub

    Private Sub frmSelectSubProduct_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Disposed once the closing click is over: under Mono a grid disposed inside its own click
        ' throws and keeps the mouse, so the sale screen takes no more clicks.
        Me.BeginInvoke(New MethodInvoker(AddressOf Me.Dispose))
    End Sub

    Private Sub frmSelectSubProduct_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Try
            Dim t_length = 0
            Dim stock As New DAO.Product.ProductDAOImpl

            Dim llist As New List(Of DTO.Product.productDTO)
            Dim ListToUse As New List(Of DTO.Product.productDTO)

            Dim new_prdDTO As DTO.Product.productDTO

            ' The result goes through ListToUse below, so the grid shows only the four copied
            ' properties and all other DTO fields are left at their defaults.
            llist = stock.getProduct(t_product, "Product Description Exact", 0, 0)

            If llist.Count > 0 Then
                For i As Integer = 0 To llist.Count - 1
                    new_prdDTO = New DTO.Product.productDTO
                    new_prdDTO.t_productIDProperty = llist(i).t_productIDProperty
                    new_prdDTO.t_productProperty = llist(i).t_productProperty
                    new_prdDTO.t_line1Property = llist(i).t_line1Property
                    ' Stock is shown by converting it to a string in the line2 slot, since only
                    ' column 6 stays visible.
                    new_prdDTO.t_line2Property = CStr(llist(i).t_stockProperty)
                    ListToUse.Add(new_prdDTO)
                Next
                dgProducts.DataSource = ListToUse
            End If

            'hide non-essential columns
            If llist.Count > 10 Then t_length = 1

            If ListToUse.Count > 0 Then
                ' The widths are picked from the raw result count: for example, 11 matches make
                ' column 6 351 wide, and 10 or fewer make it 368.
                If t_length = 1 Then dgProducts.Columns(6).Width() = 351 _
                       Else dgProducts.Columns(6).Width() = 368

                ' Column indexes follow the DTO's bound property order, so adding or reordering
                ' properties shifts which column stays visible.
                dgProducts.Columns(0).Visible = False
                dgProducts.Columns(1).Visible = False
                dgProducts.Columns(2).Visible = False
                dgProducts.Columns(3).Visible = False
                dgProducts.Columns(5).Visible = False
                dgProducts.Columns(7).Visible = False
                dgProducts.Columns(4).Visible = False
                dgProducts.Columns(8).Visible = False
                dgProducts.Columns(9).Visible = False
                dgProducts.Columns(10).Visible = False
                dgProducts.Columns(11).Visible = False
                dgProducts.Columns(12).Visible = False
                dgProducts.Columns(13).Visible = False
                dgProducts.Columns(14).Visible = False
                dgProducts.Columns(15).Visible = False
                dgProducts.Columns(16).Visible = False
                dgProducts.Columns(17).Visible = False
                dgProducts.Columns(18).Visible = False
                dgProducts.Columns(19).Visible = False
                dgProducts.Columns(20).Visible = False
                dgProducts.Columns(21).Visible = False
                dgProducts.Columns(22).Visible = False
                dgProducts.Columns(23).Visible = False
            Else 'there is an issue with the product table
                ' An empty result shows the error dialog modally, then End stops the whole
                ' application.
                My.Forms.frmError.lblError.Text = "Strange! No matching products in database?"
                My.Forms.frmError.ShowDialog()
                End
            End If

            btnCancel.Select()

        Catch ex As Exception

        End Try
    End Sub

    Private Sub dgAllStaff_CellMouseClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dgProducts.CellMouseClick

        ' Header clicks give RowIndex -1 and are ignored.
        If e.RowIndex > -1 AndAlso dgProducts.Rows.IndexOf(dgProducts.CurrentRow) > -1 Then 'when row not selected, -1 is returned
            ' The first cell's value goes through CInt, so it must be numeric. Closing right after
            ' this triggers the deferred Dispose in FormClosing.
            My.Forms.frmMain.updateCart(CInt(dgProducts.SelectedRows(0).Cells(0).Value), 0)
            Me.Close()
        End If

    End Sub

    Private Sub btnCancel_Click(sender As System.Object, e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
End Class
