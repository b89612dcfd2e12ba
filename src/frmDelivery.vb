''' <summary>
''' The delivery address of the sale. It shows frmMain.deliveryAdd1 (the chosen customer's delivery
''' address, or what was typed before) and OK writes it back for createOrder.
''' </summary>
Public Class frmDelivery

    Sub me_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = Chr(27) Then
            e.Handled = True
            Me.DialogResult = DialogResult.Cancel
        End If
    End Sub

    Private Sub frmDelivery_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        t_address1.Text = frmMain.deliveryAdd1
        t_address1.SelectAll()
        t_address1.Select()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        frmMain.deliveryAdd1 = Trim(t_address1.Text)
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub t_address1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t_address1.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            btnOK.PerformClick()
        End If
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = DialogResult.Cancel
    End Sub
End Class
