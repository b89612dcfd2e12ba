''' <summary>
''' The program's message and question box, used through its default instance: callers set
''' lblError.Text (and noError = 1 for a notice or question rather than an error), hide btnCancel
''' for a plain message, call ShowDialog and read returnClick: 1 for OK, 2 for Cancel or for a box
''' closed any other way. On closing, btnCancel is shown again and noError cleared, so the next
''' caller starts from a question box with both buttons, as the callers expect.
''' </summary>
Public Class frmError
    Public noError As Integer
    Public returnClick As Integer

    Private Sub frmError_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        If Me.Visible Then
            returnClick = 2
            If noError = 1 Then
                Me.Text = "Message"
            Else
                Me.Text = "Error"
            End If
            ' A plain message centres its only button.
            If btnCancel.Visible Then
                btnOK.Left = 12
            Else
                btnOK.Left = (Me.ClientSize.Width - btnOK.Width) \ 2
            End If
            btnOK.Select()
        Else
            btnCancel.Visible = True
            noError = 0
        End If
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        returnClick = 1
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        returnClick = 2
        Me.Close()
    End Sub

    Private Sub frmError_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            e.Handled = True
            Me.Close()
        End If
    End Sub
End Class
