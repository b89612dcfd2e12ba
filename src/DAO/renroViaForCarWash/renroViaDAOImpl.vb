' Keeps the shop's settings and housekeeping: the till log, invoice header details, options and
' password, an error log with a sync handshake, licence keys, and printer and cash-drawer names
' stored in the registry under LocalMachine. Database methods open a connection, run one command
' and close it in Finally. Any catch logs through a fresh instance's insertError with a distinct
' message prefix. syncGetErrors and updateErrors must be called in that order, because the shared
' lastReadErrorID carries the highest ID read from the first to the second. getOptions and
' updateOptions combine a database row with the cash-drawer name kept in the registry, read
' through getPrinterNames and written through updatePrinters.
Imports calvaDex.Common
Imports calvaDex.DTO.renroViaForCarWash
Imports System.Data.SqlClient
Imports Microsoft.Win32

Namespace DAO.renroViaForCarWash
Public Class renroViaDAOImpl
    Implements renroViaDAO

    ''' <summary>
    ''' Connection used by every method except insertError.
    ''' </summary>
    Private DBConnection As SqlConnection


    ''' <summary>
    ''' insertError uses this second connection, so writing a log entry does not depend on whether
    ''' DBConnection is open.
    ''' </summary>
    Private DBConnectionError As SqlConnection

    ''' <summary>
    ''' Highest errors ID returned by the last syncGetErrors call. updateErrors marks only rows up
    ''' to this ID.
    ''' </summary>
    Private Shared lastReadErrorID As Long = 0

    Public Sub New()
        Dim x As Constants = New Constants()
        DBConnection = New SqlConnection(x.dbConnectionString)

        DBConnectionError = New SqlConnection(x.dbConnectionString)
    End Sub

    ''' <summary>
    ''' Reads the newest till row by ID; a null payment ID comes back as 0, and an empty table
    ''' returns a default tillDTO.
    ''' </summary>
    Public Function getLastTill() As tillDTO Implements renroViaDAO.getLastTill
        Dim t_query As String = "SELECT top 1 t_date, t_orderID, isnull([t_paymentID], '0') as [t_paymentID] FROM [till] order by ID desc"
        Dim DBCommand As SqlCommand = New SqlCommand(t_query, DBConnection)
        Dim DBDataReader As SqlDataReader
        Dim thisTill As tillDTO = New tillDTO()

        Try
            DBCommand.Connection.Open()
            DBDataReader = DBCommand.ExecuteReader()
            While DBDataReader.Read()
                thisTill.t_dateProperty = DBDataReader("t_date")
                thisTill.t_orderIDProperty = DBDataReader("t_orderID")

                thisTill.t_paymentIDProperty = DBDataReader("t_paymentID")
            End While
        Catch np As Exception
            Dim errorDAO As New renroViaDAOImpl()
            errorDAO.insertError("D1 " + np.Message)
        Finally
            DBCommand.Connection.Close()
        End Try

        Return thisTill
    End Function

    Public Function insertTill(ByVal orderID As Integer, ByVal t_paymentID As Integer) As Integer Implements renroViaDAO.insertTill
        Dim anyChange As Integer
        Dim DBCommand As SqlCommand = New SqlCommand()
        ' {fn now()} is evaluated by the database server, so the stored date uses the server clock
        ' rather than the client's.
        DBCommand.CommandText = "insert into [till] (t_orderID, [t_date], [t_paymentID]) values (" & orderID & ", {fn now() }, " & t_paymentID & ")"
        DBCommand.Connection = DBConnection

        Try
            DBConnection.Open()
            anyChange = DBCommand.ExecuteNonQuery()
        Catch np As SqlException
            Dim errorDAO As New renroViaDAOImpl()
            errorDAO.insertError("D2 " + np.Message)

        Finally
            DBCommand.Connection.Close()
        End Try

        Return anyChange
    End Function

    ''' <summary>
    ''' Takes the first row of renroVia with no ordering; null columns become empty strings, and
    ''' posType becomes 0.
    ''' </summary>
    Public Function getInvoiceDetails() As invoiceDTO Implements renroViaDAO.getInvoiceDetails
        Dim t_query As String = "SELECT top 1 isnull([t_businessName], '') as [t_businessName],isnull([t_abn], '') as [t_abn],isnull([t_address], '') as [t_address],isnull([t_phone], '') as [t_phone],isnull([posType], '0') as [posType],isnull([t_school], '') as [t_school] FROM [renroVia]"
        Dim DBCommand As SqlCommand = New SqlCommand(t_query, DBConnection)
        Dim DBDataReader As SqlDataReader
        Dim thisInvoice As New invoiceDTO

        Try
            DBCommand.Connection.Open()
            DBDataReader = DBCommand.ExecuteReader()
            While DBDataReader.Read()
                thisInvoice.t_businessNameProperty = DBDataReader("t_businessName")
                thisInvoice.t_addressProperty = DBDataReader("t_address")
                thisInvoice.t_abnProperty = DBDataReader("t_abn")
                thisInvoice.t_phoneProperty = DBDataReader("t_phone")
                thisInvoice.posTypeProperty = DBDataReader("posType")
                thisInvoice.t_schoolProperty = DBDataReader("t_school")

            End While
        Catch np As Exception
            Dim errorDAO As New renroViaDAOImpl()
            errorDAO.insertError("D3 " + np.Message)
            ' The marker lets the caller tell a failed read from a row that is really blank.
            thisInvoice.t_businessNameProperty = "db error"
        Finally
            DBCommand.Connection.Close()
        End Try

        Return thisInvoice
    End Function

    Public Function updateInvoiceDetails(ByVal invoice As invoiceDTO) As Integer Implements renroViaDAO.updateInvoiceDetails
        Dim anyChange As Integer
        Dim DBCommand As SqlCommand = New SqlCommand()
        ' There is no WHERE clause, so every row in renroVia is overwritten.
        DBCommand.CommandText = "update renroVia set [t_school] = @school, [t_businessName] = @businessName, [t_abn] = @abn, [t_address] = @address, [t_phone] = @phone, [posType] = " & invoice.posTypeProperty & ""
        ' Null text fields are stored as empty strings, while posType goes into the SQL text as a
        ' number.
        DBCommand.Parameters.AddWithValue("@school", If(invoice.t_schoolProperty, ""))
        DBCommand.Parameters.AddWithValue("@businessName", If(invoice.t_businessNameProperty, ""))
        DBCommand.Parameters.AddWithValue("@abn", If(invoice.t_abnProperty, ""))
        DBCommand.Parameters.AddWithValue("@address", If(invoice.t_addressProperty, ""))
        DBCommand.Parameters.AddWithValue("@phone", If(invoice.t_phoneProperty, ""))
        DBCommand.Connection = DBConnection

        Try
            DBConnection.Open()
            anyChange = DBCommand.ExecuteNonQuery()

        Catch np As SqlException
            Dim errorDAO As New renroViaDAOImpl()
            errorDAO.insertError("D4 " + np.Message)
        Finally
            DBCommand.Connection.Close()
        End Try

        Return anyChange
    End Function

    ''' <summary>
    ''' The printer column is selected, but the cash-drawer name comes from the registry through
    ''' getPrinterNames, not from the row.
    ''' </summary>
    Public Function getOptions() As optionsDTO Implements renroViaDAO.getOptions
        Dim t_query As String = "SELECT top 1 isnull([t_pass], '') as [t_pass],isnull([stockReminder], '0') as [stockReminder],isnull([outOfStockReminder], '0') as [outOfStockReminder],isnull([printer], '0') as [printer] FROM [options] order by ID desc"
        Dim DBCommand As SqlCommand = New SqlCommand(t_query, DBConnection)
        Dim DBDataReader As SqlDataReader
        Dim thisOption As New optionsDTO
        Dim printerNamesList As List(Of String) = New List(Of String)

        Try
            DBCommand.Connection.Open()
            DBDataReader = DBCommand.ExecuteReader()
            While DBDataReader.Read()
                thisOption.outOfStockReminderProperty = DBDataReader("outOfStockReminder")
                thisOption.stockReminderProperty = DBDataReader("stockReminder")
                thisOption.t_passProperty = DBDataReader("t_pass")

                printerNamesList = getPrinterNames()
                ' Index 3 is the fourth entry getPrinterNames adds: the cash-drawer name after the
                ' three printers. A registry failure lands in the catch below and is logged.
                thisOption.T_cashDrawerProperty = printerNamesList(3).ToString()
            End While
        Catch np As Exception
            Dim errorDAO As New renroViaDAOImpl()
            errorDAO.insertError("D5 " + np.Message)
        Finally
            DBCommand.Connection.Close()
        End Try

        Return thisOption
    End Function

    Public Function updateOptions(ByVal options As optionsDTO) As Integer Implements renroViaDAO.updateOptions
        Dim anyChange As Integer
        Dim DBCommand As SqlCommand = New SqlCommand()
        ' With no WHERE clause, every options row gets the new password and reminder values.
        DBCommand.CommandText = "update options set [t_pass] = @pass, [stockReminder] = " & options.stockReminderProperty & ", [outOfStockReminder] = " & options.outOfStockReminderProperty & ""
        DBCommand.Parameters.AddWithValue("@pass", If(options.t_passProperty, ""))
        DBCommand.Connection = DBConnection

        Try
            DBConnection.Open()
            anyChange = DBCommand.ExecuteNonQuery()

            ' Registry errors are handled apart from SQL errors, so a failed printer write still
            ' returns the database row count.
            Try
                Dim cdList As List(Of String) = New List(Of String)
                cdList.Add(options.T_cashDrawerProperty)
                ' updatePrinters reads only element 0, so the list holds just the cash-drawer
                ' name.
                updatePrinters(cdList)
            Catch ex As Exception
                MsgBox("An error occured while trying to update your printers names! Please contact support.")
            End Try
        Catch np As SqlException
            Dim errorDAO As New renroViaDAOImpl()
            errorDAO.insertError("D6 " + np.Message)
        Finally
            DBCommand.Connection.Close()
        End Try

        Return anyChange
    End Function

    ''' <summary>
    ''' Runs whatever query the caller passes; returns 1 if it yields at least one row, and 0 for no
    ''' rows or any error.
    ''' </summary>
    Public Function getSQLDate(ByVal t_query As String) As Integer Implements renroViaDAO.getSQLDate
        Dim DBCommand As SqlCommand = New SqlCommand(t_query, DBConnection)
        Dim DBDataReader As SqlDataReader
        Dim found As Integer = 0
        Try
            DBCommand.Connection.Open()
            DBDataReader = DBCommand.ExecuteReader()
            While DBDataReader.Read()
                found = 1
            End While
        Catch np As Exception
            Dim errorDAO As New renroViaDAOImpl()
            errorDAO.insertError("D7 " + np.Message)
        Finally
            DBCommand.Connection.Close()
        End Try

        Return found
    End Function

    ''' <summary>
    ''' Returns 1 if any options row has this password and 0 otherwise; a null input is compared as
    ''' an empty string.
    ''' </summary>
    Public Function checkPassword(ByVal t_pass As String) As Integer Implements renroViaDAO.checkPassword
        Dim t_query As String = "select ID from options where t_pass = @pass"
        Dim DBCommand As SqlCommand = New SqlCommand(t_query, DBConnection)
        DBCommand.Parameters.AddWithValue("@pass", If(t_pass, ""))
        Dim DBDataReader As SqlDataReader
        Dim foundPass As Integer = 0
        Try
            DBCommand.Connection.Open()
            DBDataReader = DBCommand.ExecuteReader()
            While DBDataReader.Read()
                foundPass = 1
            End While
        Catch np As Exception
            Dim errorDAO As New renroViaDAOImpl()
            errorDAO.insertError("D8 " + np.Message)
        Finally
            DBCommand.Connection.Close()
        End Try

        Return foundPass
    End Function

    Public Function updatePassword(ByVal t_pass As String) As Integer Implements renroViaDAO.updatePassword
        Dim anyChange As Integer
        Dim DBCommand As SqlCommand = New SqlCommand()
        ' No WHERE clause, so every options row gets the new password.
        DBCommand.CommandText = "update options set [t_pass] = @pass"
        DBCommand.Parameters.AddWithValue("@pass", If(t_pass, ""))
        DBCommand.Connection = DBConnection

        Try
            DBConnection.Open()
            anyChange = DBCommand.ExecuteNonQuery()
        Catch np As SqlException
            Dim errorDAO As New renroViaDAOImpl()
            errorDAO.insertError("D9 " + np.Message)
        Finally
            DBCommand.Connection.Close()
        End Try

        Return anyChange
    End Function

    ''' <summary>
    ''' Writes one error row and returns 1, or 0 on failure; it does not log its own failure, which
    ''' keeps a dead database from starting a chain of insertError calls.
    ''' </summary>
    Public Function insertError(ByVal t_error As String) As Integer Implements renroViaDAO.insertError
        Dim DBCommand As SqlCommand = New SqlCommand()
        DBCommand.CommandText = "insert into [errors] (t_error) values (@error)"
        DBCommand.Parameters.AddWithValue("@error", If(t_error, ""))
        DBCommand.Connection = DBConnectionError

        Dim anyChange As Integer
        Try
            DBConnectionError.Open()
            anyChange = DBCommand.ExecuteNonQuery()
        Catch np As SqlException
            ' When Constants.isServer is 1, a failed log write shows a message and End stops the
            ' whole application; otherwise the failure is ignored.
            If Constants.isServer = 1 Then
                MsgBox("An error occured while trying to connect to the database. Probably because the server IP address is not reachable. Contact support for more.")
                End
            End If

        Finally
            DBCommand.Connection.Close()
        End Try

        Return anyChange
    End Function

    ''' <summary>
    ''' Returns the text of every error not yet marked as added, and records the highest ID read so
    ''' updateErrors can mark exactly that batch.
    ''' </summary>
    Public Function syncGetErrors() As List(Of String) Implements renroViaDAO.syncGetErrors
        Dim DBCommand As SqlCommand = New SqlCommand("select ID, t_error from errors where isAdded = 0", DBConnection)
        Dim DBDataReader As SqlDataReader
        Dim errors As List(Of String) = New List(Of String)
        Dim maxReadID As Long = 0

        Try
            DBCommand.Connection.Open()
            DBDataReader = DBCommand.ExecuteReader()
            While DBDataReader.Read()
                errors.Add(DBDataReader("t_error"))
                maxReadID = Math.Max(maxReadID, Convert.ToInt64(DBDataReader("ID")))
            End While
            ' Set only after a complete read: IDs 5, 7 and 9 give 9, and no rows give 0, so
            ' updateErrors then marks nothing. On an exception the previous value stays.
            lastReadErrorID = maxReadID
        Catch np As Exception
            Dim errorDAO As New renroViaDAOImpl()
            errorDAO.insertError("D10 " + np.Message)
        Finally
            DBCommand.Connection.Close()
        End Try

        Return errors
    End Function

    Public Function updateErrors() As Integer Implements renroViaDAO.updateErrors
        Dim anyChange As Integer
        Dim DBCommand As SqlCommand = New SqlCommand()
        ' Marks only rows up to the highest ID read by syncGetErrors. Errors inserted between
        ' the two calls stay unmarked for the next sync.
        DBCommand.CommandText = "update errors set [isAdded] = 1 where isAdded = 0 and ID <= @lastID"
        ' lastReadErrorID is Shared, so the ID recorded by syncGetErrors on one instance is seen
        ' by updateErrors on any instance.
        DBCommand.Parameters.AddWithValue("@lastID", lastReadErrorID)
        DBCommand.Connection = DBConnection

        Try
            DBConnection.Open()
            anyChange = DBCommand.ExecuteNonQuery()
        Catch np As SqlException

            Dim errorDAO As New renroViaDAOImpl()
            errorDAO.insertError("D11 " + np.Message)

        Finally
            DBCommand.Connection.Close()
        End Try

        Return anyChange
    End Function

    ''' <summary>
    ''' ORDER BY NEWID() picks one random row; an empty table or an error returns 0.
    ''' </summary>
    Public Function getRandomKey() As Integer Implements renroViaDAO.getRandomKey
        Dim DBCommand As SqlCommand = New SqlCommand("SELECT top 1 theKey FROM keys ORDER BY NEWID()", DBConnection)
        Dim DBDataReader As SqlDataReader
        Dim theKey As Integer = 0

        Try
            DBCommand.Connection.Open()
            DBDataReader = DBCommand.ExecuteReader()
            While DBDataReader.Read()
                theKey = DBDataReader("theKey")
            End While
        Catch np As Exception
            Dim errorDAO As New renroViaDAOImpl()
            errorDAO.insertError("D12 " + np.Message)
        Finally
            DBCommand.Connection.Close()
        End Try

        Return theKey
    End Function

    ''' <summary>
    ''' Looks for a row matching both key values; on a match, it writes the exe_path registry value
    ''' and returns 1. No match or an error before the read returns 0.
    ''' </summary>
    Public Function activateSoftware(ByVal theKey As String, ByVal simplyKey As String) As Integer Implements renroViaDAO.activateSoftware
        Dim DBCommand As SqlCommand = New SqlCommand("SELECT ID FROM keys where theKey = @theKey and simplyKey = @simplyKey", DBConnection)
        DBCommand.Parameters.AddWithValue("@theKey", If(theKey, ""))
        DBCommand.Parameters.AddWithValue("@simplyKey", If(simplyKey, ""))
        Dim DBDataReader As SqlDataReader
        Dim isKeyValid As Integer = 0

        Try
            DBCommand.Connection.Open()
            DBDataReader = DBCommand.ExecuteReader()
            While DBDataReader.Read()
                isKeyValid = DBDataReader("ID")

                Dim RegKey As Microsoft.Win32.RegistryKey
                RegKey = Registry.LocalMachine.OpenSubKey("Software\POS C.", True)
                RegKey.SetValue("exe_path", "wilpldb.dll")
                RegKey.Close()
                ' isKeyValid first holds the matched ID; if the registry write throws, the catch
                ' leaves that ID as the result instead of 1.
                isKeyValid = 1
            End While
        Catch np As Exception
            Dim errorDAO As New renroViaDAOImpl()
            errorDAO.insertError("D13 " + np.Message)
        Finally
            DBCommand.Connection.Close()
        End Try

        Return isKeyValid
    End Function

    ''' <summary>
    ''' Returns a four-item list: printer1, printer2, printer3, then the cash-drawer name, which
    ''' getOptions reads at index 3. A missing cashDrawer value or a failed read first resets all
    ''' four registry values.
    ''' </summary>
    Public Function getPrinterNames() As List(Of String) Implements renroViaDAO.getPrinterNames
        Dim newReg As String = ""

        Dim allPrinters As List(Of String) = New List(Of String)

        Dim p1 As String = ""
        Dim p2 As String = ""
        Dim p3 As String = ""
        Dim cd As String = ""

        Dim RegKey As Microsoft.Win32.RegistryKey
        Dim cdYN As Object

        ' Opening the key for writing needs write access to LocalMachine; if the key does not
        ' exist, OpenSubKey returns Nothing and the next line throws.
        RegKey = Registry.LocalMachine.OpenSubKey("Software\POS C.", True)
        cdYN = RegKey.GetValue("cashDrawer")
        RegKey.Close()
        ' A missing cashDrawer value is how a first run is detected.
        If cdYN Is Nothing = True Then
            newReg = "NO"
        End If

        If newReg = "" Then
            Try
                RegKey = Registry.LocalMachine.OpenSubKey("Software\POS C.", False)
                p1 = RegKey.GetValue("printer1")
                p2 = RegKey.GetValue("printer2")
                p3 = RegKey.GetValue("printer3")
                cd = RegKey.GetValue("cashDrawer")
                RegKey.Close()
                newReg = "YES"
            Catch ex As Exception
                ' Any failure while reading the four values sends the code to the reset branch
                ' below.
                newReg = "NO"
            End Try
        End If

        If newReg = "NO" Then
            RegKey = Registry.LocalMachine.OpenSubKey("Software\POS C.", True)
            RegKey.SetValue("printer1", "")
            RegKey.SetValue("printer2", "")
            RegKey.SetValue("printer3", "")
            ' RandomNumber(1000, 10) calls Next(10, 1000), so the name is "CashDrawer" followed by
            ' a number from 10 to 999.
            cd = "CashDrawer" & RandomNumber(1000, 10)
            RegKey.SetValue("cashDrawer", cd)
            p1 = ""
            p2 = ""
            p3 = ""
            RegKey.Close()

            MsgBox("Remember to update your Printer and Cash Drawer Settings in: Tools > Options.")
        End If


        allPrinters.Add(p1)
        allPrinters.Add(p2)
        allPrinters.Add(p3)
        allPrinters.Add(cd)


        Return allPrinters
    End Function

    ''' <summary>
    ''' Writes only element 0 of the list as the cashDrawer value; the printer values are left
    ''' unchanged, and an empty list throws.
    ''' </summary>
    Public Sub updatePrinters(ByVal allPrinters As List(Of String)) Implements renroViaDAO.updatePrinters
        Dim RegKey As Microsoft.Win32.RegistryKey
        RegKey = Registry.LocalMachine.OpenSubKey("Software\POS C.", True)

        RegKey.SetValue("cashDrawer", allPrinters(0).ToString())
        RegKey.Close()
    End Sub


    ''' <summary>
    ''' Returns a value from the lower bound up to, but not including, the upper bound; the
    ''' arguments are swapped when given reversed, so RandomNumber(5, 10) yields 5 to 9.
    ''' </summary>
    Public Function RandomNumber(ByVal MaxNumber As Integer, Optional ByVal MinNumber As Integer = 0) As Integer
        Dim X As Integer
        Dim Y As Integer
        ' Seeding with the current millisecond (0 to 999) means two calls within the same
        ' millisecond return the same number.
        Dim RandomClass As New Random(DateTime.Now.Millisecond)
        If MinNumber > MaxNumber Then
            Y = MinNumber
            MinNumber = MaxNumber
            MaxNumber = Y
        End If
        X = RandomClass.Next(MinNumber, MaxNumber)
        Return X
    End Function


End Class
End Namespace
