Imports calvaDex.DAO.renroViaForCarWash

''' <summary>
''' Activation: shows a number drawn by getRandomKey and checks the key typed for it with
''' activateSoftware, which marks the software activated in the registry when the pair is known.
''' Shown by frmNumpad when the trial has expired (dontEnd 0): closing it there without activating
''' ends the program. From the Activate Software menu (dontEnd 1) closing only closes the form.
''' </summary>
Public Class frmActivate
    Public dontEnd As Integer
    Private isActivated As Integer = 0

    Private Sub frmActivate_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        If Me.Visible Then
            Dim renroViaDAO As New renroViaDAOImpl
            isActivated = 0
            lblKey.Text = renroViaDAO.getRandomKey().ToString()
            t_key.Text = ""
            t_key.Select()
        End If
    End Sub

    Private Sub btnActivate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnActivate.Click
        Dim renroViaDAO As New renroViaDAOImpl
        If renroViaDAO.activateSoftware(lblKey.Text, Trim(t_key.Text)) = 1 Then
            isActivated = 1
            frmError.noError = 1
            frmError.btnCancel.Visible = False
            frmError.lblError.Text = "Thank you, your software is now activated." & vbCrLf & "Please restart it to unlock every feature."
            frmError.ShowDialog()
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

    Private Sub frmActivate_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If isActivated = 0 And dontEnd = 0 Then
            End
        End If
    End Sub
End Class
