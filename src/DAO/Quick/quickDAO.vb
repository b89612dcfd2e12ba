Imports calvaDex.DTO.Product

Namespace DAO.Quick
    ''' <summary>The data access members of DAO.Quick, as quickDAOImpl implements them.</summary>
    Public Interface quickDAO
        ''' <summary>
        ''' getAllCategories returns plain strings; the category lookup of getAllProductForCategory
        ''' takes one of those strings.
        ''' </summary>
        Function getAllCategories() As List(Of String)
        Function updateCategory(ByVal category As String, ByVal ID As Integer) As Integer
        Function getAllProductForCategory(ByVal category As String) As List(Of productDTO)
        ''' <summary>
        ''' updateProduct and updateProductColor both find their target by the ID and Column pair.
        ''' </summary>
        Function updateProduct(ByVal ID As Integer, ByVal Column As Integer, ByVal productID As Integer, ByVal Product As String) As Integer
        Function updateProductColor(ByVal ID As Integer, ByVal Column As Integer, ByVal color As String) As Integer
        Function checkAnyMoreProducts(ByVal categoryID As Integer, ByVal lastID As Integer) As Integer
    End Interface
End Namespace
