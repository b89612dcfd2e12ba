' Sets up the SQL Server store for a sales application with orders, products, customers, staff and
' till tables. doTablesExist probes whether the options table can be queried, so a caller can tell
' whether setup is still needed; each build step concatenates one T-SQL batch and runs it with
' ExecuteReader. All methods share DBConnection, built once from Common.Constants, and each opens
' and closes it per call, so calls must not overlap. Order matters: createTables switches to
' renroVia, which createDatabase makes, and insertDefaultValues relies on the tables, identity
' seeds and defaults that createTables sets.
Imports System.Data
Imports System.Data.SqlClient
Imports System.IO
''' <summary>
''' Builds the renroVia database in three steps: createDatabase, then createTables, then
''' insertDefaultValues. Each step sends one SQL batch over the shared connection and returns 0 on
''' success or 1 on any exception. The connection is closed again in Finally.
''' </summary>
Public Class createDatabase
    ''' <summary>
    ''' One connection for every method, left closed by the constructor; each method opens it and
    ''' closes it in Finally, so a call made while another is still running would find it already
    ''' open and fail.
    ''' </summary>
    Dim DBConnection As SqlConnection
    Public Sub New()
        Dim c As New Common.Constants
        DBConnection = New SqlConnection(c.dbConnectionString)
    End Sub
    ''' <summary>
    ''' Returns 0 when SELECT count(*) on options runs, whether or not the table has rows, since
    ''' count(*) always yields one row; it returns 1 on any exception, such as a missing table, a
    ''' missing database or an unreachable server. The query names no database, so it runs in
    ''' whichever catalog the connection string opens.
    ''' </summary>
    Function doTablesExist() As Integer
        Dim errorCode As Integer = 0
        Dim str As String = "SELECT count(*) as anyRecord FROM [dbo].[options]"

        Dim theCommand As New SqlCommand(str, DBConnection)
        Try
            theCommand.Connection.Open()
            Dim theReader As SqlDataReader = theCommand.ExecuteReader
            ' At most one row is read and its count is never looked at; only whether the query ran
            ' decides the result.
            While theReader.Read
                Exit While
            End While
        Catch ex As Exception
            errorCode = 1
        Finally
            ' Runs even when Open threw; closing a connection that never opened does not throw.
            theCommand.Connection.Close()
        End Try
        Return errorCode
    End Function
    ''' <summary>
    ''' Places the data and log files under the system drive's Program Files folder. For example, if
    ''' the System folder is "C:\Windows\system32", then theLetter is "C". When "C:\Program Files
    ''' (x86)" exists, the data file becomes "C:\Program Files (x86)\Microsoft SQL
    ''' Server\MSSQL.1\MSSQL\Data\renroVia_data.mdf".
    ''' </summary>
    Function createDatabase() As Integer
        Dim programFilesX86Directory As String = ""
        Dim theDrive As String = Environment.GetFolderPath(Environment.SpecialFolder.System)
        ' Takes the text before the first colon, the system drive letter, so the files go on the
        ' same drive as Windows.
        Dim theLetter As String = Split(theDrive, ":")(0).ToString
        ' The folder is tested on the machine running this code, while SQL Server creates the
        ' files; the paths in the batch therefore assume the server runs on this machine with its
        ' data folder under MSSQL.1.
        If Directory.Exists(theLetter & ":\Program Files (x86)") Then
            programFilesX86Directory = "Program Files (x86)"
        Else
            programFilesX86Directory = "Program Files"
        End If
        Dim errorCode As Integer = 0
        Dim str As String = ""
        ' Switching to master first keeps the batch independent of the catalog the connection
        ' string names.
        str &= vbCrLf & "USE [master] "
        str &= vbCrLf & "CREATE DATABASE [renroVia] ON PRIMARY "
        str &= vbCrLf & "( NAME = N'renroVia', FILENAME = N'" & theLetter & ":\" & programFilesX86Directory & "\Microsoft SQL Server\MSSQL.1\MSSQL\Data\renroVia_data.mdf' "
        ' Starts the data file at 167936KB, which is 164 MB (167936 / 1024), with no size cap and
        ' growth in 16384KB (16 MB) steps.
        str &= ", SIZE = 167936KB , MAXSIZE = UNLIMITED, FILEGROWTH = 16384KB ) "
        str &= vbCrLf & " LOG ON  "
        str &= vbCrLf & "( NAME = N'renroVia_log', FILENAME = N'" & theLetter & ":\" & programFilesX86Directory & "\Microsoft SQL Server\MSSQL.1\MSSQL\Data\renroVia_log.ldf' "
        ' The log starts at 2048KB (2 MB), may grow to 2048GB, and grows in the same 16 MB steps
        ' as the data file.
        str &= ", SIZE = 2048KB , MAXSIZE = 2048GB , FILEGROWTH = 16384KB) "
        str &= vbCrLf & " COLLATE SQL_Latin1_General_CP1_CI_AS "
        ' Sets renroVia's compatibility level to 80 in the same batch, right after the database is
        ' created.
        str &= vbCrLf & "EXEC dbo.sp_dbcmptlevel @dbname=N'renroVia', @new_cmptlevel=80 "

        Dim theCommand As New SqlCommand(str, DBConnection)
        Try
            theCommand.Connection.Open()
            ' ExecuteReader runs the whole batch; the DDL returns no rows, so the loop exits at
            ' once and the reader serves only to execute. The other two build steps work the same
            ' way.
            Dim theReader As SqlDataReader = theCommand.ExecuteReader
            While theReader.Read

                Exit While
            End While
        Catch ex As Exception
            ' No message is shown here, unlike the other two steps. The caller only sees 1, and
            ' that includes the case where renroVia already exists.
            errorCode = 1
        Finally
            theCommand.Connection.Close()
        End Try
        Return errorCode
    End Function
    ''' <summary>
    ''' Builds one batch that creates eleven tables, then adds default constraints and one column to
    ''' tables made earlier in the same batch; it returns 0 or 1 like the other steps.
    ''' </summary>
    Function createTables() As Integer

        Dim errorCode As Integer = 0
        Dim str As String = ""
        ' Sets the database context so each CREATE TABLE lands in renroVia, whatever catalog
        ' the connection opened.
        str &= vbCrLf & "USE [renroVia]  "
        ' SET options last for the session, so these repeats before each table change nothing
        ' after the first but keep each block self-contained.
        str &= vbCrLf & "SET ANSI_NULLS ON   "
        str &= vbCrLf & "SET QUOTED_IDENTIFIER ON   "
        ' options holds settings as integer flags plus t_pass; insertDefaultValues writes its one
        ' seed row.
        str &= vbCrLf & "CREATE TABLE [dbo].[options]("
        str &= "[ID] [int] IDENTITY(1,1) NOT NULL,"
        str &= "	[stockReminder] [int] NULL,"
        str &= "	[outOfStockReminder] [int] NULL,"
        str &= "	[printer] [int] NULL,"
        str &= "	[t_pass] [nvarchar](50) NULL"
        str &= ") ON [PRIMARY]"
        str &= vbCrLf & "USE [renroVia]   "
        str &= vbCrLf & "SET ANSI_NULLS ON   "
        str &= vbCrLf & "SET QUOTED_IDENTIFIER ON  "
        str &= vbCrLf & "CREATE TABLE [dbo].[orderItems](	[ID] [int] IDENTITY(1,1) NOT NULL,"
        str &= "	[t_orderID] [int] NULL,"
        str &= "	[t_productID] [int] NULL,"
        str &= "	[t_dsca] [nvarchar](250) NULL,"
        str &= "	[t_qana] [float] NULL,"
        str &= "	[t_amta] [float] NULL,"
        str &= "	[t_copr] [float] NULL,"
        str &= "	[t_tax] [float] NULL"
        str &= ") ON [PRIMARY]"
        str &= vbCrLf & "USE [renroVia]  "
        str &= vbCrLf & "SET ANSI_NULLS ON   "
        str &= vbCrLf & "SET QUOTED_IDENTIFIER ON  "
        ' Order numbers start at 10000 and rise by 1, so the first order gets 10000 and the second
        ' 10001.
        str &= vbCrLf & "CREATE TABLE [dbo].[orders](	[t_orderID] [int] IDENTITY(10000,1) NOT NULL,"
        str &= "	[t_customer] [nvarchar](150) NULL,"
        str &= "	[t_staff] [int] NULL,"
        str &= "	[t_staffString] [nvarchar](150) NULL,"
        str &= "	[t_soldTo1] [nvarchar](150) NULL,"
        str &= "	[t_soldTo2] [nvarchar](150) NULL,"
        str &= "	[t_soldTo3] [nvarchar](150) NULL,"
        str &= "	[t_deliveredTo1] [nvarchar](150) NULL,"
        str &= "	[t_deliveredTo2] [nvarchar](150) NULL,"
        str &= "	[t_deliveredTo3] [nvarchar](150) NULL,"
        str &= "	[t_orderNotes] [ntext] NULL,"
        str &= "	[t_paymentMethod] [nvarchar](50) NULL,[t_gst] [float] NULL,"
        str &= "	[t_discount] [float] NULL,"
        str &= "	[t_orderTotal] [float] NULL,"
        str &= "	[t_given] [float] NULL,"
        str &= "	[t_change] [float] NULL,"
        ' isPrinted, fromMobile and t_show get their defaults from the ALTER TABLE statements at
        ' the end of the batch, not here.
        str &= "	[t_date] [datetime] NULL,[isPrinted] [int] NULL,[fromMobile] [int] NULL,[t_show] [int] NULL"
        str &= ") ON [PRIMARY] TEXTIMAGE_ON [PRIMARY]  "
        str &= vbCrLf & "USE [renroVia]   "
        str &= vbCrLf & "SET ANSI_NULLS ON  "
        str &= vbCrLf & "SET QUOTED_IDENTIFIER ON  "
        str &= vbCrLf & "CREATE TABLE [dbo].[payments](	[ID] [int] IDENTITY(1,1) NOT NULL,"
        str &= "	[t_orderID] [int] NULL,"
        str &= "	[t_paid] [float] NULL,"
        str &= "	[t_datePaid] [datetime] NULL,"
        str &= "	[t_paymentMethod] [nvarchar](50) NULL"
        str &= ") ON [PRIMARY]"
        str &= vbCrLf & "USE [renroVia]   "
        str &= vbCrLf & "SET ANSI_NULLS ON  "
        str &= vbCrLf & "SET QUOTED_IDENTIFIER ON  "
        ' Product IDs start at 1000, so the first seeded product, Standard Wash for a Sedan, gets
        ' 1000 on a fresh table.
        str &= vbCrLf & "CREATE TABLE [dbo].[products](	[t_productID] [int] IDENTITY(1000,1) NOT NULL,"
        str &= "	[t_product] [nvarchar](250) NULL,"
        str &= "	[t_barcode] [nvarchar](100) NULL,"
        str &= "	[t_line1] [nvarchar](100) NULL,"
        str &= "	[t_line2] [nvarchar](100) NULL,"
        str &= "	[t_category] [nvarchar](100) NULL,"
        str &= "	[t_location] [nvarchar](50) NULL,"
        str &= "	[t_stock] [int] NULL,"
        str &= "	[t_notify] [int] NULL,"
        ' Prices come in two sets, suffixed _c and _s, each with t_Tax, t_ExTax and t_IncTax; the
        ' seed rows in insertDefaultValues show how the three relate.
        str &= "	[t_Tax_c] [int] NULL,"
        str &= "	[t_ExTax_c] [float] NULL,"
        str &= "	[t_IncTax_c] [float] NULL,"
        str &= "	[t_Tax_s] [int] NULL,"
        str &= "	[t_ExTax_s] [float] NULL,"
        str &= "	[t_IncTax_s] [float] NULL,"
        str &= "	[t_picture] [nvarchar](250) NULL,"
        str &= "	[t_ignoreStock] [int] NULL,"
        str &= "	[t_date] [datetime] NULL,[t_show] [int] NULL"
        str &= ") ON [PRIMARY] "
        str &= vbCrLf & "USE [renroVia]   "
        str &= vbCrLf & "SET ANSI_NULLS ON  "
        str &= vbCrLf & "SET QUOTED_IDENTIFIER ON  "
        ' A table named like the database itself, holding business details; insertDefaultValues
        ' seeds one row and leaves t_school NULL.
        str &= vbCrLf & "CREATE TABLE [dbo].[renroVia](	[ID] [int] IDENTITY(1,1) NOT NULL,"
        str &= "	[t_businessName] [nvarchar](250) NULL,"
        str &= "	[t_abn] [nvarchar](250) NULL,"
        str &= "	[t_address] [nvarchar](250) NULL,"
        str &= "	[t_phone] [nvarchar](250) NULL,"
        str &= "	[posType] [int] NULL, [t_school] [nvarchar](5) NULL"
        str &= ") ON [PRIMARY]  "
        str &= vbCrLf & "USE [renroVia]   "
        str &= vbCrLf & "SET ANSI_NULLS ON  "
        str &= vbCrLf & "SET QUOTED_IDENTIFIER ON  "
        ' t_name is the one NOT NULL data column here; staff IDs start at 1000.
        str &= vbCrLf & "CREATE TABLE [dbo].[staff](	[t_staffID] [int] IDENTITY(1000,1) NOT NULL,"
        str &= "	[t_name] [nvarchar](150) NOT NULL,"
        str &= "	[t_position] [nvarchar](150) NULL,"
        str &= "	[t_default] [int] NULL,"
        str &= "	[t_admin] [int] NULL,"
        str &= "	[t_date] [datetime] NULL,"
        str &= "	[t_show] [int] NULL"
        str &= ") ON [PRIMARY]  "
        str &= vbCrLf & "USE [renroVia]   "
        str &= vbCrLf & "SET ANSI_NULLS ON  "
        str &= vbCrLf & "SET QUOTED_IDENTIFIER ON  "
        ' isAdded defaults to 0 through a named constraint declared inline, so inserting only
        ' t_error stores 0 there.
        str &= vbCrLf & "CREATE TABLE [dbo].[errors](	[ID] [int] IDENTITY(1,1) NOT NULL,[t_error] [ntext] COLLATE SQL_Latin1_General_CP1_CI_AS NULL,[isAdded] [int] NULL CONSTRAINT [DF_errors_isAdded] DEFAULT ((0))) ON [PRIMARY] TEXTIMAGE_ON [PRIMARY]  "
        str &= vbCrLf & "USE [renroVia]   "
        str &= vbCrLf & "SET ANSI_NULLS ON  "
        str &= vbCrLf & "SET QUOTED_IDENTIFIER ON  "
        str &= vbCrLf & "CREATE TABLE [dbo].[keys]([ID] [int] IDENTITY(1,1) NOT NULL,[theKey] [nvarchar](100) NULL,[simplyKey] [nvarchar](100) NULL) ON [PRIMARY]  "
        str &= vbCrLf & "USE [renroVia]   "
        str &= vbCrLf & "SET ANSI_NULLS ON  "
        str &= vbCrLf & "SET QUOTED_IDENTIFIER ON  "
        str &= vbCrLf & "CREATE TABLE [dbo].[till](	[ID] [int] IDENTITY(1,1) NOT NULL,"
        str &= "	[t_orderID] [int] NULL,"
        str &= "	[t_date] [datetime] NULL, [t_paymentID] [int] NULL"
        str &= ") ON [PRIMARY]  "
        str &= vbCrLf & "USE [renroVia]   "
        str &= vbCrLf & "SET ANSI_NULLS ON  "
        str &= vbCrLf & "SET QUOTED_IDENTIFIER ON  "
        ' Customer IDs start at 1000, so on a fresh table the first customer inserted gets 1000
        ' and the second 1001; insertDefaultValues relies on this when it links orders to the
        ' default customers. t_show defaults to 1 through an inline constraint.
        str &= vbCrLf & "CREATE TABLE [dbo].[customers]([t_customerID] [int] IDENTITY(1000,1) NOT NULL,[t_salut] [nvarchar](50) COLLATE SQL_Latin1_General_CP1_CI_AS NULL,[t_name] [nvarchar](150) COLLATE SQL_Latin1_General_CP1_CI_AS NULL,[t_surname] [nvarchar](150) COLLATE SQL_Latin1_General_CP1_CI_AS NULL,[t_company] [nvarchar](150) COLLATE SQL_Latin1_General_CP1_CI_AS NULL,[t_add1] [nvarchar](150) COLLATE SQL_Latin1_General_CP1_CI_AS NULL,[t_add2] [nvarchar](150) COLLATE SQL_Latin1_General_CP1_CI_AS NULL,[t_add3] [nvarchar](150) COLLATE SQL_Latin1_General_CP1_CI_AS NULL,[t_city] [nvarchar](150) COLLATE SQL_Latin1_General_CP1_CI_AS NULL,[t_postcode] [nvarchar](150) COLLATE SQL_Latin1_General_CP1_CI_AS NULL,[t_region] [nvarchar](150) COLLATE SQL_Latin1_General_CP1_CI_AS NULL,[t_country] [nvarchar](150) COLLATE SQL_Latin1_General_CP1_CI_AS NULL,[t_phone] [nvarchar](150) COLLATE SQL_Latin1_General_CP1_CI_AS NULL,[t_fax] [nvarchar](150) COLLATE SQL_Latin1_General_CP1_CI_AS NULL,[t_mobile] [nvarchar](150) COLLATE SQL_Latin1_General_CP1_CI_AS NULL,[t_email] [nvarchar](150) COLLATE SQL_Latin1_General_CP1_CI_AS NULL,[t_add1_1] [nvarchar](150) COLLATE SQL_Latin1_General_CP1_CI_AS NULL,[t_add2_1] [nvarchar](150) COLLATE SQL_Latin1_General_CP1_CI_AS NULL,[t_add3_1] [nvarchar](150) COLLATE SQL_Latin1_General_CP1_CI_AS NULL,[t_city_1] [nvarchar](150) COLLATE SQL_Latin1_General_CP1_CI_AS NULL,[t_postcode_1] [nvarchar](150) COLLATE SQL_Latin1_General_CP1_CI_AS NULL,[t_region_1] [nvarchar](150) COLLATE SQL_Latin1_General_CP1_CI_AS NULL,[t_country_1] [nvarchar](150) COLLATE SQL_Latin1_General_CP1_CI_AS NULL,[t_default] [int] NULL,[t_account] [int] NULL,[t_date] [datetime] NULL,[t_show] [int] NULL CONSTRAINT [DF_customers_t_show]  DEFAULT ((1))) ON [PRIMARY]"
        ' These defaults are added after the tables exist in the same batch; an order row inserted
        ' without these columns gets isPrinted 0, fromMobile 0 and t_show 1, and products and
        ' staff rows get t_show 1.
        str &= vbCrLf & "ALTER TABLE [dbo].[orders] ADD  CONSTRAINT [DF_orders_isPrinted]  DEFAULT ((0)) FOR [isPrinted]  "
        str &= vbCrLf & "ALTER TABLE [dbo].[orders] ADD  CONSTRAINT [DF_orders_fromMobile]  DEFAULT ((0)) FOR [fromMobile]  "
        str &= vbCrLf & "ALTER TABLE [dbo].[orders] ADD  CONSTRAINT [DF_orders_t_show]  DEFAULT ((1)) FOR [t_show]  "
        str &= vbCrLf & "ALTER TABLE [dbo].[products] ADD  CONSTRAINT [DF_products_t_show]  DEFAULT ((1)) FOR [t_show]  "
        str &= vbCrLf & "ALTER TABLE [dbo].[staff] ADD  CONSTRAINT [DF_staff_t_show]  DEFAULT ((1)) FOR [t_show]   "
        ' t_customerID is added after creation, nullable and without a default, so it reads NULL
        ' for existing rows until insertDefaultValues fills it for the two default customers.
        str &= vbCrLf & "ALTER TABLE [dbo].[orders] ADD [t_customerID] [int]"

        ' No transaction wraps the batch, so tables made before a failing statement stay; running
        ' it again then stops at the first CREATE TABLE whose table already exists.
        Dim theCommand As New SqlCommand(str, DBConnection)
        Try
            theCommand.Connection.Open()
            Dim theReader As SqlDataReader = theCommand.ExecuteReader
            While theReader.Read

                Exit While
            End While
        Catch ex As Exception
            ' Shows the server's message to the user before reporting 1, so a failure is visible
            ' even if the caller ignores the code.
            MsgBox(ex.Message)
            errorCode = 1
        Finally
            theCommand.Connection.Close()
        End Try
        Return errorCode
    End Function
    ''' <summary>
    ''' The rows go into renroVia, where createTables made the tables. Nothing checks for existing
    ''' rows, so running this twice duplicates every seed row.
    ''' </summary>
    Function insertDefaultValues(ByVal installDefault As Integer) As Integer
        Dim errorCode As Integer = 0
        Dim str As String = ""
        ' Every statement after this runs in renroVia regardless of the connection's default
        ' catalog.
        str &= vbCrLf & "USE [renroVia]  "
        'options
        str &= vbCrLf & " INSERT INTO [dbo].[options] ([stockReminder],[outOfStockReminder],[printer],[t_pass]) VALUES (1,1,0,'renroVia')"
        ' Placeholder business details for the user to replace; posType is 0 and t_school is not
        ' given, so it stays NULL.
        str &= vbCrLf & " INSERT INTO [dbo].renroVia([t_businessName],[t_abn],[t_address],[t_phone],[posType]) VALUES ('your business name', 'your abn', 'your address','your phone', 0)"
        'till
        str &= vbCrLf & " INSERT INTO [dbo].[till]([t_orderID],[t_date], t_paymentID)VALUES (0,'1/1/2000', 0)"
        'keys
        str &= vbCrLf & " insert into [dbo].keys (theKey, simplyKey) values ('822245', '821683')"
        str &= vbCrLf & " insert into [dbo].keys (theKey, simplyKey) values ('566935', '778078')"
        str &= vbCrLf & " insert into [dbo].keys (theKey, simplyKey) values ('244807', '785929')"
        str &= vbCrLf & " insert into [dbo].keys (theKey, simplyKey) values ('490646', '717868')"
        str &= vbCrLf & " insert into [dbo].keys (theKey, simplyKey) values ('862200', '391773')"
        str &= vbCrLf & " insert into [dbo].keys (theKey, simplyKey) values ('295094', '617321')"
        str &= vbCrLf & " insert into [dbo].keys (theKey, simplyKey) values ('205777', '797777')"
        str &= vbCrLf & " insert into [dbo].keys (theKey, simplyKey) values ('624358', '263737')"
        str &= vbCrLf & " insert into [dbo].keys (theKey, simplyKey) values ('524324', '715316')"
        str &= vbCrLf & " insert into [dbo].keys (theKey, simplyKey) values ('483653', '727257')"
        str &= vbCrLf & " insert into [dbo].keys (theKey, simplyKey) values ('589598', '793727')"
        str &= vbCrLf & " insert into [dbo].keys (theKey, simplyKey) values ('357822', '656757')"
        str &= vbCrLf & " insert into [dbo].keys (theKey, simplyKey) values ('232277', '722008')"
        str &= vbCrLf & " insert into [dbo].keys (theKey, simplyKey) values ('902424', '799536')"
        str &= vbCrLf & " insert into [dbo].keys (theKey, simplyKey) values ('222629', '168077')"
        str &= vbCrLf & " insert into [dbo].keys (theKey, simplyKey) values ('427222', '587737')"
        str &= vbCrLf & " insert into [dbo].keys (theKey, simplyKey) values ('223998', '778713')"
        str &= vbCrLf & " insert into [dbo].keys (theKey, simplyKey) values ('852704', '919213')"
        str &= vbCrLf & " insert into [dbo].keys (theKey, simplyKey) values ('443986', '311319')"
        str &= vbCrLf & " insert into [dbo].keys (theKey, simplyKey) values ('394932', '767207')"
        str &= vbCrLf & " insert into [dbo].keys (theKey, simplyKey) values ('674506', '163726')"
        str &= vbCrLf & " insert into [dbo].keys (theKey, simplyKey) values ('970839', '751232')"
        str &= vbCrLf & " insert into [dbo].keys (theKey, simplyKey) values ('925308', '660339')"
        str &= vbCrLf & " insert into [dbo].keys (theKey, simplyKey) values ('334637', '875299')"
        str &= vbCrLf & " insert into [dbo].keys (theKey, simplyKey) values ('329487', '771017')"
        str &= vbCrLf & " insert into [dbo].keys (theKey, simplyKey) values ('238547', '777970')"

        'products
        str &= vbCrLf & "insert into [dbo].products ([t_product],[t_barcode],[t_line1],[t_line2],[t_category],[t_location],[t_stock],[t_notify],[t_Tax_c],[t_ExTax_c],[t_IncTax_c],[t_Tax_s],[t_ExTax_s],[t_IncTax_s],[t_picture],[t_ignoreStock],[t_date], t_show) values ('Standard Wash','','Sedan','','00-Services','',0,0,10,0,0,10,22.73,25,'',1,{fn now()}, 1)"
        str &= vbCrLf & "insert into [dbo].products ([t_product],[t_barcode],[t_line1],[t_line2],[t_category],[t_location],[t_stock],[t_notify],[t_Tax_c],[t_ExTax_c],[t_IncTax_c],[t_Tax_s],[t_ExTax_s],[t_IncTax_s],[t_picture],[t_ignoreStock],[t_date], t_show) values ('Standard Wash','','Wagon','','00-Services','',0,0,10,0,0,10,27.27,30,'',1,{fn now()}, 1)"
        str &= vbCrLf & "insert into [dbo].products ([t_product],[t_barcode],[t_line1],[t_line2],[t_category],[t_location],[t_stock],[t_notify],[t_Tax_c],[t_ExTax_c],[t_IncTax_c],[t_Tax_s],[t_ExTax_s],[t_IncTax_s],[t_picture],[t_ignoreStock],[t_date], t_show) values ('Standard Wash','','4WD','','00-Services','',0,0,10,0,0,10,31.82,35,'',1,{fn now()}, 1)"
        str &= vbCrLf & "insert into [dbo].products ([t_product],[t_barcode],[t_line1],[t_line2],[t_category],[t_location],[t_stock],[t_notify],[t_Tax_c],[t_ExTax_c],[t_IncTax_c],[t_Tax_s],[t_ExTax_s],[t_IncTax_s],[t_picture],[t_ignoreStock],[t_date], t_show) values ('Superior Wash','','Sedan','','00-Services','',0,0,10,0,0,10,40.91,45,'',1,{fn now()}, 1)"
        str &= vbCrLf & "insert into [dbo].products ([t_product],[t_barcode],[t_line1],[t_line2],[t_category],[t_location],[t_stock],[t_notify],[t_Tax_c],[t_ExTax_c],[t_IncTax_c],[t_Tax_s],[t_ExTax_s],[t_IncTax_s],[t_picture],[t_ignoreStock],[t_date], t_show) values ('Superior Wash','','Wagon','','00-Services','',0,0,10,0,0,10,50,55,'',1,{fn now()}, 1)"
        str &= vbCrLf & "insert into [dbo].products ([t_product],[t_barcode],[t_line1],[t_line2],[t_category],[t_location],[t_stock],[t_notify],[t_Tax_c],[t_ExTax_c],[t_IncTax_c],[t_Tax_s],[t_ExTax_s],[t_IncTax_s],[t_picture],[t_ignoreStock],[t_date], t_show) values ('Superior Wash','','4WD','','00-Services','',0,0,10,0,0,10,59.09,65,'',1,{fn now()}, 1)"
        str &= vbCrLf & "insert into [dbo].products ([t_product],[t_barcode],[t_line1],[t_line2],[t_category],[t_location],[t_stock],[t_notify],[t_Tax_c],[t_ExTax_c],[t_IncTax_c],[t_Tax_s],[t_ExTax_s],[t_IncTax_s],[t_picture],[t_ignoreStock],[t_date], t_show) values ('Polish','','Sedan','','00-Services','',0,0,10,0,0,10,72.73,80,'',1,{fn now()}, 1)"
        str &= vbCrLf & "insert into [dbo].products ([t_product],[t_barcode],[t_line1],[t_line2],[t_category],[t_location],[t_stock],[t_notify],[t_Tax_c],[t_ExTax_c],[t_IncTax_c],[t_Tax_s],[t_ExTax_s],[t_IncTax_s],[t_picture],[t_ignoreStock],[t_date], t_show) values ('Polish','','Wagon','','00-Services','',0,0,10,0,0,10,81.82,90,'',1,{fn now()}, 1)"
        str &= vbCrLf & "insert into [dbo].products ([t_product],[t_barcode],[t_line1],[t_line2],[t_category],[t_location],[t_stock],[t_notify],[t_Tax_c],[t_ExTax_c],[t_IncTax_c],[t_Tax_s],[t_ExTax_s],[t_IncTax_s],[t_picture],[t_ignoreStock],[t_date], t_show) values ('Polish','','4WD','','00-Services','',0,0,10,0,0,10,90.91,100,'',1,{fn now()}, 1)"
        str &= vbCrLf & "insert into [dbo].products ([t_product],[t_barcode],[t_line1],[t_line2],[t_category],[t_location],[t_stock],[t_notify],[t_Tax_c],[t_ExTax_c],[t_IncTax_c],[t_Tax_s],[t_ExTax_s],[t_IncTax_s],[t_picture],[t_ignoreStock],[t_date], t_show) values ('Interior Detail','','Sedan','','00-Services','',0,0,10,0,0,10,136.36,150,'',1,{fn now()}, 1)"
        str &= vbCrLf & "insert into [dbo].products ([t_product],[t_barcode],[t_line1],[t_line2],[t_category],[t_location],[t_stock],[t_notify],[t_Tax_c],[t_ExTax_c],[t_IncTax_c],[t_Tax_s],[t_ExTax_s],[t_IncTax_s],[t_picture],[t_ignoreStock],[t_date], t_show) values ('Interior Detail','','Wagon','','00-Services','',0,0,10,0,0,10,150,165,'',1,{fn now()}, 1)"
        str &= vbCrLf & "insert into [dbo].products ([t_product],[t_barcode],[t_line1],[t_line2],[t_category],[t_location],[t_stock],[t_notify],[t_Tax_c],[t_ExTax_c],[t_IncTax_c],[t_Tax_s],[t_ExTax_s],[t_IncTax_s],[t_picture],[t_ignoreStock],[t_date], t_show) values ('Interior Detail','','4WD','','00-Services','',0,0,10,0,0,10,163.64,180,'',1,{fn now()}, 1)"
        str &= vbCrLf & "insert into [dbo].products ([t_product],[t_barcode],[t_line1],[t_line2],[t_category],[t_location],[t_stock],[t_notify],[t_Tax_c],[t_ExTax_c],[t_IncTax_c],[t_Tax_s],[t_ExTax_s],[t_IncTax_s],[t_picture],[t_ignoreStock],[t_date], t_show) values ('Full Detail','','Sedan','','00-Services','',0,0,10,0,0,10,200,220,'',1,{fn now()}, 1)"
        str &= vbCrLf & "insert into [dbo].products ([t_product],[t_barcode],[t_line1],[t_line2],[t_category],[t_location],[t_stock],[t_notify],[t_Tax_c],[t_ExTax_c],[t_IncTax_c],[t_Tax_s],[t_ExTax_s],[t_IncTax_s],[t_picture],[t_ignoreStock],[t_date], t_show) values ('Full Detail','','Wagon','','00-Services','',0,0,10,0,0,10,213.64,235,'',1,{fn now()}, 1)"
        str &= vbCrLf & "insert into [dbo].products ([t_product],[t_barcode],[t_line1],[t_line2],[t_category],[t_location],[t_stock],[t_notify],[t_Tax_c],[t_ExTax_c],[t_IncTax_c],[t_Tax_s],[t_ExTax_s],[t_IncTax_s],[t_picture],[t_ignoreStock],[t_date], t_show) values ('Full Detail','','4WD','','00-Services','',0,0,10,0,0,10,227.27,250,'',1,{fn now()}, 1)"
        ' The drink row is the one seeded product with nonzero _c values, following the same 10
        ' percent relation: 0.7 × 1.10 = 0.77 and 2 × 1.10 = 2.2. The numeric prefixes in
        ' t_category sort 00-Services before 01-Drinks in text order.
        str &= vbCrLf & "insert into [dbo].products ([t_product],[t_barcode],[t_line1],[t_line2],[t_category],[t_location],[t_stock],[t_notify],[t_Tax_c],[t_ExTax_c],[t_IncTax_c],[t_Tax_s],[t_ExTax_s],[t_IncTax_s],[t_picture],[t_ignoreStock],[t_date], t_show) values ('Coca Cola - 350ml','','','','01-Drinks','',0,0,10,0.7,0.77,10,2,2.2,'',1,{fn now()}, 1)"


        ' link the existing orders to the default customers
        str &= vbCrLf & "update [dbo].[orders] set t_customerID = 1000 where t_customer = 'Cash Sale'"
        str &= vbCrLf & "update [dbo].[orders] set t_customerID = 1001 where t_customer = 'Account Customer'"

        ' the default customers for the app
        str &= vbCrLf & "insert into [dbo].[customers] (t_name, t_surname, t_company, t_add1, t_default, t_account, t_date, t_show, [t_salut],[t_add2],[t_add3],[t_city],[t_postcode],[t_region],[t_country],[t_phone],[t_fax],[t_mobile],[t_email],[t_add1_1],[t_add2_1],[t_add3_1],[t_city_1],[t_postcode_1],[t_region_1],[t_country_1]) values ('Cash', 'Sale', 'Cash Sale', 'Pick Up', 1, 0, {fn now()}, 1, '', '', '', '', '', '', '', '', '', '', '', '', '', '', '', '', '', '')"
        ' Account Customer follows with ID 1001 on a fresh table and carries t_account 1 instead
        ' of t_default.
        str &= vbCrLf & "insert into [dbo].[customers] (t_name, t_surname, t_company, t_default, t_account, t_date, t_show, [t_salut],[t_add1],[t_add2],[t_add3],[t_city],[t_postcode],[t_region],[t_country],[t_phone],[t_fax],[t_mobile],[t_email],[t_add1_1],[t_add2_1],[t_add3_1],[t_city_1],[t_postcode_1],[t_region_1],[t_country_1]) values ('Account', 'Customer', 'Account Customer', 0, 1, {fn now()}, 1, '', '', '', '', '', '', '', '', '', '', '', '', '', '', '', '', '', '', '')"

        ' The whole seed runs as one batch without a transaction, so rows inserted before a
        ' failing statement remain.
        Dim theCommand As New SqlCommand(str, DBConnection)
        Try
            theCommand.Connection.Open()
            Dim theReader As SqlDataReader = theCommand.ExecuteReader
            While theReader.Read

                Exit While
            End While
        Catch ex As Exception
            MsgBox(ex.Message)
            errorCode = 1
        Finally
            theCommand.Connection.Close()
        End Try
        Return errorCode
    End Function
End Class
