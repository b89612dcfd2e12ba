' Reads and writes orders, their line items, payments, table tickets, away logs and kitchen
' display rows in a SQL Server database for a point-of-sale front end. Every method builds one SQL
' command on the instance's single connection, opens that connection, runs the command, copies any
' rows it reads into DTOs or plain values, and closes the connection in a Finally block, so calls
' on one instance must run one after another. Caught failures are written through errorDAO with a
' short code prefix, and the method then returns its default: zero, an empty string, or an empty
' or partly filled list. An order's open balance is worked out in SQL as its total minus all
' payments whose method is not 'Account', and soft-deleted orders carry t_show = 0 and are left
' out of most reads.
Imports calvaDex.Common
Imports calvaDex.DAO.renroViaForCarWash
Imports calvaDex.DTO.Order
Imports System.Data.SqlClient


Namespace DAO.Order
    ''' <summary>
    ''' Implements orderDAO with ADO.NET. Reads use SqlDataReader row loops, and most writes use
    ''' ExecuteNonQuery and return the affected row count. That count is also 0 after a logged
    ''' failure, so callers cannot tell a failure from a command that touched no rows.
    ''' </summary>
    Public Class orderDAOImpl
        Implements orderDAO
        ''' <summary>
        ''' The one connection every method opens and closes. A second Open on an already-open
        ''' SqlConnection throws, so methods of the same instance must not run concurrently or nest
        ''' while it is open. updateItemFromOrder relies on its Finally closing the connection
        ''' before it calls reconfigureOrderTotal.
        ''' </summary>
        Private DBConnection As SqlConnection
        ''' <summary>
        ''' Receives the error text. Each catch below passes a code such as A5 plus the exception
        ''' message. Some codes are used by more than one method (A1, A6, A10, A15, A16, A17, A33),
        ''' so a logged code alone does not always identify the method.
        ''' </summary>
        Public errorDAO As renroViaDAOImpl = New renroViaDAOImpl
        ''' <summary>
        ''' Builds the connection from the connection string on a new Constants instance but does
        ''' not open it; each method opens it when it runs.
        ''' </summary>
        Public Sub New()
            Dim c As New Constants
            DBConnection = New SqlConnection(c.dbConnectionString)
        End Sub

        ''' <summary>
        ''' Inserts one payment row and returns the number of rows inserted: 1, or 0 after a logged
        ''' SqlException. The payment time comes from the server's clock through {fn now()}, not
        ''' from the DTO. The staff member is taken from frmNumpad.theStaffID rather than from the
        ''' payment.
        ''' </summary>
        Public Function addPayment(payment As paymentDTO) As Integer Implements orderDAO.addPayment
            Dim affectedRows As Integer
            Dim theDrawer As String = ""
            ' A missing cash-drawer option is stored as an empty string, so the cashDrawer column
            ' gets '' rather than NULL.
            If (Constants.optionsDTO.T_cashDrawerProperty Is Nothing) Then
                theDrawer = ""
            Else
                theDrawer = Constants.optionsDTO.T_cashDrawerProperty
            End If
            Dim sqlCommand As New SqlCommand
            ' The order ID and staff ID are written into the SQL text as numbers, while the
            ' amount, method and drawer go in as parameters. A null payment method is sent as ''.
            sqlCommand.CommandText = "insert into [payments] ([t_orderID], [t_paid], [t_datePaid], [t_paymentMethod], cashDrawer, paidBy) values (" & payment.t_orderIDProperty & ",@t_paid, {fn now()}, @t_paymentMethod, @cashDrawer, " & frmNumpad.theStaffID & ")"
            sqlCommand.Parameters.AddWithValue("@t_paid", payment.paidProperty)
            sqlCommand.Parameters.AddWithValue("@t_paymentMethod", If(payment.t_paymentMethodProperty, ""))
            sqlCommand.Parameters.AddWithValue("@cashDrawer", theDrawer)
            sqlCommand.Connection = DBConnection
            Try
                DBConnection.Open()
                affectedRows = sqlCommand.ExecuteNonQuery()
            Catch ex As SqlException
                errorDAO.insertError("A1 " & ex.Message)
            Finally
                sqlCommand.Connection.Close()
            End Try
            Return affectedRows
        End Function

        ''' <summary>
        ''' Returns every payment of one order, oldest first by ID. A NULL ID, order ID or amount
        ''' comes back as 0 and a NULL method as '', so those fields are always filled. An order
        ''' with no payments gives an empty list.
        ''' </summary>
        Public Function getPayments(t_orderID As Integer) As List(Of paymentDTO) Implements orderDAO.getPayments
            Dim sqlText As String = "SELECT isnull([ID], '0') as [t_ID],isnull([t_orderID], '0') as [t_orderID],isnull([t_paid], '0') as [t_paid],[t_datePaid],isnull([t_paymentMethod], '') as [t_paymentMethod] FROM [payments] where t_orderID = " & t_orderID & " order by ID ASC"
            Dim sqlCommand As New SqlCommand(sqlText, DBConnection)
            Dim dataReader As SqlDataReader
            Dim listOfPayments As New List(Of paymentDTO)
            Try
                sqlCommand.Connection.Open()
                dataReader = sqlCommand.ExecuteReader()
                ' The reader is not closed separately; closing the connection in Finally ends it.
                ' If a row fails to map part way through, the rows already added stay in the
                ' returned list.
                While dataReader.Read
                    Dim theOrderPayment As New paymentDTO
                    theOrderPayment.paidProperty = dataReader.Item("t_paid")
                    theOrderPayment.t_datePaidProperty = dataReader.Item("t_datePaid")
                    theOrderPayment.t_IDProperty = dataReader.Item("t_ID")
                    theOrderPayment.t_orderIDProperty = dataReader.Item("t_orderID")
                    theOrderPayment.t_paymentMethodProperty = dataReader.Item("t_paymentMethod")
                    listOfPayments.Add(theOrderPayment)
                End While

            Catch ex As Exception
                errorDAO.insertError("A2 " & ex.Message)
            Finally
                sqlCommand.Connection.Close()
            End Try
            Return listOfPayments
        End Function

        ''' <summary>
        ''' Inserts an order header and returns its new identity, or 0 when the insert fails. The
        ''' batch ends with select scope_identity(), so ExecuteReader yields one row holding the ID
        ''' created by this insert, and the loop reads it.
        ''' </summary>
        Public Function createOrder(order As orderDTO) As Integer Implements orderDAO.createOrder
            ' Staff ID, customer ID and number of people go in as literal numbers. t_deliveredTo2
            ' and t_deliveredTo3 are always stored as empty strings, and t_date is the server's
            ' current time. Every other text field uses a parameter, with null mapped to ''.
            Dim sqlText As String = "insert into [orders] (t_customer, t_staff, t_staffString, t_soldTo1, t_soldTo2, t_soldTo3, t_deliveredTo1, t_deliveredTo2, t_deliveredTo3, t_orderNotes, t_gst, t_discount, t_orderTotal, t_date, t_given, t_change, t_customerID, numberOfPeople) values (@t_customer," & order.t_staffProperty & ",@t_staffString,@t_soldTo1,@t_soldTo2,@t_soldTo3,@t_deliveredTo1,'','',@t_orderNotes,@t_gst,@t_discount,@t_orderTotal, {fn now()},@t_given,@t_change," & order.t_customerIDProperty & "," & order.NumberOfPeopleProperty & "); select scope_identity() as t_orderID;"
            Dim sqlCommand As New SqlCommand(sqlText, DBConnection)
            sqlCommand.Parameters.AddWithValue("@t_customer", If(order.t_customerProperty, ""))
            sqlCommand.Parameters.AddWithValue("@t_staffString", If(order.t_staffStringProperty, ""))
            sqlCommand.Parameters.AddWithValue("@t_soldTo1", If(order.t_soldTo1Property, ""))
            sqlCommand.Parameters.AddWithValue("@t_soldTo2", If(order.t_soldTo2Property, ""))
            sqlCommand.Parameters.AddWithValue("@t_soldTo3", If(order.t_soldTo3Property, ""))
            sqlCommand.Parameters.AddWithValue("@t_deliveredTo1", If(order.t_deliveredTo1Property, ""))
            sqlCommand.Parameters.AddWithValue("@t_orderNotes", If(order.t_orderNotesProperty, ""))
            sqlCommand.Parameters.AddWithValue("@t_gst", order.t_gstProperty)
            sqlCommand.Parameters.AddWithValue("@t_discount", order.t_discountProperty)
            sqlCommand.Parameters.AddWithValue("@t_orderTotal", order.t_orderTotalProperty)
            sqlCommand.Parameters.AddWithValue("@t_given", order.t_givenProperty)
            sqlCommand.Parameters.AddWithValue("@t_change", order.t_changeProperty)
            Dim dataReader As SqlDataReader
            ' Stays 0 unless the reader returns the identity row, so 0 tells the caller the insert
            ' did not happen.
            Dim orderID As Integer = 0
            Try
                sqlCommand.Connection.Open()
                dataReader = sqlCommand.ExecuteReader
                While dataReader.Read
                    orderID = dataReader.Item("t_orderID")
                End While

            Catch ex As Exception
                errorDAO.insertError("A3 " & ex.Message)
            Finally
                sqlCommand.Connection.Close()
            End Try
            Return orderID
        End Function


        ''' <summary>
        ''' Inserts all line items in one batch and returns the total rows inserted across its
        ''' statements, for example 3 for three items. Each item's t_orderIDProperty must already
        ''' hold its order's ID, such as the value createOrder returned.
        ''' </summary>
        Public Function createOrderItems(orderItems As List(Of orderItemsDTO)) As Integer Implements orderDAO.createOrderItems
            Dim affectedRows As Integer
            Dim sqlText As String = ""
            For counter As Integer = 0 To orderItems.Count - 1
                ' Each row gets its own @t_dscaN, @t_qanaN, @t_amtaN, @t_coprN and @t_taxN parameters,
                ' where N is the item's index. The second loop must add the parameters with the same
                ' count and numbering.
                sqlText += "insert into [orderItems] (t_orderID, t_productID, t_dsca, t_qana, t_amta, t_copr, t_tax) values (" & orderItems(counter).t_orderIDProperty & "," & orderItems(counter).t_productIDProperty & ",@t_dsca" & counter & ",@t_qana" & counter & ",@t_amta" & counter & ",@t_copr" & counter & ",@t_tax" & counter & "); "
            Next
            ' An empty list leaves CommandText empty. ExecuteNonQuery then throws
            ' InvalidOperationException, which the SqlException catch does not handle, so it
            ' reaches the caller after the connection is closed.
            Dim sqlCommand As New SqlCommand
            sqlCommand.CommandText = sqlText
            ' Example with two items: this loop adds @t_dsca0 to @t_tax0 and @t_dsca1 to @t_tax1.
            ' That makes ten parameters, matching the two insert statements built above. A null
            ' description is sent as ''.
            For counter As Integer = 0 To orderItems.Count - 1
                sqlCommand.Parameters.AddWithValue("@t_dsca" & counter, If(orderItems(counter).t_dscaProperty, ""))
                sqlCommand.Parameters.AddWithValue("@t_qana" & counter, orderItems(counter).t_qanaProperty)
                sqlCommand.Parameters.AddWithValue("@t_amta" & counter, orderItems(counter).t_amtaProperty)
                sqlCommand.Parameters.AddWithValue("@t_copr" & counter, orderItems(counter).t_coprProperty)
                sqlCommand.Parameters.AddWithValue("@t_tax" & counter, orderItems(counter).t_taxProperty)
            Next
            sqlCommand.Connection = DBConnection
            Try
                DBConnection.Open()
                affectedRows = sqlCommand.ExecuteNonQuery()
            Catch ex As SqlException
                errorDAO.insertError("A4 " & ex.Message)
            Finally
                sqlCommand.Connection.Close()
            End Try
            Return affectedRows
        End Function

        ''' <summary>
        ''' Same batched insert as createOrderItems, with the same per-index parameter scheme, but
        ''' it writes to orderItemsTemp, the table getOrderItemsTemp reads. Failures are logged as
        ''' A4_1, and an empty list fails the same way as in createOrderItems.
        ''' </summary>
        Public Function createOrderItemsTemp(orderItems As List(Of orderItemsDTO)) As Integer Implements orderDAO.createOrderItemsTemp
            Dim affectedRows As Integer
            Dim sqlText As String = ""
            For counter As Integer = 0 To orderItems.Count - 1
                sqlText += "insert into [orderItemsTemp] (t_orderID, t_productID, t_dsca, t_qana, t_amta, t_copr, t_tax) values (" & orderItems(counter).t_orderIDProperty & "," & orderItems(counter).t_productIDProperty & ",@t_dsca" & counter & ",@t_qana" & counter & ",@t_amta" & counter & ",@t_copr" & counter & ",@t_tax" & counter & "); "
            Next
            Dim sqlCommand As New SqlCommand
            sqlCommand.CommandText = sqlText
            For counter As Integer = 0 To orderItems.Count - 1
                sqlCommand.Parameters.AddWithValue("@t_dsca" & counter, If(orderItems(counter).t_dscaProperty, ""))
                sqlCommand.Parameters.AddWithValue("@t_qana" & counter, orderItems(counter).t_qanaProperty)
                sqlCommand.Parameters.AddWithValue("@t_amta" & counter, orderItems(counter).t_amtaProperty)
                sqlCommand.Parameters.AddWithValue("@t_copr" & counter, orderItems(counter).t_coprProperty)
                sqlCommand.Parameters.AddWithValue("@t_tax" & counter, orderItems(counter).t_taxProperty)
            Next
            sqlCommand.Connection = DBConnection
            Try
                DBConnection.Open()
                affectedRows = sqlCommand.ExecuteNonQuery()
            Catch ex As SqlException
                errorDAO.insertError("A4_1 " & ex.Message)
            Finally
                sqlCommand.Connection.Close()
            End Try
            Return affectedRows
        End Function

        ''' <summary>
        ''' Returns visible orders (t_show = 1), newest first, where searchQuery appears as a
        ''' substring in the column chosen by searchOption. Each row becomes display strings: the
        ''' total as local currency, the date as a long date, and ' (mobile)' appended to the staff
        ''' name for orders with fromMobile = 1.
        ''' </summary>
        Public Function searchOrder(searchQuery As String, searchOption As String) As List(Of orderDTO) Implements orderDAO.searchOrder
            Dim sqlText As String = ""
            ' For Order ID the integer column is matched with LIKE, so the server compares its
            ' text form. A query of 12 matches orders 12, 112 and 1203.
            If searchOption = "Order ID" Then
                sqlText = "SELECT isnull([t_orderNotes], '') as [t_orderNotes], isnull([fromMobile], '0') as [fromMobile],isnull([t_orderID], '0') as [t_orderID],isnull([t_customer], '') as [t_customer],isnull([t_staffString], '') as [t_staffString],isnull([t_orderTotal], '0') as [t_orderTotal],[t_date] FROM [orders] where [t_orderID] like '%' + @searchQuery + '%' and t_show = 1 order by t_orderID desc"
            ElseIf searchOption = "Product Description" Then
                sqlText = "SELECT isnull([t_orderNotes], '') as [t_orderNotes], isnull([fromMobile], '0') as [fromMobile],isnull([t_orderID], '0') as [t_orderID],isnull([t_customer], '') as [t_customer],isnull([t_staffString], '') as [t_staffString],isnull([t_orderTotal], '0') as [t_orderTotal],[t_date] FROM [orders] where t_show = 1 and t_orderID in (select t_orderID from orderItems where t_dsca like '%' + @searchQuery + '%') order by t_orderID desc"
            ElseIf searchOption = "Order Notes" Then
                sqlText = "SELECT isnull([t_orderNotes], '') as [t_orderNotes], isnull([fromMobile], '0') as [fromMobile],isnull([t_orderID], '0') as [t_orderID],isnull([t_customer], '') as [t_customer],isnull([t_staffString], '') as [t_staffString],isnull([t_orderTotal], '0') as [t_orderTotal],[t_date] FROM [orders] where [t_orderNotes] like '%' + @searchQuery + '%' and t_show = 1 order by t_orderID desc"
            ElseIf searchOption = "Company Name" Then
                sqlText = "SELECT isnull([t_orderNotes], '') as [t_orderNotes], isnull([fromMobile], '0') as [fromMobile],isnull([t_orderID], '0') as [t_orderID],isnull([t_customer], '') as [t_customer],isnull([t_staffString], '') as [t_staffString],isnull([t_orderTotal], '0') as [t_orderTotal],[t_date] FROM [orders] where [t_customer] like '%' + @searchQuery + '%' and t_show = 1 order by t_orderID desc"
            ElseIf searchOption = "Show All" Then
                ' Only Show All is capped, at the 200 newest orders, and it ignores searchQuery.
                ' An option not listed here leaves sqlText empty, and executing it throws. The
                ' catch logs A5 and an empty list is returned.
                sqlText = "SELECT top 200 isnull([t_orderNotes], '') as [t_orderNotes], isnull([fromMobile], '0') as [fromMobile], isnull([t_orderID], '0') as [t_orderID],isnull([t_customer], '') as [t_customer],isnull([t_staffString], '') as [t_staffString],isnull([t_orderTotal], '0') as [t_orderTotal],[t_date] FROM [orders] where t_show = 1 order by t_orderID desc"
            End If
            Dim sqlCommand As New SqlCommand(sqlText, DBConnection)
            ' Every branch except Show All uses @searchQuery. A null query becomes '', and '%' +
            ' '' + '%' matches every non-null value of the searched column.
            sqlCommand.Parameters.AddWithValue("@searchQuery", If(searchQuery, ""))
            Dim dataReader As SqlDataReader
            Dim listOfOrders As New List(Of orderDTO)
            Try
                sqlCommand.Connection.Open()
                dataReader = sqlCommand.ExecuteReader()
                While dataReader.Read
                    Dim theOrder As New orderDTO
                    theOrder.t_orderIDProperty = dataReader.Item("t_orderID")
                    ' The customer field of each result carries the order notes, not the
                    ' t_customer column.
                    theOrder.t_customerProperty = dataReader.Item("t_orderNotes")
                    ' A staff string X on a mobile order becomes 'X (mobile)'. Other rows keep the
                    ' stored staff string unchanged.
                    If CInt(dataReader.Item("fromMobile")) = 1 Then
                        theOrder.t_staffStringProperty = CStr(dataReader.Item("t_staffString")) & " (mobile)"
                    Else
                        theOrder.t_staffStringProperty = dataReader.Item("t_staffString")
                    End If
                    ' {0:C} formats with the current culture's currency, and FormatDateTime uses
                    ' that culture's long date pattern. The displayed text therefore depends on
                    ' the machine's regional settings.
                    theOrder.OrderTotalStringProperty = String.Format("{0:C}", CDbl(dataReader.Item("t_orderTotal")))
                    theOrder.DateStringProperty = FormatDateTime(dataReader.Item("t_date"), DateFormat.LongDate)
                    listOfOrders.Add(theOrder)
                End While
            Catch ex As Exception
                errorDAO.insertError("A5 " & ex.Message)
            Finally
                sqlCommand.Connection.Close()
            End Try
            Return listOfOrders
        End Function

        ''' <summary>
        ''' Lists visible orders with their open balance, newest first. The SQL joins orders to
        ''' itself by ID to pair each row with its t_orderTotal, then subtracts the sum of that
        ''' order's non-Account payments. Example: a 50.00 order paid 20.00 by Cash and 30.00 by
        ''' Account has a remaining balance of 30.00.
        ''' </summary>
        Public Function searchUnpaidOrders(searchQuery As String, searchOption As String) As List(Of orderDTO) Implements orderDAO.searchUnpaidOrders
            Dim sqlText As String = ""
            If searchOption = "Order Notes" Then
                sqlText = "Select A.*, (C.t_orderTotal - (Select isnull(sum(t_paid), 0) as totalPaid from payments where t_paymentMethod <> 'Account' and t_orderID = A.t_orderID)) as remaining from (SELECT * FROM orders where t_show = 1 and t_orderNotes like '%' + @searchQuery + '%') A, (Select t_orderID, t_orderTotal from orders) C where A.t_orderID = C.t_orderID order by A.t_orderID desc"
            ElseIf searchOption = "Show All" Then
                sqlText = "Select top 200 A.*, (C.t_orderTotal - (Select isnull(sum(t_paid), 0) as totalPaid from payments where t_paymentMethod <> 'Account' and t_orderID = A.t_orderID)) as remaining from (SELECT * FROM orders where t_show = 1) A, (Select t_orderID, t_orderTotal from orders) C where A.t_orderID = C.t_orderID order by A.t_orderID desc"
            ElseIf searchOption = "Company Name" Then
                sqlText = "Select top 200 A.*, (C.t_orderTotal - (Select isnull(sum(t_paid), 0) as totalPaid from payments where t_paymentMethod <> 'Account' and t_orderID = A.t_orderID)) as remaining from (SELECT * FROM orders where t_show = 1) A, (Select t_orderID, t_orderTotal from orders) C where A.t_orderID = C.t_orderID and A.t_customer like '%' + @searchQuery + '%' order by A.t_orderID desc"
            Else
                sqlText = "Select A.*, (C.t_orderTotal - (Select isnull(sum(t_paid), 0) as totalPaid from payments where t_paymentMethod <> 'Account' and t_orderID = A.t_orderID)) as remaining from (SELECT * FROM orders where t_show = 1 and t_orderID like '%' + @searchQuery + '%') A, (Select t_orderID, t_orderTotal from orders) C where A.t_orderID = C.t_orderID order by A.t_orderID desc"
            End If
            Dim sqlCommand As New SqlCommand(sqlText, DBConnection)
            sqlCommand.Parameters.AddWithValue("@searchQuery", If(searchQuery, ""))
            Dim dataReader As SqlDataReader
            Dim listOfOrders As New List(Of orderDTO)
            Try
                sqlCommand.Connection.Open()
                dataReader = sqlCommand.ExecuteReader()
                While dataReader.Read
                    Dim theOrder As New orderDTO
                    theOrder.t_orderIDProperty = dataReader.Item("t_orderID")
                    ' The customer name goes into the staff-string field. The remaining balance
                    ' goes into t_givenStringProperty as currency and into t_orderTotalProperty as
                    ' a number.
                    theOrder.t_staffStringProperty = dataReader.Item("t_customer")
                    theOrder.OrderTotalStringProperty = String.Format("{0:C}", CDbl(dataReader.Item("t_orderTotal")))
                    theOrder.t_givenStringProperty = String.Format("{0:C}", CDbl(dataReader.Item("remaining")))
                    theOrder.DateStringProperty = FormatDateTime(dataReader.Item("t_date"), DateFormat.LongDate)
                    theOrder.t_orderTotalProperty = dataReader.Item("remaining")
                    ' View All Orders keeps every matched row, including settled and overpaid
                    ' orders. Every other option keeps only rows whose remaining balance is above
                    ' zero.
                    If searchOption = "View All Orders" Then
                        listOfOrders.Add(theOrder)
                    Else
                        If CDbl(dataReader.Item("remaining")) > 0 Then
                            listOfOrders.Add(theOrder)
                        End If
                    End If
                End While
            Catch ex As Exception
                errorDAO.insertError("A6 " & ex.Message)
            Finally
                sqlCommand.Connection.Close()
            End Try
            Return listOfOrders
        End Function

        ''' <summary>
        ''' Lists visible orders of one customer with their open balance, newest first, using the
        ''' same remaining-balance join as searchUnpaidOrders. customerID restricts the C side of
        ''' the join, so only that customer's orders find a partner row.
        ''' </summary>
        Public Function searchCustomerOrders(searchQuery As String, searchOption As String, customerID As Integer, unpaidOnly As Integer) As List(Of orderDTO) Implements orderDAO.searchCustomerOrders
            Dim sqlText As String = ""
            If searchOption = "Show All" Then
                sqlText = "Select A.*, (C.t_orderTotal - (Select isnull(sum(t_paid), 0) as totalPaid from payments where t_paymentMethod <> 'Account' and t_orderID = A.t_orderID)) as remaining from (SELECT * FROM orders where t_show = 1) A, (Select t_orderID, t_orderTotal from orders where t_customerID = " & customerID & ") C where A.t_orderID = C.t_orderID order by A.t_orderID desc"
            Else
                ' Any option other than Show All matches searchQuery against the order's line-item
                ' descriptions. An order appears if any of its items has a t_dsca containing the
                ' query.
                sqlText = "Select A.*, (C.t_orderTotal - (Select isnull(sum(t_paid), 0) as totalPaid from payments where t_paymentMethod <> 'Account' and t_orderID = A.t_orderID)) as remaining from (SELECT * FROM orders where t_show = 1) A, (Select t_orderID, t_orderTotal from orders where t_customerID = " & customerID & " and t_orderID in (SELECT [t_orderID] FROM [orderItems] where t_dsca like '%' + @searchQuery + '%')) C where A.t_orderID = C.t_orderID order by A.t_orderID desc"
            End If
            Dim sqlCommand As New SqlCommand(sqlText, DBConnection)
            sqlCommand.Parameters.AddWithValue("@searchQuery", If(searchQuery, ""))
            Dim dataReader As SqlDataReader
            Dim listOfOrders As New List(Of orderDTO)
            Try
                sqlCommand.Connection.Open()
                dataReader = sqlCommand.ExecuteReader()
                While dataReader.Read
                    Dim theOrder As New orderDTO
                    theOrder.t_orderIDProperty = dataReader.Item("t_orderID")
                    theOrder.t_staffStringProperty = dataReader.Item("t_customer")
                    theOrder.OrderTotalStringProperty = String.Format("{0:C}", CDbl(dataReader.Item("t_orderTotal")))
                    theOrder.t_givenStringProperty = String.Format("{0:C}", CDbl(dataReader.Item("remaining")))
                    theOrder.DateStringProperty = FormatDateTime(dataReader.Item("t_date"), DateFormat.LongDate)
                    theOrder.t_orderTotalProperty = dataReader.Item("remaining")
                    ' unpaidOnly = 0 keeps every order, and any other value keeps only orders with
                    ' a remaining balance above zero. Failures log under A6, the same code as
                    ' searchUnpaidOrders.
                    If unpaidOnly = 0 Then
                        listOfOrders.Add(theOrder)
                    Else
                        If CDbl(dataReader.Item("remaining")) > 0 Then
                            listOfOrders.Add(theOrder)
                        End If
                    End If
                End While
            Catch ex As Exception
                errorDAO.insertError("A6 " & ex.Message)
            Finally
                sqlCommand.Connection.Close()
            End Try
            Return listOfOrders
        End Function

        ''' <summary>
        ''' Returns the five newest visible orders with given, change and total formatted as
        ''' currency. The ID is the only numeric field set, and the date is not copied.
        ''' </summary>
        Public Function getLatestOrders() As List(Of orderDTO) Implements orderDAO.getLatestOrders
            Dim sqlText As String = "SELECT top 5 isnull([t_orderID], '0') as [t_orderID],isnull([t_given], '0') as [t_given],isnull([t_change], '0') as [t_change],isnull([t_orderTotal], '0') as [t_orderTotal],[t_date] FROM [orders] where t_show = 1 order by t_orderID desc"
            Dim sqlCommand As New SqlCommand(sqlText, DBConnection)
            Dim dataReader As SqlDataReader
            Dim listOfOrders As New List(Of orderDTO)
            Try
                sqlCommand.Connection.Open()
                dataReader = sqlCommand.ExecuteReader()
                While dataReader.Read
                    Dim theOrder As New orderDTO
                    theOrder.t_orderIDProperty = dataReader.Item("t_orderID")
                    theOrder.t_givenStringProperty = String.Format("{0:C}", CDbl(dataReader.Item("t_given")))
                    theOrder.t_changeStringProperty = String.Format("{0:C}", CDbl(dataReader.Item("t_change")))
                    theOrder.OrderTotalStringProperty = String.Format("{0:C}", CDbl(dataReader.Item("t_orderTotal")))
                    listOfOrders.Add(theOrder)
                End While
            Catch ex As Exception
                errorDAO.insertError("A7 " & ex.Message)
            Finally
                sqlCommand.Connection.Close()
            End Try
            Return listOfOrders
        End Function

        ''' <summary>
        ''' Runs the caller's SQL text unchanged on this connection. It returns the affected-row
        ''' total across all the text's statements, or 0 after a logged SqlException.
        ''' </summary>
        Public Function updateBulkStock(t_sql As String) As Integer Implements orderDAO.updateBulkStock
            Dim affectedRows As Integer
            Dim sqlCommand As New SqlCommand
            sqlCommand.CommandText = t_sql
            sqlCommand.Connection = DBConnection
            Try
                DBConnection.Open()
                affectedRows = sqlCommand.ExecuteNonQuery()
            Catch ex As SqlException
                errorDAO.insertError("A8 " & ex.Message)
            Finally
                sqlCommand.Connection.Close()
            End Try
            Return affectedRows
        End Function

        ''' <summary>
        ''' Loads one order header by ID into a new orderDTO. If no row matches or the query fails,
        ''' the returned orderDTO has fields that were never set, and nothing else signals the
        ''' missing order.
        ''' </summary>
        Public Function getOrders(orderID As Integer) As orderDTO Implements orderDAO.getOrders
            ' Text and number columns are wrapped in isnull so they map without DBNull, but t_date
            ' is not. With top 1 and the ID filter, at most one row is read.
            Dim sqlText As String = "SELECT top 1 isnull([numberOfPeople], '0') as [numberOfPeople],isnull([t_soldTo1], '') as [t_soldTo1],isnull([t_change], '0') as [t_change], isnull([t_orderID], '0') as [t_orderID],isnull([t_customer], '') as [t_customer], isnull([t_discount], '0') as [t_discount],isnull([t_orderTotal], '0') as [t_orderTotal],isnull([t_staffString], '') as [t_staffString], isnull([t_given], '0') as [t_given],[t_date], isnull([t_gst], '0') as [t_gst],isnull([t_orderNotes], '') as [t_orderNotes],isnull([t_deliveredTo1], '') as t_deliveredTo1,isnull([t_deliveredTo2], '') as t_deliveredTo2,isnull([t_deliveredTo3], '') as t_deliveredTo3 FROM [orders] where t_orderID = " & orderID & " order by t_orderID desc"
            Dim sqlCommand As New SqlCommand(sqlText, DBConnection)
            Dim dataReader As SqlDataReader
            Dim theOrder As New orderDTO
            Try
                sqlCommand.Connection.Open()
                dataReader = sqlCommand.ExecuteReader()
                While dataReader.Read
                    theOrder.t_orderIDProperty = dataReader.Item("t_orderID")
                    theOrder.t_customerProperty = dataReader.Item("t_customer")
                    theOrder.t_discountProperty = dataReader.Item("t_discount")
                    theOrder.t_orderTotalProperty = dataReader.Item("t_orderTotal")
                    theOrder.t_staffStringProperty = dataReader.Item("t_staffString")
                    theOrder.t_givenProperty = dataReader.Item("t_given")
                    theOrder.t_dateProperty = dataReader.Item("t_date")
                    theOrder.t_gstProperty = dataReader.Item("t_gst")
                    theOrder.t_orderNotesProperty = dataReader.Item("t_orderNotes")
                    theOrder.t_changeProperty = dataReader.Item("t_change")
                    theOrder.t_deliveredTo1Property = dataReader.Item("t_deliveredTo1")
                    theOrder.t_deliveredTo2Property = dataReader.Item("t_deliveredTo2")
                    theOrder.t_deliveredTo3Property = dataReader.Item("t_deliveredTo3")
                    theOrder.t_soldTo1Property = dataReader.Item("t_soldTo1")
                    theOrder.NumberOfPeopleProperty = dataReader.Item("numberOfPeople")
                End While
            Catch ex As Exception
                errorDAO.insertError("A9 " & ex.Message)
            Finally
                sqlCommand.Connection.Close()
            End Try
            Return theOrder
        End Function

        ''' <summary>
        ''' Returns one order's line items in insertion order, by item ID. The join to products with
        ''' t_show = 1 drops any item whose product is hidden or missing, and a NULL tax reads as
        ''' 10.
        ''' </summary>
        Public Function getOrderItems(orderID As Integer) As List(Of orderItemsDTO) Implements orderDAO.getOrderItems
            Dim sqlText As String = "Select B.* from (SELECT t_productID FROM [dbo].[products] where t_show = 1) A, (SELECT [ID],isnull([t_tax], '10') as [t_tax],isnull([t_orderID], '0') as [t_orderID],isnull([t_productID], '0') as [t_productID],isnull([t_dsca], '') as [t_dsca],isnull([t_qana], '0') as [t_qana],isnull([t_amta], '0') as [t_amta],isnull([t_copr], '0') as [t_copr] FROM [orderItems] where t_orderID = " & orderID & ") B where A.t_productID = B.t_productID order by B.ID asc"
            Dim sqlCommand As New SqlCommand(sqlText, DBConnection)
            Dim dataReader As SqlDataReader
            Dim orderItems As New List(Of orderItemsDTO)
            Try
                sqlCommand.Connection.Open()
                dataReader = sqlCommand.ExecuteReader()
                While dataReader.Read
                    Dim currentOrderItem As New orderItemsDTO
                    currentOrderItem.t_amtaProperty = dataReader.Item("t_amta")
                    currentOrderItem.t_coprProperty = dataReader.Item("t_copr")
                    currentOrderItem.t_dscaProperty = dataReader.Item("t_dsca")
                    currentOrderItem.t_orderIDProperty = dataReader.Item("t_orderID")
                    currentOrderItem.t_productIDProperty = dataReader.Item("t_productID")
                    currentOrderItem.t_qanaProperty = dataReader.Item("t_qana")
                    currentOrderItem.t_taxProperty = dataReader.Item("t_tax")
                    orderItems.Add(currentOrderItem)
                End While
            Catch ex As Exception
                errorDAO.insertError("A10 " & ex.Message)
            Finally
                sqlCommand.Connection.Close()
            End Try
            Return orderItems
        End Function

        ''' <summary>
        ''' Reads the order's rows from orderItemsTemp without the products join, so items of hidden
        ''' products are kept. The query has no ORDER BY, so row order is whatever the server
        ''' returns.
        ''' </summary>
        Public Function getOrderItemsTemp(orderID As Integer) As List(Of orderItemsDTO) Implements orderDAO.getOrderItemsTemp
            Dim sqlText As String = "SELECT [ID],isnull([t_tax], '10') as [t_tax],isnull([t_orderID], '0') as [t_orderID],isnull([t_productID], '0') as [t_productID],isnull([t_dsca], '') as [t_dsca],isnull([t_qana], '0') as [t_qana],isnull([t_amta], '0') as [t_amta],isnull([t_copr], '0') as [t_copr],isnull([P1], '0') as [P1],isnull([P2], '0') as [P2],isnull([P3], '0') as [P3],isnull([P4], '0') as [P4],isnull([P5], '0') as [P5],isnull([P6], '0') as [P6],isnull([P7], '0') as [P7],isnull([P8], '0') as [P8],isnull([P9], '0') as [P9],isnull([P10], '0') as [P10],isnull([P11], '0') as [P11],isnull([P12], '0') as [P12] FROM [orderItemsTemp] where t_orderID = " & orderID & ""
            Dim sqlCommand As New SqlCommand(sqlText, DBConnection)
            Dim dataReader As SqlDataReader
            Dim orderItems As New List(Of orderItemsDTO)
            Try
                sqlCommand.Connection.Open()
                dataReader = sqlCommand.ExecuteReader()
                While dataReader.Read
                    Dim currentOrderItem As New orderItemsDTO
                    currentOrderItem.t_amtaProperty = dataReader.Item("t_amta")
                    currentOrderItem.t_coprProperty = dataReader.Item("t_copr")
                    currentOrderItem.t_dscaProperty = dataReader.Item("t_dsca")
                    currentOrderItem.t_orderIDProperty = dataReader.Item("t_orderID")
                    currentOrderItem.t_productIDProperty = dataReader.Item("t_productID")
                    currentOrderItem.t_qanaProperty = dataReader.Item("t_qana")
                    currentOrderItem.t_taxProperty = dataReader.Item("t_tax")
                    orderItems.Add(currentOrderItem)
                End While
            Catch ex As Exception
                errorDAO.insertError("A10 " & ex.Message)
            Finally
                sqlCommand.Connection.Close()
            End Try
            Return orderItems
        End Function

        ''' <summary>
        ''' Same query as getOrderItems, but for several orders at once. The orders' IDs are joined
        ''' into an OR condition of t_orderID comparisons inside parentheses.
        ''' </summary>
        Public Function getMultiOrderItems(listOfInvoices As List(Of Integer)) As List(Of orderItemsDTO) Implements orderDAO.getMultiOrderItems
            Dim whereClause As String = "( "
            ' An empty list leaves the condition as empty parentheses, which the server rejects.
            ' The failure is logged as A10 and an empty list is returned.
            For counter As Integer = 0 To listOfInvoices.Count - 1
                If counter = 0 Then
                    whereClause += "t_orderID = " & listOfInvoices(counter).ToString & ""
                Else
                    whereClause += "or t_orderID = " & listOfInvoices(counter).ToString & ""
                End If
            Next
            whereClause += " )"
            Dim sqlText As String = "Select B.* from (SELECT t_productID FROM [dbo].[products] where t_show = 1) A, (SELECT [ID],isnull([t_tax], '10') as [t_tax],isnull([t_orderID], '0') as [t_orderID],isnull([t_productID], '0') as [t_productID],isnull([t_dsca], '') as [t_dsca],isnull([t_qana], '0') as [t_qana],isnull([t_amta], '0') as [t_amta],isnull([t_copr], '0') as [t_copr] FROM [orderItems] where " & whereClause & ") B where A.t_productID = B.t_productID order by B.ID asc"
            Dim sqlCommand As New SqlCommand(sqlText, DBConnection)
            Dim dataReader As SqlDataReader
            Dim orderItems As New List(Of orderItemsDTO)
            Try
                sqlCommand.Connection.Open()
                dataReader = sqlCommand.ExecuteReader()
                While dataReader.Read
                    Dim currentOrderItem As New orderItemsDTO
                    currentOrderItem.t_amtaProperty = dataReader.Item("t_amta")
                    currentOrderItem.t_coprProperty = dataReader.Item("t_copr")
                    currentOrderItem.t_dscaProperty = dataReader.Item("t_dsca")
                    currentOrderItem.t_orderIDProperty = dataReader.Item("t_orderID")
                    currentOrderItem.t_productIDProperty = dataReader.Item("t_productID")
                    currentOrderItem.t_qanaProperty = dataReader.Item("t_qana")
                    currentOrderItem.t_taxProperty = dataReader.Item("t_tax")
                    orderItems.Add(currentOrderItem)
                End While
            Catch ex As Exception
                errorDAO.insertError("A10 " & ex.Message)
            Finally
                sqlCommand.Connection.Close()
            End Try
            Return orderItems
        End Function

        ''' <summary>
        ''' Returns every order with an ID above the given one, oldest first, including soft-deleted
        ''' ones. t_show is copied so the caller can see deletions. Passing 100, for example,
        ''' returns orders 101 onward.
        ''' </summary>
        Public Function syncGetOrders(orderID As Integer) As List(Of orderDTO) Implements orderDAO.syncGetOrders
            Dim sqlText As String = "SELECT isnull([t_show], '1') as [t_show],isnull([t_orderID], '0') as [t_orderID],isnull([t_discount], '0') as [t_discount],isnull([t_orderTotal], '0') as [t_orderTotal],isnull([t_staffString], '') as [t_staffString],[t_date], isnull([t_gst], '0') as [t_gst] FROM [orders] where t_orderID > " & orderID & " order by t_orderID asc"
            Dim sqlCommand As New SqlCommand(sqlText, DBConnection)
            Dim dataReader As SqlDataReader
            Dim listOfOrders As New List(Of orderDTO)
            Try
                sqlCommand.Connection.Open()
                dataReader = sqlCommand.ExecuteReader()
                While dataReader.Read
                    Dim theOrder As New orderDTO
                    theOrder.t_orderIDProperty = dataReader.Item("t_orderID")
                    theOrder.t_discountProperty = dataReader.Item("t_discount")
                    theOrder.t_orderTotalProperty = dataReader.Item("t_orderTotal")
                    theOrder.t_staffStringProperty = dataReader.Item("t_staffString")
                    theOrder.t_dateProperty = dataReader.Item("t_date")
                    theOrder.t_gstProperty = dataReader.Item("t_gst")
                    theOrder.t_showProperty = dataReader.Item("t_show")
                    listOfOrders.Add(theOrder)
                End While
            Catch ex As Exception
                errorDAO.insertError("A11 " & ex.Message)
            Finally
                sqlCommand.Connection.Close()
            End Try
            Return listOfOrders
        End Function

        ''' <summary>
        ''' Returns the line items of all orders with an ID above the given one, ordered by item ID.
        ''' Unlike getOrderItems, there is no products join and no t_show filter, so items of hidden
        ''' products and of deleted orders are included.
        ''' </summary>
        Public Function syncGetOrderItems(orderID As Integer) As List(Of orderItemsDTO) Implements orderDAO.syncGetOrderItems
            Dim sqlText As String = "SELECT [ID],isnull([t_tax], '10') as [t_tax],isnull([t_orderID], '0') as [t_orderID],isnull([t_productID], '0') as [t_productID],isnull([t_dsca], '') as [t_dsca],isnull([t_qana], '0') as [t_qana],isnull([t_amta], '0') as [t_amta],isnull([t_copr], '0') as [t_copr] FROM [orderItems] where t_orderID > " & orderID & " order by ID asc"
            Dim sqlCommand As New SqlCommand(sqlText, DBConnection)
            Dim dataReader As SqlDataReader
            Dim orderItems As New List(Of orderItemsDTO)
            Try
                sqlCommand.Connection.Open()
                dataReader = sqlCommand.ExecuteReader()
                While dataReader.Read
                    Dim currentOrderItem As New orderItemsDTO
                    currentOrderItem.t_amtaProperty = dataReader.Item("t_amta")
                    currentOrderItem.t_coprProperty = dataReader.Item("t_copr")
                    currentOrderItem.t_dscaProperty = dataReader.Item("t_dsca")
                    currentOrderItem.t_orderIDProperty = dataReader.Item("t_orderID")
                    currentOrderItem.t_productIDProperty = dataReader.Item("t_productID")
                    currentOrderItem.t_qanaProperty = dataReader.Item("t_qana")
                    currentOrderItem.t_taxProperty = dataReader.Item("t_tax")
                    orderItems.Add(currentOrderItem)
                End While
            Catch ex As Exception
                errorDAO.insertError("A12 " & ex.Message)
            Finally
                sqlCommand.Connection.Close()
            End Try
            Return orderItems
        End Function

        ''' <summary>
        ''' Soft-deletes an order by setting t_show = 0; the row and its items and payments stay.
        ''' Queries that filter on t_show = 1 then skip it, and getAllDeletedOrders lists it.
        ''' Returns 1, or 0 if no order has that ID.
        ''' </summary>
        Public Function deleteOrder(orderID As Integer) As Integer Implements orderDAO.deleteOrder
            Dim affectedRows As Integer
            Dim sqlCommand As New SqlCommand
            sqlCommand.CommandText = "update orders set t_show = 0 where t_orderID = " & orderID & ""
            sqlCommand.Connection = DBConnection
            Try
                DBConnection.Open()
                affectedRows = sqlCommand.ExecuteNonQuery()
            Catch ex As SqlException
                errorDAO.insertError("A13 " & ex.Message)
            Finally
                sqlCommand.Connection.Close()
            End Try
            Return affectedRows
        End Function

        ''' <summary>
        ''' Returns the IDs of all soft-deleted orders. The query has no ORDER BY, so their order is
        ''' not fixed.
        ''' </summary>
        Public Function getAllDeletedOrders() As List(Of Integer) Implements orderDAO.getAllDeletedOrders
            Dim sqlText As String = "select t_orderID from orders where t_show = 0"
            Dim sqlCommand As New SqlCommand(sqlText, DBConnection)
            Dim dataReader As SqlDataReader
            Dim orderIDS As New List(Of Integer)
            Try
                sqlCommand.Connection.Open()
                dataReader = sqlCommand.ExecuteReader()
                While dataReader.Read
                    orderIDS.Add(dataReader.Item("t_orderID"))
                End While
            Catch ex As Exception
                errorDAO.insertError("A14 " & ex.Message)
            Finally
                sqlCommand.Connection.Close()
            End Try
            Return orderIDS
        End Function

        ''' <summary>
        ''' Returns the highest payment ID, or 0 when the payments table is empty or the query
        ''' fails.
        ''' </summary>
        Public Function getLastPaymentID() As Integer Implements orderDAO.getLastPaymentID
            Dim sqlText As String = "select top 1 isnull([ID], '0') as [ID] from payments order by ID desc"
            Dim sqlCommand As New SqlCommand(sqlText, DBConnection)
            Dim dataReader As SqlDataReader
            Dim lastPaymentID As Integer = 0
            Try
                sqlCommand.Connection.Open()
                dataReader = sqlCommand.ExecuteReader()
                While dataReader.Read
                    lastPaymentID = dataReader.Item("ID")
                End While
            Catch ex As Exception
                errorDAO.insertError("A15 " & ex.Message)
            Finally
                sqlCommand.Connection.Close()
            End Try
            Return lastPaymentID
        End Function

        ''' <summary>
        ''' Builds a text summary of an order's positive, non-Account payments. With includeDate =
        ''' 1, each payment gets its own CRLF-ended line: the method, the amount as currency, the
        ''' date in the pattern dddd, dd MMM yyyy, then 'at' and the 24-hour time. Any other value
        ''' joins the entries as 'Method: amount. ' on one line. No matching payments gives ''.
        ''' </summary>
        Public Function getPaymentMethod(orderID As Integer, includeDate As Integer) As String Implements orderDAO.getPaymentMethod
            ' The query has no ORDER BY, so it does not fix the order of entries in the summary.
            Dim sqlText As String = "Select t_paid, t_paymentMethod, t_datePaid from payments where t_orderID = " & orderID & " and t_paid > 0 and t_paymentMethod <> 'Account'"
            Dim sqlCommand As New SqlCommand(sqlText, DBConnection)
            Dim dataReader As SqlDataReader
            Dim summaryTotals As String = ""
            Try
                sqlCommand.Connection.Open()
                dataReader = sqlCommand.ExecuteReader()
                While dataReader.Read
                    If includeDate = 1 Then
                        Dim theTime As Date = dataReader.Item("t_datePaid")
                        summaryTotals += CStr(dataReader.Item("t_paymentMethod")) & ": " & String.Format("{0:C}", CDbl(dataReader.Item("t_paid"))) & " " & Format(theTime, "dddd, dd MMM yyyy") & " at " & theTime.ToString("HH:mm") & vbCrLf
                    Else
                        summaryTotals += CStr(dataReader.Item("t_paymentMethod")) & ": " & String.Format("{0:C}", CDbl(dataReader.Item("t_paid"))) & ". "
                    End If
                End While
            Catch ex As Exception
                errorDAO.insertError("A16 " & ex.Message)
            Finally
                sqlCommand.Connection.Close()
            End Try
            Return summaryTotals
        End Function

        ''' <summary>
        ''' Returns the negated sum of t_discount over visible orders in the date range. For
        ''' example, discounts of 5 and 10.50 give -15.5. A range with no orders returns 0 through
        ''' isnull.
        ''' </summary>
        Public Function getTotalDiscount(fromDate As String, toDate As String) As Double Implements orderDAO.getTotalDiscount
            ' The bounds run from the start of fromDate to the end of toDate, and SQL Server
            ' parses the date strings. Deleted orders are excluded.
            Dim sqlText As String = "SELECT isnull(sum(t_discount), 0) as totalDiscount FROM orders where t_show = 1 and t_date >= @fromDate and t_date < dateadd(day, 1, @toDate)"
            Dim sqlCommand As New SqlCommand(sqlText, DBConnection)
            sqlCommand.Parameters.AddWithValue("@fromDate", If(fromDate, ""))
            sqlCommand.Parameters.AddWithValue("@toDate", If(toDate, ""))
            Dim dataReader As SqlDataReader
            Dim totalDiscount As Double
            Try
                sqlCommand.Connection.Open()
                dataReader = sqlCommand.ExecuteReader()
                While dataReader.Read
                    totalDiscount = dataReader.Item("totalDiscount")
                    ' The sign flip is applied to the single aggregate row, so a total discount of
                    ' 0 stays 0.
                    totalDiscount = totalDiscount * -1
                End While
            Catch ex As Exception
                errorDAO.insertError("A17 " & ex.Message)
            Finally
                sqlCommand.Connection.Close()
            End Try
            Return totalDiscount
        End Function

        ''' <summary>
        ''' Counts orders placed from mobile (fromMobile = 1) that have not been marked printed,
        ''' treating a NULL isPrinted as unprinted. There is no t_show filter, so soft-deleted
        ''' mobile orders are counted, while searchUnprintedOrders leaves them out.
        ''' </summary>
        Public Function getUnprintedMobileOrders() As Integer Implements orderDAO.getUnprintedMobileOrders
            Dim sqlText As String = "select count(*) as totalCount from orders where fromMobile = 1 and (isPrinted is null or isPrinted = 0)"
            Dim sqlCommand As New SqlCommand(sqlText, DBConnection)
            Dim dataReader As SqlDataReader
            Dim totalMobileOrders As Integer = 0
            Try
                sqlCommand.Connection.Open()
                dataReader = sqlCommand.ExecuteReader()
                While dataReader.Read
                    totalMobileOrders = dataReader.Item("totalCount")
                End While
            Catch ex As Exception
                errorDAO.insertError("A15 " & ex.Message)
            Finally
                sqlCommand.Connection.Close()
            End Try
            Return totalMobileOrders
        End Function

        ''' <summary>
        ''' Offers the same search options and display formatting as searchOrder, limited to visible
        ''' mobile orders not yet printed. Here the customer field holds t_customer, and the staff
        ''' name gets no mobile suffix. An unlisted option leaves the SQL empty, logs A16 and
        ''' returns an empty list.
        ''' </summary>
        Public Function searchUnprintedOrders(searchQuery As String, searchOption As String) As List(Of orderDTO) Implements orderDAO.searchUnprintedOrders
            Dim sqlText As String = ""
            If searchOption = "Order ID" Then
                sqlText = "SELECT isnull([t_orderID], '0') as [t_orderID],isnull([t_customer], '') as [t_customer],isnull([t_staffString], '') as [t_staffString],isnull([t_orderTotal], '0') as [t_orderTotal],[t_date] FROM [orders] where [t_orderID] like '%' + @searchQuery + '%' and t_show = 1 and (fromMobile = 1 and (isPrinted is null or isPrinted = 0)) order by t_orderID desc"
            ElseIf searchOption = "Product Description" Then
                sqlText = "SELECT isnull([t_orderID], '0') as [t_orderID],isnull([t_customer], '') as [t_customer],isnull([t_staffString], '') as [t_staffString],isnull([t_orderTotal], '0') as [t_orderTotal],[t_date] FROM [orders] where t_show = 1 and (fromMobile = 1 and (isPrinted is null or isPrinted = 0)) and t_orderID in (select t_orderID from orderItems where t_dsca like '%' + @searchQuery + '%') order by t_orderID desc"
            ElseIf searchOption = "Order Notes" Then
                sqlText = "SELECT isnull([t_orderID], '0') as [t_orderID],isnull([t_customer], '') as [t_customer],isnull([t_staffString], '') as [t_staffString],isnull([t_orderTotal], '0') as [t_orderTotal],[t_date] FROM [orders] where [t_orderNotes] like '%' + @searchQuery + '%' and t_show = 1 and (fromMobile = 1 and (isPrinted is null or isPrinted = 0)) order by t_orderID desc"
            ElseIf searchOption = "Show All" Then
                sqlText = "SELECT top 200 isnull([t_orderID], '0') as [t_orderID],isnull([t_customer], '') as [t_customer],isnull([t_staffString], '') as [t_staffString],isnull([t_orderTotal], '0') as [t_orderTotal],[t_date] FROM [orders] where t_show = 1 and (fromMobile = 1 and (isPrinted is null or isPrinted = 0)) order by t_orderID desc"
            End If
            Dim sqlCommand As New SqlCommand(sqlText, DBConnection)
            sqlCommand.Parameters.AddWithValue("@searchQuery", If(searchQuery, ""))
            Dim dataReader As SqlDataReader
            Dim listOfOrders As New List(Of orderDTO)
            Try
                sqlCommand.Connection.Open()
                dataReader = sqlCommand.ExecuteReader()
                While dataReader.Read
                    Dim theOrder As New orderDTO
                    theOrder.t_orderIDProperty = dataReader.Item("t_orderID")
                    theOrder.t_customerProperty = dataReader.Item("t_customer")
                    theOrder.t_staffStringProperty = dataReader.Item("t_staffString")
                    theOrder.OrderTotalStringProperty = String.Format("{0:C}", CDbl(dataReader.Item("t_orderTotal")))
                    theOrder.DateStringProperty = FormatDateTime(dataReader.Item("t_date"), DateFormat.LongDate)
                    listOfOrders.Add(theOrder)
                End While
            Catch ex As Exception
                errorDAO.insertError("A16 " & ex.Message)
            Finally
                sqlCommand.Connection.Close()
            End Try
            Return listOfOrders
        End Function

        ''' <summary>
        ''' Marks one order as printed (isPrinted = 1), which removes it from
        ''' getUnprintedMobileOrders and searchUnprintedOrders. Returns 1, or 0 for an unknown ID.
        ''' </summary>
        Public Function updateUnprintedOrderStatus(orderID As Integer) As Integer Implements orderDAO.updateUnprintedOrderStatus
            Dim affectedRows As Integer
            Dim sqlCommand As New SqlCommand
            sqlCommand.CommandText = "update orders set isPrinted = 1 where t_orderID = " & orderID & ""
            sqlCommand.Connection = DBConnection
            Try
                DBConnection.Open()
                affectedRows = sqlCommand.ExecuteNonQuery()
            Catch ex As SqlException
                errorDAO.insertError("A17 " & ex.Message)
            Finally
                sqlCommand.Connection.Close()
            End Try
            Return affectedRows
        End Function

        ''' <summary>
        ''' Returns one entry per open table with the minutes since its oldest open order. An order
        ''' counts as open when its total minus non-Account payments exceeds 0.5, so a balance of
        ''' 0.40 is treated as settled.
        ''' </summary>
        Public Function getOpenRestaurantOrders() As List(Of openOrders) Implements orderDAO.getOpenRestaurantOrders
            Dim sqlText As String = ""
            sqlText = "Select DATEDIFF(minute, XX.t_date ,{fn NOW()}) as timeDifference, YY.tableName, YY.t_orderID from"
            sqlText += vbCrLf & "(select t_date, t_orderID from orders where t_show = 1) XX,"
            ' YY groups open orders by the first 250 characters of their notes, used as the table
            ' name, and keeps the lowest order ID per group. XX then supplies that order's date.
            ' Example: open orders 40 and 42, both noted 'Table 3', give one row with ID 40 and
            ' the minutes since order 40 was created.
            sqlText += vbCrLf & "((Select CAST(A.t_orderNotes as varchar(250)) as tableName, min(A.t_orderID) as t_orderID from (SELECT * FROM orders where t_show = 1) A, (Select t_orderID, t_orderTotal from orders) C where A.t_orderID = C.t_orderID and (C.t_orderTotal - (Select isnull(sum(t_paid), 0) as totalPaid from payments where t_paymentMethod <> 'Account' and t_orderID = A.t_orderID)) > 0.5 Group By CAST(A.t_orderNotes as varchar(250)))) YY"
            ' The fragments are joined with CRLF so the keyword ending one fragment and the one
            ' starting the next stay separated in the final SQL.
            sqlText += vbCrLf & "where XX.t_orderID = YY.t_orderID"
            Dim sqlCommand As New SqlCommand(sqlText, DBConnection)
            Dim dataReader As SqlDataReader
            Dim listOfOpenOrders As New List(Of openOrders)
            Try
                sqlCommand.Connection.Open()
                dataReader = sqlCommand.ExecuteReader()
                While dataReader.Read
                    Dim currentOpenOrder As New openOrders
                    currentOpenOrder.TableNameProperty = dataReader.Item("tableName")
                    currentOpenOrder.MinuteDifferenceProperty = dataReader.Item("timeDifference")
                    ' The ID comes from the group's min() value and is converted with CInt before
                    ' it is stored.
                    currentOpenOrder.OrderIDProperty = CInt(dataReader.Item("t_orderID"))
                    listOfOpenOrders.Add(currentOpenOrder)
                End While
            Catch ex As Exception
                errorDAO.insertError("A18 " & ex.Message)
            Finally
                sqlCommand.Connection.Close()
            End Try
            Return listOfOpenOrders
        End Function

        ''' <summary>
        ''' Returns open orders whose notes contain 'TICKET:', using the same 0.5 balance threshold.
        ''' Each entry has the notes as its table name and the minutes since the order was made.
        ''' </summary>
        Public Function getOpenTicketOrders() As List(Of openOrders) Implements orderDAO.getOpenTicketOrders
            Dim sqlText As String = "Select t_orderID, CAST(t_orderNotes as varchar(250)) as tableName, DATEDIFF(minute, t_date ,{fn NOW()}) as timeDifference from orders where CAST(t_orderNotes as varchar(250)) like '%TICKET:%' and t_orderID in (Select A.t_orderID from (SELECT * FROM orders where t_show = 1) A, (Select t_orderID, t_orderTotal from orders) C where A.t_orderID = C.t_orderID and (C.t_orderTotal - (Select isnull(sum(t_paid), 0) as totalPaid from payments where t_paymentMethod <> 'Account' and t_orderID = A.t_orderID)) > 0.5) "
            Dim sqlCommand As New SqlCommand(sqlText, DBConnection)
            Dim dataReader As SqlDataReader
            Dim listOfOpenOrders As New List(Of openOrders)
            Try
                sqlCommand.Connection.Open()
                dataReader = sqlCommand.ExecuteReader()
                While dataReader.Read
                    Dim currentOpenOrder As New openOrders
                    currentOpenOrder.TableNameProperty = dataReader.Item("tableName")
                    ' The order ID is shortened to three characters: from index 2 for IDs up to
                    ' 99999, and from index 3 above that. Example: 12345 gives '345' and 123456
                    ' gives '456', the last three digits of a five- or six-digit ID.
                    If dataReader.Item("t_orderID") <= 99999 Then
                        currentOpenOrder.OrderIDProperty = CStr(dataReader.Item("t_orderID")).Substring(2, 3)
                    Else
                        currentOpenOrder.OrderIDProperty = CStr(dataReader.Item("t_orderID")).Substring(3, 3)
                    End If
                    currentOpenOrder.MinuteDifferenceProperty = dataReader.Item("timeDifference")
                    listOfOpenOrders.Add(currentOpenOrder)
                End While
            Catch ex As Exception
                errorDAO.insertError("A19 " & ex.Message)
            Finally
                sqlCommand.Connection.Close()
            End Try
            Return listOfOpenOrders
        End Function

        ''' <summary>
        ''' Returns visible orders whose notes equal tableName exactly, within the first 250
        ''' characters, and whose balance is above zero, each with a readable age. The threshold
        ''' here is zero, not the 0.5 used by the open-order lists, so a 0.40 balance still shows.
        ''' </summary>
        Public Function getOpenTicketOrdersForTable(tableName As String) As List(Of orderDTO) Implements orderDAO.getOpenTicketOrdersForTable
            Dim sqlText As String = "Select A.*, DATEDIFF(minute, t_date,{fn NOW()}) as timeDifference  from (SELECT * FROM orders where t_show = 1 and CAST(t_orderNotes as varchar(250)) = @tableName) A, (Select t_orderID, t_orderTotal from orders) C where A.t_orderID = C.t_orderID and (C.t_orderTotal - (Select isnull(sum(t_paid), 0) as totalPaid from payments where t_paymentMethod <> 'Account' and t_orderID = A.t_orderID)) > 0"
            Dim sqlCommand As New SqlCommand(sqlText, DBConnection)
            sqlCommand.Parameters.AddWithValue("@tableName", If(tableName, ""))
            Dim dataReader As SqlDataReader
            Dim listOfOrders As New List(Of orderDTO)
            Try
                sqlCommand.Connection.Open()
                dataReader = sqlCommand.ExecuteReader()
                While dataReader.Read
                    Dim theOrder As New orderDTO
                    theOrder.t_orderIDProperty = dataReader.Item("t_orderID")
                    theOrder.t_customerProperty = dataReader.Item("t_orderNotes")
                    theOrder.t_staffStringProperty = dataReader.Item("t_staffString")
                    theOrder.OrderTotalStringProperty = String.Format("{0:C}", CDbl(dataReader.Item("t_orderTotal")))
                    ' Each row's age is formatted inside its own Try, so a row whose age cannot be
                    ' formatted shows 'ERROR!' while the rest of the list is still built. Zero
                    ' minutes shows 'Just now!'. Any other value goes to
                    ' mainFunctions.returnCompleteTime as a string of minutes.
                    Try
                        If CInt(dataReader.Item("timeDifference")) = 0 Then
                            theOrder.DateStringProperty = "Just now!"
                        Else
                            Dim myFunctions As New mainFunctions()
                            theOrder.DateStringProperty = myFunctions.returnCompleteTime(CStr(dataReader.Item("timeDifference")))
                        End If
                    Catch ex As Exception
                        theOrder.DateStringProperty = "ERROR!"
                    End Try
                    listOfOrders.Add(theOrder)
                End While
            Catch ex As Exception
                errorDAO.insertError("A20 " & ex.Message)
            Finally
                sqlCommand.Connection.Close()
            End Try
            Return listOfOrders
        End Function

        ''' <summary>
        ''' For each visible order whose notes equal tableName and whose balance is above zero,
        ''' returns the order ID, remaining balance and total. The outer query groups by order ID,
        ''' so each sum covers one order. Example: a 30.00 order with 10.00 in non-Account payments
        ''' gives 20.00 remaining and a 30.00 total.
        ''' </summary>
        Public Function getCarWashTotalOrder(tableName As String) As List(Of paymentCarWashDTO) Implements orderDAO.getCarWashTotalOrder
            Dim sqlText As String = ""
            sqlText = "Select X.t_orderID, sum(X.remaining) as totalRemaining, sum(orderTotal) as totalOrder from (Select A.t_orderID, CAST(A.t_orderNotes as varchar(250)) as tableName, C.t_orderTotal as orderTotal, (C.t_orderTotal - (Select isnull(sum(t_paid), 0) as totalPaid from payments where t_paymentMethod <> 'Account' and t_orderID = A.t_orderID)) as remaining from (SELECT * FROM orders where t_show = 1 and CAST(t_orderNotes as varchar(250)) = @tableName) A, (Select t_orderID, t_orderTotal from orders) C where A.t_orderID = C.t_orderID) X where X.remaining > 0 group by X.t_orderID"
            Dim sqlCommand As New SqlCommand(sqlText, DBConnection)
            sqlCommand.Parameters.AddWithValue("@tableName", If(tableName, ""))
            Dim dataReader As SqlDataReader
            Dim listOfOrders As New List(Of paymentCarWashDTO)
            Try
                sqlCommand.Connection.Open()
                dataReader = sqlCommand.ExecuteReader()
                While dataReader.Read
                    Dim ordersToPay As New paymentCarWashDTO
                    ordersToPay.OrderIDProperty = CInt(dataReader.Item("t_orderID"))
                    ordersToPay.OrderRemainingProperty = dataReader.Item("totalRemaining")
                    ordersToPay.orderTotalProperty = dataReader.Item("totalOrder")
                    listOfOrders.Add(ordersToPay)
                End While
            Catch ex As Exception
                errorDAO.insertError("A21 " & ex.Message)
            Finally
                sqlCommand.Connection.Close()
            End Try
            Return listOfOrders
        End Function


        ''' <summary>
        ''' Returns 1 when the order is visible and its balance is above zero, otherwise 0. A failed
        ''' query also yields 0.
        ''' </summary>
        Public Function isOrderActive(orderID As Integer) As Integer Implements orderDAO.isOrderActive
            Dim sqlText As String = ""
            sqlText = "Select top 1 A.t_orderID from (SELECT * FROM orders where t_show = 1 and t_orderID = " & orderID & ") A, (Select t_orderID, t_orderTotal from orders) C where A.t_orderID = C.t_orderID and (C.t_orderTotal - (Select isnull(sum(t_paid), 0) as totalPaid from payments where t_paymentMethod <> 'Account' and t_orderID = A.t_orderID)) > 0"
            Dim sqlCommand As New SqlCommand(sqlText, DBConnection)
            Dim dataReader As SqlDataReader
            Dim okay As Integer = 0
            Try
                sqlCommand.Connection.Open()
                dataReader = sqlCommand.ExecuteReader()
                While dataReader.Read
                    okay = 1
                End While
            Catch ex As Exception
                errorDAO.insertError("A22 " & ex.Message)
            Finally
                sqlCommand.Connection.Close()
            End Try
            Return okay
        End Function
        ''' <summary>
        ''' Sums the price including tax of the line items of visible orders, skipping items whose
        ''' product is hidden or missing. Each item adds t_amta plus t_tax percent of it, with a
        ''' NULL tax read as 10. For example, an amount of 20 at a tax of 10 adds 22.
        ''' </summary>
        Public Function getOrderTotalSummary(listOfOrders As List(Of Integer), kitchenOrBar As Integer, startingFromOrder As Integer) As Double Implements orderDAO.getOrderTotalSummary
            Dim shortIDS As String = ""
            Dim sqlText As String = ""

            ' One ID with startingFromOrder = 0 selects that order. One ID with startingFromOrder
            ' = 1 selects every later order, so 50 becomes t_orderID > 50. Several IDs become an
            ' OR list, and startingFromOrder is not used. An empty list makes '()', which the
            ' server rejects, so A23 is logged and 0 is returned.
            If listOfOrders.Count = 1 And startingFromOrder = 0 Then
                shortIDS = "t_orderID = " & listOfOrders(0).ToString()
            ElseIf listOfOrders.Count = 1 And startingFromOrder = 1 Then
                shortIDS = "t_orderID > " & listOfOrders(0).ToString()
            Else
                shortIDS = "("
                For counter As Integer = 0 To listOfOrders.Count - 1
                    If counter = 0 Then
                        shortIDS += "t_orderID = " & listOfOrders(counter)
                    Else
                        shortIDS += " or t_orderID = " & listOfOrders(counter)
                    End If
                Next
                shortIDS += ")"
            End If
            If kitchenOrBar = 1 Then
                sqlText = "Select isnull(SUM(t_amta+((t_tax * t_amta)/100)),0) as totalOrder from (SELECT t_productID FROM [dbo].[products] where t_show = 1) A, (SELECT [ID],isnull([t_tax], '10') as [t_tax],isnull([t_orderID], '0') as [t_orderID],isnull([t_productID], '0') as [t_productID],isnull([t_dsca], '') as [t_dsca],isnull([t_qana], '0') as [t_qana],isnull([t_amta], '0') as [t_amta],isnull([t_copr], '0') as [t_copr] FROM [orderItems] where " & shortIDS & " and t_orderID in (select t_orderID from orders where t_show = 1)) B where A.t_productID = B.t_productID"
            Else
                sqlText = "Select isnull(SUM(t_amta+((t_tax * t_amta)/100)),0) as totalOrder from (SELECT t_productID FROM [dbo].[products] where t_show = 1) A, (SELECT [ID],isnull([t_tax], '10') as [t_tax],isnull([t_orderID], '0') as [t_orderID],isnull([t_productID], '0') as [t_productID],isnull([t_dsca], '') as [t_dsca],isnull([t_qana], '0') as [t_qana],isnull([t_amta], '0') as [t_amta],isnull([t_copr], '0') as [t_copr] FROM [orderItems] where " & shortIDS & " and t_orderID in (select t_orderID from orders where t_show = 1)) B where A.t_productID = B.t_productID"
            End If
            Dim sqlCommand As New SqlCommand(sqlText, DBConnection)
            Dim dataReader As SqlDataReader
            ' Stays 0 unless the aggregate row is read, and isnull in the SQL already gives 0 when
            ' no items match.
            Dim summaryTotal As Double
            Try
                sqlCommand.Connection.Open()
                dataReader = sqlCommand.ExecuteReader()
                While dataReader.Read
                    summaryTotal = dataReader.Item("totalOrder")
                End While
            Catch ex As Exception
                errorDAO.insertError("A23 " & ex.Message)
            Finally
                sqlCommand.Connection.Close()
            End Try
            Return summaryTotal
        End Function

        ''' <summary>
        ''' Returns the line items of open orders whose notes are exactly 'TICKET: ' followed by
        ''' tableNumber; 4, for example, gives 'TICKET: 4'. An order counts as open here when its
        ''' balance is above zero.
        ''' </summary>
        Public Function getOrderItemsByTable(tableNumber As Integer) As List(Of orderItemsDTO) Implements orderDAO.getOrderItemsByTable
            Dim sqlText As String = ""
            ' This products join has no t_show filter, so items of hidden products are included as
            ' long as the product row exists. Items whose product row is missing are dropped.
            sqlText = "Select C.*, X.* from (SELECT * FROM orders where t_show = 1 and CAST(t_orderNotes as varchar(250)) = 'TICKET: " & tableNumber & "') A, (SELECT [t_productID] FROM [dbo].[products]) X, (Select t_orderID, ((t_tax * t_amta)/100) as totalGST, [t_productID], [t_dsca], [t_qana], t_amta+((t_tax * t_amta)/100) as t_amtaIncGst, t_amta from [orderItems]) C where A.t_orderID = C.t_orderID and C.t_productID=X.t_productID  and A.t_orderID in (Select A.t_orderID from (SELECT * FROM orders where t_show = 1) A, (Select t_orderID, t_orderTotal from orders where CAST(t_orderNotes as varchar(250)) like '%TICKET:%' and t_show = 1) C where A.t_orderID = C.t_orderID and (C.t_orderTotal - (Select isnull(sum(t_paid), 0) as totalPaid from payments where t_paymentMethod <> 'Account' and t_orderID = A.t_orderID)) > 0)"
            Dim sqlCommand As New SqlCommand(sqlText, DBConnection)
            Dim dataReader As SqlDataReader
            Dim orderItems As New List(Of orderItemsDTO)
            Try
                sqlCommand.Connection.Open()
                dataReader = sqlCommand.ExecuteReader()
                While dataReader.Read
                    Dim currentOrderItem As New orderItemsDTO
                    ' The item fields are reused for display. t_amta holds the pre-tax amount as a
                    ' currency string, t_tax holds the tax amount rather than the rate, and t_copr
                    ' holds the amount with tax. Example: 20 at a tax of 10 gives t_tax 2 and
                    ' t_copr 22.
                    currentOrderItem.t_amtaProperty = String.Format("{0:C}", CDbl(dataReader.Item("t_amta")))
                    currentOrderItem.t_dscaProperty = dataReader.Item("t_dsca")
                    currentOrderItem.t_orderIDProperty = dataReader.Item("t_orderID")
                    currentOrderItem.t_productIDProperty = dataReader.Item("t_productID")
                    currentOrderItem.t_qanaProperty = dataReader.Item("t_qana")
                    currentOrderItem.t_taxProperty = dataReader.Item("totalGST")
                    currentOrderItem.t_coprProperty = dataReader.Item("t_amtaIncGst")
                    orderItems.Add(currentOrderItem)
                End While
            Catch ex As Exception
                errorDAO.insertError("A24 " & ex.Message)
            Finally
                sqlCommand.Connection.Close()
            End Try
            Return orderItems
        End Function

        ''' <summary>
        ''' Changes the quantity and amount of one line on an order, found by its description and
        ''' the whole-number part of its old amount. If a row changed, it then lowers the order's
        ''' totals through reconfigureOrderTotal. Returns 1 or 0.
        ''' </summary>
        Public Function updateItemFromOrder(orderID As Integer, t_dsca As String, t_amta As Double, t_tax As Double, t_amtaIncGst As Double, t_qty As Integer, t_oldAmount As Double, t_amtaNEW As Double) As Integer Implements orderDAO.updateItemFromOrder
            Dim affectedRows As Integer
            ' Keeps the whole-number part of the old amount, and a row matches when its t_amta
            ' has the same whole-number part. For example, 12.5 matches 12.5, 12.50 or 12.99 but
            ' not 112.5, and a whole number such as 12 matches amounts from 12 up to 13.
            Dim newtAmta As String = Math.Truncate(t_oldAmount).ToString()
            ' top (1) limits the change to one row when several lines share the description and
            ' amount. The statement does not fix which of those lines is changed.
            Dim sqlCommand As New SqlCommand With {
                .CommandText = "update top (1) orderItems set t_qana = " & t_qty & ", t_amta = " & t_amtaNEW & " where t_orderID = " & orderID & " and t_dsca = @t_dsca and round(t_amta, 0, 1) = " & newtAmta & "",
                .Connection = DBConnection
            }
            sqlCommand.Parameters.AddWithValue("@t_dsca", If(t_dsca, ""))
            Try
                DBConnection.Open()
                affectedRows = sqlCommand.ExecuteNonQuery()
            Catch ex As SqlException
                errorDAO.insertError("A2512 " & ex.Message)
            Finally
                sqlCommand.Connection.Close()
            End Try

            ' The order totals are adjusted only when a line was updated, and only after the
            ' Finally above has closed the connection, because reconfigureOrderTotal opens it
            ' again. The adjustment uses the t_tax and t_amtaIncGst passed in, not values derived
            ' from the new amount.
            If affectedRows > 0 Then
                reconfigureOrderTotal(orderID, t_amta, t_tax, t_amtaIncGst)
            End If

            Return affectedRows
        End Function

        ''' <summary>
        ''' Lowers an order's GST by t_tax, and both its total and its amount given by t_amtaIncGst.
        ''' Example: GST 10, total 110 and given 110, with t_tax 2 and t_amtaIncGst 22, become 8, 88
        ''' and 88.
        ''' </summary>
        Public Function reconfigureOrderTotal(orderID As Integer, t_amta As String, t_tax As Double, t_amtaIncGst As Double) As Integer Implements orderDAO.reconfigureOrderTotal
            Dim affectedRows As Integer
            Dim sqlCommand As New SqlCommand With {
                .CommandText = "update orders set [t_gst] = [t_gst] - " & t_tax & ", [t_orderTotal] = [t_orderTotal] - " & t_amtaIncGst & ", [t_given] = [t_given] - " & t_amtaIncGst & " where [t_orderID] = " & orderID & "",
                .Connection = DBConnection
            }
            With sqlCommand
                ' This second statement lowers only the order's latest payment row, so with
                ' t_amtaIncGst of 22 the paid sum drops by 22. Both
                ' statements run as one batch, and the returned count adds the rows changed by
                ' both.
                .CommandText += vbCrLf & "update payments set [t_paid] = [t_paid] - " & t_amtaIncGst & " where [ID] = (select max([ID]) from payments where [t_orderID] = " & orderID & ")"
            End With
            Try
                DBConnection.Open()
                ' Returns 2 when the order and a payment both exist. Returns 1 when the order has
                ' no payments, because the max subquery is NULL and matches no row. Returns 0
                ' after a logged failure.
                affectedRows = sqlCommand.ExecuteNonQuery()
            Catch ex As SqlException
                errorDAO.insertError("A26 " & ex.Message)
            Finally
                sqlCommand.Connection.Close()
            End Try
            Return affectedRows
        End Function

        ''' <summary>
        ''' Sums numberOfPeople over visible orders with an ID above fromOrderID. Returns 0 when
        ''' none match or the query fails.
        ''' </summary>
        Public Function getNumberOfPeople(fromOrderID As Integer) As Integer Implements orderDAO.getNumberOfPeople
            Dim sqlText As String = "SELECT isnull(sum([numberOfPeople]), '0') as numberOfPeople  FROM [dbo].[orders] where t_orderID > " & fromOrderID & " and t_show = 1"
            Dim sqlCommand As New SqlCommand(sqlText, DBConnection)
            Dim dataReader As SqlDataReader
            Dim numberOfPeople As Integer = 0
            Try
                sqlCommand.Connection.Open()
                dataReader = sqlCommand.ExecuteReader()
                While dataReader.Read
                    numberOfPeople = dataReader.Item("numberOfPeople")
                End While
            Catch ex As Exception
                errorDAO.insertError("A27 " & ex.Message)
            Finally
                sqlCommand.Connection.Close()
            End Try
            Return numberOfPeople
        End Function

        Public Function updateTableNumbers(listOfOrderIDs As List(Of Integer), newTable As String) As Integer Implements orderDAO.updateTableNumbers
            Dim affectedRows As Integer
            Dim sqlText As String = ""
            Dim sqlCommand As New SqlCommand
            For counter As Integer = 0 To listOfOrderIDs.Count - 1
                sqlText += vbCrLf & "update orders set t_orderNotes = @newTable where t_orderID = " & listOfOrderIDs(counter) & ""
            Next
            sqlCommand.CommandText = sqlText
            sqlCommand.Parameters.AddWithValue("@newTable", If(newTable, ""))
            sqlCommand.Connection = DBConnection
            Try
                DBConnection.Open()
                ' An empty ID list leaves sqlText empty, so the execute is skipped and 0 is
                ' returned, though the connection is still opened and closed.
                If sqlText <> "" Then
                    affectedRows = sqlCommand.ExecuteNonQuery()
                End If

            Catch ex As SqlException
                errorDAO.insertError("A28 " & ex.Message)
            Finally
                sqlCommand.Connection.Close()
            End Try
            Return affectedRows
        End Function

        ''' <summary>
        ''' Overwrites the stored head count of one order and returns 1, or 0 for an unknown ID.
        ''' </summary>
        Public Function updateNumberOfPeople(orderID As Integer, newCount As Integer) As Integer Implements orderDAO.updateNumberOfPeople
            Dim affectedRows As Integer
            Dim sqlCommand As New SqlCommand
            With sqlCommand
                .CommandText = "update orders set [numberOfPeople] = " & newCount & " where t_orderID = " & orderID & ""
            End With
            sqlCommand.Connection = DBConnection
            Try
                DBConnection.Open()
                affectedRows = sqlCommand.ExecuteNonQuery()
            Catch ex As SqlException
                errorDAO.insertError("A27_1 " & ex.Message)
            Finally
                sqlCommand.Connection.Close()
            End Try
            Return affectedRows
        End Function


        ''' <summary>
        ''' Finds the open order on ticket 'TICKET: ' + tableID with the largest head count and
        ''' returns a two-item list: the head count first, then its order ID, for example {4, 1203}.
        ''' An empty list means the table has no open order.
        ''' </summary>
        Public Function getNumberOfPeopleForTable(tableID As Integer) As List(Of Integer) Implements orderDAO.getNumberOfPeopleForTable
            Dim sqlText As String = "SELECT top 1 isnull(numberOfPeople, '0') as numberOfPeople, isnull(t_orderID, '0') as t_orderID FROM orders where t_show = 1 and CAST(t_orderNotes as varchar(250)) = 'TICKET: " & tableID & "' and t_orderID in (Select A.t_orderID from (SELECT * FROM orders where t_show = 1) A, (Select t_orderID, t_orderTotal from orders where CAST(t_orderNotes as varchar(250)) like '%TICKET:%' and t_show = 1) C where A.t_orderID = C.t_orderID and (C.t_orderTotal - (Select isnull(sum(t_paid), 0) as totalPaid from payments where t_paymentMethod <> 'Account' and t_orderID = A.t_orderID)) > 0) order by numberOfPeople desc"
            Dim sqlCommand As New SqlCommand(sqlText, DBConnection)
            Dim dataReader As SqlDataReader
            Dim listOfNumberOfPeople As New List(Of Integer)
            Try
                sqlCommand.Connection.Open()
                dataReader = sqlCommand.ExecuteReader()
                While dataReader.Read
                    listOfNumberOfPeople.Add(dataReader.Item("numberOfPeople"))
                    listOfNumberOfPeople.Add(dataReader.Item("t_orderID"))
                End While
            Catch ex As Exception
                errorDAO.insertError("A29 " & ex.Message)
            Finally
                sqlCommand.Connection.Close()
            End Try
            Return listOfNumberOfPeople
        End Function

        ''' <summary>
        ''' Moves one order to a ticket by writing 'TICKET: ' + newTable into its notes; 7, for
        ''' example, gives 'TICKET: 7', the form getOrderItemsByTable and getNumberOfPeopleForTable
        ''' match on. sqlText is never empty here, so the check below always passes.
        ''' </summary>
        Public Function updateTableNumber(orderID As Integer, newTable As Integer) As Integer Implements orderDAO.updateTableNumber
            Dim affectedRows As Integer
            Dim sqlText As String = "update orders set t_orderNotes = 'TICKET: " & newTable & "' where t_orderID = " & orderID & ""
            Dim sqlCommand As New SqlCommand
            sqlCommand.CommandText = sqlText
            sqlCommand.Connection = DBConnection
            Try
                DBConnection.Open()
                If sqlText <> "" Then
                    affectedRows = sqlCommand.ExecuteNonQuery()
                End If

            Catch ex As SqlException
                errorDAO.insertError("A30 " & ex.Message)
            Finally
                sqlCommand.Connection.Close()
            End Try
            Return affectedRows
        End Function

        ''' <summary>
        ''' Inserts one away-log row stamped with the server's current time, storing null text
        ''' fields as ''. Failures log under A1, the same code as addPayment.
        ''' </summary>
        Public Function addAwayLog(awayLogs As awayLogsDTO) As Integer Implements orderDAO.addAwayLog
            Dim affectedRows As Integer
            Dim sqlCommand As New SqlCommand
            sqlCommand.CommandText = "insert into [awayLogs] ([t_staff], [t_message], [t_table], [t_date]) values (@t_staff, @t_message, @t_table, {fn now()})"
            sqlCommand.Parameters.AddWithValue("@t_table", If(awayLogs.t_tableProperty, ""))
            sqlCommand.Parameters.AddWithValue("@t_staff", If(awayLogs.t_staffProperty, ""))
            sqlCommand.Parameters.AddWithValue("@t_message", If(awayLogs.t_messageProperty, ""))
            sqlCommand.Connection = DBConnection
            Try
                DBConnection.Open()
                affectedRows = sqlCommand.ExecuteNonQuery()
            Catch ex As SqlException
                errorDAO.insertError("A1 " & ex.Message)
            Finally
                sqlCommand.Connection.Close()
            End Try
            Return affectedRows
        End Function

        ''' <summary>
        ''' Returns the date of the oldest open order on ticket 'TICKET: ' + tableName, converted to
        ''' text in the current culture's date format. Returns '' when there is no such order.
        ''' </summary>
        Public Function getFirstOrder(tableName As String) As String Implements orderDAO.getFirstOrder
            Dim sqlText As String = "SELECT top 1 t_date FROM orders where t_show = 1 and CAST(t_orderNotes as varchar(250)) = 'TICKET: ' + @tableName and t_orderID in (Select A.t_orderID from (SELECT * FROM orders where t_show = 1) A, (Select t_orderID, t_orderTotal from orders where CAST(t_orderNotes as varchar(250)) like '%TICKET:%' and t_show = 1) C where A.t_orderID = C.t_orderID and (C.t_orderTotal - (Select isnull(sum(t_paid), 0) as totalPaid from payments where t_paymentMethod <> 'Account' and t_orderID = A.t_orderID)) > 0) order by t_orderID asc"
            Dim sqlCommand As New SqlCommand(sqlText, DBConnection)
            sqlCommand.Parameters.AddWithValue("@tableName", If(tableName, ""))
            Dim dataReader As SqlDataReader
            Dim dateToReturn As String = ""
            Try
                sqlCommand.Connection.Open()
                dataReader = sqlCommand.ExecuteReader()
                While dataReader.Read
                    dateToReturn = dataReader.Item("t_date")
                End While
            Catch ex As Exception
                errorDAO.insertError("A31 " & ex.Message)
            Finally
                sqlCommand.Connection.Close()
            End Try
            Return dateToReturn
        End Function

        ''' <summary>
        ''' Returns the away-log rows for one table that were written strictly after t_date. Both
        ''' values go in as string parameters, so the server converts the date text, which must be
        ''' in a form it can read.
        ''' </summary>
        Public Function printAwayLogs(tableNumber As String, t_date As String) As List(Of awayLogsDTO) Implements orderDAO.printAwayLogs
            Dim sqlText As String = "SELECT isnull([t_staff],'') as [t_staff],isnull([t_message],'') as [t_message],[t_date] FROM [awayLogs] where [t_table] = @tableNumber and t_date > @t_date"
            Dim sqlCommand As New SqlCommand(sqlText, DBConnection)
            sqlCommand.Parameters.AddWithValue("@tableNumber", If(tableNumber, ""))
            sqlCommand.Parameters.AddWithValue("@t_date", If(t_date, ""))
            Dim dataReader As SqlDataReader
            Dim awayLogs As New List(Of awayLogsDTO)
            Try
                sqlCommand.Connection.Open()
                dataReader = sqlCommand.ExecuteReader()
                While dataReader.Read
                    Dim currentOrderItem As New awayLogsDTO
                    currentOrderItem.t_dateProperty = dataReader.Item("t_date")
                    currentOrderItem.t_staffProperty = dataReader.Item("t_staff")
                    currentOrderItem.t_messageProperty = dataReader.Item("t_message")
                    awayLogs.Add(currentOrderItem)
                End While
            Catch ex As Exception
                errorDAO.insertError("A32 " & ex.Message)
            Finally
                sqlCommand.Connection.Close()
            End Try
            Return awayLogs
        End Function

        ''' <summary>
        ''' Applies an extra discount: it adds theDiscount to t_discount and subtracts it from the
        ''' total and the amount given. Example: discount 0, total 50 and given 50, with a discount
        ''' of 5, become 5, 45 and 45.
        ''' </summary>
        Public Function changeOrderTotal(orderID As Integer, theDiscount As Double) As Integer Implements orderDAO.changeOrderTotal
            Dim affectedRows As Integer
            Dim sqlCommand As New SqlCommand
            sqlCommand.CommandText = "update orders set t_discount = t_discount + " & theDiscount & ", t_orderTotal = t_orderTotal - " & theDiscount & ", t_given = t_given - " & theDiscount & " where t_orderID = " & orderID & ""
            sqlCommand.Connection = DBConnection
            Try
                DBConnection.Open()
                affectedRows = sqlCommand.ExecuteNonQuery()
            Catch ex As SqlException
                errorDAO.insertError("A33 " & ex.Message)
            Finally
                sqlCommand.Connection.Close()
            End Try
            Return affectedRows
        End Function

        ''' <summary>
        ''' Queues one item for a kitchen display by inserting its order ID, monitor number, text
        ''' and quantity into orderItemsDisplay. Returns 1, or 0 after a SqlException logged under
        ''' A33, the code changeOrderTotal also uses.
        ''' </summary>
        Public Function addToKitchenMonitor(t_orderID As Integer, t_monitor As Integer, t_text As String, t_qty As Integer) As Integer Implements orderDAO.addToKitchenMonitor
            Dim affectedRows As Integer
            Dim sqlCommand As New SqlCommand
            sqlCommand.CommandText = "insert into [orderItemsDisplay] (t_orderID, t_monitor, t_item, t_qty) values (" & t_orderID & ", " & t_monitor & ", @t_item, " & t_qty & ")"
            sqlCommand.Parameters.AddWithValue("@t_item", If(t_text, ""))
            sqlCommand.Connection = DBConnection
            Try
                DBConnection.Open()
                affectedRows = sqlCommand.ExecuteNonQuery()
            Catch ex As SqlException
                errorDAO.insertError("A33 " & ex.Message)
            Finally
                sqlCommand.Connection.Close()
            End Try
            Return affectedRows
        End Function

    End Class
End Namespace
