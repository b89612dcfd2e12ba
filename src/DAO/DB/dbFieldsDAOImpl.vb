Imports calvaDex.Common
Imports calvaDex.DAO.renroViaForCarWash
Imports System.Data.SqlClient

Namespace DAO.DB
''' <summary>
''' Brings a RenveLixCarWash database made by frmNumpad.createTables (or by an older version) up to
''' the tables and columns that the DAOs read and write. Every check… returns 1 when its table or
''' column is missing, so that frmNumpad.addNewDBFields runs the matching create…/add…, and 0 when
''' it is there; checkIfCashSaleExist returns 1 when the 'Cash Sale' customer exists. A check that
''' fails is logged and answers so that nothing is changed. Each create… adds only what is still
''' missing. Each call opens the shared connection and closes it in Finally.
''' </summary>
Public Class dbFieldsDAOImpl

    Private DBConnection As SqlConnection

    Public errorDAO As New renroViaDAOImpl()

    ''' <summary>
    ''' The customers table as frmNumpad.createTables makes it.
    ''' </summary>
    Private Const customersTable As String = "CREATE TABLE [dbo].[customers](" &
        "[t_customerID] [int] IDENTITY(1000,1) NOT NULL," &
        "[t_salut] [nvarchar](50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL," &
        "[t_name] [nvarchar](150) COLLATE SQL_Latin1_General_CP1_CI_AS NULL," &
        "[t_surname] [nvarchar](150) COLLATE SQL_Latin1_General_CP1_CI_AS NULL," &
        "[t_company] [nvarchar](150) COLLATE SQL_Latin1_General_CP1_CI_AS NULL," &
        "[t_add1] [nvarchar](150) COLLATE SQL_Latin1_General_CP1_CI_AS NULL," &
        "[t_add2] [nvarchar](150) COLLATE SQL_Latin1_General_CP1_CI_AS NULL," &
        "[t_add3] [nvarchar](150) COLLATE SQL_Latin1_General_CP1_CI_AS NULL," &
        "[t_city] [nvarchar](150) COLLATE SQL_Latin1_General_CP1_CI_AS NULL," &
        "[t_postcode] [nvarchar](150) COLLATE SQL_Latin1_General_CP1_CI_AS NULL," &
        "[t_region] [nvarchar](150) COLLATE SQL_Latin1_General_CP1_CI_AS NULL," &
        "[t_country] [nvarchar](150) COLLATE SQL_Latin1_General_CP1_CI_AS NULL," &
        "[t_phone] [nvarchar](150) COLLATE SQL_Latin1_General_CP1_CI_AS NULL," &
        "[t_fax] [nvarchar](150) COLLATE SQL_Latin1_General_CP1_CI_AS NULL," &
        "[t_mobile] [nvarchar](150) COLLATE SQL_Latin1_General_CP1_CI_AS NULL," &
        "[t_email] [nvarchar](150) COLLATE SQL_Latin1_General_CP1_CI_AS NULL," &
        "[t_add1_1] [nvarchar](150) COLLATE SQL_Latin1_General_CP1_CI_AS NULL," &
        "[t_add2_1] [nvarchar](150) COLLATE SQL_Latin1_General_CP1_CI_AS NULL," &
        "[t_add3_1] [nvarchar](150) COLLATE SQL_Latin1_General_CP1_CI_AS NULL," &
        "[t_city_1] [nvarchar](150) COLLATE SQL_Latin1_General_CP1_CI_AS NULL," &
        "[t_postcode_1] [nvarchar](150) COLLATE SQL_Latin1_General_CP1_CI_AS NULL," &
        "[t_region_1] [nvarchar](150) COLLATE SQL_Latin1_General_CP1_CI_AS NULL," &
        "[t_country_1] [nvarchar](150) COLLATE SQL_Latin1_General_CP1_CI_AS NULL," &
        "[t_default] [int] NULL," &
        "[t_account] [int] NULL," &
        "[t_date] [datetime] NULL," &
        "[t_show] [int] NULL CONSTRAINT [DF_customers_t_show]  DEFAULT ((1))" &
        ") ON [PRIMARY]"

    ''' <summary>
    ''' The order-line columns of orderItemsTemp and orderItemsTempP; P1 to P12 follow them.
    ''' </summary>
    Private Const orderLineColumns As String = "[ID] [int] IDENTITY(1,1) NOT NULL," &
        "[t_orderID] [int] NULL," &
        "[t_productID] [int] NULL," &
        "[t_dsca] [nvarchar](250) NULL," &
        "[t_qana] [float] NULL," &
        "[t_amta] [float] NULL," &
        "[t_copr] [float] NULL," &
        "[t_tax] [float] NULL"

    Public Sub New()
        Dim x As Constants = New Constants()
        DBConnection = New SqlConnection(x.dbConnectionString)
    End Sub

