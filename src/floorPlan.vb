Imports calvaDex.DAO.Order
Imports calvaDex.DTO.Order

''' <summary>
''' The ticket map: tickets 1 to 60, the open ones (orders noted "TICKET: n" that still owe money)
''' in red with their order count and age. With selectOnly = 1 a click picks the ticket for the
''' sale (tableNumber); with doNotProcess = 1 a click only lists that ticket's open orders. Both
''' flags are cleared when the form closes; tableNumber stays 0 when nothing was picked.
''' </summary>
Public Class floorPlan
    Public doNotProcess As Integer
    Public selectOnly As Integer
    Public tableNumber As Integer

    ''' <summary>
    ''' Ticket numbers run 1 to 60, as in frmMain.getNextTicketID.
    ''' </summary>
    Private Const ticketCount As Integer = 60

    Public Sub me_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = Chr(Keys.Escape) Then
            e.Handled = True
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Runs each time the dialog is shown, so a reused instance shows the tickets as they are now.
    ''' </summary>
    Private Sub floorPlan_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        If Not Me.Visible Then
            Exit Sub
        End If
        tableNumber = 0
        dgTicketOrders.DataSource = Nothing
        If selectOnly = 1 Then
            lblTitle.Text = "Select a Ticket"
            btnCancel.Text = "Cancel"
            lblOrders.Visible = False
            dgTicketOrders.Visible = False
        Else
            lblTitle.Text = "Ticket Map"
            btnCancel.Text = "Close"
            lblOrders.Text = "Click an open ticket to see its orders."
            lblOrders.Visible = True
            dgTicketOrders.Visible = True
        End If
        populateTickets()
    End Sub

    Private Sub floorPlan_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        doNotProcess = 0
        selectOnly = 0
    End Sub

    Sub populateTickets()
        Dim orderDAO As New orderDAOImpl()
        Dim openTickets As List(Of openOrders) = orderDAO.getOpenTicketOrders()

        pnlTickets.Controls.Clear()
        For i As Integer = 1 To ticketCount
            Dim orderCount As Integer = 0
            Dim oldestMinutes As Integer = 0
            For Each openTicket As openOrders In openTickets
                If UCase(Trim(openTicket.TableNameProperty)) = "TICKET: " & i Then
                    orderCount += 1
                    oldestMinutes = Math.Max(oldestMinutes, openTicket.MinuteDifferenceProperty)
                End If
            Next

            Dim ticketButton As New Button
            ticketButton.Size = New Size(74, 50)
            ticketButton.Margin = New Padding(3)
            ticketButton.FlatStyle = FlatStyle.Flat
            ticketButton.ForeColor = Color.White
            ticketButton.Font = New Font("Segoe UI", 8.25!)
            ticketButton.Tag = i
            ticketButton.Name = "btnTicket_" & i
            If orderCount > 0 Then
                ticketButton.BackColor = Color.FromArgb(243, 73, 74)
                ticketButton.Text = i & vbCrLf & orderCount & If(orderCount = 1, " order", " orders") & vbCrLf & oldestMinutes & " min"
            Else
                ticketButton.BackColor = Color.Gray
                ticketButton.Text = CStr(i)
            End If
            AddHandler ticketButton.Click, AddressOf ticketButton_Click
            pnlTickets.Controls.Add(ticketButton)
        Next
    End Sub

    Private Sub ticketButton_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim ticket As Integer = CType(sender, Button).Tag
        If selectOnly = 1 Then
            tableNumber = ticket
            Me.Close()
        Else
            Dim orderDAO As New orderDAOImpl()
            Dim ticketOrders As List(Of orderDTO) = orderDAO.getOpenTicketOrdersForTable("TICKET: " & ticket)
            dgTicketOrders.DataSource = ticketOrders
            If ticketOrders.Count > 0 Then
                lblOrders.Text = "Ticket " & ticket & ": " & ticketOrders.Count & " open order(s)."
            Else
                lblOrders.Text = "Ticket " & ticket & " is free."
            End If
        End If
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        tableNumber = 0
        Me.Close()
    End Sub
End Class
