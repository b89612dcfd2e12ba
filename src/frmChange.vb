''' <summary>
''' Shows a dialog that closes itself 15 seconds after loading unless Escape or the OK button closes
''' it first. Load starts a background thread that sleeps and then sends the close back to the UI
''' thread, and FormClosing aborts that thread.
''' </summary>
Public Class frmChange
    Dim frmChangeThread As Threading.Thread
    Public Shared orderID As Integer

    Public Sub me_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If Asc(e.KeyChar) = Keys.Escape Then
            e.Handled = True
            Me.Close()
        End If
    End Sub
    Private Sub frmChange_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            ' Any exception from Abort is ignored, so closing always goes ahead.
            frmChangeThread.Abort()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub frmChange_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        frmChangeThread = New Threading.Thread(AddressOf openFrmChange)
        frmChangeThread.Start()

        Me.btnOK.Select()
    End Sub
    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        Me.Close()
    End Sub

    Sub openFrmChange()
        Threading.Thread.Sleep(15000)
        openMeLogin()
    End Sub
    Delegate Sub delOpenMeLogin()
    Sub openMeLogin()

        ' The timer thread arrives here, so the method calls itself again on the form's own thread
        ' through Invoke.
        If Me.InvokeRequired Then
            Dim MyDelegate As New delOpenMeLogin(AddressOf openMeLogin)
            Me.Invoke(MyDelegate)
        Else
            Me.Close()
        End If
    End Sub
End Class
