Imports calvaDex.DTO.Staff

Namespace DAO.Staff
    ''' <summary>The data access members of DAO.Staff, as staffDAOImpl implements them.</summary>
    Public Interface staffDAO
        ''' <summary>
        ''' addStaff and addstaffStartup take the same staffDTO; updateStaff takes it too, and
        ''' deleteStaff takes only an ID.
        ''' </summary>
        Function addStaff(ByVal thestaff As staffDTO) As Integer
        Function addstaffStartup(thestaff As staffDTO) As Integer
        Function updateStaff(ByVal thestaff As staffDTO) As Integer
        Function deleteStaff(ByVal staffID As Integer) As Integer
        Function setDefault() As Integer
        Function getStaff(ByVal searchQuery As String, ByVal searchOption As String) As List(Of staffDTO)
        Function getLastStaff() As staffDTO
        Function anyNonAdmin() As Integer
        ''' <summary>
        ''' staffLogin takes the password as an Integer, while renroViaDAO.checkPassword takes a
        ''' String.
        ''' </summary>
        Function staffLogin(ByVal t_pass As Integer) As staffDTO
        Function areTheyAllZero() As Integer
    End Interface
End Namespace
