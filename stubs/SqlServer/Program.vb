' Stand-in for SQL Server (not SQL Server itself): a TCP listener that speaks TDS to the program's
' System.Data.SqlClient, a SQL Browser answer for the instance SQLEXPRESS, and SQLite files as databases.
' Usage: dotnet SqlServer.dll --data DIR [--port N]
Imports System.Net
Imports System.Net.Sockets
Imports System.Threading

Module Program
    Public Port As Integer = 1433

    Sub Main(args As String())
        Dim dataDir = "data"
        For i = 0 To args.Length - 2
            If args(i) = "--data" Then dataDir = args(i + 1)
            If args(i) = "--port" Then Port = Integer.Parse(args(i + 1))
        Next
        Engine.DataDir = Path.GetFullPath(dataDir)
        Directory.CreateDirectory(Engine.DataDir)
        SQLitePCL.Batteries_V2.Init()

        Dim listener As New TcpListener(IPAddress.Loopback, Port)
        listener.Start()
        Dim browser As New Thread(AddressOf Browse) With {.IsBackground = True}
        browser.Start()
        Console.WriteLine("listening on 127.0.0.1:" & Port)
        Console.Out.Flush()
        Do
            Dim client = listener.AcceptTcpClient()
            Dim t As New Thread(Sub() Call New TdsConnection(client).Run()) With {.IsBackground = True}
            t.Start()
        Loop
    End Sub

    ' SQL Browser (UDP 1434): a client asks for an instance (0x04 + name, or 0x03 for all) and gets
    ' back 0x05, a length and "ServerName;...;InstanceName;SQLEXPRESS;...;tcp;PORT;;".
    Sub Browse()
        Dim udp As UdpClient
        Try
            udp = New UdpClient(New IPEndPoint(IPAddress.Loopback, 1434))
        Catch ex As SocketException
            Console.Error.WriteLine("SQL Browser port 1434 not available: " & ex.Message)
            Return
        End Try
        Do
            Dim from As New IPEndPoint(IPAddress.Any, 0)
            Dim req = udp.Receive(from)
            If req.Length = 0 Then Continue Do
            Dim asked = Encoding.ASCII.GetString(req, 1, req.Length - 1).TrimEnd(ChrW(0))
            If req(0) = 3 OrElse (req(0) = 4 AndAlso asked.Equals("SQLEXPRESS", StringComparison.OrdinalIgnoreCase)) Then
                Dim text = "ServerName;" & Environment.MachineName & ";InstanceName;SQLEXPRESS;IsClustered;No;Version;10.50.1600.1;tcp;" & Port & ";;"
                Dim body = Encoding.ASCII.GetBytes(text)
                Dim resp(body.Length + 2) As Byte
                resp(0) = 5
                resp(1) = CByte(body.Length And &HFF)
                resp(2) = CByte(body.Length >> 8)
                body.CopyTo(resp, 3)
                udp.Send(resp, resp.Length, from)
            End If
        Loop
    End Sub
End Module
