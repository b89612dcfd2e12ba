' Reads and writes rows of the staff table in SQL Server through one SqlConnection. Each method
' opens that connection at the start of its query and closes it in Finally, so calls on one
' instance must run one at a time. Writes build their SQL by concatenation, doubling single quotes
' in text fields, and return the affected row count. Reads map rows into staffDTO objects, using
' isnull in the SELECT so no mapped column arrives as DBNull. Caught errors go to
' errorDAO.insertError with a short tag, and getStaff also ends the application. Removal only
' clears t_show, which staffLogin and getStaff respect but the other reads ignore.
Imports System.Data.SqlClient
Imports calvaDex.Common
Imports calvaDex.DTO.Staff
Imports calvaDex.DAO.renroViaForCarWash

Namespace DAO.Staff
    Public Class staffDAOImpl
        Implements staffDAO
        ''' <summary>
        ''' Shared by every method. Calling Open on a connection that is already open throws, so
        ''' each method's Finally must close it before the next call.
        ''' </summary>
        Private DBConnection As SqlConnection
        ''' <summary>
        ''' Receives each caught error message, prefixed with a short tag such as E1 or E5.
        ''' </summary>
        Public errorDAO As New renroViaDAOImpl()

        Public Sub New()
            Dim c As New Constants()
            DBConnection = New SqlConnection(c.dbConnectionString)
        End Sub

        Public Function addStaff(ByVal thestaff As staffDTO) As Integer Implements staffDAO.addStaff
            Dim rowsAffected As Integer
            Dim cmd As New SqlCommand()

            ' Name and position must not be Nothing, or Replace throws before the Try. Doubling
            ' quotes keeps text intact: Owner's Aide becomes 'Owner''s Aide'. Flags and t_pass go
            ' in unquoted, and {fn now()} is the ODBC escape that the server expands to the
            ' current time. t_show = 1 makes the row visible to getStaff and staffLogin.
            cmd.CommandText = "insert into staff ([t_name], [t_position], [t_default], [t_admin], [t_date], [t_pass], t_show) values ('" & thestaff.t_nameProperty.Replace("'", "''") & "','" & thestaff.t_positionProperty.Replace("'", "''") & "', " & thestaff.t_defaultProperty & "," & thestaff.t_adminProperty & ", {fn now() }," & thestaff.T_passProperty & ", 1)"
            cmd.Connection = DBConnection

            Try
                DBConnection.Open()
                rowsAffected = cmd.ExecuteNonQuery()
            Catch ex As SqlException
                ' Only SqlException is caught here, so other exceptions propagate. After a logged
                ' SQL error, rowsAffected stays 0.
                errorDAO.insertError("E1 " + ex.Message)
            Finally
                cmd.Connection.Close()

            End Try
            Return rowsAffected
        End Function

        ''' <summary>
        ''' Same insert as addStaff but without t_pass, so that column takes the table's default. If
        ''' the default is NULL, the reads report it as 0 and areTheyAllZero does not count the row
        ''' as set.
        ''' </summary>
        Public Function addstaffStartup(thestaff As staffDTO) As Integer Implements staffDAO.addstaffStartup
            Dim rowsAffected As Integer
            Dim cmd As New SqlCommand()

            cmd.CommandText = "insert into staff ([t_name], [t_position], [t_default], [t_admin], [t_date], t_show) values ('" & thestaff.t_nameProperty.Replace("'", "''") & "','" & thestaff.t_positionProperty.Replace("'", "''") & "', " & thestaff.t_defaultProperty & "," & thestaff.t_adminProperty & ", {fn now() }, 1)"
            cmd.Connection = DBConnection

            Try
                DBConnection.Open()
                rowsAffected = cmd.ExecuteNonQuery()
            Catch ex As SqlException
                errorDAO.insertError("E1112 " + ex.Message)
            Finally
                cmd.Connection.Close()

            End Try
            Return rowsAffected
        End Function

        Public Function updateStaff(ByVal thestaff As staffDTO) As Integer Implements staffDAO.updateStaff
            Dim rowsAffected As Integer
            Dim cmd As New SqlCommand()

            ' Overwrites the password, name, position and both flags of the row matching
            ' t_staffIDProperty, leaving t_show and t_date alone. An ID with no row yields 0, not
            ' an error.
            cmd.CommandText = "update staff set t_pass = " + thestaff.T_passProperty.ToString() + ", [t_name] = '" & thestaff.t_nameProperty.Replace("'", "''") & "', [t_position] = '" & thestaff.t_positionProperty.Replace("'", "''") & "', [t_default] = " & thestaff.t_defaultProperty & ", [t_admin] = " & thestaff.t_adminProperty & " where t_staffID = " & thestaff.t_staffIDProperty & ""
            cmd.Connection = DBConnection

            Try
                DBConnection.Open()
                rowsAffected = cmd.ExecuteNonQuery()
            Catch ex As SqlException
                errorDAO.insertError("E2 " + ex.Message)
            Finally
                cmd.Connection.Close()

            End Try
            Return rowsAffected
        End Function

        Public Function deleteStaff(ByVal staffID As Integer) As Integer Implements staffDAO.deleteStaff
            Dim rowsAffected As Integer

            Dim cmd As New SqlCommand()
            ' Soft delete: the row stays, so getLastStaff, anyNonAdmin and areTheyAllZero, which
            ' do not filter on t_show, still see it.
            cmd.CommandText = "update staff set t_show = 0 where t_staffID = " & staffID & ""
            cmd.Connection = DBConnection

            Try
                DBConnection.Open()
                rowsAffected = cmd.ExecuteNonQuery()
            Catch ex As SqlException
                errorDAO.insertError("E3 " + ex.Message)
            Finally
                cmd.Connection.Close()

            End Try
            Return rowsAffected
        End Function

        Function setDefault() As Integer Implements staffDAO.setDefault
            Dim rowsAffected As Integer

            Dim cmd As New SqlCommand()
            ' Clears the flag on every row, hidden ones included, and sets none, so a new default
            ' must be written afterwards through addStaff or updateStaff.
            cmd.CommandText = "update staff set t_default = 0"
            cmd.Connection = DBConnection

            Try
                DBConnection.Open()
                rowsAffected = cmd.ExecuteNonQuery()
            Catch ex As SqlException
                errorDAO.insertError("E4 " + ex.Message)
            Finally
                cmd.Connection.Close()

            End Try
            Return rowsAffected
        End Function

        Function getStaff(ByVal searchQuery As String, ByVal searchOption As String) As List(Of staffDTO) Implements staffDAO.getStaff
            Dim selectAllQuery As String = ""

            ' The text parameter is compared with the ID column, so SQL Server converts it. A
            ' value like 12a fails that conversion and reaches the Catch below, which exits the
            ' application.
            If searchOption = "Staff ID" Then
                selectAllQuery = "SELECT isnull([t_pass], '0') as [t_pass], isnull([t_staffID], '0') as [t_staffID], isnull([t_name], '') as [t_name], isnull([t_position], '') as [t_position], isnull([t_default], '0') as [t_default],isnull([t_admin], '0') as [t_admin] FROM [staff] where t_staffID = @searchQuery and t_show = 1 order by t_staffID desc"
            ElseIf searchOption = "Staff Name" Then
                ' Substring match: searching an finds Dan and Ana. Percent and underscore in the
                ' input act as LIKE wildcards.
                selectAllQuery = "SELECT isnull([t_pass], '0') as [t_pass], isnull([t_staffID], '0') as [t_staffID], isnull([t_name], '') as [t_name], isnull([t_position], '') as [t_position], isnull([t_default], '0') as [t_default],isnull([t_admin], '0') as [t_admin] FROM [staff] where t_name like '%' + @searchQuery + '%' and t_show = 1 order by t_staffID desc"
            ElseIf searchOption = "Show All" Then
                selectAllQuery = "SELECT isnull([t_pass], '0') as [t_pass], isnull([t_staffID], '0') as [t_staffID], isnull([t_name], '') as [t_name], isnull([t_position], '') as [t_position], isnull([t_default], '0') as [t_default],isnull([t_admin], '0') as [t_admin] FROM [staff] where t_show = 1 order by t_staffID desc"

            Else
                ' Any other option, Nothing included, lists all visible staff oldest first instead
                ' of newest first.
                selectAllQuery = "SELECT isnull([t_pass], '0') as [t_pass], isnull([t_staffID], '0') as [t_staffID], isnull([t_name], '') as [t_name], isnull([t_position], '') as [t_position], isnull([t_default], '0') as [t_default],isnull([t_admin], '0') as [t_admin] FROM [staff] where t_show = 1 order by t_staffID asc"

            End If

            Dim cmd As New SqlCommand(selectAllQuery, DBConnection)
            ' Keeps the parameter from being Nothing. With Staff Name, an empty string gives '%%',
            ' which matches every non-null name.
            cmd.Parameters.AddWithValue("@searchQuery", If(searchQuery, ""))
            Dim dr As SqlDataReader

            Dim getStaffArray As New List(Of staffDTO)
            Dim staff As staffDTO

            Try
                cmd.Connection.Open()
                dr = cmd.ExecuteReader()

                While dr.Read()
                    staff = New staffDTO()
                    ' The isnull wrappers in the query keep these columns from being DBNull, so
                    ' the late-bound assignments receive real values.
                    staff.t_staffIDProperty = dr.Item("t_staffID")
                    staff.t_nameProperty = dr.Item("t_name")
                    staff.t_positionProperty = dr.Item("t_position")
                    staff.t_adminProperty = dr.Item("t_admin")
                    staff.t_defaultProperty = dr.Item("t_default")
                    staff.T_passProperty = dr.Item("t_pass")
                    getStaffArray.Add(staff)
                End While

            Catch ex As Exception
                errorDAO.insertError("E5 " + ex.Message)
                ' Any exception, including a failure partway through reading, shows this message,
                ' and End then stops the whole application, so callers never receive a partial
                ' list.
                MsgBox("An error occured while trying to connect to the database. Probably because the server IP address is not reachable. Contact support for more.")
                End
            Finally
                cmd.Connection.Close()
            End Try

            Return getStaffArray
        End Function

        Function getLastStaff() As staffDTO Implements staffDAO.getLastStaff
            ' Takes the row with the highest t_staffID regardless of t_show, so a row just removed
            ' by deleteStaff can still come back.
            Dim selectAllQuery As String = "SELECT top 1 isnull([t_pass], '0') as [t_pass], isnull([t_staffID], '0') as [t_staffID], isnull([t_name], '') as [t_name], isnull([t_position], '') as [t_position], isnull([t_default], '0') as [t_default],isnull([t_admin], '0') as [t_admin] FROM [staff] order by t_staffID desc"
            Dim cmd As New SqlCommand(selectAllQuery, DBConnection)
            Dim dr As SqlDataReader
            Dim staff As staffDTO = New staffDTO()

            Try
                cmd.Connection.Open()
                dr = cmd.ExecuteReader()

                ' Runs at most once because of top 1. On an empty table or an error, the returned
                ' staffDTO keeps its constructor defaults.
                While dr.Read()
                    staff.t_staffIDProperty = dr.Item("t_staffID")
                    staff.t_nameProperty = dr.Item("t_name")
                    staff.t_positionProperty = dr.Item("t_position")
                    staff.t_adminProperty = dr.Item("t_admin")
                    staff.t_defaultProperty = dr.Item("t_default")
                    staff.T_passProperty = dr.Item("t_pass")

                End While

            Catch ex As Exception
                errorDAO.insertError("E6 " + ex.Message)
            Finally
                cmd.Connection.Close()
            End Try

            Return staff
        End Function

        Function anyNonAdmin() As Integer Implements staffDAO.anyNonAdmin
            ' No t_show filter, so hidden staff count. Rows whose t_admin is NULL do not match =
            ' 0.
            Dim selectAllQuery As String = "SELECT [t_staffID] FROM [staff] where t_admin = 0"
            Dim cmd As New SqlCommand(selectAllQuery, DBConnection)
            Dim dr As SqlDataReader
            Dim value As Integer = 0

            Try
                cmd.Connection.Open()
                dr = cmd.ExecuteReader()

                ' Each row only sets the flag, so the result is 1 if any row came back and 0
                ' otherwise, including after an error.
                While dr.Read()
                    value = 1
                End While

            Catch ex As Exception
                errorDAO.insertError("E7 " + ex.Message)
            Finally
                cmd.Connection.Close()
            End Try

            Return value
        End Function

        Function staffLogin(ByVal t_pass As Integer) As staffDTO Implements staffDAO.staffLogin
            Dim staff As New staffDTO
            ' Exact match on the numeric password among visible staff. When several share the
            ' number, t_admin descending returns the highest flag, so with flags 0 and 1 the row
            ' with 1 wins. t_pass itself is not read back.
            Dim selectAllQuery As String = "SELECT top 1 isnull([t_staffID], '0') as [t_staffID], isnull([t_name], '') as [t_name], isnull([t_position], '') as [t_position], isnull([t_default], '0') as [t_default],isnull([t_admin], '0') as [t_admin] FROM [staff] where t_pass = " + t_pass.ToString() + " and t_show = 1 order by t_admin desc"
            Dim cmd As New SqlCommand(selectAllQuery, DBConnection)
            Dim dr As SqlDataReader

            Try
                cmd.Connection.Open()
                dr = cmd.ExecuteReader()

                While dr.Read()
                    staff.t_staffIDProperty = dr.Item("t_staffID")
                    staff.t_nameProperty = dr.Item("t_name")
                    staff.t_positionProperty = dr.Item("t_position")
                    staff.t_adminProperty = dr.Item("t_admin")
                    staff.t_defaultProperty = dr.Item("t_default")
                End While

            Catch ex As Exception
                errorDAO.insertError("E6 " + ex.Message)
            Finally
                cmd.Connection.Close()
            End Try

            ' With no match the DTO comes back unfilled, so callers can only tell a failed login
            ' by its default field values.
            Return staff
        End Function

        Function areTheyAllZero() As Integer Implements staffDAO.areTheyAllZero
            ' Gives 1 when any row, hidden ones included, has a password other than 0. It gives 0
            ' when every password is 0 or NULL, or when the table is empty.
            Dim selectAllQuery As String = "SELECT top 1 isnull(t_pass, '0') as t_pass FROM [staff] where t_pass <> 0"
            Dim cmd As New SqlCommand(selectAllQuery, DBConnection)
            Dim dr As SqlDataReader
            Dim value As Integer = 0

            Try
                cmd.Connection.Open()
                dr = cmd.ExecuteReader()

                While dr.Read()
                    value = 1
                End While

            Catch ex As Exception
                errorDAO.insertError("E9 " + ex.Message)
            Finally
                cmd.Connection.Close()
            End Try

            Return value
        End Function

    End Class
End Namespace
