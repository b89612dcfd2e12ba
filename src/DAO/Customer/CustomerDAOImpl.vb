' Reads and writes rows of the SQL Server customers table for the rest of the program, converting
' between table columns and customerDTO objects. Every method builds its own SqlCommand on the one
' SqlConnection made in the constructor, opens that connection, runs the command, and closes it
' again in a Finally block, so methods on one instance must run one after another. Failures are
' not rethrown: the exception message, with a short prefix naming the call site, goes to
' errorDAO.insertError, and the method returns whatever it holds at that point (0, a possibly
' empty list, a blank customerDTO). Deleting only sets t_show to 0, and every read except
' getLastCustomer keeps to rows where t_show = 1.
Imports calvaDex.DAO.renroViaForCarWash
Imports calvaDex.DTO.Customer
Imports System.Data.SqlClient
Imports calvaDex.Common

Namespace DAO.Customer
    Public Class CustomerDAOImpl : Implements customerDAO

        ''' <summary>
        ''' One connection per DAO instance, shared by every method below. Each method opens it and
        ''' closes it in Finally. If a method is entered while another call on the same instance
        ''' still has it open, Open raises an InvalidOperationException rather than a SqlException.
        ''' </summary>
        Private DBConnection As SqlConnection
        ''' <summary>
        ''' Error sink for every method. Each catch block passes it a prefixed message instead of
        ''' rethrowing, so callers learn of a failure only through the default return value.
        ''' </summary>
        Public errorDAO As New renroViaDAOImpl

        
        'Constructor to initialise the Database Connection
        Public Sub New()
            ' The connection is only created here, not opened, so constructing the DAO does not
            ' touch the database; a bad connection string first shows up when a method calls Open.
            Dim appConstants As New Constants
            DBConnection = New SqlConnection(appConstants.dbConnectionString)
        End Sub

        ''' <summary>
        ''' Inserts one customer and returns ExecuteNonQuery's affected-row count. That count is 1
        ''' on success and stays at Integer's default 0 when a SqlException is caught and logged.
        ''' </summary>
        Public Function addCustomer(ByVal theCustomer As customerDTO) As Integer Implements customerDAO.addCustomer
            'logic to add a new customer
            'returns the number of records affected.  Should be 1 if successful
            Dim rowCount As Integer
            Dim cmdAdd As New SqlCommand

            ' t_date is filled by the server through the ODBC escape {fn now()}, so it records
            ' database-server time, not client time. t_customerID is not in the column list, so
            ' the table itself must produce it. The column list and the values list match by
            ' position; adding or moving a column means editing both in the same order.
            cmdAdd.CommandText = "insert into customers " & _
            "(t_name, t_surname, t_company, t_account, t_date, t_show, " & _
            "[t_salut]," & _
            "[t_add1]," & _
            "[t_add2]," & _
            "[t_add3]," & _
            "[t_city]," & _
            "[t_postcode]," & _
            "[t_region]," & _
            "[t_country]," & _
            "[t_phone]," & _
            "[t_fax]," & _
            "[t_mobile]," & _
            "[t_email]," & _
            "[t_add1_1]," & _
            "[t_add2_1]," & _
            "[t_add3_1]," & _
            "[t_city_1]," & _
            "[t_postcode_1]," & _
            "[t_region_1]," & _
            "[t_country_1], " & _
            "t_loyaltyID, t_loyaltyDiscount, " & _
            "t_rego, t_model, t_make) values (" & _
            "@t_name, @t_surname, @t_company, @t_account, {fn now()}, @t_show, " & _
            "@t_salut, @t_add1, @t_add2, @t_add3, @t_city, @t_postcode, @t_region, @t_country, " & _
            "@t_phone, @t_fax, @t_mobile, @t_email, " & _
            "@t_add1_1, @t_add2_1, @t_add3_1, @t_city_1, @t_postcode_1, @t_region_1, @t_country_1, " & _
            "@t_loyaltyID, @t_loyaltyDiscount, @t_rego, @t_model, @t_make" & _
            ")"

            ' AddWithValue takes the SQL type from the runtime type of each property value. A
            ' property left as Nothing yields a parameter with no value, which SqlClient reports
            ' as not supplied; that SqlException is logged as F1 and the method returns 0.
            cmdAdd.Parameters.AddWithValue("@t_name", theCustomer.t_nameProperty)
            cmdAdd.Parameters.AddWithValue("@t_surname", theCustomer.t_surnameProperty)
            cmdAdd.Parameters.AddWithValue("@t_company", theCustomer.t_companyProperty)
            cmdAdd.Parameters.AddWithValue("@t_account", theCustomer.t_accountProperty)
            cmdAdd.Parameters.AddWithValue("@t_show", theCustomer.t_showProperty)
            cmdAdd.Parameters.AddWithValue("@t_salut", theCustomer.t_salutProperty)
            cmdAdd.Parameters.AddWithValue("@t_add1", theCustomer.t_add1Property)
            cmdAdd.Parameters.AddWithValue("@t_add2", theCustomer.t_add2Property)
            cmdAdd.Parameters.AddWithValue("@t_add3", theCustomer.t_add3Property)
            cmdAdd.Parameters.AddWithValue("@t_city", theCustomer.t_cityProperty)
            cmdAdd.Parameters.AddWithValue("@t_postcode", theCustomer.t_postcodeProperty)
            cmdAdd.Parameters.AddWithValue("@t_region", theCustomer.t_regionProperty)
            cmdAdd.Parameters.AddWithValue("@t_country", theCustomer.t_countryProperty)
            cmdAdd.Parameters.AddWithValue("@t_phone", theCustomer.t_phoneProperty)
            cmdAdd.Parameters.AddWithValue("@t_fax", theCustomer.t_faxProperty)
            cmdAdd.Parameters.AddWithValue("@t_mobile", theCustomer.t_mobileProperty)
            cmdAdd.Parameters.AddWithValue("@t_email", theCustomer.t_emailProperty)
            cmdAdd.Parameters.AddWithValue("@t_add1_1", theCustomer.t_add1_1Property)
            cmdAdd.Parameters.AddWithValue("@t_add2_1", theCustomer.t_add2_1Property)
            cmdAdd.Parameters.AddWithValue("@t_add3_1", theCustomer.t_add3_1Property)
            cmdAdd.Parameters.AddWithValue("@t_city_1", theCustomer.t_city_1Property)
            cmdAdd.Parameters.AddWithValue("@t_postcode_1", theCustomer.t_postcode_1Property)
            cmdAdd.Parameters.AddWithValue("@t_region_1", theCustomer.t_region_1Property)
            cmdAdd.Parameters.AddWithValue("@t_country_1", theCustomer.t_country_1Property)
            cmdAdd.Parameters.AddWithValue("@t_loyaltyID", theCustomer.t_loyaltyIDProperty)
            cmdAdd.Parameters.AddWithValue("@t_loyaltyDiscount", theCustomer.t_loyaltyDiscountProperty)
            cmdAdd.Parameters.AddWithValue("@t_rego", theCustomer.t_regoProperty)
            cmdAdd.Parameters.AddWithValue("@t_model", theCustomer.t_modelProperty)
            cmdAdd.Parameters.AddWithValue("@t_make", theCustomer.t_makeProperty)

            ' The command only gets the shared connection here, after all parameters are bound;
            ' nothing touches the database until Open below.
            cmdAdd.Connection = DBConnection
            Try
                DBConnection.Open()
                rowCount = cmdAdd.ExecuteNonQuery
            Catch ex As Data.SqlClient.SqlException
                errorDAO.insertError("F1 " & ex.Message)
            Finally
                ' Closing a connection that never opened does not throw, so this is harmless when
                ' Open itself failed.
                cmdAdd.Connection.Close()
            End Try
            Return rowCount
        End Function

        ''' <summary>
        ''' Overwrites every stored column except t_date and t_customerID with the DTO's values,
        ''' matched on t_customerID, and returns the affected-row count. A DTO with unfilled fields
        ''' therefore blanks those columns. An ID with no row gives 0, which is also what a caught
        ''' SqlException gives.
        ''' </summary>
        Public Function updateCustomer(ByVal theCustomer As DTO.Customer.customerDTO) As Integer Implements DAO.Customer.customerDAO.updateCustomer
            'logic to update an exisiting customer
            'returns the number of records affected.  Should be 1 if successful
            Dim rowCount As Integer
            Dim cmdUpd As New SqlCommand

            ' The where clause does not test t_show, so rows hidden by deleteCustomer are still
            ' updated, and passing t_show = 1 here makes such a row visible to the searches again.
            cmdUpd.CommandText = "update customers set t_loyaltyID = @t_loyaltyID" & _
                ", t_loyaltyDiscount = @t_loyaltyDiscount" & _
                ", t_rego = @t_rego" & _
                ", t_model = @t_model" & _
                ", t_make = @t_make" & _
                ", t_name = @t_name" & _
                ", t_surname = @t_surname" & _
                ", t_company = @t_company" & _
                ", t_account = @t_account" & _
                ", t_show = @t_show" & _
                ", t_salut = @t_salut" & _
                ", t_add1 = @t_add1" & _
                ", t_add2 = @t_add2" & _
                ", t_add3 = @t_add3" & _
                ", t_city = @t_city" & _
                ", t_postcode = @t_postcode" & _
                ", t_region = @t_region" & _
                ", t_country = @t_country" & _
                ", t_phone = @t_phone" & _
                ", t_fax = @t_fax" & _
                ", t_mobile = @t_mobile" & _
                ", t_email = @t_email" & _
                ", t_add1_1 = @t_add1_1" & _
                ", t_add2_1 = @t_add2_1" & _
                ", t_add3_1 = @t_add3_1" & _
                ", t_city_1 = @t_city_1" & _
                ", t_postcode_1 = @t_postcode_1" & _
                ", t_region_1 = @t_region_1" & _
                ", t_country_1 = @t_country_1" & _
                " where t_customerID = @t_customerID"
            cmdUpd.Parameters.AddWithValue("@t_loyaltyID", theCustomer.t_loyaltyIDProperty)
            cmdUpd.Parameters.AddWithValue("@t_loyaltyDiscount", theCustomer.t_loyaltyDiscountProperty)
            cmdUpd.Parameters.AddWithValue("@t_rego", theCustomer.t_regoProperty)
            cmdUpd.Parameters.AddWithValue("@t_model", theCustomer.t_modelProperty)
            cmdUpd.Parameters.AddWithValue("@t_make", theCustomer.t_makeProperty)
            cmdUpd.Parameters.AddWithValue("@t_name", theCustomer.t_nameProperty)
            cmdUpd.Parameters.AddWithValue("@t_surname", theCustomer.t_surnameProperty)
            cmdUpd.Parameters.AddWithValue("@t_company", theCustomer.t_companyProperty)
            cmdUpd.Parameters.AddWithValue("@t_account", theCustomer.t_accountProperty)
            cmdUpd.Parameters.AddWithValue("@t_show", theCustomer.t_showProperty)
            cmdUpd.Parameters.AddWithValue("@t_salut", theCustomer.t_salutProperty)
            cmdUpd.Parameters.AddWithValue("@t_add1", theCustomer.t_add1Property)
            cmdUpd.Parameters.AddWithValue("@t_add2", theCustomer.t_add2Property)
            cmdUpd.Parameters.AddWithValue("@t_add3", theCustomer.t_add3Property)
            cmdUpd.Parameters.AddWithValue("@t_city", theCustomer.t_cityProperty)
            cmdUpd.Parameters.AddWithValue("@t_postcode", theCustomer.t_postcodeProperty)
            cmdUpd.Parameters.AddWithValue("@t_region", theCustomer.t_regionProperty)
            cmdUpd.Parameters.AddWithValue("@t_country", theCustomer.t_countryProperty)
            cmdUpd.Parameters.AddWithValue("@t_phone", theCustomer.t_phoneProperty)
            cmdUpd.Parameters.AddWithValue("@t_fax", theCustomer.t_faxProperty)
            cmdUpd.Parameters.AddWithValue("@t_mobile", theCustomer.t_mobileProperty)
            cmdUpd.Parameters.AddWithValue("@t_email", theCustomer.t_emailProperty)
            cmdUpd.Parameters.AddWithValue("@t_add1_1", theCustomer.t_add1_1Property)
            cmdUpd.Parameters.AddWithValue("@t_add2_1", theCustomer.t_add2_1Property)
            cmdUpd.Parameters.AddWithValue("@t_add3_1", theCustomer.t_add3_1Property)
            cmdUpd.Parameters.AddWithValue("@t_city_1", theCustomer.t_city_1Property)
            cmdUpd.Parameters.AddWithValue("@t_postcode_1", theCustomer.t_postcode_1Property)
            cmdUpd.Parameters.AddWithValue("@t_region_1", theCustomer.t_region_1Property)
            cmdUpd.Parameters.AddWithValue("@t_country_1", theCustomer.t_country_1Property)
            ' The key parameter is bound last but is used only in the where clause; it picks the
            ' row and is never written.
            cmdUpd.Parameters.AddWithValue("@t_customerID", theCustomer.t_customerIDProperty)
            cmdUpd.Connection = DBConnection
            Try
                DBConnection.Open()
                rowCount = cmdUpd.ExecuteNonQuery
            Catch ex As Data.SqlClient.SqlException
                errorDAO.insertError("F2 " & ex.Message)
            Finally
                cmdUpd.Connection.Close()
            End Try
            Return rowCount
        End Function

        ''' <summary>
        ''' Soft delete: the row stays in the table with t_show set to 0, so the t_show = 1 searches
        ''' skip it, while getLastCustomer and updateCustomer still reach it. Returns the
        ''' affected-row count, 0 when the ID does not exist or on a logged SqlException.
        ''' </summary>
        Public Function deleteCustomer(ByVal CustomerID As Integer) As Integer Implements DAO.Customer.customerDAO.deleteCustomer
            'logic to delete an exisiting customer
            'returns the number of records affected.  Should be 1 if successful
            Dim rowCount As Integer
            Dim cmdDel As New SqlCommand

            ' The Integer ID is turned into text inside the SQL, so the statement carries only
            ' digits and an optional minus sign. For example, CustomerID 42 gives "update
            ' customers set t_show = 0 where t_customerID = 42". The trailing & "" adds nothing.
            cmdDel.CommandText = "update customers set t_show = 0 where t_customerID = " & CustomerID & ""
            cmdDel.Connection = DBConnection
            Try
                DBConnection.Open()
                rowCount = cmdDel.ExecuteNonQuery
            Catch ex As Data.SqlClient.SqlException
                errorDAO.insertError("F3 " & ex.Message)
            Finally
                cmdDel.Connection.Close()
            End Try
            Return rowCount
        End Function

        ''' <summary>
        ''' Runs one of several SELECTs chosen by searchOption and returns every row as a
        ''' customerDTO. The option strings must match exactly and are case-sensitive ("customer ID"
        ''' starts with a lower-case c). Any other option, including Nothing, falls through to
        ''' record navigation, which uses nextID and nextDirection and ignores searchQuery.
        ''' </summary>
        Public Function getCustomer(ByVal searchQuery As String, ByVal searchOption As String, ByVal nextID As Integer, ByVal nextDirection As Integer) As List(Of customerDTO) Implements DAO.Customer.customerDAO.getCustomer
            Dim lstCustomers As List(Of customerDTO)
            Dim getSql As String
            getSql = ""

            'Sql statement gets changed based on the filters to be passed
            If searchOption = "customer ID" Then
                ' Exact-ID lookup. Every column in this and the other queries is wrapped in
                ' isnull, with '' for text columns and '0' for the ID, account, show and loyalty
                ' columns, so the mapping loop never meets DBNull. The Company branch below uses
                ' the same column list but matches t_company containing searchQuery anywhere and
                ' orders by newest ID first.
                getSql = "SELECT " & _
                "isnull([t_loyaltyDiscount], '0') as [t_loyaltyDiscount]," & _
                "isnull([t_loyaltyID], '0') as [t_loyaltyID]," & _
                "isnull([t_make], '') as [t_make]," & _
                "isnull([t_model], '') as [t_model]," & _
                "isnull([t_rego], '') as [t_rego], " & _
                "isnull([t_customerID], '0') as [t_customerID]," & _
                "isnull([t_salut], '') as [t_salut]," & _
                "isnull([t_name], '') as [t_name]," & _
                "isnull([t_surname], '') as [t_surname]," & _
                "isnull([t_company], '') as [t_company]," & _
                "isnull([t_add1], '') as [t_add1]," & _
                "isnull([t_add2], '') as [t_add2]," & _
                "isnull([t_add3], '') as [t_add3]," & _
                "isnull([t_city], '') as [t_city]," & _
                "isnull([t_postcode], '') as [t_postcode]," & _
                "isnull([t_region], '') as [t_region]," & _
                "isnull([t_country], '') as [t_country]," & _
                "isnull([t_phone], '') as [t_phone]," & _
                "isnull([t_fax], '') as [t_fax]," & _
                "isnull([t_mobile], '') as [t_mobile]," & _
                "isnull([t_email], '') as [t_email]," & _
                "isnull([t_add1_1], '') as [t_add1_1]," & _
                "isnull([t_add2_1], '') as [t_add2_1]," & _
                "isnull([t_add3_1], '') as [t_add3_1]," & _
                "isnull([t_city_1], '') as [t_city_1]," & _
                "isnull([t_postcode_1], '') as [t_postcode_1]," & _
                "isnull([t_region_1], '') as [t_region_1]," & _
                "isnull([t_country_1], '') as [t_country_1]," & _
                "isnull([t_account], '0') as [t_account]," & _
                "isnull([t_show], '0') as [t_show] " & _
                "FROM  [customers] " & _
                "where [t_customerID] = @searchQuery and t_show = 1 order by t_customerID desc"
            ElseIf searchOption = "Company" Then
                'search by company
                getSql = "SELECT " & _
               "isnull([t_loyaltyDiscount], '0') as [t_loyaltyDiscount]," & _
               "isnull([t_loyaltyID], '0') as [t_loyaltyID]," & _
               "isnull([t_make], '') as [t_make]," & _
               "isnull([t_model], '') as [t_model]," & _
               "isnull([t_rego], '') as [t_rego], " & _
               "isnull([t_customerID], '0') as [t_customerID]," & _
               "isnull([t_salut], '') as [t_salut]," & _
               "isnull([t_name], '') as [t_name]," & _
               "isnull([t_surname], '') as [t_surname]," & _
               "isnull([t_company], '') as [t_company]," & _
               "isnull([t_add1], '') as [t_add1]," & _
               "isnull([t_add2], '') as [t_add2]," & _
               "isnull([t_add3], '') as [t_add3]," & _
               "isnull([t_city], '') as [t_city]," & _
               "isnull([t_postcode], '') as [t_postcode]," & _
               "isnull([t_region], '') as [t_region]," & _
               "isnull([t_country], '') as [t_country]," & _
               "isnull([t_phone], '') as [t_phone]," & _
               "isnull([t_fax], '') as [t_fax]," & _
               "isnull([t_mobile], '') as [t_mobile]," & _
               "isnull([t_email], '') as [t_email]," & _
               "isnull([t_add1_1], '') as [t_add1_1]," & _
               "isnull([t_add2_1], '') as [t_add2_1]," & _
               "isnull([t_add3_1], '') as [t_add3_1]," & _
               "isnull([t_city_1], '') as [t_city_1]," & _
               "isnull([t_postcode_1], '') as [t_postcode_1]," & _
               "isnull([t_region_1], '') as [t_region_1]," & _
               "isnull([t_country_1], '') as [t_country_1]," & _
               "isnull([t_account], '0') as [t_account]," & _
               "isnull([t_show], '0') as [t_show] " & _
               "FROM  [customers] " & _
               "where t_company like '%' + @searchQuery + '%' and t_show = 1 order by t_customerID desc"

            ElseIf searchOption = "Customer Name" Then
                ' Matches a customer when either t_name or t_surname contains searchQuery: "an"
                ' finds both Dan and a surname of Grant. The wildcards are joined in SQL, so % or
                ' _ typed by the user also act as patterns, and an empty query matches every
                ' visible row whose name or surname is not NULL. Results come lowest ID first,
                ' unlike the Company branch.
                getSql = "SELECT " & _
               "isnull([t_loyaltyDiscount], '0') as [t_loyaltyDiscount]," & _
               "isnull([t_loyaltyID], '0') as [t_loyaltyID]," & _
               "isnull([t_make], '') as [t_make]," & _
               "isnull([t_model], '') as [t_model]," & _
               "isnull([t_rego], '') as [t_rego], " & _
               "isnull([t_customerID], '0') as [t_customerID]," & _
               "isnull([t_salut], '') as [t_salut]," & _
               "isnull([t_name], '') as [t_name]," & _
               "isnull([t_surname], '') as [t_surname]," & _
               "isnull([t_company], '') as [t_company]," & _
               "isnull([t_add1], '') as [t_add1]," & _
               "isnull([t_add2], '') as [t_add2]," & _
               "isnull([t_add3], '') as [t_add3]," & _
               "isnull([t_city], '') as [t_city]," & _
               "isnull([t_postcode], '') as [t_postcode]," & _
               "isnull([t_region], '') as [t_region]," & _
               "isnull([t_country], '') as [t_country]," & _
               "isnull([t_phone], '') as [t_phone]," & _
               "isnull([t_fax], '') as [t_fax]," & _
               "isnull([t_mobile], '') as [t_mobile]," & _
               "isnull([t_email], '') as [t_email]," & _
               "isnull([t_add1_1], '') as [t_add1_1]," & _
               "isnull([t_add2_1], '') as [t_add2_1]," & _
               "isnull([t_add3_1], '') as [t_add3_1]," & _
               "isnull([t_city_1], '') as [t_city_1]," & _
               "isnull([t_postcode_1], '') as [t_postcode_1]," & _
               "isnull([t_region_1], '') as [t_region_1]," & _
               "isnull([t_country_1], '') as [t_country_1]," & _
               "isnull([t_account], '0') as [t_account]," & _
               "isnull([t_show], '0') as [t_show] " & _
               "FROM  [customers] " & _
               "where (t_name like '%' + @searchQuery + '%' or t_surname like '%' + @searchQuery + '%') and t_show = 1 order by t_customerID asc"
            ElseIf searchOption = "Show All" Then
                ' Returns at most the 200 visible customers with the lowest IDs. Customers beyond
                ' the 200th never appear here, whatever the table size.
                getSql = "SELECT top 200 " & _
               "isnull([t_loyaltyDiscount], '0') as [t_loyaltyDiscount]," & _
               "isnull([t_loyaltyID], '0') as [t_loyaltyID]," & _
               "isnull([t_make], '') as [t_make]," & _
               "isnull([t_model], '') as [t_model]," & _
               "isnull([t_rego], '') as [t_rego], " & _
               "isnull([t_customerID], '0') as [t_customerID]," & _
               "isnull([t_salut], '') as [t_salut]," & _
               "isnull([t_name], '') as [t_name]," & _
               "isnull([t_surname], '') as [t_surname]," & _
               "isnull([t_company], '') as [t_company]," & _
               "isnull([t_add1], '') as [t_add1]," & _
               "isnull([t_add2], '') as [t_add2]," & _
               "isnull([t_add3], '') as [t_add3]," & _
               "isnull([t_city], '') as [t_city]," & _
               "isnull([t_postcode], '') as [t_postcode]," & _
               "isnull([t_region], '') as [t_region]," & _
               "isnull([t_country], '') as [t_country]," & _
               "isnull([t_phone], '') as [t_phone]," & _
               "isnull([t_fax], '') as [t_fax]," & _
               "isnull([t_mobile], '') as [t_mobile]," & _
               "isnull([t_email], '') as [t_email]," & _
               "isnull([t_add1_1], '') as [t_add1_1]," & _
               "isnull([t_add2_1], '') as [t_add2_1]," & _
               "isnull([t_add3_1], '') as [t_add3_1]," & _
               "isnull([t_city_1], '') as [t_city_1]," & _
               "isnull([t_postcode_1], '') as [t_postcode_1]," & _
               "isnull([t_region_1], '') as [t_region_1]," & _
               "isnull([t_country_1], '') as [t_country_1]," & _
               "isnull([t_account], '0') as [t_account]," & _
               "isnull([t_show], '0') as [t_show] " & _
               "FROM  [customers] " & _
               "where t_show = 1 order by t_customerID asc"
            Else
                'Search using Next and Previous function
                'First
                If nextDirection = 1 Then
                    ' nextDirection 1 picks the visible customer with the lowest ID; nextID is not
                    ' used.
                    getSql = "SELECT top 1 " & _
                "isnull([t_loyaltyDiscount], '0') as [t_loyaltyDiscount]," & _
                "isnull([t_loyaltyID], '0') as [t_loyaltyID]," & _
                "isnull([t_make], '') as [t_make]," & _
                "isnull([t_model], '') as [t_model]," & _
                "isnull([t_rego], '') as [t_rego], " & _
                "isnull([t_customerID], '0') as [t_customerID]," & _
                "isnull([t_salut], '') as [t_salut]," & _
                "isnull([t_name], '') as [t_name]," & _
                "isnull([t_surname], '') as [t_surname]," & _
                "isnull([t_company], '') as [t_company]," & _
                "isnull([t_add1], '') as [t_add1]," & _
                "isnull([t_add2], '') as [t_add2]," & _
                "isnull([t_add3], '') as [t_add3]," & _
                "isnull([t_city], '') as [t_city]," & _
                "isnull([t_postcode], '') as [t_postcode]," & _
                "isnull([t_region], '') as [t_region]," & _
                "isnull([t_country], '') as [t_country]," & _
                "isnull([t_phone], '') as [t_phone]," & _
                "isnull([t_fax], '') as [t_fax]," & _
                "isnull([t_mobile], '') as [t_mobile]," & _
                "isnull([t_email], '') as [t_email]," & _
                "isnull([t_add1_1], '') as [t_add1_1]," & _
                "isnull([t_add2_1], '') as [t_add2_1]," & _
                "isnull([t_add3_1], '') as [t_add3_1]," & _
                "isnull([t_city_1], '') as [t_city_1]," & _
                "isnull([t_postcode_1], '') as [t_postcode_1]," & _
                "isnull([t_region_1], '') as [t_region_1]," & _
                "isnull([t_country_1], '') as [t_country_1]," & _
                "isnull([t_account], '0') as [t_account]," & _
                "isnull([t_show], '0') as [t_show] " & _
                "FROM  [customers] " & _
                "where t_show = 1 order by t_customerID asc"
                    'Previous
                ElseIf nextDirection = 2 Then
                    ' nextDirection 2 takes the largest visible ID below nextID. With visible IDs
                    ' 3, 7 and 9 and nextID 7, the result is customer 3. From the first record the
                    ' list comes back empty. Hidden rows are skipped, so gaps in IDs do not
                    ' matter.
                    getSql = "SELECT top 1 " & _
                "isnull([t_loyaltyDiscount], '0') as [t_loyaltyDiscount]," & _
                "isnull([t_loyaltyID], '0') as [t_loyaltyID]," & _
                "isnull([t_make], '') as [t_make]," & _
                "isnull([t_model], '') as [t_model]," & _
                "isnull([t_rego], '') as [t_rego], " & _
                "isnull([t_customerID], '0') as [t_customerID]," & _
                "isnull([t_salut], '') as [t_salut]," & _
                "isnull([t_name], '') as [t_name]," & _
                "isnull([t_surname], '') as [t_surname]," & _
                "isnull([t_company], '') as [t_company]," & _
                "isnull([t_add1], '') as [t_add1]," & _
                "isnull([t_add2], '') as [t_add2]," & _
                "isnull([t_add3], '') as [t_add3]," & _
                "isnull([t_city], '') as [t_city]," & _
                "isnull([t_postcode], '') as [t_postcode]," & _
                "isnull([t_region], '') as [t_region]," & _
                "isnull([t_country], '') as [t_country]," & _
                "isnull([t_phone], '') as [t_phone]," & _
                "isnull([t_fax], '') as [t_fax]," & _
                "isnull([t_mobile], '') as [t_mobile]," & _
                "isnull([t_email], '') as [t_email]," & _
                "isnull([t_add1_1], '') as [t_add1_1]," & _
                "isnull([t_add2_1], '') as [t_add2_1]," & _
                "isnull([t_add3_1], '') as [t_add3_1]," & _
                "isnull([t_city_1], '') as [t_city_1]," & _
                "isnull([t_postcode_1], '') as [t_postcode_1]," & _
                "isnull([t_region_1], '') as [t_region_1]," & _
                "isnull([t_country_1], '') as [t_country_1]," & _
                "isnull([t_account], '0') as [t_account]," & _
                "isnull([t_show], '0') as [t_show] " & _
                "FROM  [customers] " & _
                "where t_customerID < " & nextID & " and t_show = 1 order by t_customerID desc"
                    'Next
                ElseIf nextDirection = 3 Then
                    ' nextDirection 3 takes the smallest visible ID above nextID. With visible IDs
                    ' 3, 7 and 9 and nextID 7, the result is customer 9; from 9 the list is empty.
                    ' nextID is an Integer, so only digits reach the SQL text.
                    getSql = "SELECT top 1 " & _
                "isnull([t_loyaltyDiscount], '0') as [t_loyaltyDiscount]," & _
                "isnull([t_loyaltyID], '0') as [t_loyaltyID]," & _
                "isnull([t_make], '') as [t_make]," & _
                "isnull([t_model], '') as [t_model]," & _
                "isnull([t_rego], '') as [t_rego], " & _
                "isnull([t_customerID], '0') as [t_customerID]," & _
                "isnull([t_salut], '') as [t_salut]," & _
                "isnull([t_name], '') as [t_name]," & _
                "isnull([t_surname], '') as [t_surname]," & _
                "isnull([t_company], '') as [t_company]," & _
                "isnull([t_add1], '') as [t_add1]," & _
                "isnull([t_add2], '') as [t_add2]," & _
                "isnull([t_add3], '') as [t_add3]," & _
                "isnull([t_city], '') as [t_city]," & _
                "isnull([t_postcode], '') as [t_postcode]," & _
                "isnull([t_region], '') as [t_region]," & _
                "isnull([t_country], '') as [t_country]," & _
                "isnull([t_phone], '') as [t_phone]," & _
                "isnull([t_fax], '') as [t_fax]," & _
                "isnull([t_mobile], '') as [t_mobile]," & _
                "isnull([t_email], '') as [t_email]," & _
                "isnull([t_add1_1], '') as [t_add1_1]," & _
                "isnull([t_add2_1], '') as [t_add2_1]," & _
                "isnull([t_add3_1], '') as [t_add3_1]," & _
                "isnull([t_city_1], '') as [t_city_1]," & _
                "isnull([t_postcode_1], '') as [t_postcode_1]," & _
                "isnull([t_region_1], '') as [t_region_1]," & _
                "isnull([t_country_1], '') as [t_country_1]," & _
                "isnull([t_account], '0') as [t_account]," & _
                "isnull([t_show], '0') as [t_show] " & _
                "FROM  [customers] " & _
                "where t_customerID > " & nextID & " and t_show = 1 order by t_customerID asc"
                    'Last
                ElseIf nextDirection = 4 Then
                    ' nextDirection 4 picks the visible customer with the highest ID. Any
                    ' nextDirection outside 1 to 4 leaves getSql as "", and ExecuteReader then
                    ' throws an InvalidOperationException, which is logged as F5 and returns an
                    ' empty list.
                    getSql = "SELECT top 1 " & _
                "isnull([t_loyaltyDiscount], '0') as [t_loyaltyDiscount]," & _
                "isnull([t_loyaltyID], '0') as [t_loyaltyID]," & _
                "isnull([t_make], '') as [t_make]," & _
                "isnull([t_model], '') as [t_model]," & _
                "isnull([t_rego], '') as [t_rego], " & _
                "isnull([t_customerID], '0') as [t_customerID]," & _
                "isnull([t_salut], '') as [t_salut]," & _
                "isnull([t_name], '') as [t_name]," & _
                "isnull([t_surname], '') as [t_surname]," & _
                "isnull([t_company], '') as [t_company]," & _
                "isnull([t_add1], '') as [t_add1]," & _
                "isnull([t_add2], '') as [t_add2]," & _
                "isnull([t_add3], '') as [t_add3]," & _
                "isnull([t_city], '') as [t_city]," & _
                "isnull([t_postcode], '') as [t_postcode]," & _
                "isnull([t_region], '') as [t_region]," & _
                "isnull([t_country], '') as [t_country]," & _
                "isnull([t_phone], '') as [t_phone]," & _
                "isnull([t_fax], '') as [t_fax]," & _
                "isnull([t_mobile], '') as [t_mobile]," & _
                "isnull([t_email], '') as [t_email]," & _
                "isnull([t_add1_1], '') as [t_add1_1]," & _
                "isnull([t_add2_1], '') as [t_add2_1]," & _
                "isnull([t_add3_1], '') as [t_add3_1]," & _
                "isnull([t_city_1], '') as [t_city_1]," & _
                "isnull([t_postcode_1], '') as [t_postcode_1]," & _
                "isnull([t_region_1], '') as [t_region_1]," & _
                "isnull([t_country_1], '') as [t_country_1]," & _
                "isnull([t_account], '0') as [t_account]," & _
                "isnull([t_show], '0') as [t_show] " & _
                "FROM  [customers] " & _
                "where t_show = 1 order by t_customerID desc"
                End If
            End If

            ' The command is built on the shared connection, whatever branch filled getSql,
            ' including the empty string.
            Dim cmdGet As New SqlCommand(getSql, DBConnection)
            ' Only the three branches whose SQL contains @searchQuery get the parameter, and this
            ' test must name the same option strings as the branches above. A new branch that uses
            ' @searchQuery without being added here fails with an undeclared-variable
            ' SqlException. A searchQuery of Nothing is bound with no value and fails as not
            ' supplied; both cases are logged as F5.
            If searchOption = "customer ID" OrElse searchOption = "Company" OrElse searchOption = "Customer Name" Then
                cmdGet.Parameters.AddWithValue("@searchQuery", searchQuery)
            End If
            ' The list exists before Try, so the caller always gets a list: empty on failure, or
            ' holding the rows already read if an exception hits partway through the loop.
            lstCustomers = New List(Of customerDTO)
            Try
                cmdGet.Connection.Open()
                ' The reader is never closed on its own; closing the connection in Finally ends it
                ' as well.
                Dim rdrGet As SqlDataReader = cmdGet.ExecuteReader
                While rdrGet.Read
                    Dim theCustomer As New customerDTO

                    ' Each reader value arrives as Object and is converted to the property's type
                    ' on assignment. The isnull wrappers mean these are never DBNull, so no null
                    ' checks are needed here.
                    theCustomer.t_add1_1Property = rdrGet("t_add1_1")
                    theCustomer.t_add1Property = rdrGet("t_add1")
                    theCustomer.t_add2_1Property = rdrGet("t_add2_1")
                    theCustomer.t_add2Property = rdrGet("t_add2")
                    theCustomer.t_add3_1Property = rdrGet("t_add3_1")
                    theCustomer.t_add3Property = rdrGet("t_add3")
                    theCustomer.t_city_1Property = rdrGet("t_city_1")
                    theCustomer.t_cityProperty = rdrGet("t_city")
                    theCustomer.t_countryProperty = rdrGet("t_country")
                    theCustomer.t_country_1Property = rdrGet("t_country_1")
                    theCustomer.t_postcode_1Property = rdrGet("t_postcode_1")
                    theCustomer.t_postcodeProperty = rdrGet("t_postcode")
                    theCustomer.t_region_1Property = rdrGet("t_region_1")
                    theCustomer.t_regionProperty = rdrGet("t_region")
                    theCustomer.t_salutProperty = rdrGet("t_salut")
                    theCustomer.t_nameProperty = rdrGet("t_name")
                    theCustomer.t_surnameProperty = rdrGet("t_surname")
                    theCustomer.t_companyProperty = rdrGet("t_company")
                    theCustomer.t_emailProperty = rdrGet("t_email")
                    theCustomer.t_phoneProperty = rdrGet("t_phone")
                    theCustomer.t_faxProperty = rdrGet("t_fax")
                    theCustomer.t_mobileProperty = rdrGet("t_mobile")
                    ' The account, ID and show values are stored in the DTO as text through CStr,
                    ' so a stored ID of 42 becomes "42". updateCustomer later binds that text back
                    ' as @t_customerID.
                    theCustomer.t_accountProperty = CStr(rdrGet("t_account"))
                    theCustomer.t_customerIDProperty = CStr(rdrGet("t_customerID"))
                    theCustomer.t_showProperty = CStr(rdrGet("t_show"))
                    theCustomer.t_regoProperty = rdrGet("t_rego")
                    theCustomer.t_modelProperty = rdrGet("t_model")
                    theCustomer.t_makeProperty = rdrGet("t_make")
                    ' CInt rounds to the nearest whole number with halves going to even, so a
                    ' stored 12.5 arrives as 12 and 13.5 as 14. A value that cannot be read as a
                    ' number throws an InvalidCastException, which the catch below logs.
                    theCustomer.t_loyaltyIDProperty = CInt(rdrGet("t_loyaltyID"))
                    theCustomer.t_loyaltyDiscountProperty = CInt(rdrGet("t_loyaltyDiscount"))
                    lstCustomers.Add(theCustomer)
                End While
            Catch exp As Exception
                errorDAO.insertError("F5 " & exp.Message)
            Finally
                cmdGet.Connection.Close()
            End Try
            Return lstCustomers
        End Function

        ''' <summary>
        ''' Returns the customer with the highest t_customerID, with no t_show filter, so a
        ''' soft-deleted row can be returned. With an empty table, or on a logged error, the caller
        ''' gets the freshly constructed customerDTO untouched.
        ''' </summary>
        Function getLastCustomer() As customerDTO Implements customerDAO.getLastCustomer
            'function to return the last customer record saved
            Dim theCustomer As New customerDTO
            Dim getSql As String
            Dim cmdGet As SqlCommand

            ' top 1 with descending order makes the While loop below run at most once, filling the
            ' single DTO made at the start.
            getSql = "SELECT top 1 " & _
               "isnull([t_loyaltyDiscount], '0') as [t_loyaltyDiscount]," & _
               "isnull([t_loyaltyID], '0') as [t_loyaltyID]," & _
               "isnull([t_make], '') as [t_make]," & _
               "isnull([t_model], '') as [t_model]," & _
               "isnull([t_rego], '') as [t_rego], " & _
               "isnull([t_customerID], '0') as [t_customerID]," & _
               "isnull([t_salut], '') as [t_salut]," & _
               "isnull([t_name], '') as [t_name]," & _
               "isnull([t_surname], '') as [t_surname]," & _
               "isnull([t_company], '') as [t_company]," & _
               "isnull([t_add1], '') as [t_add1]," & _
               "isnull([t_add2], '') as [t_add2]," & _
               "isnull([t_add3], '') as [t_add3]," & _
               "isnull([t_city], '') as [t_city]," & _
               "isnull([t_postcode], '') as [t_postcode]," & _
               "isnull([t_region], '') as [t_region]," & _
               "isnull([t_country], '') as [t_country]," & _
               "isnull([t_phone], '') as [t_phone]," & _
               "isnull([t_fax], '') as [t_fax]," & _
               "isnull([t_mobile], '') as [t_mobile]," & _
               "isnull([t_email], '') as [t_email]," & _
               "isnull([t_add1_1], '') as [t_add1_1]," & _
               "isnull([t_add2_1], '') as [t_add2_1]," & _
               "isnull([t_add3_1], '') as [t_add3_1]," & _
               "isnull([t_city_1], '') as [t_city_1]," & _
               "isnull([t_postcode_1], '') as [t_postcode_1]," & _
               "isnull([t_region_1], '') as [t_region_1]," & _
               "isnull([t_country_1], '') as [t_country_1]," & _
               "isnull([t_account], '0') as [t_account]," & _
               "isnull([t_show], '0') as [t_show] " & _
               "FROM  [customers] " & _
               "order by [t_customerID] desc"

            cmdGet = New SqlCommand(getSql, DBConnection)
            Try
                cmdGet.Connection.Open()
                Dim rdrGet As SqlDataReader = cmdGet.ExecuteReader
                While rdrGet.Read

                    ' Unlike getCustomer, every text field here goes through an explicit CStr. The
                    ' isnull defaults still keep DBNull from reaching it.
                    theCustomer.t_add1_1Property = CStr(rdrGet("t_add1_1"))
                    theCustomer.t_add1Property = CStr(rdrGet("t_add1"))
                    theCustomer.t_add2_1Property = CStr(rdrGet("t_add2_1"))
                    theCustomer.t_add2Property = CStr(rdrGet("t_add2"))
                    theCustomer.t_add3_1Property = CStr(rdrGet("t_add3_1"))
                    theCustomer.t_add3Property = CStr(rdrGet("t_add3"))
                    theCustomer.t_city_1Property = CStr(rdrGet("t_city_1"))
                    theCustomer.t_cityProperty = CStr(rdrGet("t_city"))
                    theCustomer.t_countryProperty = CStr(rdrGet("t_country"))
                    theCustomer.t_country_1Property = CStr(rdrGet("t_country_1"))
                    theCustomer.t_postcode_1Property = CStr(rdrGet("t_postcode_1"))
                    theCustomer.t_postcodeProperty = CStr(rdrGet("t_postcode"))
                    theCustomer.t_region_1Property = CStr(rdrGet("t_region_1"))
                    theCustomer.t_regionProperty = CStr(rdrGet("t_region"))
                    theCustomer.t_salutProperty = CStr(rdrGet("t_salut"))
                    theCustomer.t_nameProperty = CStr(rdrGet("t_name"))
                    theCustomer.t_surnameProperty = CStr(rdrGet("t_surname"))
                    theCustomer.t_companyProperty = CStr(rdrGet("t_company"))
                    theCustomer.t_emailProperty = CStr(rdrGet("t_email"))
                    theCustomer.t_phoneProperty = CStr(rdrGet("t_phone"))
                    theCustomer.t_faxProperty = CStr(rdrGet("t_fax"))
                    theCustomer.t_mobileProperty = CStr(rdrGet("t_mobile"))
                    theCustomer.t_accountProperty = CStr(rdrGet("t_account"))
                    theCustomer.t_customerIDProperty = CStr(rdrGet("t_customerID"))
                    theCustomer.t_showProperty = CStr(rdrGet("t_show"))
                    theCustomer.t_regoProperty = CStr(rdrGet("t_rego"))
                    theCustomer.t_modelProperty = CStr(rdrGet("t_model"))
                    theCustomer.t_makeProperty = CStr(rdrGet("t_make"))
                    theCustomer.t_loyaltyIDProperty = CInt(rdrGet("t_loyaltyID"))
                    theCustomer.t_loyaltyDiscountProperty = CInt(rdrGet("t_loyaltyDiscount"))
                End While
            Catch exp As Exception
                ' The F6 prefix is also used by getCustomerDiscount, so the logged prefix alone
                ' does not tell those two methods apart.
                errorDAO.insertError("F6 " & exp.Message)
            Finally
                cmdGet.Connection.Close()
            End Try
            Return theCustomer
        End Function

        ''' <summary>
        ''' Returns all visible customers whose t_loyaltyID equals the given card number, newest ID
        ''' first. Several customers sharing one card number all come back; no match gives an empty
        ''' list.
        ''' </summary>
        Function getCustomerByLoyaltyCardNo(ByVal loyaltyCardNo As String) As List(Of customerDTO) Implements customerDAO.getCustomerByLoyaltyCardNo
            'get the customers by loyalty Card No
            Dim lstCustomers As New List(Of customerDTO)
            Dim getSql As String
            Dim cmdGet As SqlCommand

            getSql = "SELECT " & _
                 "isnull([t_make], '') as [t_make]," & _
                 "isnull([t_model], '') as [t_model]," & _
                 "isnull([t_rego], '') as [t_rego], " & _
                   "isnull([t_loyaltyDiscount], '0') as [t_loyaltyDiscount]," & _
                "isnull([t_loyaltyID], '0') as [t_loyaltyID]," & _
                "isnull([t_customerID], '0') as [t_customerID]," & _
                "isnull([t_salut], '') as [t_salut]," & _
                "isnull([t_name], '') as [t_name]," & _
                "isnull([t_surname], '') as [t_surname]," & _
                "isnull([t_company], '') as [t_company]," & _
                "isnull([t_add1], '') as [t_add1]," & _
                "isnull([t_add2], '') as [t_add2]," & _
                "isnull([t_add3], '') as [t_add3]," & _
                "isnull([t_city], '') as [t_city]," & _
                "isnull([t_postcode], '') as [t_postcode]," & _
                "isnull([t_region], '') as [t_region]," & _
                "isnull([t_country], '') as [t_country]," & _
                "isnull([t_phone], '') as [t_phone]," & _
                "isnull([t_fax], '') as [t_fax]," & _
                "isnull([t_mobile], '') as [t_mobile]," & _
                "isnull([t_email], '') as [t_email]," & _
                "isnull([t_add1_1], '') as [t_add1_1]," & _
                "isnull([t_add2_1], '') as [t_add2_1]," & _
                "isnull([t_add3_1], '') as [t_add3_1]," & _
                "isnull([t_city_1], '') as [t_city_1]," & _
                "isnull([t_postcode_1], '') as [t_postcode_1]," & _
                "isnull([t_region_1], '') as [t_region_1]," & _
                "isnull([t_country_1], '') as [t_country_1]," & _
                "isnull([t_account], '0') as [t_account]," & _
                "isnull([t_show], '0') as [t_show] " & _
                "FROM  [customers] " & _
                "where [t_loyaltyID] = @loyaltyCardNo and t_show = 1 order by t_customerID desc"


            cmdGet = New SqlCommand(getSql, DBConnection)
            ' If(loyaltyCardNo, "") turns Nothing into an empty string, so the parameter always
            ' carries a value. The where clause compares the raw column, not the isnull result, so
            ' rows whose t_loyaltyID is NULL never match, even for an empty card number.
            cmdGet.Parameters.AddWithValue("@loyaltyCardNo", If(loyaltyCardNo, ""))
            Try
                cmdGet.Connection.Open()
                Dim rdrGet As SqlDataReader = cmdGet.ExecuteReader

                While rdrGet.Read
                    Dim theCustomer As New customerDTO

                    theCustomer.t_add1_1Property = rdrGet("t_add1_1")
                    theCustomer.t_add1Property = rdrGet("t_add1")
                    theCustomer.t_add2_1Property = rdrGet("t_add2_1")
                    theCustomer.t_add2Property = rdrGet("t_add2")
                    theCustomer.t_add3_1Property = rdrGet("t_add3_1")
                    theCustomer.t_add3Property = rdrGet("t_add3")
                    theCustomer.t_city_1Property = rdrGet("t_city_1")
                    theCustomer.t_cityProperty = rdrGet("t_city")
                    theCustomer.t_countryProperty = rdrGet("t_country")
                    theCustomer.t_country_1Property = rdrGet("t_country_1")
                    theCustomer.t_postcode_1Property = rdrGet("t_postcode_1")
                    theCustomer.t_postcodeProperty = rdrGet("t_postcode")
                    theCustomer.t_region_1Property = rdrGet("t_region_1")
                    theCustomer.t_regionProperty = rdrGet("t_region")
                    theCustomer.t_salutProperty = rdrGet("t_salut")
                    theCustomer.t_nameProperty = rdrGet("t_name")
                    theCustomer.t_surnameProperty = rdrGet("t_surname")
                    theCustomer.t_companyProperty = rdrGet("t_company")
                    theCustomer.t_emailProperty = rdrGet("t_email")
                    theCustomer.t_phoneProperty = rdrGet("t_phone")
                    theCustomer.t_faxProperty = rdrGet("t_fax")
                    theCustomer.t_mobileProperty = rdrGet("t_mobile")
                    theCustomer.t_accountProperty = CStr(rdrGet("t_account"))
                    theCustomer.t_customerIDProperty = CStr(rdrGet("t_customerID"))
                    theCustomer.t_showProperty = CStr(rdrGet("t_show"))
                    theCustomer.t_regoProperty = rdrGet("t_rego")
                    theCustomer.t_modelProperty = rdrGet("t_model")
                    theCustomer.t_makeProperty = rdrGet("t_make")
                    ' The loyalty values are assigned without CInt here, so they rely on the
                    ' implicit conversion from Object, where getCustomer converts them explicitly.
                    theCustomer.t_loyaltyIDProperty = rdrGet("t_loyaltyID")
                    theCustomer.t_loyaltyDiscountProperty = rdrGet("t_loyaltyDiscount")
                    lstCustomers.Add(theCustomer)
                End While
            Catch exp As Exception
                ' The same F5 prefix as getCustomer is written here.
                errorDAO.insertError("F5 " & exp.Message)
            Finally
                cmdGet.Connection.Close()
            End Try
            Return lstCustomers
        End Function

        ''' <summary>
        ''' Returns the loyalty discount of one visible customer as a Double. It is 0 when the ID is
        ''' missing or the row is hidden, because loyaltyDiscount keeps its default, and also 0
        ''' after a logged error; callers cannot tell those cases from a real zero discount.
        ''' </summary>
        Public Function getCustomerDiscount(ByVal customerID As Integer) As Double Implements customerDAO.getCustomerDiscount
            ' The Integer ID is placed into the SQL as text: customerID 42 gives "where t_show = 1
            ' and t_customerID = 42". top 1 limits the read loop to a single row.
            Dim getSql As String = "SELECT top 1 " & _
              "isnull([t_loyaltyDiscount], '0') as [t_loyaltyDiscount] " & _
              "FROM  [customers] " & _
              "where t_show = 1 and t_customerID = " & customerID & " order by [t_customerID] desc"

            Dim cmdGet As New SqlCommand(getSql, DBConnection)
            Dim loyaltyDiscount As Double
            Try
                cmdGet.Connection.Open()
                Dim rdrGet As SqlDataReader = cmdGet.ExecuteReader
                While rdrGet.Read
                    ' isnull turns a NULL discount into '0', so the Object-to-Double conversion
                    ' always has a value; a stored 10 is returned as 10.0.
                    loyaltyDiscount = rdrGet("t_loyaltyDiscount")

                End While
            Catch exp As Exception
                errorDAO.insertError("F6 " & exp.Message)
            Finally
                cmdGet.Connection.Close()
            End Try
            Return loyaltyDiscount
        End Function
    End Class
End Namespace
