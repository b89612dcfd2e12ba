Imports calvaDex.Common
Imports calvaDex.DAO.renroViaForCarWash
Imports calvaDex.DTO.Product
Imports System.Data.SqlClient

Namespace DAO.Product
''' <summary>
''' Reads and writes products and the quick-pick tables (quickCategories, quickProducts). Each call
''' opens the shared connection and closes it in Finally. A failure is logged with its code, and
''' the method then returns an empty list, an empty DTO or 0.
''' </summary>
Public Class ProductDAOImpl

    ''' <summary>
    ''' One connection per instance, shared by every method. Each call opens it and closes it in
    ''' Finally, so one call must end before the next starts on the same instance, because Open on
    ''' an already open SqlConnection throws.
    ''' </summary>
    Private DBConnection As SqlConnection

    ''' <summary>
    ''' Every failure is passed here as a code from P1 to P15 plus the exception message; the code
    ''' tells which method failed. The value insertError returns is not used.
    ''' </summary>
    Public errorDAO As New renroViaDAOImpl()

    ''' <summary>
    ''' Every column of products, with NULLs read as '' or 0.
    ''' </summary>
    Private Const productColumns As String = "t_productID, isnull(t_product, '') as t_product, isnull(t_barcode, '') as t_barcode, isnull(t_line1, '') as t_line1, isnull(t_line2, '') as t_line2, isnull(t_category, '') as t_category, isnull(t_location, '') as t_location, isnull(t_stock, 0) as t_stock, isnull(t_notify, 0) as t_notify, isnull(t_Tax_c, 0) as t_Tax_c, isnull(t_ExTax_c, 0) as t_ExTax_c, isnull(t_IncTax_c, 0) as t_IncTax_c, isnull(t_Tax_s, 0) as t_Tax_s, isnull(t_ExTax_s, 0) as t_ExTax_s, isnull(t_IncTax_s, 0) as t_IncTax_s, isnull(t_picture, '') as t_picture, isnull(t_ignoreStock, 0) as t_ignoreStock, isnull(t_show, 1) as t_show"

    ''' <summary>
    ''' The connection is only built here, from Constants.dbConnectionString; no method opens it
    ''' until it runs a query.
    ''' </summary>
    Public Sub New()
        Dim x As Constants = New Constants()
        DBConnection = New SqlConnection(x.dbConnectionString)
    End Sub

    ''' <summary>
    ''' searchOption "Product ID": the product with that ID. "Product Description Exact": every
    ''' product with exactly that description (its variants), in ID order. "Product Description":
    ''' descriptions containing the text. "Barcode": that barcode. "" navigates from nextID:
    ''' nextDirection 1 first, 2 previous, 3 next, 4 last. Only shown products (t_show = 1).
    ''' </summary>
    Public Function getProduct(ByVal searchQuery As String, ByVal searchOption As String, ByVal nextID As Integer, ByVal nextDirection As Integer) As List(Of productDTO)
        ' Every branch of the Select Case sets this, including Case Else.
        Dim t_query As String
        Dim DBCommand As SqlCommand = New SqlCommand()
        Select Case searchOption
            Case "Product ID"
                t_query = "Select " & productColumns & " from products where t_show = 1 and t_productID = @productID"
                ' Val reads the leading number and CInt rounds it to the nearest even on a tie:
                ' "12abc" gives 12, "3.7" gives 4, "2.5" gives 2, and "abc" gives 0.
                DBCommand.Parameters.AddWithValue("@productID", CInt(Val(searchQuery)))
            Case "Product Description Exact"
                t_query = "Select " & productColumns & " from products where t_show = 1 and t_product = @search order by t_productID asc"
                ' Nothing becomes "", so the exact search then finds only shown products stored
                ' with an empty description; a NULL description is never matched by =.
                DBCommand.Parameters.AddWithValue("@search", If(searchQuery, ""))
            Case "Product Description"
                ' Wrapped in % on both sides, an empty search matches every shown product, and a %
                ' or _ typed into the search acts as a LIKE wildcard.
                t_query = "Select " & productColumns & " from products where t_show = 1 and t_product like '%' + @search + '%' order by t_product asc, t_productID asc"
                DBCommand.Parameters.AddWithValue("@search", If(searchQuery, ""))
            Case "Barcode"
                t_query = "Select " & productColumns & " from products where t_show = 1 and t_barcode = @search order by t_productID asc"
                DBCommand.Parameters.AddWithValue("@search", If(searchQuery, ""))
            ' Reached by "" and by any option text not listed above.
            Case Else
                If nextDirection = 1 Then
                    ' Direction 1 ignores nextID.
                    t_query = "Select top 1 " & productColumns & " from products where t_show = 1 order by t_productID asc"
                ElseIf nextDirection = 2 Then
                    ' The highest shown ID below nextID. With shown IDs 3, 5 and 9, nextID 9 gives
                    ' 5, and nextID 3 gives no row, so the list comes back empty.
                    t_query = "Select top 1 " & productColumns & " from products where t_show = 1 and t_productID < @nextID order by t_productID desc"
                ElseIf nextDirection = 3 Then
                    ' The lowest shown ID above nextID. With shown IDs 3, 5 and 9, nextID 5 gives
                    ' 9, and nextID 9 gives an empty list.
                    t_query = "Select top 1 " & productColumns & " from products where t_show = 1 and t_productID > @nextID order by t_productID asc"
                Else
                    ' Any direction other than 1 to 3 lands here, so both 0 and 4 return the last
                    ' product.
                    t_query = "Select top 1 " & productColumns & " from products where t_show = 1 order by t_productID desc"
                End If
                ' Added for every direction, although the first and last queries never reference
                ' @nextID.
                DBCommand.Parameters.AddWithValue("@nextID", nextID)
        End Select
        DBCommand.CommandText = t_query
        DBCommand.Connection = DBConnection
        Dim DBDataReader As SqlDataReader
        Dim products As List(Of productDTO) = New List(Of productDTO)

        ' Rows read before a failure stay in the returned list, so after an error the caller can
        ' receive a partial list.
        Try
            DBCommand.Connection.Open()
            DBDataReader = DBCommand.ExecuteReader()
            While DBDataReader.Read()
                ' readProduct reads by column name, so it relies on the aliases in productColumns.
                products.Add(readProduct(DBDataReader))
            End While
        Catch np As Exception
            errorDAO.insertError("P1 " + np.Message)
        Finally
            ' Runs on success and on failure. Closing the connection also ends the open reader.
            DBCommand.Connection.Close()
        End Try

        Return products
    End Function

    ''' <summary>
    ''' The isnull wrappers in productColumns mean no column but t_productID can come back as
    ''' DBNull, which is why these plain assignments do not fail on missing values.
    ''' </summary>
    Private Function readProduct(ByVal DBDataReader As SqlDataReader) As productDTO
        Dim thisProduct As New productDTO
        thisProduct.t_productIDProperty = DBDataReader("t_productID")
        thisProduct.t_productProperty = DBDataReader("t_product")
        thisProduct.t_barcodeProperty = DBDataReader("t_barcode")
        thisProduct.t_line1Property = DBDataReader("t_line1")
        thisProduct.t_line2Property = DBDataReader("t_line2")
        thisProduct.t_categoryProperty = DBDataReader("t_category")
        thisProduct.t_locationProperty = DBDataReader("t_location")
        thisProduct.t_stockProperty = DBDataReader("t_stock")
        thisProduct.t_notifyProperty = DBDataReader("t_notify")
        thisProduct.t_Tax_cProperty = DBDataReader("t_Tax_c")
        thisProduct.t_ExTax_cProperty = DBDataReader("t_ExTax_c")
        thisProduct.t_IncTax_cProperty = DBDataReader("t_IncTax_c")
        thisProduct.t_Tax_sProperty = DBDataReader("t_Tax_s")
        thisProduct.t_ExTax_sProperty = DBDataReader("t_ExTax_s")
        thisProduct.t_IncTax_sProperty = DBDataReader("t_IncTax_s")
        thisProduct.t_pictureProperty = DBDataReader("t_picture")
        thisProduct.t_ignoreStockProperty = DBDataReader("t_ignoreStock")
        thisProduct.t_showProperty = DBDataReader("t_show")
        ' Formats the price with the current culture's currency format; under en-US, 12.5 becomes
        ' "$12.50".
        thisProduct.SellingPriceStringProperty = String.Format("{0:C}", thisProduct.t_IncTax_sProperty)
        Return thisProduct
    End Function

    ''' <summary>
    ''' Unit cost ex tax (t_ExTax_c), or 0 for an unknown product.
    ''' </summary>
    Public Function getProductCost(ByVal productID As String) As Double
        ' This reads hidden products as well, because getOneNumber's queries carry no t_show
        ' filter.
        Return getOneNumber("Select isnull(t_ExTax_c, 0) as theValue from products where t_productID = @productID", productID, "P2 ")
    End Function

    ''' <summary>
    ''' List selling price inc tax (t_IncTax_s), or 0 for an unknown product.
    ''' </summary>
    Public Function getProductPrice(ByVal productID As String) As Double
        Return getOneNumber("Select isnull(t_IncTax_s, 0) as theValue from products where t_productID = @productID", productID, "P3 ")
    End Function

    ''' <summary>
    ''' Returns 0 for an unknown ID, for a stored 0 and for a failure alike, so the caller cannot
    ''' tell these apart. When several rows come back, the last one read wins.
    ''' </summary>
    Private Function getOneNumber(ByVal t_query As String, ByVal productID As String, ByVal errorCode As String) As Double
        Dim DBCommand As SqlCommand = New SqlCommand(t_query, DBConnection)
        ' The string ID is parsed with the same Val and CInt rounding as the "Product ID" search
        ' in getProduct.
        DBCommand.Parameters.AddWithValue("@productID", CInt(Val(productID)))
        Dim DBDataReader As SqlDataReader
        Dim theValue As Double = 0

        Try
            DBCommand.Connection.Open()
            DBDataReader = DBCommand.ExecuteReader()
            While DBDataReader.Read()
                ' The stored value is converted to Double when it is assigned.
                theValue = DBDataReader("theValue")
            End While
        Catch np As Exception
            errorDAO.insertError(errorCode + np.Message)
        Finally
            DBCommand.Connection.Close()
        End Try

        Return theValue
    End Function

    ''' <summary>
    ''' How many shown products carry this barcode; 0 means it is free.
    ''' </summary>
    Public Function checkBarcode(ByVal barcode As String) As Integer
        ' Counts only shown products, so a barcode held only by a hidden product counts as free.
        ' An empty barcode counts products stored with '', but not those with NULL.
        Dim DBCommand As SqlCommand = New SqlCommand("Select count(*) as totalCount from products where t_show = 1 and t_barcode = @barcode", DBConnection)
        DBCommand.Parameters.AddWithValue("@barcode", If(barcode, ""))
        Return getCount(DBCommand, "P4 ")
    End Function

    ''' <summary>
    ''' Shared by every count query. The command must already carry DBConnection. A failure returns
    ''' 0, the same as "none found".
    ''' </summary>
    Private Function getCount(ByVal DBCommand As SqlCommand, ByVal errorCode As String) As Integer
        Dim DBDataReader As SqlDataReader
        Dim totalCount As Integer = 0

        Try
            DBCommand.Connection.Open()
            DBDataReader = DBCommand.ExecuteReader()
            While DBDataReader.Read()
                totalCount = DBDataReader("totalCount")
            End While
        Catch np As Exception
            errorDAO.insertError(errorCode + np.Message)
        Finally
            DBCommand.Connection.Close()
        End Try

        Return totalCount
    End Function

    ''' <summary>
    ''' The six categories of one category page: page 1 holds IDs 1-6, page 2 IDs 7-12, and so on.
    ''' </summary>
    Public Function getQuickCategories(ByVal page As Integer) As List(Of quickCategoriesDTO)
        ' BETWEEN includes both ends. Missing IDs in the range just give fewer than six rows.
        Dim t_query As String = "Select ID, isnull(category, '') as category, isnull(t_show, 0) as t_show from quickCategories where ID between @fromID and @toID order by ID asc"
        Dim DBCommand As SqlCommand = New SqlCommand(t_query, DBConnection)
        ' Page 3 gives IDs 13 to 18. Page 0 gives -5 to 0, which is likely to match no row.
        DBCommand.Parameters.AddWithValue("@fromID", (page - 1) * 6 + 1)
        DBCommand.Parameters.AddWithValue("@toID", page * 6)
        Dim DBDataReader As SqlDataReader
        Dim categories As List(Of quickCategoriesDTO) = New List(Of quickCategoriesDTO)

        Try
            DBCommand.Connection.Open()
            DBDataReader = DBCommand.ExecuteReader()
            While DBDataReader.Read()
                Dim thisCategory As New quickCategoriesDTO
                thisCategory.IDProperty = DBDataReader("ID")
                thisCategory.categoryProperty = DBDataReader("category")
                thisCategory.t_showProperty = DBDataReader("t_show")
                categories.Add(thisCategory)
            End While
        Catch np As Exception
            errorDAO.insertError("P5 " + np.Message)
        Finally
            DBCommand.Connection.Close()
        End Try

        Return categories
    End Function

    ''' <summary>
    ''' The 35 slots of one product page for a category: page 1 holds positions 1-35, page 2
    ''' 36-70, and so on. A category's slots are the columns numbered with its ID (productID_3,
    ''' description_3, color_3, t_show_3); the picture is the linked product's. categoryID is an
    ''' Integer, so only digits reach the SQL text.
    ''' </summary>
    Public Function getQuickProducts(ByVal page As Integer, ByVal categoryID As Integer) As List(Of quickProductsDTO)
        ' The column names are built from categoryID. A category with no matching columns makes
        ' the query fail, which is logged as P6 and returns an empty list. The left join keeps
        ' slots whose product is missing, and those get picture ''.
        Dim t_query As String = "Select Q.ID, isnull(Q.productID_" & categoryID & ", 0) as productID, isnull(Q.description_" & categoryID & ", '') as description, isnull(Q.color_" & categoryID & ", 'gray') as color, isnull(Q.t_show_" & categoryID & ", 0) as t_show, isnull(P.t_picture, '') as picture from quickProducts Q left join products P on P.t_productID = Q.productID_" & categoryID & " where Q.ID between @fromID and @toID order by Q.ID asc"
        Dim DBCommand As SqlCommand = New SqlCommand(t_query, DBConnection)
        ' Page 2 gives positions 36 to 70.
        DBCommand.Parameters.AddWithValue("@fromID", (page - 1) * 35 + 1)
        DBCommand.Parameters.AddWithValue("@toID", page * 35)
        Dim DBDataReader As SqlDataReader
        Dim products As List(Of quickProductsDTO) = New List(Of quickProductsDTO)

        Try
            DBCommand.Connection.Open()
            DBDataReader = DBCommand.ExecuteReader()
            While DBDataReader.Read()
                Dim thisProduct As New quickProductsDTO
                thisProduct.IDProperty = DBDataReader("ID")
                thisProduct.productIDProperty = DBDataReader("productID")
                thisProduct.descriptionProperty = DBDataReader("description")
                thisProduct.colorProperty = DBDataReader("color")
                thisProduct.t_showProperty = DBDataReader("t_show")
                thisProduct.pictureProperty = DBDataReader("picture")
                products.Add(thisProduct)
            End While
        Catch np As Exception
            errorDAO.insertError("P6 " + np.Message)
        Finally
            DBCommand.Connection.Close()
        End Try

        Return products
    End Function

    ''' <summary>
    ''' The product ID on a category's slot (position 1-140), or 0 when the slot is empty.
    ''' </summary>
    Public Function getProductByQuick(ByVal categoryID As Integer, ByVal position As Integer) As Integer
        ' The same column naming as getQuickProducts. position is the quickProducts row ID, and an
        ' unknown position also returns 0.
        Dim t_query As String = "Select isnull(productID_" & categoryID & ", 0) as productID from quickProducts where ID = @position"
        Dim DBCommand As SqlCommand = New SqlCommand(t_query, DBConnection)
        DBCommand.Parameters.AddWithValue("@position", position)
        Dim DBDataReader As SqlDataReader
        Dim productID As Integer = 0

        Try
            DBCommand.Connection.Open()
            DBDataReader = DBCommand.ExecuteReader()
            While DBDataReader.Read()
                productID = DBDataReader("productID")
            End While
        Catch np As Exception
            errorDAO.insertError("P7 " + np.Message)
        Finally
            DBCommand.Connection.Close()
        End Try

        Return productID
    End Function

    ''' <summary>
    ''' How many shown products share this description and category. More than 1 means the product
    ''' has variants (e.g. Sedan, Wagon, 4WD).
    ''' </summary>
    Public Function isProductDistinct(ByVal product As String, ByVal category As String) As Integer
        ' Here a NULL category is read as '' before comparing, so it matches an empty category
        ' argument, unlike the barcode match in checkBarcode.
        Dim DBCommand As SqlCommand = New SqlCommand("Select count(*) as totalCount from products where t_show = 1 and t_product = @product and isnull(t_category, '') = @category", DBConnection)
        DBCommand.Parameters.AddWithValue("@product", If(product, ""))
        DBCommand.Parameters.AddWithValue("@category", If(category, ""))
        Return getCount(DBCommand, "P8 ")
    End Function

    ''' <summary>
    ''' How many products are shown (not deleted).
    ''' </summary>
    Public Function getProductCount() As Integer
        ' Hidden products are not counted.
        Return getCount(New SqlCommand("Select count(*) as totalCount from products where t_show = 1", DBConnection), "P9 ")
    End Function

    ''' <summary>
    ''' Hides the product (t_show = 0); its rows stay for the orders that sold it.
    ''' </summary>
    Public Function deleteProduct(ByVal productID As Integer) As Integer
        ' There is no t_show filter, so hiding an already hidden product still returns 1.
        Dim DBCommand As SqlCommand = New SqlCommand("update products set t_show = 0 where t_productID = @productID", DBConnection)
        DBCommand.Parameters.AddWithValue("@productID", productID)
        Return executeUpdate(DBCommand, "P10 ")
    End Function

    ''' <summary>
    ''' Returns the rows affected, or 0 when the statement fails. Only SqlException is caught and
    ''' logged, so any other exception reaches the caller after Finally closes the connection.
    ''' </summary>
    Private Function executeUpdate(ByVal DBCommand As SqlCommand, ByVal errorCode As String) As Integer
        Dim anyChange As Integer
        Try
            DBConnection.Open()
            anyChange = DBCommand.ExecuteNonQuery()
        Catch np As SqlException
            errorDAO.insertError(errorCode + np.Message)
        Finally
            DBCommand.Connection.Close()
        End Try
        Return anyChange
    End Function

    ''' <summary>
    ''' SQL does the de-duplicating and sorting. NULL categories drop out too, because NULL &lt;&gt;
    ''' '' is never true.
    ''' </summary>
    Public Function getAllCategories() As List(Of String)
        ' Only shown products with a non-empty category are listed.
        Dim t_query As String = "Select distinct t_category from products where t_show = 1 and t_category <> '' order by t_category asc"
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
            errorDAO.insertError("P11 " + np.Message)
        Finally
            DBCommand.Connection.Close()
        End Try

        Return categories
    End Function

    ''' <summary>
    ''' Shared by addProduct and updateProduct so that the parameter names match both statements.
    ''' Nothing strings become ""; numeric fields are passed as they stand. t_productID and t_show
    ''' are not set here.
    ''' </summary>
    Private Sub addProductParameters(ByVal DBCommand As SqlCommand, ByVal theProduct As productDTO)
        DBCommand.Parameters.AddWithValue("@t_product", If(theProduct.t_productProperty, ""))
        DBCommand.Parameters.AddWithValue("@t_barcode", If(theProduct.t_barcodeProperty, ""))
        DBCommand.Parameters.AddWithValue("@t_line1", If(theProduct.t_line1Property, ""))
        DBCommand.Parameters.AddWithValue("@t_line2", If(theProduct.t_line2Property, ""))
        DBCommand.Parameters.AddWithValue("@t_category", If(theProduct.t_categoryProperty, ""))
        DBCommand.Parameters.AddWithValue("@t_location", If(theProduct.t_locationProperty, ""))
        DBCommand.Parameters.AddWithValue("@t_stock", theProduct.t_stockProperty)
        DBCommand.Parameters.AddWithValue("@t_notify", theProduct.t_notifyProperty)
        DBCommand.Parameters.AddWithValue("@t_Tax_c", theProduct.t_Tax_cProperty)
        DBCommand.Parameters.AddWithValue("@t_ExTax_c", theProduct.t_ExTax_cProperty)
        DBCommand.Parameters.AddWithValue("@t_IncTax_c", theProduct.t_IncTax_cProperty)
        DBCommand.Parameters.AddWithValue("@t_Tax_s", theProduct.t_Tax_sProperty)
        DBCommand.Parameters.AddWithValue("@t_ExTax_s", theProduct.t_ExTax_sProperty)
        DBCommand.Parameters.AddWithValue("@t_IncTax_s", theProduct.t_IncTax_sProperty)
        DBCommand.Parameters.AddWithValue("@t_picture", If(theProduct.t_pictureProperty, ""))
        DBCommand.Parameters.AddWithValue("@t_ignoreStock", theProduct.t_ignoreStockProperty)
    End Sub

    ''' <summary>
    ''' Inserts a shown product; returns 1 when it was added.
    ''' </summary>
    Public Function addProduct(ByVal theProduct As productDTO) As Integer
        ' The server stamps t_date through the ODBC escape {fn now()}, and t_show is always
        ' written as 1. The DTO's ID and t_show are ignored. Returns 0 when the insert fails.
        Dim DBCommand As SqlCommand = New SqlCommand("insert into products (t_product, t_barcode, t_line1, t_line2, t_category, t_location, t_stock, t_notify, t_Tax_c, t_ExTax_c, t_IncTax_c, t_Tax_s, t_ExTax_s, t_IncTax_s, t_picture, t_ignoreStock, t_date, t_show) values (@t_product, @t_barcode, @t_line1, @t_line2, @t_category, @t_location, @t_stock, @t_notify, @t_Tax_c, @t_ExTax_c, @t_IncTax_c, @t_Tax_s, @t_ExTax_s, @t_IncTax_s, @t_picture, @t_ignoreStock, {fn now()}, 1)", DBConnection)
        addProductParameters(DBCommand, theProduct)
        Return executeUpdate(DBCommand, "P12 ")
    End Function

    ''' <summary>
    ''' Writes every field of the product with t_productIDProperty; returns 1 when it was found.
    ''' </summary>
    Public Function updateProduct(ByVal theProduct As productDTO) As Integer
        ' t_show and t_date are not written, so updating a hidden product leaves it hidden and
        ' keeps its original date.
        Dim DBCommand As SqlCommand = New SqlCommand("update products set t_product = @t_product, t_barcode = @t_barcode, t_line1 = @t_line1, t_line2 = @t_line2, t_category = @t_category, t_location = @t_location, t_stock = @t_stock, t_notify = @t_notify, t_Tax_c = @t_Tax_c, t_ExTax_c = @t_ExTax_c, t_IncTax_c = @t_IncTax_c, t_Tax_s = @t_Tax_s, t_ExTax_s = @t_ExTax_s, t_IncTax_s = @t_IncTax_s, t_picture = @t_picture, t_ignoreStock = @t_ignoreStock where t_productID = @t_productID", DBConnection)
        addProductParameters(DBCommand, theProduct)
        ' SqlClient binds parameters by name, so adding this one last does not matter.
        DBCommand.Parameters.AddWithValue("@t_productID", theProduct.t_productIDProperty)
        Return executeUpdate(DBCommand, "P13 ")
    End Function

    ''' <summary>
    ''' Gives every product with this description (all its variants) the same picture.
    ''' </summary>
    Public Function updateAllProductPictures(ByVal product As String, ByVal picture As String) As Integer
        ' Matches on the description alone, across every category and including hidden products.
        Dim DBCommand As SqlCommand = New SqlCommand("update products set t_picture = @picture where t_product = @product", DBConnection)
        DBCommand.Parameters.AddWithValue("@picture", If(picture, ""))
        DBCommand.Parameters.AddWithValue("@product", If(product, ""))
        Return executeUpdate(DBCommand, "P14 ")
    End Function

    ''' <summary>
    ''' The newest shown product (highest ID), or an empty productDTO.
    ''' </summary>
    Public Function getLastProduct() As productDTO
        ' An empty option falls to Case Else, and direction 4 takes the query for the highest
        ' shown ID.
        Dim products As List(Of productDTO) = getProduct("", "", 0, 4)
        If products.Count > 0 Then
            Return products(0)
        End If
        ' Also returned when no product is shown or the query failed.
        Return New productDTO
    End Function

    ''' <summary>
    ''' Renames the category with this ID and shows or hides it.
    ''' </summary>
    Public Function updateQuickCategory(ByVal category As quickCategoriesDTO, ByVal ID As Integer) As Integer
        ' The row is chosen by the ID argument; category.IDProperty is not used.
        Dim DBCommand As SqlCommand = New SqlCommand("update quickCategories set category = @category, t_show = @t_show where ID = @ID", DBConnection)
        DBCommand.Parameters.AddWithValue("@category", If(category.categoryProperty, ""))
        DBCommand.Parameters.AddWithValue("@t_show", category.t_showProperty)
        DBCommand.Parameters.AddWithValue("@ID", ID)
        Return executeUpdate(DBCommand, "P15 ")
    End Function
End Class
End Namespace
