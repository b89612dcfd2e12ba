Namespace Common
Public Class mainFunctions
    ''' <summary>
    ''' KeyPress filter for amounts: digits, one decimal point and editing keys (Backspace etc.)
    ''' pass; every other key is swallowed.
    ''' </summary>
    Public Sub checkIfNumberIsDouble(ByVal sender As Object, ByVal e As KeyPressEventArgs)
        If Char.IsDigit(e.KeyChar) Or Char.IsControl(e.KeyChar) Then
            Exit Sub
        End If
        If e.KeyChar = "." And Not textWithoutSelection(sender).Contains(".") Then
            Exit Sub
        End If
        e.Handled = True
    End Sub

    ''' <summary>
    ''' KeyPress filter for whole numbers: digits and editing keys pass.
    ''' </summary>
    Public Sub checkIfNumberIsInteger(ByVal sender As Object, ByVal e As KeyPressEventArgs)
        If Char.IsDigit(e.KeyChar) Or Char.IsControl(e.KeyChar) Then
            Exit Sub
        End If
        e.Handled = True
    End Sub

    ''' <summary>
    ''' KeyPress filter for whole numbers that may be negative (a returned item): digits, editing
    ''' keys and one leading minus sign pass.
    ''' </summary>
    Public Sub checkIfNumberIsIntegerMinus(ByVal sender As Object, ByVal e As KeyPressEventArgs)
        If Char.IsDigit(e.KeyChar) Or Char.IsControl(e.KeyChar) Then
            Exit Sub
        End If
        If e.KeyChar = "-" And Not textWithoutSelection(sender).Contains("-") And CType(sender, TextBoxBase).SelectionStart = 0 Then
            Exit Sub
        End If
        e.Handled = True
    End Sub

    ''' <summary>
    ''' The text box's text as it will be once the typed key replaces the selected part.
    ''' </summary>
    Private Function textWithoutSelection(ByVal sender As Object) As String
        Dim box As TextBoxBase = CType(sender, TextBoxBase)
        Return box.Text.Remove(box.SelectionStart, box.SelectionLength)
    End Function

    ''' <summary>
    ''' Drops quotes, backslashes, the scanner's "~" and other characters that would break a
    ''' receipt or a query; letters, digits, spaces and ordinary punctuation stay.
    ''' </summary>
    Public Shared Function removeSpecialCharacters(ByVal text As String) As String
        Dim cleanText As New System.Text.StringBuilder
        For Each c As Char In If(text, "")
            If "'""`\~^|<>{}[];".IndexOf(c) < 0 And Not Char.IsControl(c) Then
                cleanText.Append(c)
            End If
        Next
        Return cleanText.ToString()
    End Function

    ''' <summary>
    ''' Turns a count of minutes into readable text: "75" gives "1 hour 15 minutes" and "1500"
    ''' gives "1 day 1 hour". Text that is not a number throws.
    ''' </summary>
    Public Function returnCompleteTime(ByVal minutes As String) As String
        Dim totalMinutes As Integer = CInt(minutes)
        Dim days As Integer = totalMinutes \ 1440
        Dim hours As Integer = (totalMinutes Mod 1440) \ 60
        Dim mins As Integer = totalMinutes Mod 60
        Dim parts As New List(Of String)
        If days > 0 Then parts.Add(days & If(days = 1, " day", " days"))
        If hours > 0 Then parts.Add(hours & If(hours = 1, " hour", " hours"))
        If mins > 0 Or parts.Count = 0 Then parts.Add(mins & If(mins = 1, " minute", " minutes"))
        Return String.Join(" ", parts)
    End Function
    ''' <summary>
    ''' Builds the one row of a short receipt from the order's printed lines. The item lines and
    ''' their prices are each joined with the literal marker \r\n, which the report turns into line
    ''' breaks. Prices are the order's stored amounts, so lines and subtotal are without GST.
    ''' </summary>
    Public Shared Function printSmallReceipt(ByVal orderID As Integer, ByVal paymentMethod As String, ByVal notes As String) As List(Of DTO.Printing.printOrderSmallDTO)
        Dim printDAO As New DAO.Printing.printDAOImpl
        Dim orderLines As List(Of DTO.Printing.printOrderDTO) = printDAO.printOrder(orderID, paymentMethod)
        Dim receipt As New DTO.Printing.printOrderSmallDTO
        Dim theLine As New List(Of String)
        Dim theLinePrice As New List(Of String)
        Dim subTotal As String = String.Format("{0:C}", 0)
        Dim numberOfItems As String = "0"

        receipt.T_businessNameProperty = Constants.invoiceDTO.t_businessNameProperty
        receipt.T_abnProperty = Constants.invoiceDTO.t_abnProperty
        receipt.T_addressProperty = Constants.invoiceDTO.t_addressProperty
        receipt.T_phoneProperty = Constants.invoiceDTO.t_phoneProperty
        receipt.DescriptionTotalProperty = "Description" & Space(20) & "Total"
        receipt.LineGapProperty = "--------------------------------"
        receipt.LineGap1Property = "--------------------------------"
        receipt.LineGap2Property = "--------------------------------"
        receipt.T_paymentProperty = paymentMethod
        receipt.T_thanksProperty = "Thank you for your business!"

        ' Every row carries the same order fields, so the last row read sets them.
        For Each line As DTO.Printing.printOrderDTO In orderLines
            theLine.Add(line.t_qtyProperty & " x " & line.t_productProperty)
            theLinePrice.Add(line.t_totalProperty)
            receipt.ServerByProperty = "Order " & line.DocketNumberProperty & ", served by " & line.ServerByProperty
            receipt.T_gstProperty = line.t_gstProperty
            receipt.T_adjustmentProperty = line.AdjustmentProperty
            receipt.T_totalProperty = line.t_totalIncProperty
            receipt.T_dateProperty = line.ProcessedStringProperty
            receipt.T_notesProperty = Trim(line.orderNotesProperty & " " & notes)
            subTotal = line.SubTotalProperty
            numberOfItems = line.NumberOfItemsProperty
        Next
        theLine.Add("Subtotal (" & numberOfItems & " items)")
        theLinePrice.Add(subTotal)

        receipt.TheLineProperty = String.Join("\r\n", theLine)
        receipt.TheLinePriceProperty = String.Join("\r\n", theLinePrice)

        Dim receiptRows As New List(Of DTO.Printing.printOrderSmallDTO)
        receiptRows.Add(receipt)
        Return receiptRows
    End Function
End Class
End Namespace
