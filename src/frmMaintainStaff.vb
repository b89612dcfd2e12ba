''' <summary>
''' Edits one staff record at a time, using the Shared staffID as the cursor: zero means a blank new
''' record, and any other value means a loaded one. Load, search and delete set or clear staffID,
''' then call freshLoad or populateFields so the boxes match it. saveStaff reads the boxes into a
''' staff DTO and calls add or update on the DAO depending on staffID. btnSearch_Click reads staffID
''' right after frmSearch's dialog closes, and closing the form resets it to zero.
''' </summary>
Public Class frmMaintainStaff
    Dim staffDAO As New DAO.Staff.staffDAOImpl
    ''' <summary>
    ''' Shared, so the value outlives any one form instance and is visible to other forms; zero
    ''' stands for a new, unsaved record.
    ''' </summary>
    Public Shared staffID As Integer
    Dim mainFunctions As New Common.mainFunctions
    Public Sub me_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        If e.KeyChar = Chr(Keys.Escape) Then
            e.Handled = True
            Me.Close()
        End If
    End Sub

    Private Sub frmMaintainStaff_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.F5 Then
            e.Handled = True
            saveStaff()
        ElseIf e.KeyCode = Keys.F1 Then
            btnSearch_Click(sender, e)
        End If
    End Sub

    Private Sub frmMaintainStaff_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Reset so the next opening of the form starts blank unless staffID is set again before
        ' Load runs.
        staffID = 0
        t_name.Select()
        Dispose()
    End Sub

    Private Sub t_pass_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles t_pass.KeyPress
        mainFunctions.checkIfNumberIsInteger(sender, e)

        ' KeyPress fires before the typed character is inserted, so a lone leading "0" is cleared.
        ' For example, typing 0 then 5 leaves "5", not "05".
        If Trim(t_pass.Text).Length = 1 Then
            If Trim(t_pass.Text) = "0" Then t_pass.Text = ""

        End If
    End Sub

    Private Sub t_name_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles t_name.GotFocus
        t_name.BackColor = Color.FromArgb(51, 102, 153)
        t_name.SelectAll()
    End Sub

    Private Sub t_name_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles t_name.LostFocus
        t_name.BackColor = Color.FromArgb(135, 135, 135)
    End Sub

    Private Sub t_position_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles t_position.GotFocus
        t_position.BackColor = Color.FromArgb(51, 102, 153)
        t_position.SelectAll()
    End Sub

    Private Sub t_position_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles t_position.LostFocus
        t_position.BackColor = Color.FromArgb(135, 135, 135)
    End Sub

    Private Sub t_pass_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles t_pass.GotFocus
        t_pass.BackColor = Color.FromArgb(51, 102, 153)
        t_pass.SelectAll()
    End Sub

    Private Sub t_pass_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles t_pass.LostFocus
        t_pass.BackColor = Color.FromArgb(135, 135, 135)
    End Sub

    Private Sub frmMaintainStaff_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If staffID = 0 Then
            freshLoad()

        Else

            Dim staffList As List(Of DTO.Staff.staffDTO) = New List(Of DTO.Staff.staffDTO)
            Dim oneStaff As DTO.Staff.staffDTO = New DTO.Staff.staffDTO
            ' Looks up the record by ID, passing "Staff ID" as the search mode.
            staffList = staffDAO.getStaff(CStr(staffID), "Staff ID")

            ' If no row matches, oneStaff stays a fresh DTO, and populateFields copies its default
            ' values, overwriting staffID from that DTO's ID property.
            If staffList.Count > 0 Then
                oneStaff = staffList(0)
            End If

            populateFields(oneStaff)

        End If

    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        saveStaff()
    End Sub

    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        ' freshLoad leaves staffID untouched, so if the dialog closes with an earlier ID still
        ' set, that record is reloaded below.
        freshLoad()

        frmSearch.isStaff = 1
        frmSearch.ShowDialog()

        If staffID > 0 Then

            Dim staffDAO As New DAO.Staff.staffDAOImpl()
            Dim staffList As List(Of DTO.Staff.staffDTO) = New List(Of DTO.Staff.staffDTO)
            Dim oneStaff As DTO.Staff.staffDTO = New DTO.Staff.staffDTO
            staffList = staffDAO.getStaff(CStr(staffID), "Staff ID")

            If staffList.Count > 0 Then
                oneStaff = staffList(0)
            End If

            populateFields(oneStaff)

            t_name.SelectAll()
            lblStatus.Visible = False

        End If

    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        If staffID > 0 Then
            Dim ans = MsgBox("You are about to delete Staff ID '" + CStr(staffID) + "'. Are you sure?", MsgBoxStyle.YesNo)
            If ans = MsgBoxResult.Yes Then
                staffDAO.deleteStaff(staffID)

                ' Deleting the staff member currently held by frmNumpad leaves that screen naming
                ' a removed person, so the user is told to pick another.
                If staffID = frmNumpad.theStaffID Then
                    frmError.btnCancel.Visible = False
                    frmError.lblError.Text = "Please change the (I AM) staff name on your home screen!"
                    frmError.ShowDialog()
                End If

                ' Cleared so that a save after the delete adds a new record rather than updating
                ' the deleted ID.
                staffID = 0
                freshLoad()
            End If
        Else
            MsgBox("No ID was sent, form will close now!")
            Me.Close()
        End If
    End Sub

    Function populateFields(ByVal oneStaff As DTO.Staff.staffDTO) As Integer
        ' Moves the cursor as well as the display: staffID takes the record's ID, so the next save
        ' updates this record.
        staffID = oneStaff.t_staffIDProperty
        t_staffID.Text = CStr(oneStaff.t_staffIDProperty)
        t_name.Text = oneStaff.t_nameProperty
        t_position.Text = oneStaff.t_positionProperty
        t_pass.Text = CStr(oneStaff.T_passProperty)

        ' Flags are stored as 1 or 0; any value other than 1 leaves the box unchecked.
        If oneStaff.t_adminProperty = 1 Then
            t_admin.Checked = True
        Else
            t_admin.Checked = False
        End If

        If oneStaff.t_defaultProperty = 1 Then
            t_default.Checked = True
        Else
            t_default.Checked = False
        End If


        ' Delete is only offered once a stored record is shown; freshLoad hides it again.
        btnDelete.Visible = True

    End Function

    Sub freshLoad()
        lblStatus.Visible = False
        t_name.Text = ""
        t_position.Text = ""
        t_pass.Text = ""

        ' Shows "NEW" in place of an ID but does not change staffID; callers set that themselves.
        t_staffID.Text = "NEW"
        t_admin.Checked = False
        t_default.Checked = False
        btnDelete.Visible = False

    End Sub

    Sub saveStaff()
        lblStatus.Visible = False

        If Trim(t_name.Text) = "" Then
            frmError.btnCancel.Visible = False
            frmError.lblError.Text = "Please enter at least the Person's name."
            frmError.ShowDialog()

            lblStatus.Visible = False
        Else
            Dim staffDTO As New DTO.Staff.staffDTO

            staffDTO.t_nameProperty = t_name.Text
            staffDTO.t_positionProperty = t_position.Text
            ' A blank PIN is saved as 0.
            staffDTO.T_passProperty = If(Trim(t_pass.Text) = "", 0, CInt(t_pass.Text))

            If t_admin.Checked = True Then
                staffDTO.t_adminProperty = 1
            Else
                staffDTO.t_adminProperty = 0
            End If

            If t_default.Checked = True Then
                staffDTO.t_defaultProperty = 1
            Else
                staffDTO.t_defaultProperty = 0
            End If

            Dim DbMessage As Integer = 0
            ' setDefault runs before the add or update, and only when the default box is checked.
            If staffDTO.t_defaultProperty = 1 Then
                staffDAO.setDefault()
            End If

            ' staffID decides insert versus update: 0 adds a new row, and any other value updates
            ' that ID.
            If staffID = 0 Then
                DbMessage = staffDAO.addStaff(staffDTO)
            Else
                staffDTO.t_staffIDProperty = staffID
                DbMessage = staffDAO.updateStaff(staffDTO)
            End If


            ' The DAO's return of 1 means success; any other value takes the error branch, and the
            ' fields keep their entered text.
            If DbMessage = 1 Then
                If staffID = 0 Then
                    lblStatus.Text = "Added!"
                Else
                    ' Keeps frmNumpad's cached name in step when the edited staff member is the
                    ' one it holds.
                    If staffID = frmNumpad.theStaffID Then
                        frmNumpad.theStaffName = t_name.Text
                    End If

                    lblStatus.Text = "Updated!"
                End If


                lblStatus.Visible = True

                ' After an add, staffID is still 0, so the newest row is fetched and shown. This
                ' sets staffID, so a second F5 updates that row instead of inserting a duplicate.
                If staffID = 0 Then
                    Dim staffDTO2 As New DTO.Staff.staffDTO
                    staffDTO2 = staffDAO.getLastStaff
                    populateFields(staffDTO2)
                End If

            Else
                MsgBox("An error has occured while trying to save your staff")
                lblStatus.Text = "ERROR!!"
                lblStatus.Visible = True
            End If

        End If

    End Sub

End Class
