Imports calvaDex.DAO.Order
Imports calvaDex.DTO.Order

''' <summary>
''' The orders of the customer on the sale (frmMain.customerID) and what is still owed on them.
''' </summary>
Public Class frmStatement

    ''' <summary>
    ''' Escape gives the same Cancel result as btnClose.
    ''' </summary>
    Sub me_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = Chr(27) Then
            e.Handled = True
            Me.DialogResult = DialogResult.Cancel
        End If
    End Sub

    ''' <summary>
    ''' The grid columns are cleared before they are added, so a repeated Load does not show them
    ''' twice.
    ''' </summary>
    Private Sub frmStatement_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lblCustomer.Text = frmMain.customerName & " (" & frmMain.customerID & ")"
        dgOrders.Columns.Clear()
        dgOrders.Columns.Add("OrderID", "Order ID")
        dgOrders.Columns.Add("Date", "Date")
        dgOrders.Columns.Add("OrderTotal", "Order Total")
        dgOrders.Columns.Add("Remaining", "Remaining")
        populateOrders()
    End Sub

    ''' <summary>
    ''' Rebuilds the grid and the owing total from searchCustomerOrders; it runs on Load and on
    ''' every change of chkUnpaidOnly.
    ''' </summary>
    Sub populateOrders()
        Dim orderDAO As New orderDAOImpl
        Dim owing As Double = 0
        ' The checkbox is passed on as 1 when ticked, otherwise 0.
        Dim unpaidOnly As Integer = 0
        If chkUnpaidOnly.Checked Then unpaidOnly = 1

        dgOrders.Rows.Clear()
        ' searchCustomerOrders puts the amount still owed in t_orderTotalProperty.
        For Each theOrder As orderDTO In orderDAO.searchCustomerOrders("", "Show All", frmMain.customerID, unpaidOnly)
            dgOrders.Rows.Add(theOrder.t_orderIDProperty, theOrder.DateStringProperty, theOrder.OrderTotalStringProperty, theOrder.t_givenStringProperty)
            ' Only positive amounts are summed, so an order with a negative amount owed does not
            ' lower the total: amounts of 30, -5 and 20 give 50.
            If theOrder.t_orderTotalProperty > 0 Then
                owing = owing + theOrder.t_orderTotalProperty
            End If
        Next
        lblOwing.Text = String.Format("{0:C}", owing)
    End Sub

    Private Sub chkUnpaidOnly_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkUnpaidOnly.CheckedChanged
        populateOrders()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        ' Closing returns Cancel, since this window hands nothing back to its caller.
        Me.DialogResult = DialogResult.Cancel
    End Sub
End Class
