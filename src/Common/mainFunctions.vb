Namespace Common
Public Class mainFunctions
    Public Sub checkIfNumberIsDouble(ByVal sender As Object, ByVal e As KeyPressEventArgs)
        Throw New NotImplementedException()
    End Sub
    Public Sub checkIfNumberIsInteger(ByVal sender As Object, ByVal e As KeyPressEventArgs)
        Throw New NotImplementedException()
    End Sub
    Public Sub checkIfNumberIsIntegerMinus(ByVal sender As Object, ByVal e As KeyPressEventArgs)
        Throw New NotImplementedException()
    End Sub
    Public Shared Function removeSpecialCharacters(ByVal text As String) As String
        Throw New NotImplementedException()
    End Function
    Public Function returnCompleteTime(ByVal minutes As String) As String
        Throw New NotImplementedException()
    End Function
    Public Shared Function printSmallReceipt(ByVal orderID As Integer, ByVal paymentMethod As String, ByVal notes As String) As List(Of DTO.Printing.printOrderSmallDTO)
        Throw New NotImplementedException()
    End Function
End Class
End Namespace
