Imports System.Drawing
Imports System.IO
Imports System.Reflection
Imports Microsoft.Win32
Imports calvaDex.DAO.Product
Imports calvaDex.DAO.Staff
Imports calvaDex.DTO.Product
Imports calvaDex.DTO.Staff

''' <summary>
''' Back office: products, customers, staff, options and invoice layout, homepage
''' setup and the Tools menu; each through the forms' own handlers, checked in the database.
''' </summary>
<Collection("db")>
Public Class BackOfficeTests
    ''' <summary>
    ''' Database fixture that xUnit injects for the "db" collection; tests in one xUnit collection
    ''' do not run in parallel, so these tests see each other's rows but never at the same moment.
    ''' </summary>
    Private ReadOnly fixture As DatabaseFixture
    ''' <summary>Quick category 4 is this class's homepage category (the first run fills only 1 and 2).</summary>
    Private Const HomeCategory As Integer = 4

    ''' <summary>
    ''' xUnit builds a new instance for each test, so this runs before every test; an existing
    ''' cashDrawer value is left as it is.
    ''' </summary>
    Public Sub New(fixture As DatabaseFixture)
        Me.fixture = fixture
        ' As on a machine that has run before: the first options read otherwise stops on a MsgBox.
        If PosKey().GetValue("cashDrawer") Is Nothing Then PosKey().SetValue("cashDrawer", "CashDrawer1")
    End Sub

#Region "Helpers"

    ''' <summary>Clicks a link as the mouse does.</summary>
    Private Shared Sub ClickLink(link As LinkLabel)
        ' Calls the protected OnLinkClicked through reflection with the label's first link, so the
        ' form's LinkClicked handler runs as it would for a real click.
        GetType(LinkLabel).GetMethod("OnLinkClicked", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(link, {New LinkLabelLinkClickedEventArgs(link.Links(0))})
    End Sub

    ''' <summary>Answers the next MsgBox or InputBox (a form from outside the program) with answer.</summary>
    Private Shared Sub WhenBoxShown(answer As Action(Of Form))
        ' Polls every 50 ms on the UI thread; a MsgBox or InputBox runs its own modal message
        ' loop, which still dispatches timer ticks, so the answer runs while the box is open. Call
        ' this before the action that opens the box.
        Dim timer As New Windows.Forms.Timer With {.Interval = 50}
        AddHandler timer.Tick, Sub()
                                   ' ToList takes a snapshot because answer may close a form,
                                   ' which would change OpenForms during the loop.
                                   For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                       ' Only a visible form from another assembly than the
                                       ' program's counts, so the program's own open forms are
                                       ' never picked.
                                       If f.Visible AndAlso f.GetType().Assembly IsNot GetType(frmMain).Assembly Then
                                           ' Stopped and disposed before answering, so each call
                                           ' answers exactly one box.
                                           timer.Stop()
                                           timer.Dispose()
                                           answer(f)
                                           Return
                                       End If
                                   Next
                               End Sub
        timer.Start()
    End Sub

    ''' <summary>Clicks the box's button whose caption is text (e.g. "Yes", "OK").</summary>
    Private Shared Sub ClickBoxButton(box As Form, text As String)
        ' The buttons are searched through the whole control tree, because a box may nest its
        ' buttons inside panels.
        Dim buttons = AllControls(box).OfType(Of Button)()
        ' Removing "&" drops the mnemonic marker, so "&Yes" matches "Yes"; First throws if no
        ' button has that caption.
        buttons.First(Function(b) b.Text.Replace("&", "") = text).PerformClick()
    End Sub

    Private Shared Function AllControls(parent As Control) As IEnumerable(Of Control)
        ' Flattens depth-first, each control followed by its descendants: a panel holding two
        ' buttons yields panel, button 1, button 2.
        Return parent.Controls.Cast(Of Control)().SelectMany(Function(c) {c}.Concat(AllControls(c)))
    End Function

    ''' <summary>A product made through the program's DAO; returns its ID.</summary>
    Private Shared Function MakeProduct(name As String, category As String) As Integer
        ' Every text column gets an empty string. Stock is 5 and the prices are 10 ex tax and 11
        ' inc tax; later tests count on the stock of 5.
        Dim dao As New ProductDAOImpl
        dao.addProduct(New productDTO With {.t_productProperty = name, .t_categoryProperty = category, .t_stockProperty = 5,
                       .t_Tax_sProperty = 10, .t_ExTax_sProperty = 10, .t_IncTax_sProperty = 11, .t_barcodeProperty = "",
                       .t_line1Property = "", .t_line2Property = "", .t_locationProperty = "", .t_pictureProperty = ""})
        ' The new ID is read back from getLastProduct right after the insert, which works because
        ' this collection's tests run one at a time.
        Return dao.getLastProduct().t_productIDProperty
    End Function

    ''' <summary>frmMain shown as doLogin leaves it for an admin (default instance).</summary>
    Private Shared Function ShowMain() As frmMain
        ' Sets the shared staff ID, staff name and admin flag, as login would, before the default
        ' frmMain instance is shown.
        frmNumpad.theStaffID = 1000
        frmNumpad.theStaffName = "Tester"
        Common.Constants.isAdmin = 1
        Dim main = DefaultForm(Of frmMain)()
        main.Show()
        ' DoEvents lets the messages queued by Show be processed before the caller presses
        ' anything.
        Application.DoEvents()
        Return main
    End Function

    ''' <summary>The registry key the program writes on its first run, as frmNumpad makes it.</summary>
    Private Shared Function PosKey() As RegistryKey
        ' Opens the key read-only to test whether it exists; if it is missing, frmNumpad creates
        ' it. The key is then opened writable, which needs write access to HKEY_LOCAL_MACHINE.
        If Registry.LocalMachine.OpenSubKey("Software\POS C.") Is Nothing Then Call New frmNumpad().checkIfRegistryExists()
        Return Registry.LocalMachine.OpenSubKey("Software\POS C.", True)
    End Function

#End Region

#Region "Products"

    <Fact>
    Public Sub Product_AddThenEdit_SecondSaveUpdatesTheSameRow()
        Dim added, updated As String
        Dim id As Integer
        UI.Run(Sub()
                   Dim f As New frmMaintainProduts
                   f.Show()
                   f.t_product.Text = "Foam Bath"
                   f.t_category.Text = "Back Office Washes"
                   f.t_stock.Text = "7"
                   f.t_ExTax_s.Text = "20"
                   ' The first save inserts the row and sets the shared ProductID read just below;
                   ' the second save must reuse it and update that row.
                   f.btnSave.PerformClick()
                   added = f.lblStatus.Text
                   id = frmMaintainProduts.ProductID
                   f.t_product.Text = "Foam Bath Deluxe"
                   f.btnSave.PerformClick()
                   updated = f.lblStatus.Text
                   f.Close()
               End Sub)
        Assert.Equal("Added!", added)
        Assert.Equal("Updated!", updated)
        Assert.Equal("Foam Bath Deluxe", Scalar("select t_product from products where t_productID = " & id))
        ' Only ex tax 20 was typed; the stored inc-tax price of 22 shows the form added 10% before
        ' saving.
        Assert.Equal(22.0, CDbl(Scalar("select t_IncTax_s from products where t_productID = " & id)), 2)
        Assert.Equal(7, CInt(Scalar("select t_stock from products where t_productID = " & id)))
        ' No row keeps the first name, so the second save did not insert a second product.
        Assert.Equal(0, CInt(Scalar("select count(*) from products where t_product = 'Foam Bath'")))
    End Sub

    <Fact>
    Public Sub Product_RequiredFields_DescriptionCategoryAndStockUnlessIgnored()
        Dim messages As New List(Of String)
        Dim saved As String = ""
        UI.Run(Sub()
                   Dim f As New frmMaintainProduts
                   f.Show()
                   f.t_product.Text = "Hand Dry"
                   f.t_stock.Text = "3"
                   ' The handler is registered just before the save that should fail: here the
                   ' category is missing.
                   UI.WhenShown(Of frmError)(Sub(e)
                                                 messages.Add(e.lblError.Text)
                                                 e.btnOK.PerformClick()
                                             End Sub)
                   f.btnSave.PerformClick()
                   ' The category is now filled but stock is cleared, so the second save should
                   ' fail on stock.
                   f.t_category.Text = "Back Office Services"
                   f.t_stock.Text = ""
                   UI.WhenShown(Of frmError)(Sub(e)
                                                 messages.Add(e.lblError.Text)
                                                 e.btnOK.PerformClick()
                                             End Sub)
                   f.btnSave.PerformClick()
                   ' With ignore stock checked, the empty stock no longer blocks the save; no
                   ' error handler is registered for it.
                   f.t_ignoreStock.Checked = True
                   f.btnSave.PerformClick()
                   saved = f.lblStatus.Text
                   f.Close()
               End Sub)
        ' Exactly two errors are expected, one for each of the first two saves.
        Assert.Equal(2, messages.Count)
        Assert.All(messages, Sub(m) Assert.Equal("Please enter at least a Product Description, Category & Stock Quantity!", m))
        Assert.Equal("Added!", saved)
        Assert.Equal(1, CInt(Scalar("select t_ignoreStock from products where t_product = 'Hand Dry'")))
    End Sub

    <Fact>
    Public Sub Product_Search_LoadsTheChosenProduct()
        ' The product is made before UI.Run so the search dialog can find it.
        Dim id = MakeProduct("Tyre Shine Search", "Back Office Extras")
        Dim shown As String = ""
        UI.Run(Sub()
                   Dim f As New frmMaintainProduts
                   f.Show()
                   ' The search dialog is driven inside its own handler: type, search, then OK,
                   ' which hands the chosen row back to the product form.
                   UI.WhenShown(Of frmSearch)(Sub(s)
                                                  s.t_search.Text = "Tyre Shine Search"
                                                  s.btnSearch.PerformClick()
                                                  s.btnOK.PerformClick()
                                              End Sub)
                   f.btnSearch.PerformClick()
                   ' Delete is visible only once an existing product is loaded, so its state is
                   ' part of the check.
                   shown = f.t_productID.Text & "|" & f.t_product.Text & "|" & f.t_category.Text & "|" & f.btnDelete.Visible
                   f.Close()
               End Sub)
        Assert.Equal(id & "|Tyre Shine Search|Back Office Extras|True", shown)
    End Sub

    <Fact>
    Public Sub Product_NavigateAndDelete_HidesItAndMovesOn()
        ' The three products are inserted in order, so their IDs ascend; Previous and Next step
        ' through them in that order.
        Dim first = MakeProduct("Nav One", "Back Office Nav")
        Dim second = MakeProduct("Nav Two", "Back Office Nav")
        Dim third = MakeProduct("Nav Three", "Back Office Nav")
        Dim question As String = ""
        Dim afterPrevious, afterNext, afterDelete, afterLast As String
        UI.Run(Sub()
                   ' The shared ID is set before the form is built, so the form opens on the
                   ' second product.
                   frmMaintainProduts.ProductID = second
                   Dim f As New frmMaintainProduts
                   f.Show()
                   f.btnPrevious.PerformClick()
                   afterPrevious = f.t_product.Text
                   f.btnNext.PerformClick()
                   afterNext = f.t_product.Text
                   ' The delete confirmation comes through frmError, and OK confirms it.
                   UI.WhenShown(Of frmError)(Sub(e)
                                                 question = e.lblError.Text
                                                 e.btnOK.PerformClick()
                                             End Sub)
                   f.btnDelete.PerformClick()
                   ' After the delete, the form shows the next product, Nav Three.
                   afterDelete = f.t_product.Text
                   f.btnLast.PerformClick()
                   afterLast = f.t_productID.Text
                   f.Close()
               End Sub)
        Assert.Equal("Nav One", afterPrevious)
        Assert.Equal("Nav Two", afterNext)
        Assert.Equal("You are about to delete Product ID '" & second & "'. Are you sure?", question)
        Assert.Equal("Nav Three", afterDelete)
        ' Deleting only sets t_show to 0; the row stays in the table.
        Assert.Equal(0, CInt(Scalar("select t_show from products where t_productID = " & second)))
        ' The expected last ID is read from the database, so the check holds whatever shown
        ' products other tests have left.
        Assert.Equal(CStr(Scalar("select max(t_productID) from products where t_show = 1")), afterLast)
    End Sub

    <Fact>
    Public Sub Product_PictureBarcodeAndStockReceived_AreSaved()
        Dim id = MakeProduct("Picture Polish", "Back Office Extras")
        ' A GUID in the name keeps the temp file unique between runs; Finally deletes it even when
        ' a step fails.
        Dim pictureFile = Path.Combine(Path.GetTempPath(), "backoffice-" & Guid.NewGuid().ToString("N") & ".png")
        ' The picture is 302 by 100; the check below expects it shown at half size, 151 by 50.
        Using bmp As New Bitmap(302, 100)
            bmp.Save(pictureFile, Imaging.ImageFormat.Png)
        End Using
        Dim barcode As String = ""
        Dim stock As String = ""
        Dim pictureSize As Size
        Try
            UI.Run(Sub()
                       frmMaintainProduts.ProductID = id
                       Dim f As New frmMaintainProduts
                       f.Show()
                       UI.WhenShown(Of frmChangePicture)(Sub(p)
                                                             p.t_path.Text = pictureFile
                                                             p.btnOK.PerformClick()
                                                         End Sub)
                       ' Sets the path and confirms in the dialog, then reads the size of the
                       ' image now shown on the form.
                       ClickLink(f.lnkChangePicture)
                       pictureSize = f.t_picture.Image.Size
                       ' The generated barcode must be 7 or 8 digits, as the regex below requires.
                       ClickLink(f.lnkGenerate)
                       barcode = f.t_barcode.Text
                       ' btnAdd asks for the amount received through an InputBox. Entering -2 on
                       ' stock 5 from MakeProduct gives 3, so a negative amount lowers the stock.
                       WhenBoxShown(Sub(box)
                                        AllControls(box).OfType(Of TextBox)().First().Text = "-2"
                                        ClickBoxButton(box, "OK")
                                    End Sub)
                       f.btnAdd.PerformClick()
                       stock = f.t_stock.Text
                       ' All three changes are persisted only by this save; the asserts read them
                       ' back from the row.
                       f.btnSave.PerformClick()
                       f.Close()
                   End Sub)
        Finally
            File.Delete(pictureFile)
        End Try
        Assert.Equal(New Size(151, 50), pictureSize)
        Assert.Matches("^[0-9]{7,8}$", barcode)
        Assert.Equal("3", stock)
        Assert.Equal(pictureFile, Scalar("select t_picture from products where t_productID = " & id))
        Assert.Equal(barcode, Scalar("select t_barcode from products where t_productID = " & id))
        Assert.Equal(3, CInt(Scalar("select t_stock from products where t_productID = " & id)))
    End Sub

    <Fact>
    Public Sub Product_ChangePicture_CancelKeepsAndRemoveClearsThePicture()
        Dim afterCancel, afterRemove As String
        UI.Run(Sub()
                   Dim f As New frmMaintainProduts
                   f.Show()
                   ' The shared picture field is set after the form is shown, and the cancel step
                   ' checks that this value survives.
                   frmMaintainProduts.picture = "sampleProduct"
                   UI.WhenShown(Of frmChangePicture)(Sub(p)
                                                         ' A different path is typed and then cancelled, so
                                                         ' nothing typed in the dialog may reach the form.
                                                         p.t_path.Text = "/nowhere/else.png"
                                                         p.btnCancel.PerformClick()
                                                     End Sub)
                   ClickLink(f.lnkChangePicture)
                   afterCancel = frmMaintainProduts.picture & "|" & f.lnkChangePicture.Text
                   UI.WhenShown(Of frmChangePicture)(Sub(p)
                                                         ' Remove followed by OK must clear the shared
                                                         ' picture, reset the link to "Attach Picture" and
                                                         ' leave no image.
                                                         p.btnRemove.PerformClick()
                                                         p.btnOK.PerformClick()
                                                     End Sub)
                   ClickLink(f.lnkChangePicture)
                   afterRemove = frmMaintainProduts.picture & "|" & f.lnkChangePicture.Text & "|" & (f.t_picture.Image Is Nothing)
                   f.Close()
               End Sub)
        Assert.Equal("sampleProduct|Change Picture", afterCancel)
        Assert.Equal("|Attach Picture|True", afterRemove)
    End Sub

#End Region

#Region "Customers"

    <Fact>
    Public Sub Customer_AddThenEdit_SecondSaveUpdatesTheSameRow()
        Dim added, updated As String
        Dim id As Integer
        UI.Run(Sub()
                   Dim f As New frmMaintainCustomers
                   f.Show()
                   f.t_company.Text = "Sparkle Fleet"
                   f.t_name.Text = "Dana"
                   f.t_surname.Text = "Reed"
                   f.t_rego.Text = "ABC123"
                   f.t_loyaltyDiscount.Text = "5"
                   f.t_account.Checked = True
                   ' As with products, the first save sets the shared customerID that the second
                   ' save updates.
                   f.btnSave.PerformClick()
                   added = f.lblStatus.Text
                   id = frmMaintainCustomers.customerID
                   f.t_phone.Text = "0400 000 111"
                   f.btnSave.PerformClick()
                   updated = f.lblStatus.Text
                   f.Close()
               End Sub)
        Assert.Equal("Added!", added)
        Assert.Equal("Updated!", updated)
        ' One row with this company proves the second save updated the row rather than adding one.
        Assert.Equal(1, CInt(Scalar("select count(*) from customers where t_company = 'Sparkle Fleet'")))
        Assert.Equal("0400 000 111", Scalar("select t_phone from customers where t_customerID = " & id))
        Assert.Equal("ABC123", Scalar("select t_rego from customers where t_customerID = " & id))
        Assert.Equal(1, CInt(Scalar("select t_account from customers where t_customerID = " & id)))
        Assert.Equal(5.0, CDbl(Scalar("select t_loyaltyDiscount from customers where t_customerID = " & id)), 2)
    End Sub

    <Fact>
    Public Sub Customer_SearchNavigateDelete()
        ' Three customers are inserted through the DAO, with every text column set to an empty
        ' string and t_show set to 1.
        Dim dao As New DAO.Customer.CustomerDAOImpl
        For Each company In {"Nav Motors A", "Nav Motors B", "Nav Motors C"}
            dao.addCustomer(New DTO.Customer.customerDTO With {.t_companyProperty = company, .t_nameProperty = "Nav", .t_showProperty = 1,
                .t_surnameProperty = "", .t_salutProperty = "", .t_add1Property = "", .t_add2Property = "", .t_add3Property = "", .t_cityProperty = "",
                .t_postcodeProperty = "", .t_regionProperty = "", .t_countryProperty = "", .t_phoneProperty = "", .t_faxProperty = "", .t_mobileProperty = "",
                .t_emailProperty = "", .t_add1_1Property = "", .t_add2_1Property = "", .t_add3_1Property = "", .t_city_1Property = "", .t_postcode_1Property = "",
                .t_region_1Property = "", .t_country_1Property = "", .t_regoProperty = "", .t_modelProperty = "", .t_makeProperty = ""})
        Next
        ' max picks the newest row if an earlier run left a customer with the same company.
        Dim b = CInt(Scalar("select max(t_customerID) from customers where t_company = 'Nav Motors B'"))
        Dim found, afterPrevious, afterDelete, question As String
        UI.Run(Sub()
                   Dim f As New frmMaintainCustomers
                   f.Show()
                   UI.WhenShown(Of frmSearch)(Sub(s)
                                                  ' Company is chosen as the column to search.
                                                  s.cmbSearchOption.SelectedItem = "Company"
                                                  s.t_search.Text = "Nav Motors B"
                                                  s.btnSearch.PerformClick()
                                                  s.btnOK.PerformClick()
                                              End Sub)
                   f.btnSearch.PerformClick()
                   found = f.t_customerID.Text & "|" & f.t_company.Text
                   ' From B, Previous reaches A and Next returns to B before B is deleted.
                   f.btnPrevious.PerformClick()
                   afterPrevious = f.t_company.Text
                   f.btnNext.PerformClick()
                   UI.WhenShown(Of frmError)(Sub(e)
                                                 question = e.lblError.Text
                                                 e.btnOK.PerformClick()
                                             End Sub)
                   f.btnDelete.PerformClick()
                   afterDelete = f.t_company.Text
                   f.Close()
               End Sub)
        Assert.Equal(b & "|Nav Motors B", found)
        Assert.Equal("Nav Motors A", afterPrevious)
        ' The delete confirmation quotes the customer ID.
        Assert.Equal("You are about to delete customer ID '" & b & "'. Are you sure?", question)
        ' After the delete the form moves on to the next customer, C.
        Assert.Equal("Nav Motors C", afterDelete)
        Assert.Equal(0, CInt(Scalar("select t_show from customers where t_customerID = " & b)))
    End Sub

    <Fact>
    Public Sub Customer_RequiredFields_AndCashSaleIsReadOnly()
        Dim message As String = ""
        Dim cashSaleEditable As Boolean = True
        UI.Run(Sub()
                   Dim f As New frmMaintainCustomers
                   f.Show()
                   f.t_company.Text = "Nameless Co"
                   UI.WhenShown(Of frmError)(Sub(e)
                                                 message = e.lblError.Text
                                                 e.btnOK.PerformClick()
                                             End Sub)
                   ' Only the company is filled, so this save must fail and insert nothing.
                   f.btnSave.PerformClick()
                   f.Close()
                   ' The record with ID 1000 must open with both Save and Delete disabled.
                   frmMaintainCustomers.customerID = 1000
                   Dim cash As New frmMaintainCustomers
                   cash.Show()
                   ' Or evaluates both sides; either button being enabled fails the test.
                   cashSaleEditable = cash.btnSave.Enabled Or cash.btnDelete.Enabled
                   cash.Close()
               End Sub)
        Assert.Equal("Please enter at least a Company and Customer Name!", message)
        Assert.Equal(0, CInt(Scalar("select count(*) from customers where t_company = 'Nameless Co'")))
        Assert.False(cashSaleEditable)
    End Sub

#End Region

#Region "Staff"

    <Fact>
    Public Sub Staff_AddWithPinAsDefault_ThenEdit()
        Dim added, updated As String
        Dim id As Integer
        UI.Run(Sub()
                   Dim f As New frmMaintainStaff
                   f.Show()
                   f.t_name.Text = "Robin"
                   f.t_position.Text = "Detailer"
                   f.t_pass.Text = "8642"
                   f.t_default.Checked = True
                   ' The first save inserts the staff member and sets the shared staffID; the
                   ' second save updates the position and the admin flag.
                   f.btnSave.PerformClick()
                   added = f.lblStatus.Text
                   id = frmMaintainStaff.staffID
                   f.t_position.Text = "Supervisor"
                   f.t_admin.Checked = True
                   f.btnSave.PerformClick()
                   updated = f.lblStatus.Text
                   f.Close()
               End Sub)
        Assert.Equal("Added!", added)
        Assert.Equal("Updated!", updated)
        Assert.Equal(1, CInt(Scalar("select count(*) from staff where t_name = 'Robin'")))
        Assert.Equal("Supervisor", Scalar("select t_position from staff where t_staffID = " & id))
        Assert.Equal(1, CInt(Scalar("select t_admin from staff where t_staffID = " & id)))
        ' The row returned for t_default = 1 must be the new staff member.
        Assert.Equal(id, CInt(Scalar("select t_staffID from staff where t_default = 1")))
        ' The PIN typed in t_pass is what staffLogin accepts.
        Assert.Equal(id, New staffDAOImpl().staffLogin(8642).t_staffIDProperty)
    End Sub

    <Fact>
    Public Sub Staff_SearchAndDelete_AndNameIsRequired()
        Dim dao As New staffDAOImpl
        dao.addStaff(New staffDTO With {.t_nameProperty = "Quinn Leaving", .t_positionProperty = "Washer", .T_passProperty = 9753})
        Dim id = CInt(Scalar("select max(t_staffID) from staff where t_name = 'Quinn Leaving'"))
        Dim found, afterDelete, message As String
        UI.Run(Sub()
                   ' Clears the logged-in staff ID that ShowMain in other tests sets to 1000.
                   frmNumpad.theStaffID = 0
                   Dim f As New frmMaintainStaff
                   f.Show()
                   UI.WhenShown(Of frmSearch)(Sub(s)
                                                  s.cmbSearchOption.SelectedItem = "Staff Name"
                                                  s.t_search.Text = "Quinn"
                                                  s.btnSearch.PerformClick()
                                                  s.btnOK.PerformClick()
                                              End Sub)
                   f.btnSearch.PerformClick()
                   ' The loaded PIN appears in t_pass as plain digits.
                   found = f.t_staffID.Text & "|" & f.t_name.Text & "|" & f.t_pass.Text
                   ' Staff deletion confirms through a MsgBox, not frmError, so the box is
                   ' answered with Yes.
                   WhenBoxShown(Sub(box) ClickBoxButton(box, "Yes"))
                   f.btnDelete.PerformClick()
                   ' After the delete the form resets to a new record, shown as "NEW".
                   afterDelete = f.t_staffID.Text
                   UI.WhenShown(Of frmError)(Sub(e)
                                                 message = e.lblError.Text
                                                 e.btnOK.PerformClick()
                                             End Sub)
                   ' On that blank new record, saving must fail because the name is empty.
                   f.btnSave.PerformClick()
                   f.Close()
               End Sub)
        Assert.Equal(id & "|Quinn Leaving|9753", found)
        Assert.Equal("NEW", afterDelete)
        Assert.Equal(0, CInt(Scalar("select t_show from staff where t_staffID = " & id)))
        ' After the soft delete, login with the old PIN returns a staff ID of 0.
        Assert.Equal(0, New staffDAOImpl().staffLogin(9753).t_staffIDProperty)
        Assert.Equal("Please enter at least the Person's name.", message)
    End Sub

#End Region

#Region "Options and invoice layout"

    <Fact>
    Public Sub Options_RemindersCashDrawerAndSync_SavedAndShownAgain()
        ' The registry values are saved here and put back in Finally, together with the options
        ' table, so later runs start from the same state.
        Dim oldDrawer = PosKey().GetValue("cashDrawer")
        Dim oldSync = PosKey().GetValue("iSync")
        Dim reopened As String = ""
        Dim passKept As Integer
        Try
            UI.Run(Sub()
                       Dim passwords As New DAO.renroViaForCarWash.renroViaDAOImpl
                       ' A known password is stored first, so checkPassword after OK shows whether
                       ' saving the options kept it.
                       passwords.updatePassword("Front Desk 7")
                       Dim f As New frmOptions
                       f.Show()
                       ' chk2_2 stores stockReminder as 0, and reopening shows chk2_1 unchecked.
                       ' chk3_1 stores outOfStockReminder as 1.
                       f.chk2_2.Checked = True
                       f.chk3_1.Checked = True
                       f.t_cashDrawer.Text = "Front Drawer"
                       ' Index 1 is written to the registry as "1" and shown again as "No".
                       f.cboSync.SelectedIndex = 1
                       f.btnOK.PerformClick()
                       passKept = passwords.checkPassword("Front Desk 7")
                       Dim again As New frmOptions
                       again.Show()
                       reopened = again.chk2_1.Checked & "|" & again.chk3_1.Checked & "|" & again.t_cashDrawer.Text & "|" & again.cboSync.Text
                       again.Close()
                   End Sub)
            Assert.Equal(0, CInt(Scalar("select stockReminder from options")))
            Assert.Equal(1, CInt(Scalar("select outOfStockReminder from options")))
            ' The form also refreshes the options cached in Common.Constants, not just the table.
            Assert.Equal(0, Common.Constants.optionsDTO.stockReminderProperty)
            Assert.Equal("Front Drawer", PosKey().GetValue("cashDrawer"))
            Assert.Equal("1", PosKey().GetValue("iSync"))
            Assert.Equal("False|True|Front Drawer|No", reopened)
            ' Saving the options keeps the stored password.
            Assert.Equal(1, passKept)
        Finally
            If oldDrawer IsNot Nothing Then PosKey().SetValue("cashDrawer", oldDrawer)
            If oldSync IsNot Nothing Then PosKey().SetValue("iSync", oldSync)
            Scalar("update options set stockReminder = 1, outOfStockReminder = 1")
        End Try
    End Sub

    <Fact>
    Public Sub InvoiceLayout_SavedForThePrintouts()
        ' OK writes the four header fields to the renroVia table and refreshes the cached
        ' invoiceDTO checked last.
        UI.Run(Sub()
                   Dim f As New frmInvoice
                   f.Show()
                   f.t_businessName.Text = "Bubbles Car Wash"
                   f.t_abn.Text = "12 345 678 901"
                   f.t_address.Text = "1 Foam St"
                   f.t_phone.Text = "02 9999 0000"
                   f.btnOK.PerformClick()
               End Sub)
        Assert.Equal("Bubbles Car Wash", Scalar("select t_businessName from renroVia"))
        Assert.Equal("12 345 678 901", Scalar("select t_abn from renroVia"))
        Assert.Equal("1 Foam St", Scalar("select t_address from renroVia"))
        Assert.Equal("02 9999 0000", Scalar("select t_phone from renroVia"))
        Assert.Equal("Bubbles Car Wash", Common.Constants.invoiceDTO.t_businessNameProperty)
    End Sub

#End Region

#Region "Homepage setup"

    <Fact>
    Public Sub Homepage_CategoryAndButtonSetUp_ShowOnTheSaleScreen()
        Dim id = MakeProduct("Homepage Wax", "Back Office Home")
        ' Quick buttons keep one column set per category (productID_4, description_4, color_4) and
        ' one row per button, so button 2 under category 4 is row 2's productID_4. Clearing it
        ' first makes the test repeatable.
        Scalar("update quickProducts set productID_" & HomeCategory & " = 0, description_" & HomeCategory & " = '' where ID = 2")
        Dim setupButton, reopened, saleCategory, saleButton As String
        ' The button colours are compared with ToArgb because Color equality also compares whether
        ' a colour is named, so FromArgb and a named colour with the same channels are not equal.
        Dim red = Color.FromArgb(243, 73, 74)
        Dim setupRed, saleRed As Boolean
        Dim added As String = ""
        UI.Run(Sub()
                   Dim q As New frmQuickSetup
                   q.Show()
                   ' DoEvents lets the setup form finish loading its buttons before any are
                   ' pressed.
                   Application.DoEvents()
                   UI.WhenShown(Of frmUpdateCategory)(Sub(c)
                                                          c.t_category.Text = "Detailing"
                                                          ' chk3_1 shows the category; the next test uses
                                                          ' chk3_2 to hide it.
                                                          c.chk3_1.Checked = True
                                                          c.btnOK.PerformClick()
                                                      End Sub)
                   Press(q.btn_cat_4)
                   UI.WhenShown(Of frmUpdateProduct)(Sub(p)
                                                         p.t_category.SelectedItem = "Back Office Home"
                                                         p.t_product.SelectedItem = "Homepage Wax"
                                                         p.t_description.Text = "Wax It"
                                                         p.chkRed.Checked = True
                                                         p.btnOK.PerformClick()
                                                     End Sub)
                   Press(q.btn_pro_2)
                   setupButton = q.btn_pro_2.Text
                   setupRed = q.btn_pro_2.BackColor.ToArgb() = red.ToArgb()
                   ' Opening the same button again must show the saved product and text; Cancel
                   ' leaves them unchanged.
                   UI.WhenShown(Of frmUpdateProduct)(Sub(p)
                                                         reopened = p.t_category.Text & "|" & p.t_product.Text & "|" & p.t_description.Text & "|" & p.chkRed.Checked
                                                         p.btnCancel.PerformClick()
                                                     End Sub)
                   Press(q.btn_pro_2)
                   q.Close()

                   ' The sale screen reads the same tables, so the category name, button text and
                   ' colour must match the setup.
                   Dim main = ShowMain()
                   Press(main.btn_cat_4)
                   saleCategory = main.btn_cat_4.Text
                   saleButton = main.btn_pro_2.Text
                   saleRed = main.btn_pro_2.BackColor.ToArgb() = red.ToArgb()
                   Press(main.btn_pro_2)
                   ' Every cell of every cart row is joined with "|", so Contains finds the
                   ' product name in any column.
                   added = String.Join("|", main.dgCart.Rows.Cast(Of DataGridViewRow)().SelectMany(Function(r) r.Cells.Cast(Of DataGridViewCell)()).Select(Function(c) CStr(c.FormattedValue)))
                   ' Disposing the default instance means a later ShowMain builds a fresh one.
                   main.Dispose()
               End Sub)
        Assert.Equal("Detailing", Scalar("select category from quickCategories where ID = " & HomeCategory))
        Assert.Equal(id, CInt(Scalar("select productID_" & HomeCategory & " from quickProducts where ID = 2")))
        Assert.Equal("Wax It", Scalar("select description_" & HomeCategory & " from quickProducts where ID = 2"))
        Assert.Equal("red", Scalar("select color_" & HomeCategory & " from quickProducts where ID = 2"))
        Assert.Equal("Wax It", setupButton)
        Assert.True(setupRed)
        Assert.Equal("Back Office Home|Homepage Wax|Wax It|True", reopened)
        Assert.Equal("Detailing", saleCategory)
        Assert.Equal("Wax It", saleButton)
        Assert.True(saleRed)
        Assert.Contains("Homepage Wax", added)
    End Sub

    <Fact>
    Public Sub Homepage_HiddenCategoryAndClearedButton_AndProductIsRequired()
        Dim message As String = ""
        Dim categoryShown As Boolean = True
        Dim setupButton As String = Nothing
        UI.Run(Sub()
                   Dim q As New frmQuickSetup
                   q.Show()
                   Application.DoEvents()
                   UI.WhenShown(Of frmUpdateCategory)(Sub(c)
                                                          c.t_category.Text = "Hidden Things"
                                                          ' chk3_2 hides the category: t_show becomes 0 and
                                                          ' the sale screen's category button is hidden.
                                                          c.chk3_2.Checked = True
                                                          c.btnOK.PerformClick()
                                                      End Sub)
                   Press(q.btn_cat_4)
                   UI.WhenShown(Of frmUpdateProduct)(Sub(p)
                                                         ' With no category chosen, OK must raise the
                                                         ' required-field error.
                                                         p.t_category.SelectedIndex = -1
                                                         ' Registered inside the product handler, before its
                                                         ' OK, so it answers the error that OK raises; it
                                                         ' then clears the button through btnClear.
                                                         UI.WhenShown(Of frmError)(Sub(e)
                                                                                       message = e.lblError.Text
                                                                                       e.btnOK.PerformClick()
                                                                                       p.btnClear.PerformClick()
                                                                                   End Sub)
                                                         p.btnOK.PerformClick()
                                                     End Sub)
                   Press(q.btn_pro_3)
                   setupButton = q.btn_pro_3.Text
                   q.Close()
                   Dim main = ShowMain()
                   categoryShown = main.btn_cat_4.Visible
                   main.Dispose()
               End Sub)
        Assert.Equal("Please select a Product and enter the Button Text!", message)
        Assert.Equal(0, CInt(Scalar("select t_show from quickCategories where ID = " & HomeCategory)))
        Assert.False(categoryShown)
        ' Clear sets row 3's product to 0 and its text to empty, so the button shows no caption.
        Assert.Equal(0, CInt(Scalar("select productID_" & HomeCategory & " from quickProducts where ID = 3")))
        Assert.Equal("", Scalar("select description_" & HomeCategory & " from quickProducts where ID = 3"))
        Assert.Equal("", setupButton)
    End Sub

#End Region

#Region "Tools menu, and the menu items wired here"

    <Fact>
    Public Sub ToolsMenuAndF12_ShowTheTrialNotice()
        Dim notices As New List(Of String)
        UI.Run(Sub()
                   Dim main = ShowMain()
                   ' Each notice records its text and whether Cancel is visible, then closes with
                   ' OK.
                   Dim answer = Sub(n As frmNotification)
                                    notices.Add(n.lblError.Text & "|" & n.btnCancel.Visible)
                                    n.btnOK.PerformClick()
                                End Sub
                   For Each item In {main.CreateBarcodesToolStripMenuItem, main.UpdatePOSToolStripMenuItem, main.BackupDatabaseToolStripMenuItem}
                       ' A handler is registered before each click, one for each expected notice.
                       UI.WhenShown(Of frmNotification)(answer)
                       item.PerformClick()
                   Next
                   UI.WhenShown(Of frmNotification)(answer)
                   ' F12 is sent by calling the protected OnKeyDown on the form through
                   ' reflection, as a key press would.
                   GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(main, {New KeyEventArgs(Keys.F12)})
                   main.Dispose()
               End Sub)
        ' Four notices: three menu items and F12.
        Assert.Equal(4, notices.Count)
        Assert.All(notices, Sub(n) Assert.Equal("Option not available to Trial Users.|False", n))
    End Sub

    <Fact>
    Public Sub Menus_AddCustomerEditCustomerAndPosOptions_OpenTheirForms()
        Dim opened As New List(Of String)
        UI.Run(Sub()
                   Dim main = ShowMain()
                   ' Add Customer opens a blank customer form, which shows "NEW" as its ID.
                   UI.WhenShown(Of frmMaintainCustomers)(Sub(f)
                                                             opened.Add(f.t_customerID.Text)
                                                             f.btnCancel.PerformClick()
                                                         End Sub)
                   main.AddCustomerToolStripMenuItem.PerformClick()
                   ' Edit Customer opens the search dialog, recognised here by its title.
                   UI.WhenShown(Of frmSearch)(Sub(f)
                                                  opened.Add(f.Text)
                                                  f.btnCancel.PerformClick()
                                              End Sub)
                   main.EditCustomerToolStripMenuItem.PerformClick()
                   ' POS Options opens frmOptions, recognised by its type name; each form is
                   ' cancelled so nothing is saved.
                   UI.WhenShown(Of frmOptions)(Sub(f)
                                                   opened.Add(f.GetType().Name)
                                                   f.btnCancel.PerformClick()
                                               End Sub)
                   main.POSOptionsToolStripMenuItem.PerformClick()
                   main.Dispose()
               End Sub)
        Assert.Equal({"NEW", "Search Customers", "frmOptions"}, opened)
    End Sub

#End Region

End Class
