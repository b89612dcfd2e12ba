' Edits one quick category's name and its show flag. The shared categoryName and catID must be set
' before the form loads. Load copies the name into the text box and ticks chk3_1 only when that
' name is non-empty. The two check boxes are kept as an opposite pair. OK saves through
' ProductDAOImpl for catID and then closes, while Escape or Cancel closes without saving.
Imports calvaDex.DTO.Product
Imports calvaDex.DAO.Product

Public Class frmUpdateCategory
    ''' <summary>
    ''' Shared, so the values outlive each form instance and are read again on every Load.
    ''' </summary>
    Public Shared categoryName As String = ""
    Public Shared catID As Integer = 0

    Public Sub me_KeyPress(ByVal sender As Object, _
    ByVal e As System.Windows.Forms.KeyPressEventArgs) _
Handles Me.KeyPress

        'Check for the Escape keypress.
        If e.KeyChar = Chr(27) Then
            e.Handled = True
            'Close the form.
            Me.Close()
        End If
    End Sub
    ''' <summary>
    ''' Stays 1 while chk3_1's handler changes chk3_2, so chk3_2's handler cannot trigger chk3_1's
    ''' logic again partway through.
    ''' </summary>
    Dim goThroughCheck As Integer = 0

    Private Sub chk3_1CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk3_1.CheckedChanged
        If (goThroughCheck = 0) Then
            If (chk3_1.Checked = True) Then
                goThroughCheck = 1
                chk3_1.ForeColor = Color.FromArgb(51, 102, 153)
                chk3_2.ForeColor = Color.White
                chk3_2.Checked = False
                goThroughCheck = 0
            Else
                goThroughCheck = 1
                chk3_1.ForeColor = Color.White
                chk3_2.ForeColor = Color.FromArgb(51, 102, 153)
                chk3_2.Checked = True
                goThroughCheck = 0
            End If
        End If
    End Sub

    ''' <summary>
    ''' Setting chk3_1 here raises chk3_1's handler, which recolours both boxes and sets chk3_2 to
    ''' the value it already has, so the chain stops.
    ''' </summary>
    Private Sub chk3_2CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk3_2.CheckedChanged
        If (chk3_2.Checked = True) Then
            chk3_1.Checked = False
        Else
            chk3_1.Checked = True
        End If
    End Sub

    Private Sub t_category_GotFocus(sender As Object, e As EventArgs) Handles t_category.GotFocus
        t_category.BackColor = Color.FromArgb(51, 102, 153)
        t_category.SelectAll()
    End Sub

    Private Sub t_category_LostFocus(sender As Object, e As EventArgs) Handles t_category.LostFocus
        t_category.BackColor = Color.FromArgb(135, 135, 135)
    End Sub

    Private Sub frmUpdateCategory_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        t_category.Text = categoryName

        If (t_category.Text <> "") Then
            chk3_1.Checked = True
        Else
            chk3_1.Checked = False
        End If
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        Dim productDAO As New ProductDAOImpl
        Dim quickCategoriesDTO As New quickCategoriesDTO

        quickCategoriesDTO.categoryProperty = t_category.Text

        ' Ticked chk3_1 saves 1, anything else saves 0.
        If (chk3_1.Checked = True) Then
            quickCategoriesDTO.t_showProperty = 1
        Else
            quickCategoriesDTO.t_showProperty = 0
        End If

        ' The text is saved exactly as typed, with no trimming.
        productDAO.updateQuickCategory(quickCategoriesDTO, catID)

        Me.Close()
    End Sub
End Class
