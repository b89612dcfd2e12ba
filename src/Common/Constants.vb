Namespace Common
''' <summary>
''' Settings shared by the whole program: the connection string of the database that frmNumpad
''' creates, and the state that the forms hand each other.
''' </summary>
Public Class Constants
    Public dbConnectionString As String = "Data Source=.\SQLEXPRESS;Initial Catalog=RenveLixCarWash;Integrated Security=True;"

    Public Shared optionsDTO As New DTO.renroViaForCarWash.optionsDTO
    Public Shared invoiceDTO As New DTO.renroViaForCarWash.invoiceDTO
    Public Shared isServer As Integer = 0
    Public Shared isAdmin As Integer = 0
    Public Shared isTrial As Integer = 0
    Public Shared isExpired As Integer = 0
    Public Shared restType As Integer = 0
End Class
End Namespace
