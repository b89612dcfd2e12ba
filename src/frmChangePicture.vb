''' <summary>
''' Picks the picture file of a product. The caller sets initialPicture before ShowDialog and,
''' after it closes, reads the chosen path back from frmMaintainProduts.picture: OK stores the path
''' in the box (blank removes the picture), Cancel leaves it as it was.
''' </summary>
Public Class frmChangePicture
    Public initialPicture As String

    Public Sub me_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = Chr(27) Then
            e.Handled = True
            Me.Close()
        End If
    End Sub

    Private Sub frmChangePicture_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        t_path.Text = If(initialPicture, "")
        showPreview()
    End Sub

    Private Sub t_path_TextChanged(sender As Object, e As EventArgs) Handles t_path.TextChanged
        showPreview()
    End Sub

    ''' <summary>Shows the file scaled into the preview box, or the "no picture" image.</summary>
    Private Sub showPreview()
        Try
            If Trim(t_path.Text) = "" Then
                t_picture.Image = My.Resources.noPict
            ElseIf t_path.Text = "sampleProduct" Then
                t_picture.Image = My.Resources.sampleProduct
            Else
                ' A copy, so the file is not kept locked while the dialog is open.
                Using fileImage As New Bitmap(t_path.Text)
                    t_picture.Image = New Bitmap(fileImage)
                End Using
            End If
        Catch ex As Exception
            t_picture.Image = My.Resources.noPict
        End Try
    End Sub

    Private Sub btnBrowse_Click(sender As Object, e As EventArgs) Handles btnBrowse.Click
        Dim sf As New OpenFileDialog()
        sf.Title = "Select the product picture."
        sf.Filter = "Pictures (*.jpg;*.jpeg;*.png;*.gif;*.bmp)|*.jpg;*.jpeg;*.png;*.gif;*.bmp|All files (*.*)|*.*"
        sf.RestoreDirectory = True
        If Trim(t_path.Text) <> "" AndAlso IO.File.Exists(t_path.Text) Then
            sf.InitialDirectory = IO.Path.GetDirectoryName(t_path.Text)
        End If
        If sf.ShowDialog() = DialogResult.OK Then
            t_path.Text = sf.FileName
        End If
    End Sub

    Private Sub btnRemove_Click(sender As Object, e As EventArgs) Handles btnRemove.Click
        t_path.Text = ""
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        frmMaintainProduts.picture = Trim(t_path.Text)
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
End Class
