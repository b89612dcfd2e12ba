Namespace DAO.DB
Public Class dbFieldsDAOImpl
    Public Function checkRegoOrder() As Integer
        Throw New NotImplementedException()
    End Function
    Public Function checkMobileInOrders() As Integer
        Throw New NotImplementedException()
    End Function
    Public Function checkCustomerTable() As Integer
        Throw New NotImplementedException()
    End Function
    Public Function checkIfCashSaleExist() As Integer
        Throw New NotImplementedException()
    End Function
    Public Function checkOrderItemsTempExit() As Integer
        Throw New NotImplementedException()
    End Function
    Public Function checkOrderItemsTempPExit() As Integer
        Throw New NotImplementedException()
    End Function
    Public Function checkStaffIDNumbers() As Integer
        Throw New NotImplementedException()
    End Function
    Public Function checkNumberOfPeople() As Integer
        Throw New NotImplementedException()
    End Function
    Public Function checkCustomProduct() As Integer
        Throw New NotImplementedException()
    End Function
    Public Function checkAwayLogs() As Integer
        Throw New NotImplementedException()
    End Function
    Public Function checkTicketTables() As Integer
        Throw New NotImplementedException()
    End Function
    Public Function checkPaidBy() As Integer
        Throw New NotImplementedException()
    End Function
    Public Function checkOrderItemsDisplay() As Integer
        Throw New NotImplementedException()
    End Function
    Public Function checkCustomerLoyaltyID() As Integer
        Throw New NotImplementedException()
    End Function
    Public Function checkRego() As Integer
        Throw New NotImplementedException()
    End Function
    Public Function updateNullProducts() As Integer
        Throw New NotImplementedException()
    End Function
    Public Function addMobileInOrders() As Integer
        Throw New NotImplementedException()
    End Function
    Public Function createCustTableAlterOrder() As Integer
        Throw New NotImplementedException()
    End Function
    Public Function addUpdateValues() As Integer
        Throw New NotImplementedException()
    End Function
    Public Function editCustomerTable() As Integer
        Throw New NotImplementedException()
    End Function
    Public Function deleteCustomerTable() As Integer
        Throw New NotImplementedException()
    End Function
    Public Function createCustTable() As Integer
        Throw New NotImplementedException()
    End Function
    Public Function createOrderItemsTemp() As Integer
        Throw New NotImplementedException()
    End Function
    Public Function createOrderItemsTempP() As Integer
        Throw New NotImplementedException()
    End Function
    Public Function createStaffIDNumbers() As Integer
        Throw New NotImplementedException()
    End Function
    Public Function createNumberOfPeople() As Integer
        Throw New NotImplementedException()
    End Function
    Public Function createCustomProduct() As Integer
        Throw New NotImplementedException()
    End Function
    Public Function createAwayLogs() As Integer
        Throw New NotImplementedException()
    End Function
    Public Function createTicketTables() As Integer
        Throw New NotImplementedException()
    End Function
    Public Function createPaidBy() As Integer
        Throw New NotImplementedException()
    End Function
    Public Function createOrderItemsDisplay() As Integer
        Throw New NotImplementedException()
    End Function
    Public Function createCustomerLoyaltyID() As Integer
        Throw New NotImplementedException()
    End Function
    Public Function createRego() As Integer
        Throw New NotImplementedException()
    End Function
    Public Function createRegoOrder() As Integer
        Throw New NotImplementedException()
    End Function
End Class
End Namespace
