Imports calvaDex.DAO.Order
Imports calvaDex.DTO.Order

''' <summary>
''' Pays what is still owed on one order (an open ticket or a Pay Later order): all of it by Cash or
''' Eftpos, or in parts through frmSplitBill. The caller sets orderID before ShowDialog.
''' </summary>
Public Class frmPayOrder
    ''' <summary>
    ''' frmSplitBill hands its payments back here; it leaves Nothing when the split was cancelled.
    ''' </summary>
    Public Shared allPayments As New List(Of DTO.Order.paymentDTO)
    Public orderID As Integer
    Private orderTotal As Double
    Private remaining As Double

    Sub me_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = Chr(27) Then
            e.Handled = True
            Me.DialogResult = DialogResult.Cancel
        End If
    End Sub

    Private Sub frmPayOrder_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim orderDAO As New orderDAOImpl
        Dim theOrder As orderDTO = orderDAO.getOrders(orderID)
        Dim paid As Double = 0

        ' As in the unpaid-order searches, Account payments do not count as paid.
        For Each payment As paymentDTO In orderDAO.getPayments(orderID)
            If payment.t_paymentMethodProperty <> "Account" Then
                paid = paid + payment.paidProperty
            End If
        Next
        orderTotal = theOrder.t_orderTotalProperty
        remaining = Math.Round(orderTotal - paid, 2)

        lblOrder.Text = "Order " & orderID & "   " & theOrder.t_orderNotesProperty
        lblCustomer.Text = theOrder.t_customerProperty
        lblTotal.Text = String.Format("{0:C}", orderTotal)
        lblPaid.Text = String.Format("{0:C}", paid)
        lblRemaining.Text = String.Format("{0:C}", remaining)

        dgItems.Columns.Clear()
        dgItems.Columns.Add("Product", "Product")
        dgItems.Columns.Add("Qty", "Qty")
        dgItems.Columns.Add("Amount", "Amount")
        dgItems.Rows.Clear()
        ' Items are stored without GST, so the tax is added back for display.
        For Each item As orderItemsDTO In orderDAO.getOrderItems(orderID)
            dgItems.Rows.Add(item.t_dscaProperty, item.t_qanaProperty, String.Format("{0:C}", item.t_amtaProperty * (1 + item.t_taxProperty / 100)))
        Next
        btnCash.Select()
    End Sub

    Private Sub btnCash_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCash.Click
        payRemaining("Cash")
    End Sub

    Private Sub btnEftpos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEftpos.Click
        payRemaining("Eftpos")
    End Sub

    Sub payRemaining(ByVal paymentMethod As String)
        Dim payment As New paymentDTO
        payment.paidProperty = remaining
        payment.t_paymentMethodProperty = paymentMethod
        allPayments = New List(Of paymentDTO)
        allPayments.Add(payment)
        savePayments()
    End Sub

    Private Sub btnSplitBill_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSplitBill.Click
        frmSplitBill.orderTotal = orderTotal
        frmSplitBill.remainingTotal = remaining
        frmSplitBill.lblTotal.Text = String.Format("{0:C}", orderTotal)
        frmSplitBill.lblRemaining.Text = String.Format("{0:C}", remaining)
        frmSplitBill.ShowDialog()
        If allPayments IsNot Nothing Then
            savePayments()
        End If
    End Sub

    ''' <summary>
    ''' Writes allPayments against the order, prints the receipt and closes.
    ''' </summary>
    Sub savePayments()
        Dim orderDAO As New orderDAOImpl
        For Each payment As paymentDTO In allPayments
            payment.t_orderIDProperty = orderID
            payment.t_datePaidProperty = Now()
            orderDAO.addPayment(payment)
        Next

        Try
            Dim payMethod As String = orderDAO.getPaymentMethod(orderID, 0)
            doPrint.printReceipt_DTO = mainFunctions.printSmallReceipt(orderID, payMethod, "")
            doPrint.printReceipt()
        Catch ex As Exception
            orderDAO.errorDAO.insertError("X3 " & ex.Message)
        End Try
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = DialogResult.Cancel
    End Sub
End Class
