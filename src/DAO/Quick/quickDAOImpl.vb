' Reads and writes the data behind a grid of quick-select product buttons: category names and
' products come from the products table, and chosen values are stored in quickCategories and
' quickProducts. In quickProducts, each row holds several numbered button slots, and the Column or
' categoryID argument picks which set of suffixed columns is used. Every method opens the
' instance's single connection, runs one command and closes it in Finally. Failures are written to
' the errors table through renroViaDAOImpl.insertError, and the method then returns whatever it
' had built so far: an empty or partial list, or 0.
Imports calvaDex.Common
Imports calvaDex.DAO.renroViaForCarWash
Imports calvaDex.DTO.Product
Imports System.Data.SqlClient

Namespace DAO.Quick
Public Class quickDAOImpl
    Implements quickDAO

    ''' <summary>
    ''' One connection per instance, opened and closed inside each call, so calls on the same
    ''' instance must not overlap.
    ''' </summary>
    Private DBConnection As SqlConnection

    ''' <summary>
    ''' Used for logging by the update methods; the read methods create their own local logger
    ''' instead.
    ''' </summary>
    Public errorDAO As New renroViaDAOImpl()

    Public Sub New()
        Dim x As Constants = New Constants()
        DBConnection = New SqlConnection(x.dbConnectionString)
    End Sub


    ''' <summary>
    ''' Returns the distinct non-empty categories of visible products in ascending order; an error
    ''' mid-read leaves the categories read so far in the list.
    ''' </summary>
    Public Function getAllCategories() As List(Of String) Implements quickDAO.getAllCategories
        Dim t_query As String = "Select distinct t_category from products where t_show = 1 and t_category <> '' group by t_category order by t_category asc"
        Dim DBCommand As SqlCommand = New SqlCommand(t_query, DBConnection)
        Dim DBDataReader As SqlDataReader
        Dim categories As List(Of String) = New List(Of String)

        Try
            DBCommand.Connection.Open()
            DBDataReader = DBCommand.ExecuteReader()
            While DBDataReader.Read()
                categories.Add(DBDataReader("t_category"))
            End While
        Catch np As Exception
            Dim errorDAO As New renroViaDAOImpl()
            errorDAO.insertError("XXX1 " + np.Message)
        Finally
            DBCommand.Connection.Close()
        End Try

        Return categories
    End Function

    ''' <summary>
    ''' Returns the affected row count: 1 when the ID exists, and 0 for a missing ID or a
    ''' SqlException; other exception types are not caught here.
    ''' </summary>
    Public Function updateCategory(ByVal category As String, ByVal ID As Integer) As Integer Implements quickDAO.updateCategory
        Dim anyChange As Integer
        Dim DBCommand As SqlCommand = New SqlCommand()
        DBCommand.CommandText = "update quickCategories set t_show = 1, category = @category where ID = " & ID & ""
        DBCommand.Parameters.AddWithValue("@category", If(category, ""))
        DBCommand.Connection = DBConnection

        Try
            DBConnection.Open()
            anyChange = DBCommand.ExecuteNonQuery()
        Catch np As SqlException

            errorDAO.insertError("XXX2 " + np.Message)

        Finally
            DBCommand.Connection.Close()
        End Try

        Return anyChange
    End Function

    ''' <summary>
    ''' A null category is sent as an empty string, so it matches visible products whose category is
    ''' empty.
    ''' </summary>
    Public Function getAllProductForCategory(ByVal category As String) As List(Of productDTO) Implements quickDAO.getAllProductForCategory
        Dim t_query As String = "Select t_productID, t_product from products where t_category = @category and t_show = 1 order by t_product ASC"
        Dim DBCommand As SqlCommand = New SqlCommand(t_query, DBConnection)
        DBCommand.Parameters.AddWithValue("@category", If(category, ""))
        Dim DBDataReader As SqlDataReader
        Dim products As List(Of productDTO) = New List(Of productDTO)

        Try
            DBCommand.Connection.Open()
            DBDataReader = DBCommand.ExecuteReader()
            While DBDataReader.Read()
                Dim thisProduct As New productDTO
                thisProduct.t_productProperty = DBDataReader("t_product")
                thisProduct.t_productIDProperty = DBDataReader("t_productID")
                products.Add(thisProduct)
            End While
        Catch np As Exception
            Dim errorDAO As New renroViaDAOImpl()
            errorDAO.insertError("XXX3 " + np.Message)
        Finally
            DBCommand.Connection.Close()
        End Try

        Return products
    End Function

    ''' <summary>
    ''' Column picks the slot suffix, so Column=3 writes productID_3, description_3, color_3='gray'
    ''' and t_show_3=1 on row ID; every call resets that slot's colour to gray.
    ''' </summary>
    Public Function updateProduct(ByVal ID As Integer, ByVal Column As Integer, ByVal productID As Integer, ByVal Product As String) As Integer Implements quickDAO.updateProduct
        Dim anyChange As Integer
        Dim DBCommand As SqlCommand = New SqlCommand()
        DBCommand.CommandText = "update quickProducts set productID_" & Column & " = " & productID & ", description_" & Column & " = @product, color_" & Column & " = 'gray', t_show_" & Column & " = 1 where ID = " & ID & ""
        DBCommand.Parameters.AddWithValue("@product", If(Product, ""))
        DBCommand.Connection = DBConnection

        Try
            DBConnection.Open()
            anyChange = DBCommand.ExecuteNonQuery()
        Catch np As SqlException

            errorDAO.insertError("XXX4 " + np.Message)

        Finally
            DBCommand.Connection.Close()
        End Try

        Return anyChange
    End Function

    Public Function updateProductColor(ByVal ID As Integer, ByVal Column As Integer, ByVal color As String) As Integer Implements quickDAO.updateProductColor
        Dim anyChange As Integer
        Dim DBCommand As SqlCommand = New SqlCommand()
        ' The colour of one button slot, written after updateProduct (which resets it to 'gray').
        DBCommand.CommandText = "update quickProducts set color_" & Column & " = @color where ID = " & ID & ""
        ' A null colour falls back to gray, the same value updateProduct writes.
        DBCommand.Parameters.AddWithValue("@color", If(color, "gray"))
        DBCommand.Connection = DBConnection

        Try
            DBConnection.Open()
            anyChange = DBCommand.ExecuteNonQuery()
        Catch np As SqlException

            errorDAO.insertError("XXX6 " + np.Message)

        Finally
            DBCommand.Connection.Close()
        End Try

        Return anyChange
    End Function

    ''' <summary>
    ''' Counts shown, non-empty slots after lastID in the slot named by categoryID; for example,
    ''' categoryID=2 and lastID=10 count rows with ID &gt; 10, description_2 &lt;&gt; '' and
    ''' t_show_2 = 1.
    ''' </summary>
    Public Function checkAnyMoreProducts(ByVal categoryID As Integer, ByVal lastID As Integer) As Integer Implements quickDAO.checkAnyMoreProducts
        Dim t_query As String = "SELECT count(*) as totalCount FROM [dbo].[quickProducts] where ID > " & lastID & " and description_" & categoryID & " <> '' and t_show_" & categoryID & " = 1"

        Dim DBCommand As SqlCommand = New SqlCommand(t_query, DBConnection)
        Dim DBDataReader As SqlDataReader
        Dim totalCount As Integer = 0

        Try
            DBCommand.Connection.Open()
            DBDataReader = DBCommand.ExecuteReader()

            While DBDataReader.Read()
                ' count(*) returns exactly one row, so the loop runs once; on error the result
                ' stays 0.
                totalCount = DBDataReader("totalCount")
            End While
        Catch np As Exception
            Dim errorDAO As New renroViaDAOImpl()
            errorDAO.insertError("XXX5 " + np.Message)
        Finally
            DBCommand.Connection.Close()
        End Try

        Return totalCount
    End Function
End Class
End Namespace
