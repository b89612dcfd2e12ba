' Edits one customer record at a time: the shared customerID picks which record the form shows,
' and the form loads it through CustomerDAOImpl, fills the text boxes, and writes them back on
' save. Callers set frmMaintainCustomers.customerID before showing the form (0 opens a blank
' entry) and can read addNew after it closes; closing resets customerID to 0. populateFields is
' where the current record changes, because it copies the loaded ID into customerID, and
' savecustomer uses that value to choose between adding (0) and updating. Search, delete and the
' First/Previous/Next/Last buttons all end in populateFields, and saving or deleting the customer
' that frmMain is using also updates frmMain.
Imports calvaDex.DAO.Customer
Imports calvaDex.DTO.Customer
Imports calvaDex.Common
Imports calvaDex.DAO.renroViaForCarWash
Public Class frmMaintainCustomers
    Dim mainFunctions As New mainFunctions
    ''' <summary>
    ''' One DAO instance shared by load, delete and save; btnSearch_Click and nextPrevious declare
    ''' their own local instance instead.
    ''' </summary>
    Dim customerDAO As New CustomerDAOImpl
    ''' <summary>
    ''' Shared so other forms can set it before this form opens and after frmSearch picks a record.
    ''' It holds 0 for a new, unsaved entry and otherwise the ID of the record on screen;
    ''' savecustomer and btnDelete_Click both act on this value, not on the t_customerID text.
    ''' </summary>
    Public Shared customerID As Integer
    ''' <summary>
    ''' Cleared on every load and handed to frmChangePicture as its starting value.
    ''' </summary>
    Public Shared picture As String = ""
    ''' <summary>
    ''' Reset to 0 on load and set to 1 only by the Add New link just before closing, so a caller
    ''' reading it after the dialog returns can tell that link was used.
    ''' </summary>
    Public Shared addNew As Integer

