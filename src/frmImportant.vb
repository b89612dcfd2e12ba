''' <summary>
''' What a trial user needs to know, opened from the trial panel on frmNumpad.
''' </summary>
Public Class frmImportant

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Close()
    End Sub
End Class
