Imports calvaDex.DTO.Customer

Namespace DAO.Customer
    ''' <summary>The data access members of DAO.Customer, as CustomerDAOImpl implements them.</summary>
    Public Interface customerDAO
        Function addCustomer(ByVal theCustomer As customerDTO) As Integer
        Function updateCustomer(ByVal theCustomer As DTO.Customer.customerDTO) As Integer
        Function deleteCustomer(ByVal CustomerID As Integer) As Integer
        ''' <summary>
        ''' Takes the search text and option together with nextID and nextDirection in one call, and
        ''' returns a list, so a search can yield any number of customers, including none.
        ''' </summary>
        Function getCustomer(ByVal searchQuery As String, ByVal searchOption As String, ByVal nextID As Integer, ByVal nextDirection As Integer) As List(Of customerDTO)
        Function getLastCustomer() As customerDTO
        Function getCustomerByLoyaltyCardNo(ByVal loyaltyCardNo As String) As List(Of customerDTO)
        ''' <summary>
        ''' Answers with a single Double for each customer ID rather than a list.
        ''' </summary>
        Function getCustomerDiscount(ByVal customerID As Integer) As Double
    End Interface
End Namespace
