Imports calvaDex.DTO.renroViaForCarWash
Imports Microsoft.Win32

Namespace DAO.renroViaForCarWash
    ''' <summary>The data access members of DAO.renroViaForCarWash, as renroViaDAOImpl implements them.</summary>
    Public Interface renroViaDAO
        ''' <summary>
        ''' ProductDAOImpl calls insertError with a code such as "P1 " followed by the exception
        ''' message.
        ''' </summary>
        Function getLastTill() As tillDTO
        Function insertTill(ByVal orderID As Integer, ByVal t_paymentID As Integer) As Integer
        Function getInvoiceDetails() As invoiceDTO
        Function updateInvoiceDetails(ByVal invoice As invoiceDTO) As Integer
        Function getOptions() As optionsDTO
        Function updateOptions(ByVal options As optionsDTO) As Integer
        Function getSQLDate(ByVal t_query As String) As Integer
        Function checkPassword(ByVal t_pass As String) As Integer
        Function updatePassword(ByVal t_pass As String) As Integer
        ''' <summary>
        ''' ProductDAOImpl ignores the Integer that insertError returns.
        ''' </summary>
        Function insertError(ByVal t_error As String) As Integer
        Function syncGetErrors() As List(Of String)
        Function updateErrors() As Integer
        Function getRandomKey() As Integer
        ''' <summary>
        ''' activateSoftware takes two key strings. getRandomKey returns an Integer.
        ''' </summary>
        Function activateSoftware(ByVal theKey As String, ByVal simplyKey As String) As Integer
        Function getPrinterNames() As List(Of String)
        ''' <summary>
        ''' updatePrinters is the only Sub here; every other member returns a value.
        ''' </summary>
        Sub updatePrinters(ByVal allPrinters As List(Of String))
    End Interface
End Namespace
