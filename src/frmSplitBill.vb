' Splits a bill across several payment methods. Digits typed on the on-screen buttons or the
' keyboard build up text in theLabel, which is converted into AmountEntered and shown through
' makeDouble. Each payment-method button hands the amount to populatePayment, which records a
' paymentDTO and lowers the shared remainingTotal. Once 50 cents or less remain, it passes the
' list to frmPayOrder.allPayments and closes the form. Load first clears frmPayOrder.allPayments,
' so it stays Nothing unless the bill is settled.
Imports System.Globalization

Public Class frmSplitBill
    ''' <summary>
    ''' Digits and the dot typed so far, as text; every key press converts it into AmountEntered.
    ''' </summary>
    Dim theLabel As String = ""
    Dim AmountEntered As Double
    ''' <summary>
    ''' Counts dot presses, but only the first one adds a dot, so theLabel holds at most one. It is
    ''' reset by Clear and after each recorded payment.
    ''' </summary>
    Dim DotEntered As Integer = 0
    Dim paymentMethod As String = ""
    ''' <summary>
    ''' Payments recorded on this form, in the order they were made; the last one absorbs any
    ''' overpayment before the list is handed on.
    ''' </summary>
    Dim allPayments As New List(Of DTO.Order.paymentDTO)
    Public Shared orderTotal As Double
    ''' <summary>
    ''' Amount still owed. Each payment subtracts from it, and an overpayment makes it negative. It
    ''' is shared, and populatePayment works from whatever value it holds when the form opens.
    ''' </summary>
    Public Shared remainingTotal As Double

    Sub me_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Escape closes the form without assigning frmPayOrder.allPayments, so the caller sees
        ' Nothing.
        If e.KeyChar = Microsoft.VisualBasic.ChrW(System.Windows.Forms.Keys.Escape) Then
            e.Handled = True
            Me.Close()
        End If
    End Sub


    ''' <summary>
    ''' Top-row and numpad digits run the same handlers as the on-screen buttons, and btnCash is
    ''' then reselected to keep focus there. Only the numpad point (Keys.Decimal) adds a dot.
    ''' </summary>
    Private Sub frmSplitBill_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.NumPad0 Or e.KeyCode = Keys.D0 Then
            btn_0_Click(sender, e)
            btnCash.Select()
        ElseIf e.KeyCode = Keys.NumPad1 Or e.KeyCode = Keys.D1 Then
            btn_1_Click(sender, e)
            btnCash.Select()
        ElseIf e.KeyCode = Keys.NumPad2 Or e.KeyCode = Keys.D2 Then
            btn_2_Click(sender, e)
            btnCash.Select()
        ElseIf e.KeyCode = Keys.NumPad3 Or e.KeyCode = Keys.D3 Then
            btn_3_Click(sender, e)
            btnCash.Select()
        ElseIf e.KeyCode = Keys.NumPad4 Or e.KeyCode = Keys.D4 Then
            btn_4_Click(sender, e)
            btnCash.Select()
        ElseIf e.KeyCode = Keys.NumPad5 Or e.KeyCode = Keys.D5 Then
            btn_5_Click(sender, e)
            btnCash.Select()
        ElseIf e.KeyCode = Keys.NumPad6 Or e.KeyCode = Keys.D6 Then
            btn_6_Click(sender, e)
            btnCash.Select()
        ElseIf e.KeyCode = Keys.NumPad7 Or e.KeyCode = Keys.D7 Then
            btn_7_Click(sender, e)
            btnCash.Select()
        ElseIf e.KeyCode = Keys.NumPad8 Or e.KeyCode = Keys.D8 Then
            btn_8_Click(sender, e)
            btnCash.Select()
        ElseIf e.KeyCode = Keys.NumPad9 Or e.KeyCode = Keys.D9 Then
            btn_9_Click(sender, e)
            btnCash.Select()
        ElseIf e.KeyCode = Keys.Decimal Then
            btn_Dot_Click(sender, e)
            btnCash.Select()
        End If
    End Sub

    Private Sub frmSplitBill_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Me.Dispose()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub frmSplitBill_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Reset here so that any way of closing other than a settled bill leaves the caller with
        ' Nothing.
        frmPayOrder.allPayments = Nothing
        btnCash.Select()
    End Sub


    Private Sub btnCash_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCash.Click
        populatePayment("Cash")
    End Sub

    Private Sub btnEftpos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEftpos.Click
        populatePayment("Eftpos")
    End Sub

    Private Sub btnVisa_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVisa.Click
        populatePayment("Visa")
    End Sub

    Private Sub btnMastercard_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMastercard.Click
        populatePayment("MasterCard")
    End Sub

    Private Sub btnAmex_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAmex.Click
        populatePayment("Amex")
    End Sub

    Sub populatePayment(ByVal paymentType As String)
        ' With nothing typed, the chosen method pays everything still owed. For example, $45.20
        ' remaining and Eftpos pressed gives one Eftpos payment of $45.20. The labels are not
        ' updated here, because remainingTotal becomes 0 and the form closes below.
        If AmountEntered = 0 Then
            Dim payment As New DTO.Order.paymentDTO()
            payment.paidProperty = remainingTotal
            payment.t_paymentMethodProperty = paymentType
            allPayments.Add(payment)
            remainingTotal = 0
        Else
            Dim payment As New DTO.Order.paymentDTO()
            payment.paidProperty = AmountEntered
            payment.t_paymentMethodProperty = paymentType
            allPayments.Add(payment)
            remainingTotal = remainingTotal - AmountEntered
            lblRemaining.Text = String.Format("{0:C}", remainingTotal)
            ' The first payment replaces the blank or "$0.00" text, and later ones are appended
            ' after a comma.
            If lblAlreadyPaid.Text = "" Or lblAlreadyPaid.Text = "$0.00" Then
                lblAlreadyPaid.Text = paymentType & ": " & String.Format("{0:C}", AmountEntered)
            Else
                lblAlreadyPaid.Text = lblAlreadyPaid.Text & ", " & paymentType & ": " & String.Format("{0:C}", AmountEntered)
            End If
            ' Clears the entry so the next amount starts from empty, and refreshes the display to
            ' $0.00.
            theLabel = ""
            AmountEntered = 0
            DotEntered = 0
            makeDouble()
        End If
        ' Up to 50 cents left unpaid still counts as settled. For example, $20.00 owed and $19.60
        ' cash leaves 0.40, and the form closes with payments totalling $19.60.
        If remainingTotal <= 0.5 Then
            ' On overpayment, the negative remainder is added to the last payment's paid amount
            ' and shown as change. For example, $12.30 owed and $20 cash gives remainingTotal
            ' -7.70, so the cash payment becomes 12.30 and $7.70 change is displayed.
            If remainingTotal < 0 Then
                Dim completePayment As DTO.Order.paymentDTO = allPayments.Item(allPayments.Count - 1)
                completePayment.paidProperty = completePayment.paidProperty + remainingTotal
                ' Any error from the change dialog is swallowed, so the payments are still handed
                ' over and the form still closes.
                Try
                    frmChangeSimple.lblChange.Text = String.Format("{0:C}", remainingTotal * -1)
                    frmChangeSimple.ShowDialog()
                Catch ex As Exception
                End Try
            End If
            frmPayOrder.allPayments = allPayments
            Me.Close()
        End If
    End Sub

    Private Sub btn_Dot_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Dot.Click

        ' Further dot presses only raise the counter and leave theLabel unchanged.
        DotEntered = DotEntered + 1
        If DotEntered = 1 Then
            theLabel = theLabel & "."
            ' A lone "." cannot be converted to Double, so AmountEntered keeps its value until a
            ' digit follows; ".5" then converts to 0.5.
            If theLabel <> "." Then AmountEntered = theLabel
        End If
        makeDouble()
    End Sub

    Private Sub btn_0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_0.Click
        ' Appending and converting the whole text each time builds the number. For example, 1, 2,
        ' dot and 5 give "12.5", which is 12.5. Extra decimals are kept in AmountEntered, although
        ' the display rounds them to cents.
        theLabel = theLabel & "0"
        AmountEntered = theLabel
        makeDouble()
    End Sub

    Private Sub btn_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_1.Click
        theLabel = theLabel & "1"
        AmountEntered = theLabel
        makeDouble()
    End Sub

    Private Sub btn_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_2.Click
        theLabel = theLabel & "2"
        AmountEntered = theLabel
        makeDouble()
    End Sub

    Private Sub btn_3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_3.Click
        theLabel = theLabel & "3"
        AmountEntered = theLabel
        makeDouble()
    End Sub

    Private Sub btn_4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_4.Click
        theLabel = theLabel & "4"
        AmountEntered = theLabel
        makeDouble()
    End Sub

    Private Sub btn_5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_5.Click
        theLabel = theLabel & "5"
        AmountEntered = theLabel
        makeDouble()
    End Sub

    Private Sub btn_6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_6.Click
        theLabel = theLabel & "6"
        AmountEntered = theLabel
        makeDouble()
    End Sub

    Private Sub btn_7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_7.Click
        theLabel = theLabel & "7"
        AmountEntered = theLabel
        makeDouble()
    End Sub

    Private Sub btn_8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_8.Click
        theLabel = theLabel & "8"
        AmountEntered = theLabel
        makeDouble()
    End Sub

    Private Sub btn_9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_9.Click
        theLabel = theLabel & "9"
        AmountEntered = theLabel
        makeDouble()
    End Sub

    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        theLabel = ""
        AmountEntered = 0
        DotEntered = 0
        makeDouble()
    End Sub

    Sub makeDouble()
        ' Always formats with en-AU currency, whatever the machine's culture, while the labels in
        ' populatePayment use the current culture.
        txtAmountEntered.Text = AmountEntered.ToString("c", New CultureInfo("en-AU", False))
    End Sub

    ''' <summary>
    ''' Moves a cents amount to the nearest multiple of 5 cents, judging by the last character of
    ''' theNumberString, and returns it as en-AU currency text. A last digit of 1 or 2 moves down to
    ''' 0, 3 or 4 moves up to 5, 6 or 7 moves down to 5, and 8 or 9 moves up to the next 10. For
    ''' example, "$12.37" with 12.37 gives "$12.35", and 12.38 gives "$12.40".
    ''' </summary>
    Function removeDecimalDigit(ByVal theNumberString As String, ByVal theNumber As Double) As String

        Dim lastDigit As Integer
        Dim amountRounded As String = ""
        ' The text must end in a digit, or the conversion to Integer throws, and an empty string
        ' makes Substring throw.
        lastDigit = theNumberString.Substring(theNumberString.Length - 1)
        amountRounded = theNumberString
        If theNumber > 0 Then
            ' A last digit of 0 or 5, or a theNumber of zero, returns theNumberString unchanged.
            If lastDigit = 0 Then
            ElseIf lastDigit = 1 Then
                amountRounded = (theNumber - 0.01).ToString("c", New CultureInfo("en-AU", False))
            ElseIf lastDigit = 2 Then
                amountRounded = (theNumber - 0.02).ToString("c", New CultureInfo("en-AU", False))
            ElseIf lastDigit = 3 Then
                amountRounded = (theNumber + 0.02).ToString("c", New CultureInfo("en-AU", False))
            ElseIf lastDigit = 4 Then
                amountRounded = (theNumber + 0.01).ToString("c", New CultureInfo("en-AU", False))
            ElseIf lastDigit = 5 Then
            ElseIf lastDigit = 6 Then
                amountRounded = (theNumber - 0.01).ToString("c", New CultureInfo("en-AU", False))
            ElseIf lastDigit = 7 Then
                amountRounded = (theNumber - 0.02).ToString("c", New CultureInfo("en-AU", False))
            ElseIf lastDigit = 8 Then
                amountRounded = (theNumber + 0.02).ToString("c", New CultureInfo("en-AU", False))
            ElseIf lastDigit = 9 Then
                amountRounded = (theNumber + 0.01).ToString("c", New CultureInfo("en-AU", False))
            End If
        ElseIf theNumber < 0 Then
            ' Negative amounts mirror the positive rules, so -12.37 becomes -12.35 and -12.38
            ' becomes -12.40.
            If lastDigit = 0 Then
            ElseIf lastDigit = 1 Then
                amountRounded = (theNumber + 0.01).ToString("c", New CultureInfo("en-AU", False))
            ElseIf lastDigit = 2 Then
                amountRounded = (theNumber + 0.02).ToString("c", New CultureInfo("en-AU", False))
            ElseIf lastDigit = 3 Then
                amountRounded = (theNumber - 0.02).ToString("c", New CultureInfo("en-AU", False))
            ElseIf lastDigit = 4 Then
                amountRounded = (theNumber - 0.01).ToString("c", New CultureInfo("en-AU", False))
            ElseIf lastDigit = 5 Then
            ElseIf lastDigit = 6 Then
                amountRounded = (theNumber + 0.01).ToString("c", New CultureInfo("en-AU", False))
            ElseIf lastDigit = 7 Then
                amountRounded = (theNumber + 0.02).ToString("c", New CultureInfo("en-AU", False))
            ElseIf lastDigit = 8 Then
                amountRounded = (theNumber - 0.02).ToString("c", New CultureInfo("en-AU", False))
            ElseIf lastDigit = 9 Then
                amountRounded = (theNumber - 0.01).ToString("c", New CultureInfo("en-AU", False))
            End If
        End If
        Return amountRounded
    End Function

End Class
