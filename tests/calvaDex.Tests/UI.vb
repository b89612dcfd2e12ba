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