#Region "Checks"

    ''' <summary>
    ''' orders.t_rego is the last column added, so its absence means the schema needs bringing up
    ''' to date.
    ''' </summary>
    Public Function checkRegoOrder() As Integer
        Return columnMissing("orders", "t_rego")
    End Function

    Public Function checkMobileInOrders() As Integer
        Return columnMissing("orders", "fromMobile") Or columnMissing("orders", "isPrinted")
    End Function

    Public Function checkCustomerTable() As Integer
        Return tableMissing("customers")
    End Function

    ''' <summary>
    ''' Returns 1 when a customer with the company 'Cash Sale' exists and 0 when none does. A
    ''' failed query returns 1, so the customers table is never dropped because of an error.
    ''' </summary>
    Public Function checkIfCashSaleExist() As Integer
        Dim DBCommand As New SqlCommand("SELECT count(*) as totalCount FROM [customers] where t_company = @company")
        DBCommand.Parameters.AddWithValue("@company", "Cash Sale")
        Dim totalCount As Integer = countRows(DBCommand, "DB3 ")
        If totalCount = 0 Then
            Return 0
        End If
        Return 1
    End Function

    Public Function checkOrderItemsTempExit() As Integer
        Return tableMissing("orderItemsTemp")
    End Function

    Public Function checkOrderItemsTempPExit() As Integer
        Return tableMissing("orderItemsTempP")
    End Function

    ''' <summary>
    ''' staff.t_pass holds each staff member's login PIN.
    ''' </summary>
    Public Function checkStaffIDNumbers() As Integer
        Return columnMissing("staff", "t_pass")
    End Function

    Public Function checkNumberOfPeople() As Integer
        Return columnMissing("orders", "numberOfPeople")
    End Function

    Public Function checkCustomProduct() As Integer
        Return tableMissing("customProducts")
    End Function

    Public Function checkAwayLogs() As Integer
        Return tableMissing("awayLogs")
    End Function

    ''' <summary>
    ''' The quick-pick tables behind the category and product buttons.
    ''' </summary>
    Public Function checkTicketTables() As Integer
        Return tableMissing("quickCategories") Or tableMissing("quickProducts")
    End Function

    Public Function checkPaidBy() As Integer
        Return columnMissing("payments", "paidBy") Or columnMissing("payments", "cashDrawer")
    End Function

    Public Function checkOrderItemsDisplay() As Integer
        Return tableMissing("orderItemsDisplay")
    End Function

    Public Function checkCustomerLoyaltyID() As Integer
        Return columnMissing("customers", "t_loyaltyID") Or columnMissing("customers", "t_loyaltyDiscount")
    End Function

    Public Function checkRego() As Integer
        Return columnMissing("customers", "t_rego") Or columnMissing("customers", "t_model") Or columnMissing("customers", "t_make")
    End Function

#End Region

