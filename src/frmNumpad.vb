Imports calvaDex.Common.Constants
Imports calvaDex.DTO.Staff
Imports calvaDex.DAO.Staff
Imports calvaDex.DAO.DB
Imports Microsoft.Win32
Imports System.Data.SqlClient
Imports System.IO
Imports System.Net
Imports System.Net.Mail
Imports calvaDex.DAO.Quick
Imports calvaDex.DTO.Product

Public Class frmNumpad
    ''' <summary>
    ''' Shared so other forms can read who is logged in without holding this form; doLogin sets both
    ''' fields only after staffLogin returns a staff ID above 0.
    ''' </summary>
    Public Shared theStaffName As String
    Public Shared theStaffID As Integer
    ''' <summary>
    ''' Digits typed on the keypad so far, kept as text so PopulateLabel can show one asterisk per
    ''' digit; doLogin clears it after every attempt, whether it succeeded or not.
    ''' </summary>
    Dim theLabel As String = ""
    ''' <summary>
    ''' Numeric value of theLabel, reparsed after every digit; it is set to -1 when the text no
    ''' longer fits an Integer, so doLogin skips the staff lookup for that entry.
    ''' </summary>
    Dim AmountEntered As Integer
    ''' <summary>
    ''' Characters captured after a ';' key until Enter; enterKeyPressed drops its final character
    ''' and treats the rest as a staff ID.
    ''' </summary>
    Dim barcodeData As String
    ''' <summary>
    ''' Untyped, but only ever 0 or 1; while it is 1 every button click and keypad key ends the
    ''' capture instead of editing the PIN.
    ''' </summary>
    Dim barcodeFlag = 0 'is barcode switch turned on?

    ''' <summary>
    ''' Setup-wizard flags loaded from the registry by readWriteCheckRegistry, where 0 means the
    ''' step is not done; startup reads them to choose which frmStartup page to show.
    ''' </summary>
    Public Shared isStep1 As Integer = 0
    Public Shared isStep2 As Integer = 0
    Public Shared isStep3 As Integer = 0
    Public Shared isStep4 As Integer = 0

    ''' <summary>
    ''' The registry probe decides the path: with no key and no database, the database, tables, seed
    ''' rows, registry values, wizard and schema upgrades are all created in sequence; with the key
    ''' present, only the registry and trial state are read. When the key is missing but the
    ''' database exists, neither branch does anything. The panels are then placed relative to the
    ''' primary screen.
    ''' </summary>
    Private Sub frmNumpad_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'first check if the DB is created.
        If isItFirst() = 0 Then
            ' Called outside the Try below, so a failure to reach the local SQL Express instance
            ' is not caught by this handler and leaves the Load event.
            If Not CheckDatabaseExists(".\SQLEXPRESS", "RenveLixCarWash") Then
                'db doesn't exist - LAUNCH CREATE
                Dim theError As String = ""
                Try
                    ' Modal, so the creation steps below run only after this dialog has been
                    ' closed.
                    CreatingTables.ShowDialog()
                    ' CreateDatabase returns 0 on success and 1 on failure; throwing here skips
                    ' every later setup step and lands in the Catch, so the error dialog and the
                    ' error mail follow.
                    If CreateDatabase("RenveLixCarWash") <> 0 Then
                        Throw New Exception("The database could not be created.")
                    End If
                    ' The order matters: tables must exist before insertDefaultValues seeds them;
                    ' checkIfRegistryExists must create the key before readWriteCheckRegistry
                    ' reads exe_path and local_date; startup relies on the step flags that read
                    ' loads; addNewDBFields then upgrades the new schema. The return codes of
                    ' createTables and insertDefaultValues are not checked, because each already
                    ' shows its own message box.
                    createTables()
                    insertDefaultValues()
                    checkIfRegistryExists()
                    readWriteCheckRegistry()
                    startup()
                    addNewDBFields()
                Catch ex As Exception
                    ' Message and stack trace together become the body of the mail sent below.
                    theError = ex.Message & ex.StackTrace
                    theError.Replace("'", "''")
                End Try
                ' An empty theError means no step threw, so the dialog is shown only on failure.
                If theError <> "" Then
                    frmError.btnCancel.Visible = False
                    frmError.lblError.Text = "An error has occured while trying to create your Database!" & vbCrLf & _
                    "Please contact Simply POS if you are unable to login."
                    frmError.ShowDialog()
                End If
                ' Sent on both outcomes of a first-time install, with the body chosen by whether
                ' theError is empty; it is never sent on later starts.
                SendMailMessage(theError)
            End If
        Else
            ' Existing install: only load the step flags and apply the trial or expiry rules.
            readWriteCheckRegistry()
        End If
        ' Centres the login panel. On a 1920×1080 screen it goes to (1920/2 − 110, 1080/2 − 180) =
        ' (850, 360).
        Panel1.Location = New Size((Screen.PrimaryScreen.Bounds.Width / 2) - 110, (Screen.PrimaryScreen.Bounds.Height / 2) - 180)
        ' Anchors the notice panel near the bottom-right corner: on 1920×1080 that is (1710, 830).
        pnlImportant.Location = New Size((Screen.PrimaryScreen.Bounds.Width) - 210, (Screen.PrimaryScreen.Bounds.Height) - 250)
        ' Places the exit button 50 pixels in from the right edge and 4 from the top, whatever the
        ' screen width.
        btnExit.Location = New Size((Screen.PrimaryScreen.Bounds.Width) - 50, 4)


        ' Focus is kept on the login button; each digit branch of frmNumpad_KeyDown reselects it
        ' after handling a key.
        btnLogin.Select()
    End Sub

    ''' <summary>
    ''' Returns 1 only if the application's HKLM key opens and exe_path can be read. When the key is
    ''' absent, OpenSubKey returns Nothing, the GetValue call throws, and the empty Catch leaves the
    ''' result at 0, which frmNumpad_Load treats as a first run.
    ''' </summary>
    Public Function isItFirst() As Integer
        Dim theExePath As String = ""
        Dim returnValue As Integer = 0

        Try
            Dim installationPath As RegistryKey = Registry.LocalMachine.OpenSubKey("Software\POS C.", False)
            ' The value itself is not used; reading it only proves that the key exists.
            theExePath = installationPath.GetValue("exe_path")
            installationPath.Close()
            returnValue = 1
        Catch ex As Exception

        End Try
        Return returnValue
    End Function

    ''' <summary>
    ''' Builds a notice mail and sends it over SMTP on port 25 with explicit network credentials.
    ''' Every failure, including having no network, is swallowed, so first-time setup never stops
    ''' here.
    ''' </summary>
    Public Sub SendMailMessage(ByVal theError As String)
        Try
            Dim mail As New MailMessage()
            mail.From = New MailAddress("installation@vendor-support.example")
            mail.To.Add(New MailAddress("info@vendor-support.example"))
            mail.Subject = "New Simply POS User."
            ' An empty theError selects the success text; otherwise the error text is appended to
            ' the body.
            If theError <> "" Then
                mail.Body = "A new user has been created for Simply POS for Car Wash, however - we had some errors! " & theError
            Else
                mail.Body = "A new user has been created for Simply POS for Car Wash with no errors!"
            End If
            mail.IsBodyHtml = True
            mail.Priority = MailPriority.Normal

            Dim smtp As New SmtpClient
            smtp.Host = "mail.vendor-support.example"
            ' Assigned as a string and converted implicitly to the Integer port.
            smtp.Port = "25"
            smtp.UseDefaultCredentials = False
            smtp.Credentials = New NetworkCredential("installation@vendor-support.example", "<SMTP_PASSWORD>")
            smtp.Send(mail)
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Connects to master with Windows authentication and looks up the database name in
    ''' sysdatabases; any returned row means it exists. Connection or query errors are not caught
    ''' and reach the caller.
    ''' </summary>
    Public Shared Function CheckDatabaseExists(ByVal Server As String, ByVal Database As String) As Boolean
        Dim SqlCheck As String = "Data Source=" + Server + ";Initial Catalog=Master;Integrated Security=True;"
        Dim SqlQuery As String = "SELECT * FROM master.dbo.sysdatabases WHERE NAME=@dbName"
        Dim blnExists As Boolean = False

        Using SqlConn As New SqlConnection(SqlCheck)
            SqlConn.Open()
            Using SqlCmd As New SqlCommand(SqlQuery, SqlConn)
                ' A Nothing name is sent as an empty string, which matches no database, so the
                ' result is False.
                SqlCmd.Parameters.AddWithValue("@dbName", If(Database, ""))
                Using dr As SqlDataReader = SqlCmd.ExecuteReader()
                    blnExists = dr.HasRows
                End Using
            End Using
        End Using
        Return blnExists
    End Function
    ''' <summary>
    ''' Creates the database files in SQL Server's data folder, then sets compatibility level 80. It
    ''' returns 0 when the batch runs without an exception and 1 otherwise.
    ''' </summary>
    Public Function CreateDatabase(ByVal Database As String) As Integer

        Dim myConnection As New SqlConnection("Data Source=.\SQLEXPRESS;Initial Catalog=master;Integrated Security=True;")
        Dim DriveLetter As String
        Dim folderLocation As String = ""
        Dim myCommand As SqlCommand
        Dim SQLQuery As String

        ' For example, a system folder of "C:\Windows\System32" gives DriveLetter "C".
        Dim info As String = Environment.GetFolderPath(Environment.SpecialFolder.System)
        DriveLetter = Split(info, ":")(0)

        ' The fallback data path depends on whether the 32-bit program folder exists on that
        ' drive.
        If Directory.Exists(DriveLetter + ":\Program Files (x86)") = True Then
            folderLocation = "Program Files (x86)"
        Else
            folderLocation = "Program Files"
        End If
        Dim myReader As SqlDataReader
        Dim success As Integer = 0

        SQLQuery = ""
        ' This guessed path is kept only if the server query below fails.
        Dim dataFolder As String = DriveLetter + ":\" + folderLocation + "\Microsoft SQL Server\MSSQL.1\MSSQL\Data"
        Try
            Using pathConn As New SqlConnection(myConnection.ConnectionString)
                pathConn.Open()
                ' Asks the server where master's primary data file (database 1, file 1) lives and
                ' uses that directory, so the new files go beside master's. Any failure here is
                ' swallowed and the guessed path above remains.
                Using pathCmd As New SqlCommand("SELECT physical_name FROM master.sys.master_files WHERE database_id = 1 AND file_id = 1", pathConn)
                    dataFolder = Path.GetDirectoryName(CStr(pathCmd.ExecuteScalar()))
                End Using
            End Using
        Catch ex As Exception
        End Try
        ' One batch is built: switch to master, create the database with fixed initial sizes and
        ' growth steps, then set its compatibility level. The data folder is spliced into the
        ' N'...' file-name literals.
        SQLQuery = SQLQuery & vbCrLf & "USE [master] "
        SQLQuery = SQLQuery & vbCrLf & "CREATE DATABASE [RenveLixCarWash] ON PRIMARY "
        SQLQuery = SQLQuery & vbCrLf & "( NAME = N'RenveLixCarWash', FILENAME = N'" + dataFolder + "\RenveLixCarWash_data.mdf' , SIZE = 167936KB , MAXSIZE = UNLIMITED, FILEGROWTH = 16384KB ) "
        SQLQuery = SQLQuery & vbCrLf & " LOG ON  "
        SQLQuery = SQLQuery & vbCrLf & "( NAME = N'RenveLixCarWash_log', FILENAME = N'" + dataFolder + "\RenveLixCarWash_log.ldf' , SIZE = 2048KB , MAXSIZE = 2048GB , FILEGROWTH = 16384KB) "
        SQLQuery = SQLQuery & vbCrLf & " COLLATE SQL_Latin1_General_CP1_CI_AS "
        SQLQuery = SQLQuery & vbCrLf & "EXEC dbo.sp_dbcmptlevel @dbname=N'RenveLixCarWash', @new_cmptlevel=80 "


        ' Any SQL error in the batch surfaces as an exception, which sets success to 1; the empty
        ' Read loop only drains results.
        myCommand = New SqlCommand(SQLQuery, myConnection)
        Try

            myCommand.Connection.Open()
            myReader = myCommand.ExecuteReader
            Do While myReader.Read
            Loop

        Catch ex As Exception
            success = 1
        Finally
            ' Runs on both success and failure, so the master connection is always closed before
            ' returning.
            myCommand.Connection.Close()

        End Try
        Return success
    End Function
    ''' <summary>
    ''' Sends every CREATE TABLE as a single batch over a master connection; each block begins with
    ''' its own USE so the tables land in the new database. No transaction wraps the batch, so
    ''' tables created before an error remain. On failure it shows "Error number: 1" with the
    ''' message and returns 1.
    ''' </summary>
    Public Function createTables() As Integer
        Dim myConnection As New SqlConnection("Data Source=.\SQLEXPRESS;Initial Catalog=master;Integrated Security=True;")
        Dim myCommand As SqlCommand
        Dim SQLQuery As String
        Dim myReader As SqlDataReader
        Dim success As Integer = 0
        SQLQuery = ""

        '*************************************************************************************************************
        '**** Create Tables
        '*************************************************************************************************************

        SQLQuery = SQLQuery & vbCrLf & "USE [RenveLixCarWash]  " '******** use this Database 
        SQLQuery = SQLQuery & vbCrLf & "SET ANSI_NULLS ON   "
        SQLQuery = SQLQuery & vbCrLf & "SET QUOTED_IDENTIFIER ON   "
        ' One-row settings table; insertDefaultValues inserts its only row.
        SQLQuery = SQLQuery & vbCrLf & "CREATE TABLE [dbo].[options](" & _
                                "[ID] [int] IDENTITY(1,1) NOT NULL," & _
            "	[stockReminder] [int] NULL," & _
            "	[outOfStockReminder] [int] NULL," & _
            "	[printer] [int] NULL," & _
            "	[t_pass] [nvarchar](50) NULL" & _
            ") ON [PRIMARY]"

        SQLQuery = SQLQuery & vbCrLf & "USE [RenveLixCarWash]   " '******** use this Database 
        SQLQuery = SQLQuery & vbCrLf & "SET ANSI_NULLS ON   "
        SQLQuery = SQLQuery & vbCrLf & "SET QUOTED_IDENTIFIER ON  "
        ' Line items keyed by t_orderID and t_productID, with quantity, amount, cost and tax
        ' stored as float.
        SQLQuery = SQLQuery & vbCrLf & "CREATE TABLE [dbo].[orderItems](" & _
                                "	[ID] [int] IDENTITY(1,1) NOT NULL," & _
                                "	[t_orderID] [int] NULL," & _
                                "	[t_productID] [int] NULL," & _
                                "	[t_dsca] [nvarchar](250) NULL," & _
                                "	[t_qana] [float] NULL," & _
                                "	[t_amta] [float] NULL," & _
                                "	[t_copr] [float] NULL," & _
                                "	[t_tax] [float] NULL" & _
                            ") ON [PRIMARY]"

        SQLQuery = SQLQuery & vbCrLf & "USE [RenveLixCarWash]  " '******** use this Database 
        SQLQuery = SQLQuery & vbCrLf & "SET ANSI_NULLS ON   "
        SQLQuery = SQLQuery & vbCrLf & "SET QUOTED_IDENTIFIER ON  "
        ' Order numbers start at 10000 through IDENTITY(10000,1); the ntext column needs the
        ' TEXTIMAGE_ON clause.
        SQLQuery = SQLQuery & vbCrLf & "CREATE TABLE [dbo].[orders](" &
        "	[t_orderID] [int] IDENTITY(10000,1) NOT NULL," & _
        "	[t_customer] [nvarchar](150) NULL," & _
        "	[t_staff] [int] NULL," & _
        "	[t_staffString] [nvarchar](150) NULL," & _
        "	[t_soldTo1] [nvarchar](150) NULL," & _
        "	[t_soldTo2] [nvarchar](150) NULL," & _
        "	[t_soldTo3] [nvarchar](150) NULL," & _
        "	[t_deliveredTo1] [nvarchar](150) NULL," & _
        "	[t_deliveredTo2] [nvarchar](150) NULL," & _
        "	[t_deliveredTo3] [nvarchar](150) NULL," & _
        "	[t_orderNotes] [ntext] NULL," & _
        "	[t_paymentMethod] [nvarchar](50) NULL," & _
        "[t_gst] [float] NULL," & _
        "	[t_discount] [float] NULL," & _
        "	[t_orderTotal] [float] NULL," & _
        "	[t_given] [float] NULL," & _
        "	[t_change] [float] NULL," & _
        "	[t_date] [datetime] NULL," & _
        "[isPrinted] [int] NULL," & _
        "[fromMobile] [int] NULL," & _
        "[t_show] [int] NULL" & _
        ") ON [PRIMARY] TEXTIMAGE_ON [PRIMARY]  "

        SQLQuery = SQLQuery & vbCrLf & "USE [RenveLixCarWash]   " '******** use this Database 
        SQLQuery = SQLQuery & vbCrLf & "SET ANSI_NULLS ON  "
        SQLQuery = SQLQuery & vbCrLf & "SET QUOTED_IDENTIFIER ON  "
        ' Payments reference orders only through t_orderID; no foreign key is declared.
        SQLQuery = SQLQuery & vbCrLf & "CREATE TABLE [dbo].[payments](" & _
        "	[ID] [int] IDENTITY(1,1) NOT NULL," & _
        "	[t_orderID] [int] NULL," & _
        "	[t_paid] [float] NULL," & _
        "	[t_datePaid] [datetime] NULL," & _
        "	[t_paymentMethod] [nvarchar](50) NULL" & _
            ") ON [PRIMARY]"

        SQLQuery = SQLQuery & vbCrLf & "USE [RenveLixCarWash]   " '******** use this Database 
        SQLQuery = SQLQuery & vbCrLf & "SET ANSI_NULLS ON  "
        SQLQuery = SQLQuery & vbCrLf & "SET QUOTED_IDENTIFIER ON  "
        ' Product IDs start at 1000. The _c and _s column groups each hold a tax rate plus ex-tax
        ' and inc-tax prices, as seeded by insertDefaultValues.
        SQLQuery = SQLQuery & vbCrLf & "CREATE TABLE [dbo].[products](" & _
        "	[t_productID] [int] IDENTITY(1000,1) NOT NULL," & _
        "	[t_product] [nvarchar](250) NULL," & _
        "	[t_barcode] [nvarchar](100) NULL," & _
        "	[t_line1] [nvarchar](100) NULL," & _
        "	[t_line2] [nvarchar](100) NULL," & _
        "	[t_category] [nvarchar](100) NULL," & _
        "	[t_location] [nvarchar](50) NULL," & _
        "	[t_stock] [int] NULL," & _
        "	[t_notify] [int] NULL," & _
        "	[t_Tax_c] [int] NULL," & _
        "	[t_ExTax_c] [float] NULL," & _
        "	[t_IncTax_c] [float] NULL," & _
        "	[t_Tax_s] [int] NULL," & _
        "	[t_ExTax_s] [float] NULL," & _
        "	[t_IncTax_s] [float] NULL," & _
        "	[t_picture] [nvarchar](250) NULL," & _
        "	[t_ignoreStock] [int] NULL," & _
        "	[t_date] [datetime] NULL," & _
        "[t_show] [int] NULL" & _
        ") ON [PRIMARY] "
        SQLQuery = SQLQuery & vbCrLf & "USE [RenveLixCarWash]   " '******** use this Database 
        SQLQuery = SQLQuery & vbCrLf & "SET ANSI_NULLS ON  "
        SQLQuery = SQLQuery & vbCrLf & "SET QUOTED_IDENTIFIER ON  "
        ' Business details table; insertDefaultValues seeds one placeholder row with posType 0.
        SQLQuery = SQLQuery & vbCrLf & "CREATE TABLE [dbo].[renroVia](" & _
        "	[ID] [int] IDENTITY(1,1) NOT NULL," & _
        "	[t_businessName] [nvarchar](250) NULL," & _
        "	[t_abn] [nvarchar](250) NULL," & _
        "	[t_address] [nvarchar](250) NULL," & _
        "	[t_phone] [nvarchar](250) NULL," & _
        "	[posType] [int] NULL," & _
        " [t_school] [nvarchar](5) NULL" & _
        ") ON [PRIMARY]  "
        SQLQuery = SQLQuery & vbCrLf & "USE [RenveLixCarWash]   " '******** use this Database 
        SQLQuery = SQLQuery & vbCrLf & "SET ANSI_NULLS ON  "
        SQLQuery = SQLQuery & vbCrLf & "SET QUOTED_IDENTIFIER ON  "
        ' Staff IDs start at 1000. doLogin treats any returned ID above 0 as a successful login
        ' and reads t_admin to set permissions.
        SQLQuery = SQLQuery & vbCrLf & "CREATE TABLE [dbo].[staff](" & _
        "	[t_staffID] [int] IDENTITY(1000,1) NOT NULL," & _
        "	[t_name] [nvarchar](150) NOT NULL," & _
        "	[t_position] [nvarchar](150) NULL," & _
        "	[t_default] [int] NULL," & _
        "	[t_admin] [int] NULL," & _
        "	[t_date] [datetime] NULL," & _
        "	[t_show] [int] NULL" & _
        ") ON [PRIMARY]  "
        SQLQuery = SQLQuery & vbCrLf & "USE [RenveLixCarWash]   " '******** use this Database 
        SQLQuery = SQLQuery & vbCrLf & "SET ANSI_NULLS ON  "
        SQLQuery = SQLQuery & vbCrLf & "SET QUOTED_IDENTIFIER ON  "
        ' isAdded defaults to 0 when a row is inserted without it.
        SQLQuery = SQLQuery & vbCrLf & "CREATE TABLE [dbo].[errors](" &
        "	[ID] [int] IDENTITY(1,1) NOT NULL," &
        "[t_error] [ntext] COLLATE SQL_Latin1_General_CP1_CI_AS NULL," & _
        "[isAdded] [int] NULL CONSTRAINT [DF_errors_isAdded] DEFAULT ((0))" & _
            ") ON [PRIMARY] TEXTIMAGE_ON [PRIMARY]  "
        SQLQuery = SQLQuery & vbCrLf & "USE [RenveLixCarWash]   " '******** use this Database 
        SQLQuery = SQLQuery & vbCrLf & "SET ANSI_NULLS ON  "
        SQLQuery = SQLQuery & vbCrLf & "SET QUOTED_IDENTIFIER ON  "
        SQLQuery = SQLQuery & vbCrLf & "CREATE TABLE [dbo].[keys](" & _
        "[ID] [int] IDENTITY(1,1) NOT NULL," & _
        "[theKey] [nvarchar](100) NULL," & _
        "[simplyKey] [nvarchar](100) NULL" & _
        ") ON [PRIMARY]  "
        SQLQuery = SQLQuery & vbCrLf & "USE [RenveLixCarWash]   " '******** use this Database 
        SQLQuery = SQLQuery & vbCrLf & "SET ANSI_NULLS ON  "
        SQLQuery = SQLQuery & vbCrLf & "SET QUOTED_IDENTIFIER ON  "
        ' Till table; insertDefaultValues seeds one row with order 0 and payment 0.
        SQLQuery = SQLQuery & vbCrLf & "CREATE TABLE [dbo].[till](" & _
        "	[ID] [int] IDENTITY(1,1) NOT NULL," & _
        "	[t_orderID] [int] NULL," & _
        "	[t_date] [datetime] NULL," & _
        " [t_paymentID] [int] NULL" & _
        ") ON [PRIMARY]  "
        SQLQuery = SQLQuery & vbCrLf & "USE [RenveLixCarWash]   " '******** use this Database 
        SQLQuery = SQLQuery & vbCrLf & "SET ANSI_NULLS ON  "
        SQLQuery = SQLQuery & vbCrLf & "SET QUOTED_IDENTIFIER ON  "
        ' Customer IDs start at 1000, so the two customers seeded by insertDefaultValues get 1000
        ' (Cash Sale) and 1001 (Account Customer). The _1 columns hold a second address.
        SQLQuery = SQLQuery & vbCrLf & "CREATE TABLE [dbo].[customers](" &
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
        ' The defaults are added after the tables exist: rows inserted without these columns get
        ' isPrinted 0, fromMobile 0 and t_show 1.
        SQLQuery = SQLQuery & vbCrLf & "ALTER TABLE [dbo].[orders] ADD  CONSTRAINT [DF_orders_isPrinted]  DEFAULT ((0)) FOR [isPrinted]  "
        SQLQuery = SQLQuery & vbCrLf & "ALTER TABLE [dbo].[orders] ADD  CONSTRAINT [DF_orders_fromMobile]  DEFAULT ((0)) FOR [fromMobile]  "
        SQLQuery = SQLQuery & vbCrLf & "ALTER TABLE [dbo].[orders] ADD  CONSTRAINT [DF_orders_t_show]  DEFAULT ((1)) FOR [t_show]  "
        SQLQuery = SQLQuery & vbCrLf & "ALTER TABLE [dbo].[products] ADD  CONSTRAINT [DF_products_t_show]  DEFAULT ((1)) FOR [t_show]  "
        SQLQuery = SQLQuery & vbCrLf & "ALTER TABLE [dbo].[staff] ADD  CONSTRAINT [DF_staff_t_show]  DEFAULT ((1)) FOR [t_show]   "

        ' t_customerID is added to orders here. The updates in insertDefaultValues that use it run
        ' later, in a separate batch, so the column already exists when they compile.
        SQLQuery = SQLQuery & vbCrLf & "ALTER TABLE [dbo].[orders] ADD [t_customerID] [int]"

        myCommand = New SqlCommand(SQLQuery, myConnection)
        Try
            myCommand.Connection.Open()
            myReader = myCommand.ExecuteReader
            ' The CREATE and ALTER statements return no rows; the loop only gives errors a chance
            ' to surface as exceptions.
            Do While myReader.Read
                Exit Do
            Loop
        Catch ex As Exception
            MsgBox("Error number: 1" + ex.Message)
            success = 1
        Finally
            myCommand.Connection.Close()
        End Try
        Return success
    End Function

    ''' <summary>
    ''' Seeds the new database in one batch: the options row, a placeholder business row, a till
    ''' row, 16 service and drink products, and the two default customers. It returns 1 and shows
    ''' the message if any statement fails.
    ''' </summary>
    Public Function insertDefaultValues() As Integer

        Dim myConnection As New SqlConnection("Data Source=.\SQLEXPRESS;Initial Catalog=master;Integrated Security=True;")
        Dim myCommand As SqlCommand
        Dim SQLQuery As String
        Dim myReader As SqlDataReader
        Dim success As Integer = 0
        SQLQuery = ""

        SQLQuery = SQLQuery & vbCrLf & "USE [RenveLixCarWash]  " '******** use this Database 

        'setup blank tables
        SQLQuery = SQLQuery & vbCrLf & " insert into [dbo].[options] ([stockReminder],[outOfStockReminder],[printer],[t_pass]) VALUES (1,1,0,'renroVia')"
        ' Placeholder business details, meant to be replaced later.
        SQLQuery = SQLQuery & vbCrLf & " insert into [dbo].renroVia([t_businessName],[t_abn],[t_address],[t_phone],[posType]) VALUES ('your business name', 'your abn', 'your address','your phone', 0)"
        ' '1/1/2000' reads the same whether day or month comes first, so this literal parses under
        ' any date-order setting.
        SQLQuery = SQLQuery & vbCrLf & " insert into [dbo].[till]([t_orderID],[t_date], t_paymentID)VALUES (0,'1/1/2000', 0)"

        'setup products
        SQLQuery = SQLQuery & vbCrLf & "insert into [dbo].products ([t_product],[t_barcode],[t_line1],[t_line2],[t_category],[t_location],[t_stock],[t_notify],[t_Tax_c],[t_ExTax_c],[t_IncTax_c],[t_Tax_s],[t_ExTax_s],[t_IncTax_s],[t_picture],[t_ignoreStock],[t_date], t_show) values ('Standard Wash','','Sedan','','00-Services','',0,0,10,0,0,10,22.73,25,'',1,{fn now()}, 1)"
        SQLQuery = SQLQuery & vbCrLf & "insert into [dbo].products ([t_product],[t_barcode],[t_line1],[t_line2],[t_category],[t_location],[t_stock],[t_notify],[t_Tax_c],[t_ExTax_c],[t_IncTax_c],[t_Tax_s],[t_ExTax_s],[t_IncTax_s],[t_picture],[t_ignoreStock],[t_date], t_show) values ('Standard Wash','','Wagon','','00-Services','',0,0,10,0,0,10,27.27,30,'',1,{fn now()}, 1)"
        SQLQuery = SQLQuery & vbCrLf & "insert into [dbo].products ([t_product],[t_barcode],[t_line1],[t_line2],[t_category],[t_location],[t_stock],[t_notify],[t_Tax_c],[t_ExTax_c],[t_IncTax_c],[t_Tax_s],[t_ExTax_s],[t_IncTax_s],[t_picture],[t_ignoreStock],[t_date], t_show) values ('Standard Wash','','4WD','','00-Services','',0,0,10,0,0,10,31.82,35,'',1,{fn now()}, 1)"

        ' These rows repeat the names of the rows above; the quick-control rebuild in
        ' addNewDBFields gives adjacent rows with the same name a single control.
        SQLQuery = SQLQuery & vbCrLf & "insert into [dbo].products ([t_product],[t_barcode],[t_line1],[t_line2],[t_category],[t_location],[t_stock],[t_notify],[t_Tax_c],[t_ExTax_c],[t_IncTax_c],[t_Tax_s],[t_ExTax_s],[t_IncTax_s],[t_picture],[t_ignoreStock],[t_date], t_show) values ('Superior Wash','','Sedan','','00-Services','',0,0,10,0,0,10,40.91,45,'',1,{fn now()}, 1)"
        SQLQuery = SQLQuery & vbCrLf & "insert into [dbo].products ([t_product],[t_barcode],[t_line1],[t_line2],[t_category],[t_location],[t_stock],[t_notify],[t_Tax_c],[t_ExTax_c],[t_IncTax_c],[t_Tax_s],[t_ExTax_s],[t_IncTax_s],[t_picture],[t_ignoreStock],[t_date], t_show) values ('Superior Wash','','Wagon','','00-Services','',0,0,10,0,0,10,50,55,'',1,{fn now()}, 1)"
        SQLQuery = SQLQuery & vbCrLf & "insert into [dbo].products ([t_product],[t_barcode],[t_line1],[t_line2],[t_category],[t_location],[t_stock],[t_notify],[t_Tax_c],[t_ExTax_c],[t_IncTax_c],[t_Tax_s],[t_ExTax_s],[t_IncTax_s],[t_picture],[t_ignoreStock],[t_date], t_show) values ('Superior Wash','','4WD','','00-Services','',0,0,10,0,0,10,59.09,65,'',1,{fn now()}, 1)"

        SQLQuery = SQLQuery & vbCrLf & "insert into [dbo].products ([t_product],[t_barcode],[t_line1],[t_line2],[t_category],[t_location],[t_stock],[t_notify],[t_Tax_c],[t_ExTax_c],[t_IncTax_c],[t_Tax_s],[t_ExTax_s],[t_IncTax_s],[t_picture],[t_ignoreStock],[t_date], t_show) values ('Polish','','Sedan','','00-Services','',0,0,10,0,0,10,72.73,80,'',1,{fn now()}, 1)"
        SQLQuery = SQLQuery & vbCrLf & "insert into [dbo].products ([t_product],[t_barcode],[t_line1],[t_line2],[t_category],[t_location],[t_stock],[t_notify],[t_Tax_c],[t_ExTax_c],[t_IncTax_c],[t_Tax_s],[t_ExTax_s],[t_IncTax_s],[t_picture],[t_ignoreStock],[t_date], t_show) values ('Polish','','Wagon','','00-Services','',0,0,10,0,0,10,81.82,90,'',1,{fn now()}, 1)"
        SQLQuery = SQLQuery & vbCrLf & "insert into [dbo].products ([t_product],[t_barcode],[t_line1],[t_line2],[t_category],[t_location],[t_stock],[t_notify],[t_Tax_c],[t_ExTax_c],[t_IncTax_c],[t_Tax_s],[t_ExTax_s],[t_IncTax_s],[t_picture],[t_ignoreStock],[t_date], t_show) values ('Polish','','4WD','','00-Services','',0,0,10,0,0,10,90.91,100,'',1,{fn now()}, 1)"

        SQLQuery = SQLQuery & vbCrLf & "insert into [dbo].products ([t_product],[t_barcode],[t_line1],[t_line2],[t_category],[t_location],[t_stock],[t_notify],[t_Tax_c],[t_ExTax_c],[t_IncTax_c],[t_Tax_s],[t_ExTax_s],[t_IncTax_s],[t_picture],[t_ignoreStock],[t_date], t_show) values ('Interior Detail','','Sedan','','00-Services','',0,0,10,0,0,10,136.36,150,'',1,{fn now()}, 1)"
        SQLQuery = SQLQuery & vbCrLf & "insert into [dbo].products ([t_product],[t_barcode],[t_line1],[t_line2],[t_category],[t_location],[t_stock],[t_notify],[t_Tax_c],[t_ExTax_c],[t_IncTax_c],[t_Tax_s],[t_ExTax_s],[t_IncTax_s],[t_picture],[t_ignoreStock],[t_date], t_show) values ('Interior Detail','','Wagon','','00-Services','',0,0,10,0,0,10,150,165,'',1,{fn now()}, 1)"
        SQLQuery = SQLQuery & vbCrLf & "insert into [dbo].products ([t_product],[t_barcode],[t_line1],[t_line2],[t_category],[t_location],[t_stock],[t_notify],[t_Tax_c],[t_ExTax_c],[t_IncTax_c],[t_Tax_s],[t_ExTax_s],[t_IncTax_s],[t_picture],[t_ignoreStock],[t_date], t_show) values ('Interior Detail','','4WD','','00-Services','',0,0,10,0,0,10,163.64,180,'',1,{fn now()}, 1)"

        SQLQuery = SQLQuery & vbCrLf & "insert into [dbo].products ([t_product],[t_barcode],[t_line1],[t_line2],[t_category],[t_location],[t_stock],[t_notify],[t_Tax_c],[t_ExTax_c],[t_IncTax_c],[t_Tax_s],[t_ExTax_s],[t_IncTax_s],[t_picture],[t_ignoreStock],[t_date], t_show) values ('Full Detail','','Sedan','','00-Services','',0,0,10,0,0,10,200,220,'',1,{fn now()}, 1)"
        SQLQuery = SQLQuery & vbCrLf & "insert into [dbo].products ([t_product],[t_barcode],[t_line1],[t_line2],[t_category],[t_location],[t_stock],[t_notify],[t_Tax_c],[t_ExTax_c],[t_IncTax_c],[t_Tax_s],[t_ExTax_s],[t_IncTax_s],[t_picture],[t_ignoreStock],[t_date], t_show) values ('Full Detail','','Wagon','','00-Services','',0,0,10,0,0,10,213.64,235,'',1,{fn now()}, 1)"
        SQLQuery = SQLQuery & vbCrLf & "insert into [dbo].products ([t_product],[t_barcode],[t_line1],[t_line2],[t_category],[t_location],[t_stock],[t_notify],[t_Tax_c],[t_ExTax_c],[t_IncTax_c],[t_Tax_s],[t_ExTax_s],[t_IncTax_s],[t_picture],[t_ignoreStock],[t_date], t_show) values ('Full Detail','','4WD','','00-Services','',0,0,10,0,0,10,227.27,250,'',1,{fn now()}, 1)"

        ' The only seeded drink has both cost and sale prices: cost 0.70 becomes 0.77 inc tax, and
        ' sale 2 becomes 2.2 (each × 1.1).
        SQLQuery = SQLQuery & vbCrLf & "insert into [dbo].products ([t_product],[t_barcode],[t_line1],[t_line2],[t_category],[t_location],[t_stock],[t_notify],[t_Tax_c],[t_ExTax_c],[t_IncTax_c],[t_Tax_s],[t_ExTax_s],[t_IncTax_s],[t_picture],[t_ignoreStock],[t_date], t_show) values ('Coca Cola - 350ml','','','','01-Drinks','',0,0,10,0.7,0.77,10,2,2.2,'',1,{fn now()}, 1)"

        'setup customers
        SQLQuery = SQLQuery & vbCrLf & "update [orders] set t_customerID = 1000 where t_customer = 'Cash Sale'"
        SQLQuery = SQLQuery & vbCrLf & "update [orders] set t_customerID = 1001 where t_customer = 'Account Customer'"
        ' Inserted before Account Customer, so it takes identity 1000, matching the ID used in the
        ' update above. It is the default customer (t_default 1, t_account 0), and every other
        ' text column gets an empty string rather than NULL.
        SQLQuery = SQLQuery & vbCrLf & "insert into [dbo].[customers] (t_name, t_surname, t_company, t_add1, t_default, t_account, t_date, t_show, [t_salut],[t_add2],[t_add3],[t_city],[t_postcode],[t_region],[t_country],[t_phone],[t_fax],[t_mobile],[t_email],[t_add1_1],[t_add2_1],[t_add3_1],[t_city_1],[t_postcode_1],[t_region_1],[t_country_1]) values ('Cash', 'Sale', 'Cash Sale', 'Pick Up', 1, 0, {fn now()}, 1, '', '', '', '', '', '', '', '', '', '', '', '', '', '', '', '', '', '')"
        ' Takes identity 1001, with t_default 0 and t_account 1.
        SQLQuery = SQLQuery & vbCrLf & "insert into [dbo].[customers] (t_name, t_surname, t_company, t_default, t_account, t_date, t_show, [t_salut],[t_add1],[t_add2],[t_add3],[t_city],[t_postcode],[t_region],[t_country],[t_phone],[t_fax],[t_mobile],[t_email],[t_add1_1],[t_add2_1],[t_add3_1],[t_city_1],[t_postcode_1],[t_region_1],[t_country_1]) values ('Account', 'Customer', 'Account Customer', 0, 1, {fn now()}, 1, '', '', '', '', '', '', '', '', '', '', '', '', '', '', '', '', '', '', '')"

        myCommand = New SqlCommand(SQLQuery, myConnection)
        Try
            myCommand.Connection.Open()
            myReader = myCommand.ExecuteReader
            Do While myReader.Read
                Exit Do
            Loop
        Catch ex As Exception
            ' The message box reports the failure; frmNumpad_Load ignores the return value.
            MsgBox(ex.Message)
            success = 1
        Finally
            myCommand.Connection.Close()
        End Try
        Return success
    End Function

    ''' <summary>
    ''' Creates the application's HKLM key with starting values when it is missing, then always
    ''' marks the database as created by setting isSQL to "1" and reIns to "0". Any registry
    ''' exception here reaches the Try in frmNumpad_Load.
    ''' </summary>
    Public Sub checkIfRegistryExists()
        Dim isSQL As String = ""
        Dim isThere As String = ""
        Try
            Dim installationPath As RegistryKey = Registry.LocalMachine.OpenSubKey("Software\POS C.", False)
            ' A key that exists without an isSQL value returns Nothing without throwing, so the
            ' creation branch runs only when the key itself is missing.
            isSQL = installationPath.GetValue("isSQL")
            installationPath.Close()
            isThere = "YES"
        Catch ex As Exception
            isThere = "NO"
        End Try
        If isThere = "NO" Then
            'create values for the registry
            Dim mysource As RegistryKey = Registry.LocalMachine.OpenSubKey("SOFTWARE", True) 'registry location to be modified
            ' CreateSubKey makes the key, and it is then reopened writable by its full path to set
            ' the values.
            mysource.CreateSubKey("POS C.")
            mysource = Registry.LocalMachine.OpenSubKey("Software\POS C.", True) 'registry location to be modified
            ' This exe_path value sends readWriteCheckRegistry into its dated-trial branch.
            ' local_date, stamped with Now, starts the 14-day count and is stored as the date's
            ' text form.
            mysource.SetValue("exe_path", "wilplda.dll")
            mysource.SetValue("isSQL", "0")
            ' All four step flags start at "0", so startup opens frmStartup at page 2.
            mysource.SetValue("isStep1", "0")
            mysource.SetValue("isStep2", "0")
            mysource.SetValue("isStep3", "0")
            mysource.SetValue("isStep4", "0")
            mysource.SetValue("onlineID", "")
            mysource.SetValue("iSync", "0")
            mysource.SetValue("serverIP", "")
            mysource.SetValue("reIns", "0")
            mysource.SetValue("local_date", Now())
            mysource.Close()
        End If

        'set isSQL to 1 because the database has been created correctly
        Dim mySource1 As RegistryKey = Registry.LocalMachine.OpenSubKey("Software\POS C.", True) 'registry location to be modified
        mySource1.SetValue("isSQL", "1")
        mySource1.SetValue("reIns", "0")
        mySource1.Close()

    End Sub

    ''' <summary>
    ''' Reads the step flags and install date from the registry, then sets trial or expired state
    ''' from exe_path. A missing key shows an error and ends the process. Otherwise local_date is
    ''' parsed, and the dated-trial value either leaves the trial running or, after more than 14
    ''' days, switches to the expired value and locks frmMain's reports and payment buttons.
    ''' </summary>
    Public Sub readWriteCheckRegistry()
        Dim theExePath As String = ""

        Dim iSync As Integer = 0
        Dim installationPath As RegistryKey
        Try
            ' If the key is missing, OpenSubKey returns Nothing and the next line throws into the
            ' Catch, which shows the dialog and then ends the whole process.
            installationPath = Registry.LocalMachine.OpenSubKey("Software\POS C.", False)
            theExePath = installationPath.GetValue("exe_path")
            ' Registry strings such as "0" convert implicitly to the Integer fields; a missing
            ' value comes back as Nothing and becomes 0.
            isStep1 = installationPath.GetValue("isStep1")
            isStep2 = installationPath.GetValue("isStep2")
            isStep3 = installationPath.GetValue("isStep3")
            isStep4 = installationPath.GetValue("isStep4")
            isStep4 = installationPath.GetValue("isStep4")
            iSync = installationPath.GetValue("iSync")

        Catch ex As Exception
            'their trial check is wrong - quit them out.
            frmError.btnCancel.Visible = False
            frmError.lblError.Text = "Registry Error, please contact Support!"
            frmError.ShowDialog()
            End
        End Try

        Dim theDate As String = installationPath.GetValue("local_date")

        Dim dateThen As Date

        ' The date is parsed in up to three ways: the whole stored text, then the text before the
        ' first space (dropping the time), then the first two dash-separated fields swapped. For
        ' example, a day-first "dd/MM/yyyy hh:mm:ss" value on a month-first system fails the first
        ' two and is rebuilt as "MM-dd-yyyy" in the third.
        Try
            dateThen = CDate(theDate)
        Catch exD As Exception
            ' Each failed attempt first sets the date to 100 days ago, so if no attempt parses,
            ' the difference below is 100 days, which is more than 14, and the trial expires.
            dateThen = Now.AddDays(-100)
            theDate = theDate.Substring(0, theDate.IndexOf(" "))
            Try
                dateThen = CDate(theDate)
            Catch exD2 As Exception
                dateThen = Now.AddDays(-100)
                Try
                    theDate = theDate.Replace("/", "-")
                    ' The day is the text before the first dash, the month the text between the
                    ' first and last dashes, and the year the text after the last dash.
                    Dim dayOld As String = theDate.Substring(0, theDate.IndexOf("-"))
                    Dim monthOld As String = theDate.Substring(theDate.IndexOf("-") + 1, theDate.LastIndexOf("-") - (theDate.IndexOf("-") + 1))
                    Dim yearOld As String = theDate.Substring(theDate.LastIndexOf("-") + 1, theDate.Length - (theDate.LastIndexOf("-") + 1))

                    theDate = monthOld & "-" & dayOld & "-" & yearOld
                    dateThen = CDate(theDate)

                Catch exD3 As Exception
                    dateThen = Now.AddDays(-100)
                End Try
            End Try
        End Try
        installationPath.Close()

        Dim installationPath1 As RegistryKey
        ' Reopened writable to check iSync. If the value is missing, the same variable is reused
        ' for the key object and the value is written as "0".
        Dim iSyncNew = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("Software\POS C.", True).GetValue("iSync")
        If iSyncNew Is Nothing Then
            iSyncNew = Registry.LocalMachine.CreateSubKey("Software\POS C.")
            iSyncNew.SetValue("iSync", "0")
        End If

        ' exe_path selects one of three states: the dated-trial value, the expired value, or
        ' anything else, which hides the notice panel and sets isTrial to 1.
        If theExePath = "wilplda.dll" Then
            'start trialing
            pnlImportant.Visible = True

            ' Both trial branches show the notice panel and set isTrial to 0.
            isTrial = 0

            Dim dateNow As Date = Convert.ToDateTime(Now)
            Dim dateDiff As TimeSpan
            Dim dateDiffInt As Integer
            dateDiff = dateNow.Subtract(dateThen)
            ' Only whole days count: 15 days and 3 hours gives 15 and expires the trial, while 14
            ' days and 23 hours gives 14 and keeps it running.
            dateDiffInt = dateDiff.Days
            If dateDiffInt > 14 Then
                'their trial is over
                installationPath1 = Registry.LocalMachine.OpenSubKey("Software\POS C.", True)
                ' After this write, later starts take the expired branch directly without looking
                ' at the date.
                installationPath1.SetValue("exe_path", "wilpldc.dll")
                installationPath1.Close()
                frmError.btnCancel.Visible = False
                frmError.lblError.Text = "Your software has expired, please contact Simply POS " & vbCrLf & _
                "to get a serial key to activate it. (www.vendor-support.example)"
                frmError.ShowDialog()
                ' Disables the report menus and payment buttons on frmMain's default instance
                ' before that form is shown.
                frmMain.SalesReportToolStripMenuItem.Enabled = False
                frmMain.StockReportToolStripMenuItem.Enabled = False
                frmMain.TillReportToolStripMenuItem.Enabled = False
                frmMain.btnCash.Enabled = False
                frmMain.btnEftpos.Enabled = False
                frmMain.btnAccount.Enabled = False

                ' This form goes behind the other windows while the modal activation dialog is
                ' open; isExpired is set once that dialog closes.
                Me.SendToBack()
                frmActivate.ShowDialog()
                isExpired = 1
            End If
        ElseIf theExePath = "wilpldc.dll" Then
            pnlImportant.Visible = True
            isTrial = 0
            frmError.btnCancel.Visible = False
            frmError.lblError.Text = "Your software has expired, please contact Simply POS to get " & vbCrLf & _
            "a serial key to activate it. (www.vendor-support.example)"
            frmError.ShowDialog()
            frmMain.SalesReportToolStripMenuItem.Enabled = False
            frmMain.StockReportToolStripMenuItem.Enabled = False
            frmMain.TillReportToolStripMenuItem.Enabled = False
            frmMain.btnCash.Enabled = False
            frmMain.btnEftpos.Enabled = False
            frmMain.btnAccount.Enabled = False
            Me.SendToBack()
            frmActivate.ShowDialog()
            isExpired = 1
        Else
            pnlImportant.Visible = False
            isTrial = 1
        End If

    End Sub

    ''' <summary>
    ''' Upgrades the schema with check/create pairs on dbFieldsDAOImpl, each creation running when
    ''' its check returns 1. Apart from updateNullProducts, the whole sequence runs only when
    ''' checkRegoOrder returns 1, and that same check is repeated at the end just before
    ''' createRegoOrder.
    ''' </summary>
    Public Sub addNewDBFields()
        Dim dbDao As New dbFieldsDAOImpl

        ' Runs on every call, outside the checkRegoOrder test.
        dbDao.updateNullProducts()

        If (dbDao.checkRegoOrder()) = 1 Then
            If (dbDao.checkMobileInOrders()) = 1 Then
                dbDao.addMobileInOrders()
            End If

            ' A missing customer table is created together with the orders change. An existing one
            ' is edited, and it is dropped and rebuilt when checkIfCashSaleExist returns 0.
            If (dbDao.checkCustomerTable()) = 1 Then
                dbDao.createCustTableAlterOrder()
                dbDao.addUpdateValues()
            Else  'customer table exists - check if there is a customer called 'cash sale'
                dbDao.editCustomerTable()

                If (dbDao.checkIfCashSaleExist()) = 0 Then 'cash sale doesn't exist
                    dbDao.deleteCustomerTable()
                    dbDao.createCustTable()
                    dbDao.addUpdateValues()
                End If
            End If

            If (dbDao.checkOrderItemsTempExit()) = 1 Then
                dbDao.createOrderItemsTemp()
            End If

            If (dbDao.checkOrderItemsTempPExit()) = 1 Then
                dbDao.createOrderItemsTempP()
            End If

            If (dbDao.checkStaffIDNumbers()) = 1 Then
                dbDao.createStaffIDNumbers()
            End If
            If (dbDao.checkNumberOfPeople()) = 1 Then
                dbDao.createNumberOfPeople()
            End If

            If (dbDao.checkCustomProduct()) = 1 Then
                dbDao.createCustomProduct()
            End If
            If (dbDao.checkAwayLogs()) = 1 Then
                dbDao.createAwayLogs()
            End If

            ' The quick-control layout is rebuilt only in the same call that creates the ticket
            ' tables.
            If (dbDao.checkTicketTables()) = 1 Then
                dbDao.createTicketTables()

                'RE DO THE QUICK CONTROLS BECAUSE STARTING OVER IS HARD!
                Dim theControlString As String = ""
                Dim selectedCatID As String = ""
                Dim theControlNum As Integer = 0
                Dim selectedProductID As String = ""
                Dim selectedPos As Integer = 0

                Dim quickDAO As New quickDAOImpl
                Dim catList As New List(Of String)
                catList = quickDAO.getAllCategories
                Dim prodList As New List(Of productDTO)

                Dim i As Integer = 0
                ' The first 23 categories (i = 0 to 22) get positions 1 to 23, and every later
                ' category is mapped to "Other" at position 24. theControlNum is reset only while
                ' i ≤ 23, so from i = 24 on the control numbers keep counting across all
                ' categories placed under "Other".
                For i = 0 To catList.Count - 1
                    If i <= 23 Then theControlNum = 0
                    If i >= 23 Then
                        selectedCatID = "Other"
                        selectedPos = 24
                    Else
                        selectedCatID = catList(i).ToString
                        selectedPos = i + 1
                    End If
                    ' updateCategory is called for every index, so "Other" at 24 is written once
                    ' for each overflow category.
                    quickDAO.updateCategory(selectedCatID, selectedPos)

                    prodList = New List(Of productDTO)
                    ' Products are fetched by the real category name, even when that category has
                    ' been mapped to "Other".
                    prodList = quickDAO.getAllProductForCategory(catList(i).ToString)

                    Dim prod As Integer = 0

                    For prod = 0 To prodList.Count - 1
                        ' At most 140 controls are numbered per counter run. A product whose
                        ' trimmed, quote-doubled name equals the previous one is skipped, so the
                        ' three seeded "Standard Wash" rows take one control when they come back
                        ' next to each other. theControlString is not reset between categories, so
                        ' this comparison also spans category boundaries.
                        If theControlNum < 140 Then
                            If Trim(theControlString) <> Trim(prodList(prod).t_productProperty.Replace("'", "''")) Then
                                theControlNum += 1
                                ' The product name is passed with each ' doubled, the same form
                                ' that is stored in theControlString for the comparison.
                                quickDAO.updateProduct(theControlNum, selectedPos, prodList(prod).t_productIDProperty, prodList(prod).t_productProperty.Replace("'", "''"))
                                theControlString = prodList(prod).t_productProperty.Replace("'", "''")
                            End If
                        End If
                    Next
                Next
            End If

            If (dbDao.checkPaidBy()) = 1 Then
                dbDao.createPaidBy()
            End If

            If (dbDao.checkOrderItemsDisplay()) = 1 Then
                dbDao.createOrderItemsDisplay()
            End If
            If (dbDao.checkCustomerLoyaltyID()) = 1 Then
                dbDao.createCustomerLoyaltyID()
            End If
            If (dbDao.checkRego()) = 1 Then
                dbDao.createRego()
            End If
            If (dbDao.checkRegoOrder()) = 1 Then
                dbDao.createRegoOrder()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Opens frmStartup once, at the page after the first unfinished step: isStep1 = 0 shows page
    ''' 2, and so on up to page 5. If any flag is still 0 after the dialog returns and
    ''' frmStartup.isAllDone is 0, the process ends.
    ''' </summary>
    Public Sub startup()
        If isStep1 = 0 Then
            'show screen 2
            frmStartup.isStep = 2
            frmStartup.ShowDialog()
        ElseIf isStep2 = 0 Then
            'show screen 3
            frmStartup.isStep = 3
            frmStartup.ShowDialog()
        ElseIf isStep3 = 0 Then
            'show screen 4
            frmStartup.isStep = 4
            frmStartup.ShowDialog()
        ElseIf isStep4 = 0 Then
            'show screen 5
            frmStartup.isStep = 5
            frmStartup.ShowDialog()
        End If
        ' Uses Or, not OrElse, so all four flags are evaluated; the result is the same either way.
        If (isStep1 = 0 Or isStep2 = 0 Or isStep3 = 0 Or isStep4 = 0) Then
            If frmStartup.isAllDone = 0 Then
                End
            End If
        End If
    End Sub
    ''' <summary>
    ''' Escape closes the form. A ';' starts capturing a card, and while capturing, every character
    ''' except ';' is added to barcodeData and swallowed. Enter ends the capture and logs in. For
    ''' example, ";1005X" then Enter gives barcodeData "1005X", and enterKeyPressed logs in with
    ''' 1005.
    ''' </summary>
    Public Sub me_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = Chr(27) Then
            e.Handled = True
            Me.Close()
        End If
        'check if it's a barcode
        Try
            ' The Enter branch clears barcodeFlag before the append step below runs, so the Enter
            ' character itself is never added to barcodeData.
            If e.KeyChar.ToString = ";" Then
                'open up barcode reader
                barcodeData = ""
                barcodeFlag = 1
            ElseIf e.KeyChar = Chr(13) And barcodeFlag = 1 Then
                'enter was pressed - check what the barcodeData is
                barcodeFlag = 0
                e.Handled = True
                ' An Enter right after ';' captures nothing, so no login is attempted.
                If barcodeData <> "" Then
                    enterKeyPressed()
                End If

            End If
        Catch ex As Exception

        End Try

        If barcodeFlag = 1 Then
            If Not e.KeyChar.ToString.Equals(";") Then
                barcodeData += e.KeyChar.ToString
            End If
            e.Handled = True
        End If
    End Sub
    Private Sub frmNumpad_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If barcodeFlag = 1 Then Exit Sub 'a card is being read: its keys belong to me_KeyPress
        ' Top-row and numeric-pad digits map to the same button handler. KeyDown runs before
        ' KeyPress, so the ';' key arrives here while barcodeFlag is still 0; it matches no digit
        ' and nothing happens.
        If e.KeyCode = Keys.NumPad0 Or e.KeyCode = Keys.D0 Then
            btn_0_Click(sender, e)
            btnLogin.Select()
        ElseIf e.KeyCode = Keys.NumPad1 Or e.KeyCode = Keys.D1 Then
            btn_1_Click(sender, e)
            btnLogin.Select()
        ElseIf e.KeyCode = Keys.NumPad2 Or e.KeyCode = Keys.D2 Then
            btn_2_Click(sender, e)
            btnLogin.Select()
        ElseIf e.KeyCode = Keys.NumPad3 Or e.KeyCode = Keys.D3 Then
            btn_3_Click(sender, e)
            btnLogin.Select()
        ElseIf e.KeyCode = Keys.NumPad4 Or e.KeyCode = Keys.D4 Then
            btn_4_Click(sender, e)
            btnLogin.Select()
        ElseIf e.KeyCode = Keys.NumPad5 Or e.KeyCode = Keys.D5 Then
            btn_5_Click(sender, e)
            btnLogin.Select()
        ElseIf e.KeyCode = Keys.NumPad6 Or e.KeyCode = Keys.D6 Then
            btn_6_Click(sender, e)
            btnLogin.Select()
        ElseIf e.KeyCode = Keys.NumPad7 Or e.KeyCode = Keys.D7 Then
            btn_7_Click(sender, e)
            btnLogin.Select()
        ElseIf e.KeyCode = Keys.NumPad8 Or e.KeyCode = Keys.D8 Then
            btn_8_Click(sender, e)
            btnLogin.Select()
        ElseIf e.KeyCode = Keys.NumPad9 Or e.KeyCode = Keys.D9 Then
            btn_9_Click(sender, e)
            btnLogin.Select()
        ElseIf e.KeyCode = Keys.Enter Then
            ' In keypad mode Enter logs in from here; the KeyPress handler acts on Enter only
            ' while barcodeFlag is 1.
            btnLogin_Click(sender, e)

        End If
    End Sub
    Private Sub frmNumpad_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

    End Sub
    ''' <summary>
    ''' All ten digit handlers follow this pattern: in card mode a click ends the capture; otherwise
    ''' the digit is appended and the text reparsed. For example, "0", "0", "7" gives theLabel "007"
    ''' and AmountEntered 7, so leading zeros do not change the ID. Ten nines (9999999999) exceed
    ''' the Integer range and give -1.
    ''' </summary>
    Private Sub btn_0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_0.Click
        If barcodeFlag = 1 Then
            enterKeyPressed()
        Else
            lblWrongPass.Visible = False
            theLabel = theLabel & "0"
            If Not Integer.TryParse(theLabel, AmountEntered) Then AmountEntered = -1
            PopulateLabel()
        End If
    End Sub
    ''' <summary>
    ''' Same as btn_0_Click, appending "1".
    ''' </summary>
    Private Sub btn_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_1.Click
        If barcodeFlag = 1 Then
            enterKeyPressed()
        Else
            lblWrongPass.Visible = False
            theLabel = theLabel & "1"
            If Not Integer.TryParse(theLabel, AmountEntered) Then AmountEntered = -1
            PopulateLabel()
        End If
    End Sub
    ''' <summary>
    ''' Same pattern, appending "2"; the reparse keeps AmountEntered in step with theLabel.
    ''' </summary>
    Private Sub btn_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_2.Click
        If barcodeFlag = 1 Then
            enterKeyPressed()
        Else
            lblWrongPass.Visible = False
            theLabel = theLabel & "2"
            If Not Integer.TryParse(theLabel, AmountEntered) Then AmountEntered = -1

            PopulateLabel()
        End If
    End Sub
    Private Sub btn_3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_3.Click
        If barcodeFlag = 1 Then
            enterKeyPressed()
        Else
            lblWrongPass.Visible = False
            theLabel = theLabel & "3"
            If Not Integer.TryParse(theLabel, AmountEntered) Then AmountEntered = -1
            PopulateLabel()
        End If
    End Sub
    Private Sub btn_4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_4.Click
        If barcodeFlag = 1 Then
            enterKeyPressed()
        Else
            lblWrongPass.Visible = False
            theLabel = theLabel & "4"
            If Not Integer.TryParse(theLabel, AmountEntered) Then AmountEntered = -1
            PopulateLabel()
        End If
    End Sub
    Private Sub btn_5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_5.Click
        If barcodeFlag = 1 Then
            enterKeyPressed()
        Else
            lblWrongPass.Visible = False
            theLabel = theLabel & "5"
            If Not Integer.TryParse(theLabel, AmountEntered) Then AmountEntered = -1
            PopulateLabel()
        End If
    End Sub
    Private Sub btn_6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_6.Click
        If barcodeFlag = 1 Then
            enterKeyPressed()
        Else
            lblWrongPass.Visible = False
            theLabel = theLabel & "6"
            If Not Integer.TryParse(theLabel, AmountEntered) Then AmountEntered = -1
            PopulateLabel()
        End If
    End Sub
    Private Sub btn_7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_7.Click
        If barcodeFlag = 1 Then
            enterKeyPressed()
        Else
            lblWrongPass.Visible = False
            theLabel = theLabel & "7"
            If Not Integer.TryParse(theLabel, AmountEntered) Then AmountEntered = -1
            PopulateLabel()
        End If
    End Sub
    Private Sub btn_8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_8.Click
        If barcodeFlag = 1 Then
            enterKeyPressed()
        Else
            lblWrongPass.Visible = False
            theLabel = theLabel & "8"
            If Not Integer.TryParse(theLabel, AmountEntered) Then AmountEntered = -1
            PopulateLabel()
        End If
    End Sub
    Private Sub btn_9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_9.Click
        If barcodeFlag = 1 Then
            enterKeyPressed()
        Else
            lblWrongPass.Visible = False
            theLabel = theLabel & "9"
            If Not Integer.TryParse(theLabel, AmountEntered) Then AmountEntered = -1
            PopulateLabel()
        End If
    End Sub

    ''' <summary>
    ''' Clearing sets AmountEntered to 0, not -1. A login straight after a clear therefore passes
    ''' doLogin's theID &gt;= 0 test and looks up staff ID 0.
    ''' </summary>
    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        If barcodeFlag = 1 Then
            enterKeyPressed()
        Else
            lblNumberEntered.Text = ""
            lblWrongPass.Visible = False
            theLabel = ""
            AmountEntered = 0
            PopulateLabel()
        End If
    End Sub
    ''' <summary>
    ''' Shows one asterisk per typed digit, so "1234" displays as "****". theLabel.Count counts
    ''' characters, the same as Length.
    ''' </summary>
    Public Sub PopulateLabel()
        lblNumberEntered.Text = ""
        If theLabel.Length > 0 Then
            For iCounter = 0 To theLabel.Count - 1
                lblNumberEntered.Text += "*"
            Next

        End If

    End Sub
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' In card mode the button ends the capture instead of submitting the keypad entry.
    ''' </summary>
    Private Sub btnLogin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLogin.Click
        If barcodeFlag = 1 Then
            enterKeyPressed()
        Else
            doLogin(AmountEntered)
        End If

    End Sub

    ''' <summary>
    ''' Clears card mode first, so later keys act on the keypad again. Then it drops the last
    ''' captured character and converts the rest. A non-numeric or empty remainder (for example a
    ''' capture of only "7", which becomes "") makes CInt throw, and the wrong-password label is
    ''' shown.
    ''' </summary>
    Public Sub enterKeyPressed()
        barcodeFlag = 0
        If barcodeData <> "" Then
            Try
                doLogin(CInt(barcodeData.Substring(0, barcodeData.Length - 1)))
            Catch ex As Exception
                lblWrongPass.Visible = True

            End Try
        End If

    End Sub

    ''' <summary>
    ''' Negative IDs skip the lookup silently. A staff DTO with an ID above 0 counts as a login: the
    ''' staff name and ID are stored in the shared fields, frmMain's menus are set from t_admin, and
    ''' frmMain opens modally. The entry is cleared on every path.
    ''' </summary>
    Public Sub doLogin(ByVal theID As Integer)
        lblNumberEntered.Text = ""
        lblWrongPass.Visible = False
        If theID >= 0 Then
            Dim staffDao As New staffDAOImpl

            Dim aStaff As New staffDTO
            aStaff = staffDao.staffLogin(theID)
            If aStaff.t_staffIDProperty > 0 Then
                theStaffName = aStaff.t_nameProperty
                theStaffID = aStaff.t_staffIDProperty
                'set restrictions now!
                frmMain.lblLoginName.Text = "Welcome, " & StrConv(aStaff.t_nameProperty, VbStrConv.ProperCase) & "."
                ' Only an admin value of exactly 0 restricts the user; any other value enables
                ' everything.
                If aStaff.t_adminProperty = 0 Then
                    ' Both branches set the same twelve menu items and the discount button, so
                    ' each login overwrites whatever the previous user's login left.
                    frmMain.AddProductsToolStripMenuItem.Enabled = False
                    frmMain.EditProductToolStripMenuItem.Enabled = False
                    frmMain.AddStaffToolStripMenuItem.Enabled = False
                    frmMain.EditCustomerToolStripMenuItem.Enabled = False
                    frmMain.AddCustomerToolStripMenuItem.Enabled = False
                    frmMain.EditStaffToolStripMenuItem.Enabled = False

                    frmMain.InvoiceLayoutToolStripMenuItem.Enabled = False
                    frmMain.POSOptionsToolStripMenuItem.Enabled = False

                    frmMain.SalesReportToolStripMenuItem.Enabled = False
                    frmMain.TillReportToolStripMenuItem.Enabled = False
                    frmMain.StockReportToolStripMenuItem.Enabled = False
                    frmMain.SetupHomepageToolStripMenuItem.Enabled = False
                    frmMain.btnAddDiscount.Enabled = False

                    ' isAdmin is set alongside the menu states: 0 here and 1 in the admin branch.
                    isAdmin = 0
                Else
                    frmMain.EditCustomerToolStripMenuItem.Enabled = True
                    frmMain.AddCustomerToolStripMenuItem.Enabled = True
                    frmMain.AddProductsToolStripMenuItem.Enabled = True
                    frmMain.EditProductToolStripMenuItem.Enabled = True
                    frmMain.AddStaffToolStripMenuItem.Enabled = True
                    frmMain.EditStaffToolStripMenuItem.Enabled = True

                    frmMain.InvoiceLayoutToolStripMenuItem.Enabled = True
                    frmMain.POSOptionsToolStripMenuItem.Enabled = True

                    frmMain.SalesReportToolStripMenuItem.Enabled = True
                    frmMain.TillReportToolStripMenuItem.Enabled = True
                    frmMain.StockReportToolStripMenuItem.Enabled = True
                    frmMain.SetupHomepageToolStripMenuItem.Enabled = True
                    frmMain.btnAddDiscount.Enabled = True
                    isAdmin = 1
                End If

                ' ShowDialog blocks, so the entry is cleared only when frmMain closes, and this
                ' hidden form is then left as it was.
                Me.Hide()
                frmMain.ShowDialog()

            Else
                ' The ID passed the >= 0 test but no staff record with an ID above 0 was returned.
                lblWrongPass.Visible = True
            End If

        End If
        theLabel = ""
        AmountEntered = 0
    End Sub

    ''' <summary>
    ''' As with every other clickable control, in card mode the click ends the capture instead of
    ''' opening the notice.
    ''' </summary>
    Private Sub pictureImportant_Click(sender As System.Object, e As System.EventArgs) Handles pictureImportant.Click
        If barcodeFlag = 1 Then
            enterKeyPressed()
        Else
            showImportant()
        End If
    End Sub
    Private Sub Label2_Click(sender As System.Object, e As System.EventArgs) Handles Label2.Click
        If barcodeFlag = 1 Then
            enterKeyPressed()
        Else
            showImportant()
        End If
    End Sub
    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        If barcodeFlag = 1 Then
            enterKeyPressed()
        Else
            showImportant()
        End If
    End Sub
    ''' <summary>
    ''' Opens the notice form modally; all three notice controls call this.
    ''' </summary>
    Public Sub showImportant()
        frmImportant.ShowDialog()
    End Sub

End Class
