Imports calvaDex.DTO.Product

Namespace DAO.Product
Public Class ProductDAOImpl
    Public Function getProduct(ByVal searchQuery As String, ByVal searchOption As String, ByVal nextID As Integer, ByVal nextDirection As Integer) As List(Of productDTO)
        Throw New NotImplementedException()
    End Function
    Public Function getProductCost(ByVal productID As String) As Double
        Throw New NotImplementedException()
    End Function
    Public Function getProductPrice(ByVal productID As String) As Double
        Throw New NotImplementedException()
    End Function
    Public Function checkBarcode(ByVal barcode As String) As Integer
        Throw New NotImplementedException()
    End Function
    Public Function getQuickCategories(ByVal page As Integer) As List(Of quickCategoriesDTO)
        Throw New NotImplementedException()
    End Function
    Public Function getQuickProducts(ByVal page As Integer, ByVal categoryID As Integer) As List(Of quickProductsDTO)
        Throw New NotImplementedException()
    End Function
    Public Function getProductByQuick(ByVal categoryID As Integer, ByVal position As Integer) As Integer
        Throw New NotImplementedException()
    End Function
    Public Function isProductDistinct(ByVal product As String, ByVal category As String) As Integer
        Throw New NotImplementedException()
    End Function
    Public Function getProductCount() As Integer
        Throw New NotImplementedException()
    End Function
    Public Function deleteProduct(ByVal productID As Integer) As Integer
        Throw New NotImplementedException()
    End Function
    Public Function getAllCategories() As List(Of String)
        Throw New NotImplementedException()
    End Function
    Public Function addProduct(ByVal theProduct As productDTO) As Integer
        Throw New NotImplementedException()
    End Function
    Public Function updateProduct(ByVal theProduct As productDTO) As Integer
        Throw New NotImplementedException()
    End Function
    Public Function updateAllProductPictures(ByVal product As String, ByVal picture As String) As Integer
        Throw New NotImplementedException()
    End Function
    Public Function getLastProduct() As productDTO
        Throw New NotImplementedException()
    End Function
    Public Function updateQuickCategory(ByVal category As quickCategoriesDTO, ByVal ID As Integer) As Integer
        Throw New NotImplementedException()
    End Function
End Class
End Namespace
