Imports calvaDex.DAO.Printing
Imports calvaDex.DTO.Printing
Imports calvaDex.DAO.Order
Imports calvaDex.DAO.renroViaForCarWash
Imports calvaDex.DTO.renroViaForCarWash

''' <summary>
''' The till balance since the till was last closed: what each cash drawer should hold per payment
''' method. The session starts after the order and payment that the last till row recorded; closing
''' the till records the latest ones, so the next session starts empty.
''' </summary>
Public Class frmTillReport

    Dim tillRows As New List(Of printTillBalanceDTO)
    Dim lastOrderID As Integer
    Dim lastPaymentID As Integer

    Sub me_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = Chr(Keys.Escape) Then
            e.Handled = True
            Me.Close()
        End If
    End Sub

    Private Sub frmTillReport_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        populateTill()
    End Sub

    ''' <summary>
    ''' Reads the session from the last till row and shows its payments, one row per drawer and
    ''' method, or one per order when chkAdvanced is ticked.
    ''' </summary>
    Private Sub populateTill()
        Dim renroViaDAO As New renroViaDAOImpl
        Dim orderDAO As New orderDAOImpl
        Dim printDAO As New printDAOImpl
        Dim lastTill As tillDTO = renroViaDAO.getLastTill()
        Dim latestOrders As List(Of DTO.Order.orderDTO) = orderDAO.getLatestOrders()

        lastOrderID = 0
        If latestOrders.Count > 0 Then
            lastOrderID = latestOrders(0).t_orderIDProperty
        End If
        lastPaymentID = orderDAO.getLastPaymentID()

        Dim startingDate As String = FormatDateTime(lastTill.t_dateProperty, DateFormat.GeneralDate)
        If chkAdvanced.Checked Then
            tillRows = printDAO.printTillReportAdvanced(lastOrderID, startingDate, lastTill.t_orderIDProperty + 1, lastTill.t_paymentIDProperty)
        Else
            tillRows = printDAO.printTillReport(lastOrderID, startingDate, lastTill.t_orderIDProperty + 1, lastTill.t_paymentIDProperty)
        End If

        dgTill.Rows.Clear()
        For Each row As printTillBalanceDTO In tillRows
            dgTill.Rows.Add(row.CashDrawerProperty, row.PaymentTypeProperty, row.ExpectedProperty)
        Next
        lblSession.Text = "Session opened: " & tillRows(0).SessionOpenedProperty
        lblTransactions.Text = "Transactions: " & tillRows(0).TransactionsProperty
        lblTotal.Text = "Total: " & tillRows(0).t_totalProperty
    End Sub

    Private Sub chkAdvanced_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkAdvanced.CheckedChanged
        populateTill()
    End Sub

    ''' <summary>
    ''' Prints the balance shown: the business header, the session, then one line per row under a
    ''' heading for each cash drawer, and the total.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Dim lines As New List(Of String)
        Dim amounts As New List(Of String)
        Dim drawer As String = Nothing
        For Each row As printTillBalanceDTO In tillRows
            ' The rows come ordered by drawer, so a heading starts each drawer's rows.
            If row.CashDrawerProperty <> drawer Then
                drawer = row.CashDrawerProperty
                lines.Add("Cash drawer: " & drawer)
                amounts.Add("")
            End If
            lines.Add(row.PaymentTypeProperty)
            amounts.Add(row.ExpectedProperty)
        Next
        lines.Add("TOTAL")
        amounts.Add(tillRows(0).t_totalProperty)

        printController.receiptToPrintTill = New List(Of String)
        printController.receiptToPrintTill.Add(tillRows(0).t_businessNameProperty)
        printController.receiptToPrintTill.Add(tillRows(0).t_abnProperty)
        printController.receiptToPrintTill.Add(tillRows(0).t_addressProperty)
        printController.receiptToPrintTill.Add(tillRows(0).t_phoneProperty)
        printController.receiptToPrintTill.Add("Transactions: " & tillRows(0).TransactionsProperty)
        printController.receiptToPrintTill.Add("Session opened: " & tillRows(0).SessionOpenedProperty)
        printController.receiptToPrintTill.Add(String.Join("\r\n", lines))
        printController.receiptToPrintTill.Add(String.Join("\r\n", amounts))
        printController.formNumber = 8
        printController.ShowDialog()
    End Sub

    ''' <summary>
    ''' Ends the session at the latest order and payment, after the user confirms.
    ''' </summary>
    Private Sub btnCloseTill_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCloseTill.Click
        frmError.noError = 1
        frmError.btnCancel.Visible = True
        frmError.lblError.Text = "Close the till now? The next till report starts after order " & lastOrderID & "."
        frmError.ShowDialog()
        If frmError.returnClick = 2 Then
            Exit Sub
        End If

        Dim renroViaDAO As New renroViaDAOImpl
        renroViaDAO.insertTill(lastOrderID, lastPaymentID)
        populateTill()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

End Class