#Region "Changes"

    ''' <summary>
    ''' Fills the NULLs that older product rows may hold, so every product shows and reads cleanly.
    ''' </summary>
    Public Function updateNullProducts() As Integer
        Dim DBCommand As New SqlCommand()
        DBCommand.CommandText = "update products set t_show = @one where t_show is null" & vbCrLf &
            "update products set t_ignoreStock = @zero where t_ignoreStock is null" & vbCrLf &
            "update products set t_stock = @zero where t_stock is null" & vbCrLf &
            "update products set t_notify = @zero where t_notify is null" & vbCrLf &
            "update products set t_barcode = @empty where t_barcode is null" & vbCrLf &
            "update products set t_line1 = @empty where t_line1 is null" & vbCrLf &
            "update products set t_line2 = @empty where t_line2 is null" & vbCrLf &
            "update products set t_location = @empty where t_location is null" & vbCrLf &
            "update products set t_picture = @empty where t_picture is null"
        DBCommand.Parameters.AddWithValue("@one", 1)
        DBCommand.Parameters.AddWithValue("@zero", 0)
        DBCommand.Parameters.AddWithValue("@empty", "")
        Return executeCommand(DBCommand, "DB4 ")
    End Function

    Public Function addMobileInOrders() As Integer
        addColumn("orders", "fromMobile", "[int]", 0)
        Return addColumn("orders", "isPrinted", "[int]", 0)
    End Function

    ''' <summary>
    ''' Makes the customers table and links orders to customers by t_customerID.
    ''' </summary>
    Public Function createCustTableAlterOrder() As Integer
        createCustTable()
        Return addColumn("orders", "t_customerID", "[int]")
    End Function

    ''' <summary>
    ''' Adds the two default customers, Cash Sale (1000 in a new table) and Account Customer (1001),
    ''' and points the orders sold to them at those IDs, as frmNumpad.insertDefaultValues does.
    ''' </summary>
    Public Function addUpdateValues() As Integer
        Dim blanks As String = "@empty, @empty, @empty, @empty, @empty, @empty, @empty, @empty, @empty, @empty, @empty, @empty, @empty, @empty, @empty, @empty, @empty"
        Dim DBCommand As New SqlCommand()
        DBCommand.CommandText = "insert into [dbo].[customers] (t_name, t_surname, t_company, t_add1, t_default, t_account, t_date, t_show, [t_salut],[t_add2],[t_add3],[t_city],[t_postcode],[t_region],[t_country],[t_phone],[t_fax],[t_mobile],[t_email],[t_add1_1],[t_add2_1],[t_add3_1],[t_city_1],[t_postcode_1],[t_region_1],[t_country_1]) values (@cashName, @cashSurname, @cashCompany, @cashAdd1, 1, 0, {fn now()}, 1, @empty, " & blanks & ")" & vbCrLf &
            "insert into [dbo].[customers] (t_name, t_surname, t_company, t_add1, t_default, t_account, t_date, t_show, [t_salut],[t_add2],[t_add3],[t_city],[t_postcode],[t_region],[t_country],[t_phone],[t_fax],[t_mobile],[t_email],[t_add1_1],[t_add2_1],[t_add3_1],[t_city_1],[t_postcode_1],[t_region_1],[t_country_1]) values (@accountName, @accountSurname, @accountCompany, @empty, 0, 1, {fn now()}, 1, @empty, " & blanks & ")" & vbCrLf &
            "update [orders] set t_customerID = (select min(t_customerID) from customers where t_company = @cashCompany) where t_customer = @cashCompany" & vbCrLf &
            "update [orders] set t_customerID = (select min(t_customerID) from customers where t_company = @accountCompany) where t_customer = @accountCompany"
        DBCommand.Parameters.AddWithValue("@cashName", "Cash")
        DBCommand.Parameters.AddWithValue("@cashSurname", "Sale")
        DBCommand.Parameters.AddWithValue("@cashCompany", "Cash Sale")
        DBCommand.Parameters.AddWithValue("@cashAdd1", "Pick Up")
        DBCommand.Parameters.AddWithValue("@accountName", "Account")
        DBCommand.Parameters.AddWithValue("@accountSurname", "Customer")
        DBCommand.Parameters.AddWithValue("@accountCompany", "Account Customer")
        DBCommand.Parameters.AddWithValue("@empty", "")
        Return executeCommand(DBCommand, "DB5 ")
    End Function

    ''' <summary>
    ''' Gives an older customers table the columns that createTables' table has and it may lack.
    ''' </summary>
    Public Function editCustomerTable() As Integer
        addColumn("customers", "t_default", "[int]", 0)
        addColumn("customers", "t_account", "[int]", 0)
        addColumn("customers", "t_date", "[datetime]")
        Return addColumn("customers", "t_show", "[int]", 1)
    End Function

    Public Function deleteCustomerTable() As Integer
        Return executeCommand(New SqlCommand("DROP TABLE [dbo].[customers]"), "DB6 ")
    End Function

    Public Function createCustTable() As Integer
        Return executeCommand(New SqlCommand(customersTable), "DB7 ")
    End Function

    ''' <summary>
    ''' The cart of an open ticket, with the P1 to P12 split columns.
    ''' </summary>
    Public Function createOrderItemsTemp() As Integer
        Return executeCommand(New SqlCommand("CREATE TABLE [dbo].[orderItemsTemp](" & orderLineColumns & splitColumns() & ") ON [PRIMARY]"), "DB8 ")
    End Function

    Public Function createOrderItemsTempP() As Integer
        Return executeCommand(New SqlCommand("CREATE TABLE [dbo].[orderItemsTempP](" & orderLineColumns & splitColumns() & ") ON [PRIMARY]"), "DB9 ")
    End Function

    ''' <summary>
    ''' Adds the login PIN. Staff made before it (such as the first run's staff member) get PIN 0,
    ''' the login ID the startup wizard tells the user about.
    ''' </summary>
    Public Function createStaffIDNumbers() As Integer
        Return addColumn("staff", "t_pass", "[int]", 0)
    End Function

    Public Function createNumberOfPeople() As Integer
        Return addColumn("orders", "numberOfPeople", "[int]", 0)
    End Function

    Public Function createCustomProduct() As Integer
        Return executeCommand(New SqlCommand("CREATE TABLE [dbo].[customProducts](" &
            "[ID] [int] IDENTITY(1,1) NOT NULL," &
            "[productID] [int] NULL," &
            "[t_item] [nvarchar](250) NULL," &
            "[t_itemCost] [float] NULL" &
            ") ON [PRIMARY]"), "DB10 ")
    End Function

    Public Function createAwayLogs() As Integer
        Return executeCommand(New SqlCommand("CREATE TABLE [dbo].[awayLogs](" &
            "[ID] [int] IDENTITY(1,1) NOT NULL," &
            "[t_staff] [nvarchar](150) NULL," &
            "[t_message] [nvarchar](500) NULL," &
            "[t_table] [nvarchar](150) NULL," &
            "[t_date] [datetime] NULL" &
            ") ON [PRIMARY]"), "DB11 ")
    End Function

    ''' <summary>
    ''' Makes the quick-pick tables: quickCategories rows 1 to 24 (six per category page) and
    ''' quickProducts rows 1 to 140 (35 buttons per product page), with the columns productID_N,
    ''' description_N, color_N and t_show_N for each category position N. Every slot starts empty,
    ''' grey and hidden; addNewDBFields then fills them from the products.
    ''' </summary>
    Public Function createTicketTables() As Integer
        If tableMissing("quickCategories") = 1 Then
            Dim DBCommand As New SqlCommand()
            Dim sqlText As String = "CREATE TABLE [dbo].[quickCategories](" &
                "[ID] [int] NOT NULL," &
                "[category] [nvarchar](150) NULL," &
                "[t_show] [int] NULL" &
                ") ON [PRIMARY]"
            For counter As Integer = 1 To 24
                sqlText &= vbCrLf & "insert into [quickCategories] (ID, category, t_show) values (@ID" & counter & ", @empty, @zero)"
                DBCommand.Parameters.AddWithValue("@ID" & counter, counter)
            Next
            DBCommand.CommandText = sqlText
            DBCommand.Parameters.AddWithValue("@empty", "")
            DBCommand.Parameters.AddWithValue("@zero", 0)
            executeCommand(DBCommand, "DB12 ")
        End If

        If tableMissing("quickProducts") = 1 Then
            Dim DBCommand As New SqlCommand()
            Dim columns As String = ""
            Dim emptySlots As String = ""
            For position As Integer = 1 To 24
                columns &= ",[productID_" & position & "] [int] NULL,[description_" & position & "] [nvarchar](250) NULL,[color_" & position & "] [nvarchar](50) NULL,[t_show_" & position & "] [int] NULL"
                If position > 1 Then emptySlots &= ", "
                emptySlots &= "productID_" & position & " = @zero, description_" & position & " = @empty, color_" & position & " = @gray, t_show_" & position & " = @zero"
            Next
            Dim sqlText As String = "CREATE TABLE [dbo].[quickProducts]([ID] [int] NOT NULL" & columns & ") ON [PRIMARY]"
            For counter As Integer = 1 To 140
                sqlText &= vbCrLf & "insert into [quickProducts] (ID) values (@ID" & counter & ")"
                DBCommand.Parameters.AddWithValue("@ID" & counter, counter)
            Next
            sqlText &= vbCrLf & "update [quickProducts] set " & emptySlots
            DBCommand.CommandText = sqlText
            DBCommand.Parameters.AddWithValue("@empty", "")
            DBCommand.Parameters.AddWithValue("@zero", 0)
            DBCommand.Parameters.AddWithValue("@gray", "gray")
            executeCommand(DBCommand, "DB13 ")
        End If
        Return 1
    End Function

    ''' <summary>
    ''' Who took each payment (staff ID) and into which cash drawer, for the till report.
    ''' </summary>
    Public Function createPaidBy() As Integer
        addColumn("payments", "paidBy", "[int]", 0)
        Return addColumn("payments", "cashDrawer", "[nvarchar](150)")
    End Function

    ''' <summary>
    ''' Lines sent to a kitchen display.
    ''' </summary>
    Public Function createOrderItemsDisplay() As Integer
        Return executeCommand(New SqlCommand("CREATE TABLE [dbo].[orderItemsDisplay](" &
            "[ID] [int] IDENTITY(1,1) NOT NULL," &
            "[t_orderID] [int] NULL," &
            "[t_monitor] [int] NULL," &
            "[t_item] [nvarchar](250) NULL," &
            "[t_qty] [int] NULL" &
            ") ON [PRIMARY]"), "DB14 ")
    End Function

    ''' <summary>
    ''' The loyalty card number and the discount it gives.
    ''' </summary>
    Public Function createCustomerLoyaltyID() As Integer
        addColumn("customers", "t_loyaltyID", "[int]", 0)
        Return addColumn("customers", "t_loyaltyDiscount", "[float]", 0)
    End Function

    ''' <summary>
    ''' The customer's car: registration, model and make.
    ''' </summary>
    Public Function createRego() As Integer
        addColumn("customers", "t_rego", "[nvarchar](50)")
        addColumn("customers", "t_model", "[nvarchar](100)")
        Return addColumn("customers", "t_make", "[nvarchar](100)")
    End Function

    Public Function createRegoOrder() As Integer
        Return addColumn("orders", "t_rego", "[nvarchar](50)")
    End Function

#End Region

#Region "Helpers"

    ''' <summary>
    ''' 1 when the table is missing, 0 when it exists or the query failed.
    ''' </summary>
    Private Function tableMissing(ByVal tableName As String) As Integer
        Dim DBCommand As New SqlCommand("SELECT count(*) as totalCount FROM INFORMATION_SCHEMA.TABLES where TABLE_NAME = @tableName")
        DBCommand.Parameters.AddWithValue("@tableName", tableName)
        If countRows(DBCommand, "DB1 ") = 0 Then
            Return 1
        End If
        Return 0
    End Function

    ''' <summary>
    ''' 1 when the column is missing, 0 when it exists or the query failed.
    ''' </summary>
    Private Function columnMissing(ByVal tableName As String, ByVal columnName As String) As Integer
        Dim DBCommand As New SqlCommand("SELECT count(*) as totalCount FROM INFORMATION_SCHEMA.COLUMNS where TABLE_NAME = @tableName and COLUMN_NAME = @columnName")
        DBCommand.Parameters.AddWithValue("@tableName", tableName)
        DBCommand.Parameters.AddWithValue("@columnName", columnName)
        If countRows(DBCommand, "DB2 ") = 0 Then
            Return 1
        End If
        Return 0
    End Function

    ''' <summary>
    ''' Adds a nullable column when it is missing. With a default value, the column gets a default
    ''' constraint and the rows already there get the value too.
    ''' </summary>
    Private Function addColumn(ByVal tableName As String, ByVal columnName As String, ByVal columnType As String, Optional ByVal defaultValue As Object = Nothing) As Integer
        If columnMissing(tableName, columnName) = 0 Then
            Return 0
        End If
        Dim DBCommand As New SqlCommand()
        DBCommand.CommandText = "ALTER TABLE [dbo].[" & tableName & "] ADD [" & columnName & "] " & columnType & " NULL"
        If defaultValue IsNot Nothing Then
            DBCommand.CommandText &= vbCrLf & "ALTER TABLE [dbo].[" & tableName & "] ADD CONSTRAINT [DF_" & tableName & "_" & columnName & "] DEFAULT ((" & CInt(defaultValue) & ")) FOR [" & columnName & "]"
            DBCommand.CommandText &= vbCrLf & "update [" & tableName & "] set [" & columnName & "] = @value where [" & columnName & "] is null"
            DBCommand.Parameters.AddWithValue("@value", defaultValue)
        End If
        Return executeCommand(DBCommand, "DB15 ")
    End Function

    ''' <summary>
    ''' P1 to P12: how much of a line each of up to twelve people takes when a bill is split.
    ''' </summary>
    Private Function splitColumns() As String
        Dim columns As String = ""
        For counter As Integer = 1 To 12
            columns &= ",[P" & counter & "] [float] NULL"
        Next
        Return columns
    End Function

    ''' <summary>
    ''' Reads totalCount from a count query; -1 when the query failed.
    ''' </summary>
    Private Function countRows(ByVal DBCommand As SqlCommand, ByVal errorCode As String) As Integer
        Dim totalCount As Integer = -1
        DBCommand.Connection = DBConnection
        Try
            DBConnection.Open()
            Dim DBDataReader As SqlDataReader = DBCommand.ExecuteReader()
            While DBDataReader.Read()
                totalCount = DBDataReader("totalCount")
            End While
        Catch np As Exception
            errorDAO.insertError(errorCode & np.Message)
        Finally
            DBCommand.Connection.Close()
        End Try
        Return totalCount
    End Function

    Private Function executeCommand(ByVal DBCommand As SqlCommand, ByVal errorCode As String) As Integer
        Dim anyChange As Integer
        DBCommand.Connection = DBConnection
        Try
            DBConnection.Open()
            anyChange = DBCommand.ExecuteNonQuery()
        Catch np As SqlException
            errorDAO.insertError(errorCode & np.Message)
        Finally
            DBCommand.Connection.Close()
        End Try
        Return anyChange
    End Function

#End Region

End Class
End Namespace
