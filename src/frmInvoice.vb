' Lets the user edit the stored invoice header (business name, t_abn, address, phone). On load it
' fetches the details through the DAO and shows four of them in text boxes, while posType and
' t_school are held in fields so they are written back unchanged. OK copies the boxes into the
' same DTO, saves it through the DAO and publishes it in Common.Constants.invoiceDTO. Cancel or
' Escape closes the form without saving. The focus handlers highlight whichever box is active.
Imports System.Windows.Forms
Imports calvaDex.DAO.renroViaForCarWash

Public Class frmInvoice
    Dim invoiceDAO As New DAO.renroViaForCarWash.renroViaDAOImpl
    Dim invoiceDTO As New calvaDex.DTO.renroViaForCarWash.invoiceDTO
    ''' <summary>
    ''' Not shown on screen; kept so btnOK writes back the loaded values instead of the defaults 0
    ''' and "".
    ''' </summary>
    Dim posType As Int32 = 0
    Dim t_school As String = ""

    Public Sub me_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' The Escape key char has code 27, which equals Keys.Escape, so this closes the form and
        ' drops any edits.
        If Asc(e.KeyChar) = Keys.Escape Then
            e.Handled = True
            Me.Close()
        End If
    End Sub

    Private Sub frmInvoice_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F1 Then

        End If
    End Sub

    Private Sub frmInvoice_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        t_businessName.Select()
        ' The form disposes itself on every close, so each showing needs a new instance.
        Dispose()
    End Sub

    Private Sub frmInvoice_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Replaces the DTO created with the field, so later saves reuse the loaded object.
        invoiceDTO = invoiceDAO.getInvoiceDetails()
        t_businessName.Text = invoiceDTO.t_businessNameProperty
        t_abn.Text = invoiceDTO.t_abnProperty
        t_address.Text = invoiceDTO.t_addressProperty
        t_phone.Text = invoiceDTO.t_phoneProperty
        posType = invoiceDTO.posTypeProperty
        t_school = invoiceDTO.t_schoolProperty
        t_businessName.Select()
    End Sub

    Private Sub t_businessName_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles t_businessName.GotFocus
        ' The active box turns dark blue and its text is selected, so typing replaces the whole
        ' value. LostFocus restores grey.
        t_businessName.BackColor = Color.FromArgb(51, 102, 153)
        t_businessName.SelectAll()
    End Sub

    Private Sub t_businessName_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles t_businessName.LostFocus
        t_businessName.BackColor = Color.FromArgb(135, 135, 135)
    End Sub

    Private Sub t_abn_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles t_abn.GotFocus
        t_abn.BackColor = Color.FromArgb(51, 102, 153)
        t_abn.SelectAll()
    End Sub

    Private Sub t_abn_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles t_abn.LostFocus
        t_abn.BackColor = Color.FromArgb(135, 135, 135)
    End Sub

    Private Sub t_address_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles t_address.GotFocus
        t_address.BackColor = Color.FromArgb(51, 102, 153)
        t_address.SelectAll()
    End Sub

    Private Sub t_address_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles t_address.LostFocus
        t_address.BackColor = Color.FromArgb(135, 135, 135)
    End Sub

    Private Sub t_phone_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles t_phone.GotFocus
        t_phone.BackColor = Color.FromArgb(51, 102, 153)
        t_phone.SelectAll()
    End Sub

    Private Sub t_phone_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles t_phone.LostFocus
        t_phone.BackColor = Color.FromArgb(135, 135, 135)
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' Writing into the loaded DTO keeps any other properties it holds.
        invoiceDTO.t_businessNameProperty = t_businessName.Text
        invoiceDTO.t_abnProperty = t_abn.Text
        invoiceDTO.t_phoneProperty = t_phone.Text
        invoiceDTO.t_addressProperty = t_address.Text
        invoiceDTO.posTypeProperty = posType
        invoiceDTO.t_schoolProperty = t_school

        ' The save happens first, so the shared copy matches what was stored.
        invoiceDAO.updateInvoiceDetails(invoiceDTO)
        Common.Constants.invoiceDTO = Nothing
        Common.Constants.invoiceDTO = invoiceDTO

        Me.Close()

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Leaves both the DTO and the stored data untouched.
        Me.Close()
    End Sub

End Class
