Imports System.Diagnostics
Imports System.IO
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Starts the SQL Server stand-in (stubs/SqlServer) on a fresh data folder and lets frmNumpad's
''' first run create RenveLixCarWash, as the program does, before the tests of the "db" collection.
''' </summary>
Public Class DatabaseFixture
    Implements IDisposable

    Private server As Process
    Public Shared ReadOnly Root As String = FindRoot()
    Public ReadOnly DataFolder As String = Path.Combine(Path.GetTempPath(), "calvaDexTests-" & Guid.NewGuid().ToString("N"))

    Public Sub New()
        ' The .rpt files and the program's other loose files are looked up from the working directory.
        Environment.CurrentDirectory = AppDomain.CurrentDomain.BaseDirectory
        StartServer()
        UI.Run(Sub()
                   Dim numpad As New frmNumpad
                   numpad.CreateDatabase("RenveLixCarWash")
                   numpad.createTables()
                   numpad.insertDefaultValues()
                   numpad.addNewDBFields()
               End Sub)
    End Sub

    Private Shared Function FindRoot() As String
        Dim dir = New DirectoryInfo(AppDomain.CurrentDomain.BaseDirectory)
        Do Until Directory.Exists(Path.Combine(dir.FullName, "stubs"))
            dir = dir.Parent
        Loop
        Return dir.FullName
    End Function

    ''' <summary>Starts the stand-in on DataFolder, emptied first when fresh is true.</summary>
    Public Sub StartServer(Optional fresh As Boolean = True)
        StopServer()
        If fresh AndAlso Directory.Exists(DataFolder) Then Directory.Delete(DataFolder, True)
        Directory.CreateDirectory(DataFolder)
        Dim dll = Directory.GetFiles(Path.Combine(Root, "stubs", "SqlServer", "bin"), "SqlServer.dll", SearchOption.AllDirectories)(0)
        Dim info As New ProcessStartInfo("dotnet", """" & dll & """ --data """ & DataFolder & """") With {
            .UseShellExecute = False, .RedirectStandardOutput = True}
        server = Process.Start(info)
        Dim line = server.StandardOutput.ReadLine()
        If line Is Nothing OrElse Not line.StartsWith("listening") Then Throw New Exception("SQL Server stand-in did not start: " & line)
        Dim rest = server.StandardOutput
        Dim drain As New Thread(Sub() rest.ReadToEnd()) With {.IsBackground = True}
        drain.Start()
        System.Data.SqlClient.SqlConnection.ClearAllPools()
    End Sub

    Private Sub StopServer()
        If server IsNot Nothing AndAlso Not server.HasExited Then
            server.Kill()
            server.WaitForExit()
        End If
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        StopServer()
        If Directory.Exists(DataFolder) Then Directory.Delete(DataFolder, True)
    End Sub
End Class

<CollectionDefinition("db")>
Public Class DatabaseCollection
    Implements ICollectionFixture(Of DatabaseFixture)
End Class
