' Runs a first-run setup wizard in four screens: invoice business details, stock reminder options,
' the first staff member, and a final launch screen. The shared isStep value (2 to 5) picks the
' screen. stepHasChanged draws the panels and sidebar for that screen. btnOK_Click saves the
' current screen's data through the DAO classes, calls updateRegistry while isStep still names the
' finished screen, then advances isStep and calls stepHasChanged again. isAllDone is set to 1 only
' when the last screen is confirmed or step 2 finds business details already saved.
Imports calvaDex.DTO.renroViaForCarWash
Imports calvaDex.DAO.renroViaForCarWash
Imports calvaDex.DTO.Staff
Imports calvaDex.DAO.Staff
Imports Microsoft.Win32
Public Class frmStartup
    ''' <summary>
    ''' Because these are Shared they outlive any form instance. isStep must already hold 2 to 5
    ''' when the form loads, since any other value matches no branch of stepHasChanged and leaves
    ''' the form as designed.
    ''' </summary>
    Public Shared isStep, isAllDone As Integer
    ''' <summary>
    ''' Set to 1 while a _1 checkbox handler changes its partner box, so any CheckedChanged event
    ''' that comes back into the _1 handler does nothing.
    ''' </summary>
    Private goThroughCheck As Integer = 0
    ''' <summary>
    ''' Escape ends the whole process through End, not just this form. Enter submits the current
    ''' screen only while t_phone has focus.
    ''' </summary>
    Public Sub me_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        If e.KeyChar = Chr(27) Then
            e.Handled = True
            End
        ElseIf e.KeyChar = Chr(13) Then
            If t_phone.Focused Then
                btnOK_Click(sender, e)
            End If
        End If

    End Sub
    ''' <summary>
    ''' Shows whichever screen isStep already names.
    ''' </summary>
    Private Sub frmStartup_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        stepHasChanged()

    End Sub
    ''' <summary>
    ''' Each branch from step 3 onward greys finished sidebar entries, makes their buttons visible,
    ''' highlights the current entry in blue (51,102,153) and swaps the visible panel. Step 2 only
    ''' fills fields and may close the wizard early.
    ''' </summary>
    Public Sub stepHasChanged()
        If isStep = 2 Then
            Dim objData As New renroViaDAOImpl
            Dim dtoData As New invoiceDTO
            ' The returned DTO replaces the empty one created on the line above.
            dtoData = objData.getInvoiceDetails
            t_businessName.Text = dtoData.t_businessNameProperty
            t_abn.Text = dtoData.t_abnProperty
            t_address.Text = dtoData.t_addressProperty
            t_phone.Text = dtoData.t_phoneProperty
            t_businessName.Select()
            ' The DAO reports a failed connection by putting the text "db error" in the business
            ' name. End then stops the application.
            If dtoData.t_businessNameProperty = "db error" Then
                MsgBox("There was an error while trying to connect to your database, please re-run installation (make sure SQL is installed).")
                End
            Else
                ' Any business name other than the placeholder "your business name" counts as
                ' setup already done. All four registry flags are set and the form closes with
                ' isAllDone = 1, so steps 3 to 5 are skipped.
                If dtoData.t_businessNameProperty <> "your business name" Then
                    Dim reg As RegistryKey
                    reg = Registry.LocalMachine.OpenSubKey("Software\POS C.", True)
                    reg.SetValue("isStep1", "1")
                    reg.SetValue("isStep2", "1")
                    reg.SetValue("isStep3", "1")
                    reg.SetValue("isStep4", "1")
                    reg.Close()
                    isAllDone = 1
                    Me.Close()
                End If
            End If
        ElseIf isStep = 3 Then

            ' Step 3 greys the step 2 entry, highlights step 3 and replaces pnl1 with the options
            ' panel pnl2.
            pnlLeft2.BackColor = Color.DimGray
            btn2.FlatAppearance.BorderColor = Color.DimGray
            btn2.FlatAppearance.MouseDownBackColor = Color.DimGray
            btn2.FlatAppearance.MouseOverBackColor = Color.DimGray
            btn2.Visible = True
            pnlLeft3.BackColor = Color.FromArgb(51, 102, 153)
            btn3.FlatAppearance.BorderColor = Color.FromArgb(51, 102, 153)
            btn3.FlatAppearance.MouseDownBackColor = Color.FromArgb(51, 102, 153)
            btn3.FlatAppearance.MouseOverBackColor = Color.FromArgb(51, 102, 153)
            pnl1.Visible = False
            pnl2.Visible = True
            Dim objData As New renroViaDAOImpl
            Dim dtoData As New optionsDTO
            ' A stored value of 1 means on. Any other value leaves the box unticked.
            dtoData = objData.getOptions
            If dtoData.stockReminderProperty = 1 Then
                ' Setting Checked raises chk2_1CheckedChanged when the state changes, which sets
                ' chk2_2 to the opposite state and updates both colours.
                chk2_1.Checked = True
            Else
                chk2_1.Checked = False
            End If
            If dtoData.outOfStockReminderProperty = 1 Then
                chk3_1.Checked = True
            Else
                chk3_1.Checked = False
            End If

            chk2_1.Select()
        ElseIf isStep = 4 Then
            ' Step 4 greys steps 2 and 3, highlights step 4 and replaces pnl2 with the staff panel
            ' pnl3.
            pnlLeft2.BackColor = Color.DimGray
            btn2.FlatAppearance.BorderColor = Color.DimGray
            btn2.FlatAppearance.MouseDownBackColor = Color.DimGray
            btn2.FlatAppearance.MouseOverBackColor = Color.DimGray
            btn2.Visible = True
            pnlLeft3.BackColor = Color.DimGray
            btn3.FlatAppearance.BorderColor = Color.DimGray
            btn3.FlatAppearance.MouseDownBackColor = Color.DimGray
            btn3.FlatAppearance.MouseOverBackColor = Color.DimGray
            btn3.Visible = True
            pnlLeft4.BackColor = Color.FromArgb(51, 102, 153)
            btn4.FlatAppearance.BorderColor = Color.FromArgb(51, 102, 153)
            btn4.FlatAppearance.MouseDownBackColor = Color.FromArgb(51, 102, 153)
            btn4.FlatAppearance.MouseOverBackColor = Color.FromArgb(51, 102, 153)

            pnl2.Visible = False
            pnl3.Visible = True
            t_name.Select()

        ElseIf isStep = 5 Then
            ' Step 5 greys steps 2 to 4 and highlights pnlLeft5, which has no button to style. It
            ' shows pnl4 and relabels btnNext, so the next click runs the final branch of
            ' btnOK_Click.
            pnlLeft2.BackColor = Color.DimGray
            btn2.FlatAppearance.BorderColor = Color.DimGray
            btn2.FlatAppearance.MouseDownBackColor = Color.DimGray
            btn2.FlatAppearance.MouseOverBackColor = Color.DimGray
            btn2.Visible = True
            pnlLeft3.BackColor = Color.DimGray
            btn3.FlatAppearance.BorderColor = Color.DimGray
            btn3.FlatAppearance.MouseDownBackColor = Color.DimGray
            btn3.FlatAppearance.MouseOverBackColor = Color.DimGray
            btn3.Visible = True
            pnlLeft4.BackColor = Color.DimGray
            btn4.FlatAppearance.BorderColor = Color.DimGray
            btn4.FlatAppearance.MouseDownBackColor = Color.DimGray
            btn4.FlatAppearance.MouseOverBackColor = Color.DimGray
            btn4.Visible = True
            pnlLeft5.BackColor = Color.FromArgb(51, 102, 153)
            pnl3.Visible = False
            pnl4.Visible = True
            btnNext.Text = "Launch Software"

        End If
    End Sub
    ''' <summary>
    ''' Writes the flag one number below isStep, so it must run before isStep is advanced. For
    ''' example, isStep = 3 writes isStep2 = "1". Flags are stored as the string "1" under a
    ''' LocalMachine key opened for writing.
    ''' </summary>
    Public Sub updateRegistry()
        Dim reg As RegistryKey
        reg = Registry.LocalMachine.OpenSubKey("Software\POS C.", True)
        If isStep = 2 Then
            reg.SetValue("isStep1", "1")
        ElseIf isStep = 3 Then
            reg.SetValue("isStep2", "1")
        ElseIf isStep = 4 Then
            reg.SetValue("isStep3", "1")
        ElseIf isStep = 5 Then
            reg.SetValue("isStep4", "1")
        End If
        reg.Close()
    End Sub
    ''' <summary>
    ''' Also reached from me_KeyPress on Enter. Each branch saves its data, marks the registry, then
    ''' moves to the next step and redraws.
    ''' </summary>
    Private Sub btnOK_Click(sender As System.Object, e As System.EventArgs) Handles btnNext.Click
        If isStep = 2 Then
            Dim objData As New renroViaDAOImpl
            Dim dtoData As New invoiceDTO
            dtoData.t_businessNameProperty = t_businessName.Text
            dtoData.t_abnProperty = t_abn.Text
            dtoData.t_phoneProperty = t_phone.Text
            dtoData.t_addressProperty = t_address.Text


            Dim t_school As String = ""
            Dim sDriveLetView As String = Environment.GetFolderPath(Environment.SpecialFolder.System)
            Dim strSysCurDrive As String = Split(sDriveLetView, ":")(0)
            Dim progFile As String = ""
            If System.IO.Directory.Exists(strSysCurDrive + ":\Program Files (x86)") Then
                progFile = "Program Files (x86)"
            Else
                progFile = "Program Files"
            End If
            ' The wizard always saves a posType of 0.
            Dim t_posType As Integer = 0
            t_school = ""
            dtoData.posTypeProperty = t_posType
            dtoData.t_schoolProperty = t_school
            objData.updateInvoiceDetails(dtoData)
            ' The copy held in Common.Constants is replaced with the DTO just saved.
            calvaDex.Common.Constants.invoiceDTO = Nothing
            calvaDex.Common.Constants.invoiceDTO = dtoData
            updateRegistry()
            isStep = 3
            stepHasChanged()
        ElseIf isStep = 3 Then
            Dim objData As New renroViaDAOImpl
            Dim dtoData As New optionsDTO
            ' Each checkbox maps to 1 when ticked and 0 otherwise.
            If chk2_1.Checked = True Then
                dtoData.stockReminderProperty = 1
            Else
                dtoData.stockReminderProperty = 0
            End If
            If chk3_1.Checked = True Then
                dtoData.outOfStockReminderProperty = 1
            Else
                dtoData.outOfStockReminderProperty = 0
            End If

            ' The cash drawer and pass fields are written with fixed values along with the two
            ' reminders.
            dtoData.T_cashDrawerProperty = ""
            dtoData.t_passProperty = "renrovia"
            objData.updateOptions(dtoData)
            calvaDex.Common.Constants.optionsDTO = Nothing
            calvaDex.Common.Constants.optionsDTO = dtoData
            updateRegistry()
            isStep = 4
            stepHasChanged()
        ElseIf isStep = 4 Then
            ' Names that are empty or only spaces are rejected. The first staff member is saved as
            ' a Manager with the admin and default flags set to 1.
            If Not Trim(t_name.Text) = "" Then
                Dim dtostaff As New staffDTO
                Dim daostaff As New staffDAOImpl
                dtostaff.t_nameProperty = t_name.Text
                dtostaff.t_positionProperty = "Manager"
                dtostaff.t_adminProperty = 1
                dtostaff.t_defaultProperty = 1
                daostaff.addstaffStartup(dtostaff)
                updateRegistry()
                isStep = 5
                stepHasChanged()
            Else
                ' isStep is not changed here, so after the modal error closes the user stays on
                ' step 4.
                frmError.noError = 1
                frmError.btnCancel.Visible = False
                frmError.lblError.Text = "Please enter a Staff Name."
                frmError.ShowDialog()
            End If
        ElseIf isStep = 5 Then
            ' The final screen stores a fixed password through the DAO, marks isStep4, sets
            ' isAllDone and closes.
            Dim dao As New renroViaDAOImpl
            dao.updatePassword("simply")
            updateRegistry()
            isAllDone = 1
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' On focus a field turns blue and its text is selected, so typing replaces it. On losing focus
    ''' it goes back to grey (135,135,135). The handlers for t_abn, t_address, t_phone and t_name
    ''' follow the same pattern.
    ''' </summary>
    Private Sub t_businessName_GotFocus(sender As Object, e As System.EventArgs) Handles t_businessName.GotFocus
        t_businessName.BackColor = Color.FromArgb(51, 102, 153)
        t_businessName.SelectAll()
    End Sub

    Private Sub t_businessName_LostFocus(sender As Object, e As System.EventArgs) Handles t_businessName.LostFocus
        t_businessName.BackColor = Color.FromArgb(135, 135, 135)
    End Sub

    Private Sub t_abn_GotFocus(sender As Object, e As System.EventArgs) Handles t_abn.GotFocus
        t_abn.BackColor = Color.FromArgb(51, 102, 153)
        t_abn.SelectAll()
    End Sub

    Private Sub t_abn_LostFocus(sender As Object, e As System.EventArgs) Handles t_abn.LostFocus
        t_abn.BackColor = Color.FromArgb(135, 135, 135)
    End Sub

    Private Sub t_address_GotFocus(sender As Object, e As System.EventArgs) Handles t_address.GotFocus
        t_address.BackColor = Color.FromArgb(51, 102, 153)
        t_address.SelectAll()
    End Sub

    Private Sub t_address_LostFocus(sender As Object, e As System.EventArgs) Handles t_address.LostFocus
        t_address.BackColor = Color.FromArgb(135, 135, 135)
    End Sub

    Private Sub t_phone_GotFocus(sender As Object, e As System.EventArgs) Handles t_phone.GotFocus
        t_phone.BackColor = Color.FromArgb(51, 102, 153)
        t_phone.SelectAll()
    End Sub

    Private Sub t_phone_LostFocus(sender As Object, e As System.EventArgs) Handles t_phone.LostFocus
        t_phone.BackColor = Color.FromArgb(135, 135, 135)

    End Sub


    Private Sub t_name_GotFocus(sender As Object, e As System.EventArgs) Handles t_name.GotFocus
        t_name.BackColor = Color.FromArgb(51, 102, 153)
        t_name.SelectAll()
    End Sub

    Private Sub t_name_LostFocus(sender As Object, e As System.EventArgs) Handles t_name.LostFocus
        t_name.BackColor = Color.FromArgb(135, 135, 135)

    End Sub

    ''' <summary>
    ''' chk2_1 and chk2_2 behave as a yes/no pair, and only this handler sets their colours. For
    ''' example, ticking chk2_1 sets the guard and unticks chk2_2. chk2_2's handler then sets chk2_1
    ''' to True, which it already is, so no further event fires, and the guard is cleared.
    ''' </summary>
    Private Sub chk2_1CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chk2_1.CheckedChanged
        If goThroughCheck = 0 Then
            If chk2_1.Checked = True Then
                goThroughCheck = 1
                chk2_1.ForeColor = Color.FromArgb(51, 102, 153)
                chk2_2.ForeColor = Color.White
                chk2_2.Checked = False
                goThroughCheck = 0
            Else
                goThroughCheck = 1
                chk2_1.ForeColor = Color.White
                chk2_2.ForeColor = Color.FromArgb(51, 102, 153)
                chk2_2.Checked = True
                goThroughCheck = 0
            End If
        End If

    End Sub

    ''' <summary>
    ''' Only mirrors its state onto chk2_1, inverted. If that changes chk2_1, chk2_1's handler then
    ''' updates the colours of both boxes.
    ''' </summary>
    Private Sub chk2_2CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chk2_2.CheckedChanged
        If chk2_2.Checked = True Then
            chk2_1.Checked = False
        Else
            chk2_1.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' Same yes/no pairing and colour handling as chk2_1, for the out-of-stock reminder boxes.
    ''' </summary>
    Private Sub chk3_1CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chk3_1.CheckedChanged
        If goThroughCheck = 0 Then
            If chk3_1.Checked = True Then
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
    ''' Mirrors chk3_2 onto chk3_1, inverted, in the same way as chk2_2.
    ''' </summary>
    Private Sub chk3_2CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chk3_2.CheckedChanged
        If chk3_2.Checked = True Then
            chk3_1.Checked = False
        Else
            chk3_1.Checked = True
        End If

    End Sub

    ''' <summary>
    ''' Closes without touching isAllDone or the registry, so unfinished steps stay unmarked.
    ''' </summary>
    Private Sub btnCancel_Click(sender As System.Object, e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
End Class
