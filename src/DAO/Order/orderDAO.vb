Imports calvaDex.DTO.Order

Namespace DAO.Order
    ''' <summary>The data access members of DAO.Order, as orderDAOImpl implements them.</summary>
    Public Interface orderDAO
        ''' <summary>
        ''' The payments columns paidBy and cashDrawer are added by dbFieldsDAOImpl.createPaidBy,
        ''' which gives paidBy a default of 0 on payment rows made before it.
        ''' </summary>
        Function addPayment(payment As paymentDTO) As Integer
        Function getPayments(t_orderID As Integer) As List(Of paymentDTO)
        Function createOrder(order As orderDTO) As Integer
        ''' <summary>
        ''' createOrderItemsTemp takes the same List(Of orderItemsDTO) type, so one list of lines
        ''' can be handed to either member.
        ''' </summary>
        Function createOrderItems(orderItems As List(Of orderItemsDTO)) As Integer
        Function createOrderItemsTemp(orderItems As List(Of orderItemsDTO)) As Integer
        Function searchOrder(searchQuery As String, searchOption As String) As List(Of orderDTO)
        Function searchUnpaidOrders(searchQuery As String, searchOption As String) As List(Of orderDTO)
        Function searchCustomerOrders(searchQuery As String, searchOption As String, customerID As Integer, unpaidOnly As Integer) As List(Of orderDTO)
        Function getLatestOrders() As List(Of orderDTO)
        Function updateBulkStock(t_sql As String) As Integer
        Function getOrders(orderID As Integer) As orderDTO
        Function getOrderItems(orderID As Integer) As List(Of orderItemsDTO)
        Function getOrderItemsTemp(orderID As Integer) As List(Of orderItemsDTO)
        Function getMultiOrderItems(listOfInvoices As List(Of Integer)) As List(Of orderItemsDTO)
        Function syncGetOrders(orderID As Integer) As List(Of orderDTO)
        Function syncGetOrderItems(orderID As Integer) As List(Of orderItemsDTO)
        Function deleteOrder(orderID As Integer) As Integer
        Function getAllDeletedOrders() As List(Of Integer)
        Function getLastPaymentID() As Integer
        Function getPaymentMethod(orderID As Integer, includeDate As Integer) As String
        Function getTotalDiscount(fromDate As String, toDate As String) As Double
        ''' <summary>
        ''' orders.fromMobile and orders.isPrinted, added by addMobileInOrders, both default to 0,
        ''' so orders made before those columns read as 0 in both.
        ''' </summary>
        Function getUnprintedMobileOrders() As Integer
        Function searchUnprintedOrders(searchQuery As String, searchOption As String) As List(Of orderDTO)
        Function updateUnprintedOrderStatus(orderID As Integer) As Integer
        Function getOpenRestaurantOrders() As List(Of openOrders)
        Function getOpenTicketOrders() As List(Of openOrders)
        Function getOpenTicketOrdersForTable(tableName As String) As List(Of orderDTO)
        Function getCarWashTotalOrder(tableName As String) As List(Of paymentCarWashDTO)
        Function isOrderActive(orderID As Integer) As Integer
        Function getOrderTotalSummary(listOfOrders As List(Of Integer), kitchenOrBar As Integer, startingFromOrder As Integer) As Double
        Function getOrderItemsByTable(tableNumber As Integer) As List(Of orderItemsDTO)
        ''' <summary>
        ''' Five Double parameters, with an Integer among them, follow the text, so two swapped
        ''' amounts still compile; pass them strictly in the declared order.
        ''' </summary>
        Function updateItemFromOrder(orderID As Integer, t_dsca As String, t_amta As Double, t_tax As Double, t_amtaIncGst As Double, t_qty As Integer, t_oldAmount As Double, t_amtaNEW As Double) As Integer
        ''' <summary>
        ''' Unlike in updateItemFromOrder, t_amta here is a String, while t_tax and t_amtaIncGst
        ''' stay Double.
        ''' </summary>
        Function reconfigureOrderTotal(orderID As Integer, t_amta As String, t_tax As Double, t_amtaIncGst As Double) As Integer
        ''' <summary>
        ''' orders.numberOfPeople, added by createNumberOfPeople, defaults to 0 for orders made
        ''' before that column.
        ''' </summary>
        Function getNumberOfPeople(fromOrderID As Integer) As Integer
        ''' <summary>
        ''' A table is a String here and in the tableName lookups, but an Integer in
        ''' updateTableNumber and getNumberOfPeopleForTable, so callers convert between the two
        ''' forms.
        ''' </summary>
        Function updateTableNumbers(listOfOrderIDs As List(Of Integer), newTable As String) As Integer
        Function updateNumberOfPeople(orderID As Integer, newCount As Integer) As Integer
        Function getNumberOfPeopleForTable(tableID As Integer) As List(Of Integer)
        Function updateTableNumber(orderID As Integer, newTable As Integer) As Integer
        Function addAwayLog(awayLogs As awayLogsDTO) As Integer
        Function getFirstOrder(tableName As String) As String
        Function printAwayLogs(tableNumber As String, t_date As String) As List(Of awayLogsDTO)
        Function changeOrderTotal(orderID As Integer, theDiscount As Double) As Integer
        ''' <summary>
        ''' Its parameters line up with the orderItemsDisplay columns that createOrderItemsDisplay
        ''' makes: t_orderID, t_monitor, t_item (here t_text) and t_qty.
        ''' </summary>
        Function addToKitchenMonitor(t_orderID As Integer, t_monitor As Integer, t_text As String, t_qty As Integer) As Integer
    End Interface
End Namespace
