Imports System.Data.Sql
Imports calvaDex.DTO.Printing

Namespace DAO.Printing
    ''' <summary>The data access members of DAO.Printing, as printDAOImpl implements them.</summary>
    Public Interface printDAO
        ''' <summary>
        ''' printOrder is the only member here that takes a payment-methods string; every other
        ''' member returns its own report DTO list, and every date bound is passed as a String.
        ''' </summary>
        Function printOrder(ByVal orderID As Integer, ByVal paymentMethods As String) As List(Of printOrderDTO)
        ''' <summary>
        ''' printTillReport and printTillReportAdvanced take the same four arguments, lastID,
        ''' startingDate, fromID and paymentID, and both return a list of printTillBalanceDTO.
        ''' </summary>
        Function printTillReport(ByVal lastID As Integer, ByVal startingDate As String, ByVal fromID As Integer, ByVal paymentID As Integer) As List(Of printTillBalanceDTO)
        Function printTillReportAdvanced(ByVal lastID As Integer, ByVal startingDate As String, ByVal fromID As Integer, ByVal paymentID As Integer) As List(Of printTillBalanceDTO)
        ''' <summary>
        ''' printStockReport narrows its date range with a showAll Integer, and printSalesReport
        ''' with a t_option Integer.
        ''' </summary>
        Function printStockReport(ByVal fromDate As String, ByVal toDate As String, ByVal showAll As Integer) As List(Of printStockReportDTO)
        Function printSalesReport(ByVal fromDate As String, ByVal toDate As String, ByVal t_option As Integer) As List(Of printSalesReportDTO)
        Function printPaymentTypeReport(ByVal fromDate As String, ByVal toDate As String) As List(Of printPaymentTypeReportDTO)
    End Interface
End Namespace
