' Options dialog for two stock-reminder settings, a cash-drawer text value and a sync flag. Load
' reads the first three from the options store and the sync flag from the registry. Each reminder
' is a pair of check boxes kept in a yes/no state with highlight colours. OK writes the settings
' back to the store and the registry, then closes; Escape and Cancel close without saving.
Imports calvaDex.DTO.renroViaForCarWash
Imports calvaDex.DAO.renroViaForCarWash
Public Class frmOptions
    Dim optionDAO As New renroViaDAOImpl
    Dim optionDTO As New optionsDTO
    ''' <summary>
    ''' Guard flag set to 1 while a first-box handler changes its partner, so a change event raised
    ''' during that update does not re-run the first-box handler.
    ''' </summary>
    Dim goThroughCheck As Integer = 0

    Public Sub me_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar() = ChrW(Keys.Escape) Then
            e.Handled = True
            Me.Close()
        End If
    End Sub

    Private Sub frmOptions_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.F1 Then

        End If
    End Sub

    ''' <summary>
    ''' Dispose runs on every close path: OK, Cancel, Escape or the window button.
    ''' </summary>
    Private Sub frmOptions_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Me.Dispose()
    End Sub

    Private Sub frmOptions_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Replaces the field's DTO with the stored one, so OK later updates and saves this same
        ' object.
        optionDTO = optionDAO.getOptions()

        ' A stored 1 checks the first box of the pair; any other value leaves it clear and lets
        ' its handler check the second box.
        If optionDTO.stockReminderProperty = 1 Then
            chk2_1.Checked = True
        Else
            chk2_1.Checked = False
        End If
        If optionDTO.outOfStockReminderProperty = 1 Then
            chk3_1.Checked = True
        Else
            chk3_1.Checked = False
        End If

        t_cashDrawer.Text = optionDTO.T_cashDrawerProperty

        '' open the sync
        Dim key As Microsoft.Win32.RegistryKey
        ' Opened read-only, since Load only reads. GetValue returns an Object, which is compared
        ' with the string "1".
        key = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("Software\POS C.", False)
        Dim isync As String = key.GetValue("iSync")

        ' "1" selects list index 1; any other value, including a missing one, selects index 0.
        If isync = "1" Then
            cboSync.SelectedIndex = 1
        Else ''isync = 0
            cboSync.SelectedIndex = 0
        End If
        key.Close()
        ' Puts the starting focus on the first reminder option.
        chk2_1.Select()
    End Sub

    Private Sub t_cashDrawer_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles t_cashDrawer.GotFocus
        ' Highlight colour marks the focused field; SelectAll lets typed input replace the whole
        ' value.
        t_cashDrawer.BackColor = Color.FromArgb(51, 102, 153)
        t_cashDrawer.SelectAll()
    End Sub

    Private Sub t_cashDrawer_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles t_cashDrawer.LostFocus
        t_cashDrawer.BackColor = Color.FromArgb(135, 135, 135)
    End Sub

    ''' <summary>
    ''' Turns chk2_1 and chk2_2 into a yes/no pair: the chosen box gets the blue colour and the
    ''' other is set to the opposite state.
    ''' </summary>
    Private Sub chk2_1CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk2_1.CheckedChanged
        If goThroughCheck = 0 Then
            If chk2_1.Checked Then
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

    Private Sub chk2_2CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk2_2.CheckedChanged
        ' Keeps the pair opposite when the second box is clicked. chk2_1's handler then repaints
        ' the colours.
        If chk2_2.Checked Then
            chk2_1.Checked = False

        Else
            chk2_1.Checked = True

        End If
    End Sub

    ''' <summary>
    ''' Same yes/no pairing as the chk2 handlers, applied to the chk3 boxes.
    ''' </summary>
    Private Sub chk3_1CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk3_1.CheckedChanged
        If goThroughCheck = 0 Then
            If chk3_1.Checked Then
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

    Private Sub chk3_2CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk3_2.CheckedChanged
        If chk3_2.Checked Then
            chk3_1.Checked = False

        Else
            chk3_1.Checked = True
        End If
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        ' Only the first box of each pair is read, because the handlers keep the second box
        ' opposite to it.
        If chk2_1.Checked Then
            optionDTO.stockReminderProperty = 1
        Else
            optionDTO.stockReminderProperty = 0
        End If
        If chk3_1.Checked Then
            optionDTO.outOfStockReminderProperty = 1
        Else
            optionDTO.outOfStockReminderProperty = 0
        End If

        optionDTO.T_cashDrawerProperty = t_cashDrawer.Text.Trim

        optionDAO.updateOptions(optionDTO)
        ' Points the shared options reference at the saved DTO so other code reads the new values.
        Common.Constants.optionsDTO = Nothing
        Common.Constants.optionsDTO = optionDTO
        '' open the sync
        Dim key As Microsoft.Win32.RegistryKey
        ' Opened writable this time so SetValue can store the flag.
        key = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("Software\POS C.", True)
        ' The combo text "Yes" writes "0" and any other text writes "1"; Load maps a stored "1" to
        ' index 1.
        If cboSync.Text = "Yes" Then
            key.SetValue("iSync", "0")
        Else
            key.SetValue("iSync", "1")
        End If
        key.Close()

        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
End Class
