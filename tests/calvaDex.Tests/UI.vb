Imports System.Data.SqlClient
Imports System.IO
Imports System.Reflection
Imports System.Threading

''' <summary>Runs the program's forms from a test as a user would: on a thread of their own, with
''' each modal dialog answered when it shows.</summary>
Public Module UI
    ''' <summary>Runs action on a new STA thread, so each test gets its own default form instances,
    ''' and rethrows what it threw. A dialog left open fails the test after two minutes.</summary>
    Public Sub Run(action As Action)
        Dim failure As Exception = Nothing
        Dim worker As New Thread(Sub()
                                     Try
                                         action()
                                     Catch ex As Exception
                                         failure = ex
                                     End Try
                                 End Sub)
        worker.SetApartmentState(ApartmentState.STA)
        worker.IsBackground = True
        worker.Start()
        If Not worker.Join(TimeSpan.FromMinutes(2)) Then Throw New TimeoutException("A dialog was left open.")
        If failure IsNot Nothing Then Throw New Exception(failure.Message, failure)
    End Sub

    ''' <summary>The program's default instance of T (My.Forms) on the calling thread.</summary>
    Public Function DefaultForm(Of T As Form)() As T
        Dim myProject = GetType(frmNumpad).Assembly.GetType("calvaDex.My.MyProject")
        Dim forms = myProject.GetProperty("Forms", BindingFlags.Static Or BindingFlags.NonPublic Or BindingFlags.Public).GetValue(Nothing)
        Return CType(forms.GetType().GetProperty(GetType(T).Name).GetValue(forms), T)
    End Function

    ''' <summary>Clicks a button as the mouse does: focus first (product and homepage buttons read Focused).</summary>
    Public Sub Press(button As Button)
        button.Focus()
        button.PerformClick()
    End Sub

    ''' <summary>Runs action and returns what the stand-ins printed meanwhile.</summary>
    Public Function Printed(action As Action) As String
        Dim before = Console.Out
        Dim captured As New StringWriter
        Console.SetOut(captured)
        Try
            action()
        Finally
            Console.SetOut(before)
        End Try
        Return captured.ToString()
    End Function

    Public Function Scalar(sql As String, Optional database As String = "RenveLixCarWash") As Object
        Using connection As New SqlConnection("Data Source=.\SQLEXPRESS;Initial Catalog=" & database & ";Integrated Security=True;")
            connection.Open()
            Using command As New SqlCommand(sql, connection)
                Return command.ExecuteScalar()
            End Using
        End Using
    End Function

    ''' <summary>Calls answer with the next form of type T that is shown, from within the message
    ''' loop of whatever dialog is open then.</summary>
    Public Sub WhenShown(Of T As Form)(answer As Action(Of T))
        Dim timer As New Windows.Forms.Timer With {.Interval = 50}
        AddHandler timer.Tick, Sub()
                                   For Each f As Form In Application.OpenForms
                                       If TypeOf f Is T AndAlso f.Visible AndAlso Not f.InvokeRequired Then
                                           timer.Stop()
                                           timer.Dispose()
                                           answer(CType(f, T))
                                           Return
                                       End If
                                   Next
                               End Sub
        timer.Start()
    End Sub
End Module