#Region "Main Functions"
    Sub me_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        'Allow the Escape Key to act as the Cancel Button
        If e.KeyChar = Chr(27) Then e.Handled = True : Me.Close()
    End Sub
    ''' <summary>
    ''' F5 runs the same save as the Save button, and F1 runs the full search flow, including
    ''' clearing the fields first.
    ''' </summary>
    Private Sub frmMaintainCustomers_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Windows.Forms.Keys.F5 Then e.Handled = True : savecustomer()
        If e.KeyCode = Windows.Forms.Keys.F1 Then btnSearch_Click(sender, e)
    End Sub
    ''' <summary>
    ''' Clearing customerID here means the next time the form is shown without a caller setting an
    ''' ID, Load takes the blank freshLoad path.
    ''' </summary>
    Private Sub frmMaintainCustomers_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        customerID = 0
        t_company.Select()
        Dispose()
    End Sub
    ''' <summary>
    ''' Every text box follows the same pattern: a blue background and the whole text selected on
    ''' focus, so typing replaces the old value, and grey again when focus leaves.
    ''' </summary>
    Private Sub t_salut_GotFocus(sender As Object, e As EventArgs) Handles t_salut.GotFocus
        t_salut.BackColor = Color.FromArgb(51, 102, 153)
        t_salut.SelectAll()
    End Sub
    Private Sub t_salut_LostFocus(sender As Object, e As EventArgs) Handles t_salut.LostFocus
        t_salut.BackColor = Color.FromArgb(135, 135, 135)
    End Sub
    Private Sub t_name_GotFocus(sender As Object, e As EventArgs) Handles t_name.GotFocus
        t_name.BackColor = Color.FromArgb(51, 102, 153)
        t_name.SelectAll()
    End Sub
    Private Sub t_name_LostFocus(sender As Object, e As EventArgs) Handles t_name.LostFocus
        t_name.BackColor = Color.FromArgb(135, 135, 135)
    End Sub
    Private Sub t_surname_GotFocus(sender As Object, e As EventArgs) Handles t_surname.GotFocus
        t_surname.BackColor = Color.FromArgb(51, 102, 153)
        t_surname.SelectAll()
    End Sub
    Private Sub t_surname_LostFocus(sender As Object, e As EventArgs) Handles t_surname.LostFocus
        t_surname.BackColor = Color.FromArgb(135, 135, 135)
    End Sub
    Private Sub t_company_GotFocus(sender As Object, e As EventArgs) Handles t_company.GotFocus
        t_company.BackColor = Color.FromArgb(51, 102, 153)
        t_company.SelectAll()
    End Sub
    Private Sub t_company_LostFocus(sender As Object, e As EventArgs) Handles t_company.LostFocus
        t_company.BackColor = Color.FromArgb(135, 135, 135)
    End Sub
    Private Sub t_add1_GotFocus(sender As Object, e As EventArgs) Handles t_add1.GotFocus
        t_add1.BackColor = Color.FromArgb(51, 102, 153)
        t_add1.SelectAll()
    End Sub
    Private Sub t_add1_LostFocus(sender As Object, e As EventArgs) Handles t_add1.LostFocus
        t_add1.BackColor = Color.FromArgb(135, 135, 135)
    End Sub
    Private Sub t_add2_GotFocus(sender As Object, e As EventArgs) Handles t_add2.GotFocus
        t_add2.BackColor = Color.FromArgb(51, 102, 153)
        t_add2.SelectAll()
    End Sub
    Private Sub t_add2_LostFocus(sender As Object, e As EventArgs) Handles t_add2.LostFocus
        t_add2.BackColor = Color.FromArgb(135, 135, 135)
    End Sub
    Private Sub t_add3_GotFocus(sender As Object, e As EventArgs) Handles t_add3.GotFocus
        t_add3.BackColor = Color.FromArgb(51, 102, 153)
        t_add3.SelectAll()
    End Sub
    Private Sub t_add3_LostFocus(sender As Object, e As EventArgs) Handles t_add3.LostFocus
        t_add3.BackColor = Color.FromArgb(135, 135, 135)
    End Sub
    Private Sub t_city_GotFocus(sender As Object, e As EventArgs) Handles t_city.GotFocus
        t_city.BackColor = Color.FromArgb(51, 102, 153)
        t_city.SelectAll()
    End Sub
    Private Sub t_city_LostFocus(sender As Object, e As EventArgs) Handles t_city.LostFocus
        t_city.BackColor = Color.FromArgb(135, 135, 135)
    End Sub
    Private Sub t_postcode_GotFocus(sender As Object, e As EventArgs) Handles t_postcode.GotFocus
        t_postcode.BackColor = Color.FromArgb(51, 102, 153)
        t_postcode.SelectAll()
    End Sub
    Private Sub t_postcode_LostFocus(sender As Object, e As EventArgs) Handles t_postcode.LostFocus
        t_postcode.BackColor = Color.FromArgb(135, 135, 135)
    End Sub
    Private Sub t_region_GotFocus(sender As Object, e As EventArgs) Handles t_region.GotFocus
        t_region.BackColor = Color.FromArgb(51, 102, 153)
        t_region.SelectAll()
    End Sub
    Private Sub t_region_LostFocus(sender As Object, e As EventArgs) Handles t_region.LostFocus
        t_region.BackColor = Color.FromArgb(135, 135, 135)
    End Sub
    Private Sub t_country_GotFocus(sender As Object, e As EventArgs) Handles t_country.GotFocus
        t_country.BackColor = Color.FromArgb(51, 102, 153)
        t_country.SelectAll()
    End Sub
    ''' <summary>
    ''' Leaving the country box moves focus straight to the registration box, whatever control Tab
    ''' would have chosen next.
    ''' </summary>
    Private Sub t_country_LostFocus(sender As Object, e As EventArgs) Handles t_country.LostFocus
        t_country.BackColor = Color.FromArgb(135, 135, 135)
        t_rego.Select()
    End Sub
    Private Sub t_phone_GotFocus(sender As Object, e As EventArgs) Handles t_phone.GotFocus
        t_phone.BackColor = Color.FromArgb(51, 102, 153)
        t_phone.SelectAll()
    End Sub
    Private Sub t_phone_LostFocus(sender As Object, e As EventArgs) Handles t_phone.LostFocus
        t_phone.BackColor = Color.FromArgb(135, 135, 135)
    End Sub
    Private Sub t_fax_GotFocus(sender As Object, e As EventArgs) Handles t_fax.GotFocus
        t_fax.BackColor = Color.FromArgb(51, 102, 153)
        t_fax.SelectAll()
    End Sub
    Private Sub t_fax_LostFocus(sender As Object, e As EventArgs) Handles t_fax.LostFocus
        t_fax.BackColor = Color.FromArgb(135, 135, 135)
    End Sub
    Private Sub t_mobile_GotFocus(sender As Object, e As EventArgs) Handles t_mobile.GotFocus
        t_mobile.BackColor = Color.FromArgb(51, 102, 153)
        t_mobile.SelectAll()
    End Sub
    Private Sub t_mobile_LostFocus(sender As Object, e As EventArgs) Handles t_mobile.LostFocus
        t_mobile.BackColor = Color.FromArgb(135, 135, 135)
    End Sub
    Private Sub t_email_GotFocus(sender As Object, e As EventArgs) Handles t_email.GotFocus
        t_email.BackColor = Color.FromArgb(51, 102, 153)
        t_email.SelectAll()
    End Sub
    Private Sub t_email_LostFocus(sender As Object, e As EventArgs) Handles t_email.LostFocus
        t_email.BackColor = Color.FromArgb(135, 135, 135)
    End Sub
    Private Sub t_rego_GotFocus(sender As Object, e As EventArgs) Handles t_rego.GotFocus
        t_rego.BackColor = Color.FromArgb(51, 102, 153)
        t_rego.SelectAll()
    End Sub
    Private Sub t_rego_LostFocus(sender As Object, e As EventArgs) Handles t_rego.LostFocus
        t_rego.BackColor = Color.FromArgb(135, 135, 135)
    End Sub
    Private Sub t_model_GotFocus(sender As Object, e As EventArgs) Handles t_model.GotFocus
        t_model.BackColor = Color.FromArgb(51, 102, 153)
        t_model.SelectAll()
    End Sub
    Private Sub t_model_LostFocus(sender As Object, e As EventArgs) Handles t_model.LostFocus
        t_model.BackColor = Color.FromArgb(135, 135, 135)
    End Sub
    Private Sub t_make_GotFocus(sender As Object, e As EventArgs) Handles t_make.GotFocus
        t_make.BackColor = Color.FromArgb(51, 102, 153)
        t_make.SelectAll()
    End Sub
    Private Sub t_make_LostFocus(sender As Object, e As EventArgs) Handles t_make.LostFocus
        t_make.BackColor = Color.FromArgb(135, 135, 135)
    End Sub
    Private Sub t_loyaltyID_GotFocus(sender As Object, e As EventArgs) Handles t_loyaltyID.GotFocus
        t_loyaltyID.BackColor = Color.FromArgb(51, 102, 153)
        t_loyaltyID.SelectAll()
    End Sub
    Private Sub t_loyaltyID_LostFocus(sender As Object, e As EventArgs) Handles t_loyaltyID.LostFocus
        t_loyaltyID.BackColor = Color.FromArgb(135, 135, 135)
    End Sub
    Private Sub t_loyaltyDiscount_GotFocus(sender As Object, e As EventArgs) Handles t_loyaltyDiscount.GotFocus
        t_loyaltyDiscount.BackColor = Color.FromArgb(51, 102, 153)
        t_loyaltyDiscount.SelectAll()
    End Sub
    ''' <summary>
    ''' Leaving the last loyalty field puts focus on Save, so Enter or Space right after can save
    ''' the record.
    ''' </summary>
    Private Sub t_loyaltyDiscount_LostFocus(sender As Object, e As EventArgs) Handles t_loyaltyDiscount.LostFocus
        t_loyaltyDiscount.BackColor = Color.FromArgb(135, 135, 135)
        btnSave.Select()
    End Sub
    ''' <summary>
    ''' Load resets the per-session flags, then shows either a blank entry (customerID 0) or the
    ''' record the caller asked for.
    ''' </summary>
    Private Sub frmMaintainCustomers_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        addNew = 0
        picture = ""

        If customerID = 0 Then
            freshLoad()
        Else
            Dim customers As New List(Of customerDTO)
            Dim customer As New customerDTO
            ' Looks the record up by ID. If the list comes back empty, the freshly built
            ' customerDTO is passed on, so customerID becomes whatever ID that blank object holds.
            customers = customerDAO.getCustomer(customerID, "customer ID", 0, 0)
            If customers.Count > 0 Then
                customer = customers.Item(0)
            End If
            populateFields(customer)
        End If
    End Sub
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        savecustomer()
    End Sub
    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Fields are cleared before the search dialog opens. freshLoad does not touch customerID, so
    ''' if the dialog closes without choosing a record, the earlier customer (if any) is loaded
    ''' again below.
    ''' </summary>
    Private Sub btnSearch_Click(sender As Object, e As EventArgs) Handles btnSearch.Click
        freshLoad()
        ' Tells frmSearch to search customers; frmSearch is expected to leave the chosen ID in the
        ' shared customerID.
        frmSearch.isCustomer = 1
        frmSearch.ShowDialog()

        'Display selected item
        If customerID > 0 Then
            Dim customerDAO As New CustomerDAOImpl
            Dim customers As New List(Of customerDTO)
            Dim customer As New customerDTO
            customers = customerDAO.getCustomer(customerID, "customer ID", 0, 0)
            If customers.Count > 0 Then
                customer = customers.Item(0)
            End If
            populateFields(customer)
            t_company.SelectAll()
            lblStatus.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Deleting needs a loaded record (customerID &gt; 0) and a confirmation through frmError,
    ''' where returnClick = 1 means the user agreed.
    ''' </summary>
    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        If customerID > 0 Then
            frmError.noError = 1
            frmError.lblError.Text = "You are about to delete customer ID '" & customerID & "'. Are you sure?"
            frmError.ShowDialog()
            If frmError.returnClick = 1 Then
                customerDAO.deleteCustomer(customerID)

                ' Copied before nextPrevious runs, because nextPrevious overwrites customerID with
                ' the record it moves to.
                Dim deletedCustomerID As Integer = customerID

                'and after that, get the next customer
                nextPrevious(3)

                'Update the parent form with the appropriate customer
                If frmMain.customerID = deletedCustomerID Then
                    ' If frmMain was using the deleted customer, it falls back to customer 1000
                    ' labelled "Cash Sale", with the account button and statement link hidden and
                    ' the delivery address cleared.
                    frmMain.customerID = 1000
                    frmMain.customerName = "Cash Sale"
                    frmMain.btnMyCustomer.Text = "Cash Sale"
                    frmMain.btnAccount.Visible = False
                    frmMain.lnkCustomerStatement.Visible = False
                    frmMain.deliveryAdd1 = ""
                End If
            End If
        Else
            ' Reached with customerID 0 (a blank, unsaved entry), so there is nothing to delete.
            MsgBox("No ID was sent, form will close now!")
            Me.Close()
        End If
    End Sub
    ''' <summary>
    ''' When Constants.isServer equals 1 the picture dialog is blocked with a message. With any
    ''' other value, frmChangePicture opens seeded with the shared picture value.
    ''' </summary>
    Private Sub lnkChangePicture_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs)
        'since the user wants to add a picture, show the form
        'if they are running client, do not show the Picture Setting form at all.
        If Constants.isServer = 1 Then
            frmError.noError = 1
            frmError.btnCancel.Visible = False
            frmError.lblError.Text = "You cannot modify Picture Settings when running a Client copy " & vbNewLine & _
                " of Simply POS."
            frmError.ShowDialog()
            Exit Sub
        End If
        frmChangePicture.initialPicture = picture
        frmChangePicture.ShowDialog()
    End Sub
    ''' <summary>
    ''' The four navigation buttons pass direction codes 1 to 4 (first, previous, next, last) to
    ''' nextPrevious.
    ''' </summary>
    Private Sub btnFirst_Click(sender As Object, e As EventArgs) Handles btnFirst.Click
        nextPrevious(1)
    End Sub
    Private Sub btnPrevious_Click(sender As Object, e As EventArgs) Handles btnPrevious.Click
        nextPrevious(2)
    End Sub
    Private Sub btnNext_Click(sender As Object, e As EventArgs) Handles btnNext.Click
        nextPrevious(3)
    End Sub
    Private Sub btnLast_Click(sender As Object, e As EventArgs) Handles btnLast.Click
        nextPrevious(4)
    End Sub
    Private Sub lnkAddNew_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkAddNew.LinkClicked
        addNew = 1
        Me.Close()
    End Sub
#End Region

#Region "Created Functions"
    ''' <summary>
    ''' Copies one customerDTO onto the form and makes it the current record by writing its ID into
    ''' the shared customerID. Text fields are trimmed; the vehicle and loyalty fields are assigned
    ''' as they are.
    ''' </summary>
    Function populateFields(ByVal onecustomer As customerDTO) As Integer
        customerID = onecustomer.t_customerIDProperty
        t_customerID.Text = onecustomer.t_customerIDProperty.ToString.Trim
        t_salut.Text = onecustomer.t_salutProperty.ToString.Trim
        t_name.Text = onecustomer.t_nameProperty.ToString.Trim
        t_surname.Text = onecustomer.t_surnameProperty.ToString.Trim
        t_company.Text = onecustomer.t_companyProperty.ToString.Trim
        t_add1.Text = onecustomer.t_add1Property.ToString.Trim
        t_add2.Text = onecustomer.t_add2Property.ToString.Trim
        t_add3.Text = onecustomer.t_add3Property.ToString.Trim
        t_city.Text = onecustomer.t_cityProperty.ToString.Trim
        t_postcode.Text = onecustomer.t_postcodeProperty.ToString.Trim
        t_region.Text = onecustomer.t_regionProperty.ToString.Trim
        t_country.Text = onecustomer.t_countryProperty.ToString.Trim
        t_phone.Text = onecustomer.t_phoneProperty.ToString.Trim
        t_fax.Text = onecustomer.t_faxProperty.ToString.Trim
        t_mobile.Text = onecustomer.t_mobileProperty.ToString.Trim
        t_email.Text = onecustomer.t_emailProperty.ToString.Trim
        t_rego.Text = onecustomer.t_regoProperty
        t_model.Text = onecustomer.t_modelProperty
        t_make.Text = onecustomer.t_makeProperty
        t_loyaltyID.Text = onecustomer.t_loyaltyIDProperty
        t_loyaltyDiscount.Text = onecustomer.t_loyaltyDiscountProperty


        ' The account checkbox is ticked only when the stored flag is exactly 1; any other value
        ' leaves it clear.
        If onecustomer.t_accountProperty = 1 Then
            t_account.Checked = True
        Else
            t_account.Checked = False
        End If

        btnDelete.Visible = True

        ' IDs 1000 and 1001 are shown read-only: Delete and Save are disabled. savecustomer also
        ' refuses them, so F5 cannot save them either.
        If customerID = 1000 Or customerID = 1001 Then
            btnDelete.Enabled = False
            btnSave.Enabled = False
        Else
            btnDelete.Enabled = True
            btnSave.Enabled = True
        End If

    End Function
    ''' <summary>
    ''' Blanks the form for a new entry. The ID box shows "NEW" and both loyalty boxes show 0,
    ''' because the integer 0 is converted to the text "0". customerID is not changed here, so
    ''' whether a later save adds or updates still depends on its current value.
    ''' </summary>
    Sub freshLoad()
        lblStatus.Visible = False
        t_customerID.Text = "NEW"
        t_salut.Text = ""
        t_name.Text = ""
        t_surname.Text = ""
        t_company.Text = ""
        t_add1.Text = ""
        t_add2.Text = ""
        t_add3.Text = ""
        t_city.Text = ""
        t_postcode.Text = ""
        t_region.Text = ""
        t_country.Text = ""
        t_phone.Text = ""
        t_fax.Text = ""
        t_mobile.Text = ""
        t_email.Text = ""
        t_rego.Text = ""
        t_model.Text = ""
        t_make.Text = ""
        t_loyaltyID.Text = 0
        t_loyaltyDiscount.Text = 0
        t_account.Checked = False
        btnDelete.Visible = False
    End Sub
    ''' <summary>
    ''' Checks the input, builds a customerDTO from the fields, then adds it (customerID 0) or
    ''' updates the current record. A return value of 1 from the DAO counts as success; anything
    ''' else shows the save error.
    ''' </summary>
    Sub savecustomer()
        If customerID = 1000 Or customerID = 1001 Then
            ''You cannot modify the cash sale or the NA customer
        Else
            Dim renroViaDAO As New renroViaDAOImpl
            Try
                lblStatus.Visible = False
                ' Company and Name are the only required fields; text made only of spaces counts
                ' as empty.
                If Trim(t_company.Text) = "" Or Trim(t_name.Text) = "" Then
                    frmError.btnCancel.Visible = False
                    frmError.lblError.Text = "Please enter at least a Company and Customer Name!"
                    frmError.ShowDialog()
                    lblStatus.Visible = True
                    Exit Sub
                End If

                Dim onecustomer As New customerDTO
                Try
                    onecustomer.t_salutProperty = t_salut.Text.ToString.Trim
                    onecustomer.t_nameProperty = t_name.Text.ToString.Trim
                    onecustomer.t_surnameProperty = t_surname.Text.ToString.Trim
                    onecustomer.t_companyProperty = t_company.Text.ToString.Trim
                    onecustomer.t_add1Property = t_add1.Text.ToString.Trim
                    onecustomer.t_add2Property = t_add2.Text.ToString.Trim
                    onecustomer.t_add3Property = t_add3.Text.ToString.Trim
                    onecustomer.t_cityProperty = t_city.Text.ToString.Trim
                    onecustomer.t_postcodeProperty = t_postcode.Text.ToString.Trim
                    onecustomer.t_regionProperty = t_region.Text.ToString.Trim
                    onecustomer.t_countryProperty = t_country.Text.ToString.Trim
                    onecustomer.t_phoneProperty = t_phone.Text.ToString.Trim
                    onecustomer.t_faxProperty = t_fax.Text.ToString.Trim
                    onecustomer.t_mobileProperty = t_mobile.Text.ToString.Trim
                    onecustomer.t_emailProperty = t_email.Text.ToString.Trim
                    ' The second-address fields are always saved blank, and the show flag is
                    ' always set to 1, whatever the record held before.
                    onecustomer.t_add1_1Property = ""
                    onecustomer.t_add2_1Property = ""
                    onecustomer.t_add3_1Property = ""
                    onecustomer.t_city_1Property = ""
                    onecustomer.t_postcode_1Property = ""
                    onecustomer.t_region_1Property = ""
                    onecustomer.t_country_1Property = ""
                    onecustomer.t_showProperty = 1
                    onecustomer.t_regoProperty = t_rego.Text.ToString.Trim
                    onecustomer.t_modelProperty = t_model.Text.ToString.Trim
                    onecustomer.t_makeProperty = t_make.Text.ToString.Trim

                    Try
                        ' Empty text is stored as 0. Other text is converted implicitly, and a
                        ' failed conversion is reported and stops the save.
                        If t_loyaltyDiscount.Text = "" Then
                            onecustomer.t_loyaltyDiscountProperty = 0
                        Else
                            onecustomer.t_loyaltyDiscountProperty = t_loyaltyDiscount.Text
                        End If

                        If t_loyaltyID.Text = "" Then
                            onecustomer.t_loyaltyIDProperty = 0
                        Else
                            onecustomer.t_loyaltyIDProperty = t_loyaltyID.Text
                        End If
                    Catch ex As Exception
                        frmError.btnCancel.Visible = False
                        frmError.lblError.Text = "Please enter numbers for the Loyalty ID and Loyalty Discount!"
                        frmError.ShowDialog()
                        lblStatus.Text = "ERROR!!"
                        lblStatus.Visible = True
                        Exit Sub
                    End Try

                    If t_account.Checked = True Then
                        onecustomer.t_accountProperty = 1
                    Else
                        onecustomer.t_accountProperty = 0
                    End If

                Catch ex2 As Exception
                End Try
                Dim returnValue As Integer = 0
                ' For a new record the ID is left unset and the DAO assigns one. For an update the
                ' current customerID is copied onto the DTO so the right row is changed.
                If customerID = 0 Then
                    returnValue = customerDAO.addCustomer(onecustomer)
                Else
                    onecustomer.t_customerIDProperty = customerID
                    returnValue = customerDAO.updateCustomer(onecustomer)
                End If
                If returnValue = 1 Then
                    If customerID = 0 Then
                        lblStatus.Text = "Added!"
                        lnkAddNew.Visible = True

                    Else
                        ' If the updated customer is the one frmMain is using, frmMain's name,
                        ' button caption and account button are refreshed to match the saved
                        ' company and account flag.
                        If customerID = frmMain.customerID Then
                            frmMain.customerName = t_company.Text
                            frmMain.btnMyCustomer.Text = t_company.Text
                            If t_account.Checked = True Then
                                'it is flagged down as an account
                                frmMain.btnAccount.Visible = True
                            Else
                                frmMain.btnAccount.Visible = False
                            End If

                        End If
                        lblStatus.Text = "Updated!"
                    End If
                    lblStatus.Visible = True
                    'If the customer ID is 0, then you should add a new item to populate the form.
                    If customerID = 0 Then
                        Dim lastCustomer As New customerDTO
                        lastCustomer = customerDAO.getLastCustomer
                        populateFields(lastCustomer)
                    End If
                Else
                    frmError.btnCancel.Visible = False
                    frmError.lblError.Text = "An error has occured while trying to save your customer"
                    frmError.ShowDialog()
                    lblStatus.Text = "ERROR!!"
                    lblStatus.Visible = True
                End If
            Catch ex3 As Exception
                ' Exceptions from the save are written to the error log and reported to the user.
                renroViaDAO.insertError("G3 " & ex3.Message)
                frmError.btnCancel.Visible = False
                frmError.lblError.Text = "An error has occured while trying to save your customer"
                frmError.ShowDialog()
                lblStatus.Text = "ERROR!!"
                lblStatus.Visible = True
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Asks the DAO for the record next to the current customerID in the given direction (1 first,
    ''' 2 previous, 3 next, 4 last), passing the ID both as the key and as the position.
    ''' </summary>
    Sub nextPrevious(ByVal direction As Integer)

        Dim customerDAO As New CustomerDAOImpl
        Dim customers As New List(Of customerDTO)
        Dim customer As New customerDTO
        ' The empty search-type string separates this positional lookup from the "customer ID"
        ' lookup used by Load and Search.
        customers = customerDAO.getCustomer(customerID, "", customerID, direction)
        If customers.Count > 0 Then
            ' The new ID is set here and again by populateFields; both take it from the same
            ' returned record.
            customerID = customers.Item(0).t_customerIDProperty
            customer = customers.Item(0)
            populateFields(customer)
            t_company.SelectAll()
            lblStatus.Visible = False
        Else
            ' When the requested direction returns no record, the call repeats with direction 4,
            ' the same code the Last button uses. For example, after a delete, moving next with no
            ' record found lands on whatever the DAO returns for "last".
            nextPrevious(4)
        End If

    End Sub
#End Region
End Class
