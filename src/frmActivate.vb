Imports calvaDex.DAO.renroViaForCarWash

''' <summary>
''' Activation: shows a number drawn by getRandomKey and checks the key typed for it with
''' activateSoftware, which marks the software activated in the registry when the pair is known.
''' Shown by frmNumpad when the trial has expired (dontEnd 0): closed without a valid key it returns
''' to frmNumpad, which keeps payments and reports locked; a valid key there ends the program, so that
''' it starts again unlocked. From the Activate Software menu (dontEnd 1) a valid key only closes it.
''' </summary>
Public Class frmActivate
    Public dontEnd As Integer

    Private Sub frmActivate_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        If Me.Visible Then
            Dim renroViaDAO As New renroViaDAOImpl
            lblKey.Text = renroViaDAO.getRandomKey().ToString()
            t_key.Text = ""
            t_key.Select()
        End If
    End Sub

    Private Sub btnActivate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnActivate.Click
        Dim renroViaDAO As New renroViaDAOImpl
        If renroViaDAO.activateSoftware(lblKey.Text, Trim(t_key.Text)) = 1 Then
            frmError.noError = 1
            frmError.btnCancel.Visible = False
            frmError.lblError.Text = "Thank you, your software is now activated."
            If dontEnd = 0 Then
                frmError.lblError.Text &= vbCrLf & "It will close now; start it again to use every feature."
            End If
            frmError.ShowDialog()
            If dontEnd = 0 Then
                End
            End If
            Me.Close()
        Else
            frmError.btnCancel.Visible = False
            frmError.lblError.Text = "This activation key is not valid." & vbCrLf & "Please check it and try again."
            frmError.ShowDialog()
            t_key.Select()
        End If
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
End Class
