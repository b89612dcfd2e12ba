Imports System.Reflection
Imports Microsoft.Win32
Imports calvaDex.DAO.Staff
Imports calvaDex.DTO.Staff

''' <summary>
''' First run, login by PIN and card, rights and logout, trial and activation, the
''' createDatabase class; plus the rules of addNewDBFields (dbFieldsDAOImpl).
''' </summary>
<Collection("db")>
Public Class LoginTests
    Private ReadOnly fixture As DatabaseFixture
    Private Const RegistryPath As String = "Software\POS C."

    ''' <summary>
    ''' xUnit passes in the one DatabaseFixture shared by every class in the "db" collection. Test
    ''' parallelization is disabled for the assembly, so these tests and the other collection
    ''' members use the server and database one at a time, in turn.
    ''' </summary>
    Public Sub New(fixture As DatabaseFixture)
        Me.fixture = fixture
    End Sub

#Region "Helpers"

    ''' <summary>
    ''' Reads the first value of the query as an Integer. Queries go to the program's database
    ''' unless another database is named. For example, the createDatabase test passes "renroVia" to
    ''' count rows there.
    ''' </summary>
    Private Shared Function Count(sql As String, Optional database As String = "RenveLixCarWash") As Integer
        Return CInt(Scalar(sql, database))
    End Function

    ''' <summary>
    ''' Opens the key read-only and gives Nothing when the key is absent. An assertion on a missing
    ''' key then fails on the value instead of throwing inside the helper.
    ''' </summary>
    Private Shared Function RegistryValue(name As String) As Object
        Using key = Registry.LocalMachine.OpenSubKey(RegistryPath, False)
            Return If(key Is Nothing, Nothing, key.GetValue(name))
        End Using
    End Function

    ''' <summary>Closes the plain MsgBox reminders (printer settings) the code shows on its way.</summary>
    Private Shared Sub CloseMessageBoxes()
        ' A Windows.Forms timer ticks on the thread that runs the message loop. It keeps ticking
        ' while code waits on a modal box and can close that box from its Tick handler.
        Dim timer As New Windows.Forms.Timer With {.Interval = 100}
        AddHandler timer.Tick, Sub()
                                   ' Copies OpenForms into a list before the loop, because closing
                                   ' a form removes it from the collection being walked.
                                   For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                       ' Matches on the type name only. Program forms such as
                                       ' frmError are left open for the WhenShown handlers in the
                                       ' tests to read and answer.
                                       If f.GetType().Name = "MessageBoxForm" AndAlso f.Visible Then f.Close()
                                   Next
                               End Sub
        timer.Start()
    End Sub

    ''' <summary>Types text as the keyboard or a card reader does: KeyDown, then KeyPress.</summary>
    Private Shared Sub TypeKeys(form As Form, text As String)
        ' OnKeyDown and OnKeyPress are protected, so they are called by reflection. This raises
        ' the form's KeyDown and KeyPress handlers directly, without focus or real input.
        Dim onKeyDown = GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance)
        Dim onKeyPress = GetType(Control).GetMethod("OnKeyPress", BindingFlags.NonPublic Or BindingFlags.Instance)
        For Each ch As Char In text
            Dim key As Keys
            Select Case ch
                ' Keys.D0 through Keys.D9 are consecutive values, so '7' gives Keys.D0 + 7, which
                ' is Keys.D7.
                Case "0"c To "9"c : key = Keys.D0 + (AscW(ch) - AscW("0"c))
                Case ";"c : key = Keys.OemSemicolon
                ' The '?' that ends a card read arrives as Shift with the OemQuestion key.
                Case "?"c : key = Keys.OemQuestion Or Keys.Shift
                ' Characters not listed here leave key at its default, Keys.None, but their
                ' KeyPress still carries the character.
                Case ChrW(13) : key = Keys.Enter
                Case ChrW(27) : key = Keys.Escape
            End Select
            ' Each character raises KeyDown before KeyPress, the same order a keyboard or card
            ' reader produces. The card test depends on that order.
            onKeyDown.Invoke(form, {New KeyEventArgs(key)})
            onKeyPress.Invoke(form, {New KeyPressEventArgs(ch)})
        Next
    End Sub

    ''' <summary>Adds a staff member with this PIN unless one can already log in with it.</summary>
    Private Shared Sub EnsureStaff(name As String, pin As Integer, admin As Integer)
        Dim dao As New staffDAOImpl
        ' A staffLogin result with staff ID 0 is taken as no match. Several tests add the same
        ' PIN, and the database keeps its rows between tests unless a test restarts the server
        ' fresh. Checking first means the staff member is added only once, whatever order the
        ' tests run in.
        If dao.staffLogin(pin).t_staffIDProperty = 0 Then
            ' t_adminProperty of 1 marks an admin. The tests expect Common.Constants.isAdmin to
            ' equal it after login.
            dao.addStaff(New staffDTO With {.t_nameProperty = name, .t_positionProperty = "Washer", .t_adminProperty = admin, .t_defaultProperty = 0, .T_passProperty = pin})
        End If
    End Sub

    ''' <summary>
    ''' Logs in on a shown numpad through login, answers frmMain with inMain and returns what
    ''' frmMain's welcome label said ("" when frmMain never opened).
    ''' </summary>
    Private Shared Function LoginAndLeave(numpad As frmNumpad, login As Action, inMain As Action(Of frmMain)) As String
        ' Stays "" when login never opens frmMain. Callers compare the result with "" to tell a
        ' failed login from a successful one.
        Dim welcome As String = ""
        Dim main As frmMain = Nothing
        ' The handler is registered before login runs, so it is already in place when the login
        ' opens frmMain. inMain must close frmMain or log out of it, as every caller does.
        UI.WhenShown(Of frmMain)(Sub(m)
                                     main = m
                                     welcome = m.lblLoginName.Text
                                     inMain(m)
                                 End Sub)
        login()
        ' Disposed here, as the other tests do, so that Mono's finalizer doesn't meet it at exit.
        If main IsNot Nothing Then main.Dispose()
        Return welcome
    End Function

    ''' <summary>A shown numpad on this thread, as the program starts it (registry key in place).</summary>
    Private Shared Function ShowNumpad() As frmNumpad
        ' The tests read numpad.Visible after logging out of frmMain. That check needs the numpad
        ' to be the default instance, the same one the program returns to.
        Dim numpad = DefaultForm(Of frmNumpad)()
        ' When nothing has created the key yet, the numpad's own registry check creates it, as a
        ' normal start would.
        If Registry.LocalMachine.OpenSubKey(RegistryPath) Is Nothing Then numpad.checkIfRegistryExists()
        ' The timer starts before Show, because showing the numpad can raise printer reminders.
        CloseMessageBoxes()
        numpad.Show()
        Return numpad
    End Function

#End Region

    <Fact>
    Public Sub FirstRun_CreatesDatabase_RunsWizard_ThenWizardStaffLogsIn()
        ' Restarting with fresh:=True empties the data folder, so the program's database does not
        ' exist and Show takes the first-run path.
        fixture.StartServer(fresh:=True)
        ' The False argument makes the delete succeed quietly when the key is already gone.
        Registry.LocalMachine.DeleteSubKeyTree(RegistryPath, False)
        Dim splashShown As Boolean = False
        Dim nameRefused As String = ""
        Dim welcome As String = ""
        Dim wrongPinShown As Boolean = False
        UI.Run(Sub()
                   CloseMessageBoxes()
                   ' The splash form is expected to appear while the database and tables are being
                   ' created.
                   UI.WhenShown(Of CreatingTables)(Sub(f) splashShown = True)
                   UI.WhenShown(Of frmStartup)(Sub(w)
                                                   w.t_businessName.Text = "Shiny Cars"
                                                   w.btnNext.PerformClick()
                                                   w.btnNext.PerformClick()
                                                   ' A name of spaces only must be refused. The
                                                   ' frmError handler is registered before the click
                                                   ' that raises it.
                                                   w.t_name.Text = "   "
                                                   UI.WhenShown(Of frmError)(Sub(e)
                                                                                 nameRefused = e.lblError.Text
                                                                                 e.btnOK.PerformClick()
                                                                             End Sub)
                                                   w.btnNext.PerformClick()
                                                   w.t_name.Text = "Alex"
                                                   ' With a real name accepted, the two remaining Next
                                                   ' clicks finish the wizard.
                                                   w.btnNext.PerformClick()
                                                   w.btnNext.PerformClick()
                                               End Sub)
                   Dim numpad = DefaultForm(Of frmNumpad)()
                   numpad.Show()
                   ' The wizard told Alex the login ID is 0.
                   welcome = LoginAndLeave(numpad, Sub()
                                                       numpad.btn_0.PerformClick()
                                                       numpad.btnLogin.PerformClick()
                                                   End Sub, Sub(m) m.Close())
                   ' 7 is not the new staff member's login, so the wrong-password label should
                   ' show.
                   numpad.btn_7.PerformClick()
                   numpad.btnLogin.PerformClick()
                   wrongPinShown = numpad.lblWrongPass.Visible
                   numpad.Close()
               End Sub)

        Assert.True(splashShown)
        Assert.Equal("Please enter a Staff Name.", nameRefused)
        Assert.Equal("Welcome, Alex.", welcome)
        Assert.True(wrongPinShown)
        ' The wizard stores each step flag as the string "1".
        For Each stepName In {"isStep1", "isStep2", "isStep3", "isStep4"}
            Assert.Equal("1", RegistryValue(stepName))
        Next
        ' This exe_path value is what a start inside the trial leaves. The expiry test expects it
        ' to change.
        Assert.Equal("wilplda.dll", RegistryValue("exe_path"))
        Assert.Equal("Shiny Cars", Scalar("select t_businessName from renroVia"))
        ' The fresh database holds only the staff member the wizard created.
        Assert.Equal(1, Count("select count(*) from staff"))
        Assert.Equal("00-Services", Scalar("select category from quickCategories where ID = 1 and t_show = 1"))
        Assert.Equal("Full Detail", Scalar("select description_1 from quickProducts where ID = 1 and t_show_1 = 1"))
        ' An empty errors table means no step of the first run logged an error.
        Assert.Equal(0, Count("select count(*) from errors"))
    End Sub

    <Fact>
    Public Sub PinByNumpadButtons_AdminGetsBackOffice_LogoutMenuReturnsToNumpad()
        EnsureStaff("Boss", 4321, 1)
        Dim welcome As String = ""
        Dim backOffice As Boolean = False
        Dim numpadBack As Boolean = False
        UI.Run(Sub()
                   Dim numpad = ShowNumpad()
                   welcome = LoginAndLeave(numpad, Sub()
                                                       numpad.btn_4.PerformClick()
                                                       numpad.btn_3.PerformClick()
                                                       numpad.btn_2.PerformClick()
                                                       numpad.btn_1.PerformClick()
                                                       numpad.btnLogin.PerformClick()
                                                   End Sub,
                                           Sub(m)
                                               ' Uses And rather than AndAlso, so every control is
                                               ' read. All three must be enabled for an admin.
                                               backOffice = m.AddProductsToolStripMenuItem.Enabled And m.SalesReportToolStripMenuItem.Enabled And m.btnAddDiscount.Enabled
                                               ' Clicking FILE logs out. The test then expects the
                                               ' numpad visible again.
                                               m.FILEToolStripMenuItem.PerformClick()
                                           End Sub)
                   numpadBack = numpad.Visible
                   numpad.Close()
               End Sub)
        Assert.Equal("Welcome, Boss.", welcome)
        Assert.True(backOffice)
        Assert.True(numpadBack)
        ' isAdmin is shared state. It keeps the last login's value after logout.
        Assert.Equal(1, Common.Constants.isAdmin)
    End Sub

    <Fact>
    Public Sub PinByKeys_StaffHasNoBackOffice_EscReturnsToNumpad()
        EnsureStaff("Sam", 2468, 0)
        Dim welcome As String = ""
        ' Starts True, so frmMain must open and find every back-office control disabled for the
        ' assertion to pass.
        Dim backOffice As Boolean = True
        Dim numpadBack As Boolean = False
        UI.Run(Sub()
                   Dim numpad = ShowNumpad()
                   welcome = LoginAndLeave(numpad, Sub() TypeKeys(numpad, "2468" & vbCr),
                                           Sub(m)
                                               backOffice = m.AddProductsToolStripMenuItem.Enabled Or m.EditStaffToolStripMenuItem.Enabled Or m.SalesReportToolStripMenuItem.Enabled Or m.SetupHomepageToolStripMenuItem.Enabled Or m.btnAddDiscount.Enabled
                                               ' Escape typed on frmMain logs out, just as the FILE
                                               ' menu does.
                                               TypeKeys(m, ChrW(27))
                                           End Sub)
                   numpadBack = numpad.Visible
                   numpad.Close()
               End Sub)
        Assert.Equal("Welcome, Sam.", welcome)
        Assert.False(backOffice)
        Assert.True(numpadBack)
        Assert.Equal(0, Common.Constants.isAdmin)
    End Sub

    <Fact>
    Public Sub WrongPin_ShowsIncorrectPassword_UntilNextDigit()
        Dim mainOpened As Boolean = False
        Dim shownAfterLogin As Boolean = False
        Dim shownAfterDigit As Boolean = True
        Dim tooLongOpened As Boolean = True
        Dim message As String = ""
        UI.Run(Sub()
                   Dim numpad = ShowNumpad()
                   ' No staff member is added with PIN 97531, so frmMain should not open.
                   mainOpened = LoginAndLeave(numpad, Sub() TypeKeys(numpad, "97531" & vbCr), Sub(m) m.Close()) <> ""
                   shownAfterLogin = numpad.lblWrongPass.Visible
                   message = numpad.lblWrongPass.Text
                   ' Any digit pressed after a wrong PIN hides the label again.
                   numpad.btn_1.PerformClick()
                   shownAfterDigit = numpad.lblWrongPass.Visible
                   ' More digits than a PIN can hold are turned away without an error.
                   tooLongOpened = LoginAndLeave(numpad, Sub() TypeKeys(numpad, "98765432101" & vbCr), Sub(m) m.Close()) <> ""
                   numpad.Close()
               End Sub)
        Assert.False(mainOpened)
        Assert.True(shownAfterLogin)
        Assert.Equal("Incorrect Password.", message)
        Assert.False(shownAfterDigit)
        Assert.False(tooLongOpened)
    End Sub

    ''' <summary>
    ''' A card reader types ';', the card number, '?' and Enter. The digit keys' KeyDown used to
    ''' end the card read on its first digit, so the login got the number without it.
    ''' </summary>
    <Fact>
    Public Sub CardSwipe_LogsInWithTheWholeCardNumber()
        ' The card number equals the PIN 2468. A login succeeds only if all four digits between
        ' ';' and '?' reach it.
        EnsureStaff("Sam", 2468, 0)
        Dim welcome As String = ""
        UI.Run(Sub()
                   Dim numpad = ShowNumpad()
                   welcome = LoginAndLeave(numpad, Sub() TypeKeys(numpad, ";2468?" & vbCr), Sub(m) m.Close())
                   numpad.Close()
               End Sub)
        Assert.Equal("Welcome, Sam.", welcome)
    End Sub

    ''' <summary>
    ''' Every start runs the 14-day check, not only the first: within the trial the numpad shows the
    ''' trial panel; past it, the expiry message and frmActivate, which refuses a made-up key, and
    ''' even an admin login leaves payments and reports locked.
    ''' </summary>
    <Fact>
    Public Sub EachStart_TrialPanel_ThenExpiry_ActivateWithoutKeyStaysLocked()
        EnsureStaff("Boss", 4321, 1)
        Dim trialPanel As Boolean = False
        Dim importantShown As Boolean = False
        Dim expiredMessage As String = ""
        Dim offeredNumber As String = ""
        Dim refused As String = ""
        Dim unlocked As String = "frmMain never opened"
        Try
            ' CreateSubKey opens the key for writing, creating it if needed. SetValue stores the
            ' Date as a string.
            Using key = Registry.LocalMachine.CreateSubKey(RegistryPath)
                key.SetValue("exe_path", "wilplda.dll")
                ' Three days back is inside the 14-day trial.
                key.SetValue("local_date", Now.AddDays(-3))
            End Using
            UI.Run(Sub()
                       Dim numpad = ShowNumpad()
                       trialPanel = numpad.pnlImportant.Visible
                       UI.WhenShown(Of frmImportant)(Sub(f)
                                                         importantShown = True
                                                         f.btnOK.PerformClick()
                                                     End Sub)
                       ' frmImportant is answered by the handler above, so showImportant returns.
                       numpad.showImportant()
                       numpad.Close()
                   End Sub)

            Using key = Registry.LocalMachine.OpenSubKey(RegistryPath, True)
                ' Fifteen days back is past the 14-day trial, so the next start must show the
                ' expiry message.
                key.SetValue("local_date", Now.AddDays(-15))
            End Using
            UI.Run(Sub()
                       ' The handlers are registered before ShowNumpad, because the expiry check
                       ' runs while the numpad starts. Each nested handler is registered before
                       ' the click that opens its form: expiry error, then frmActivate, then the
                       ' refusal.
                       UI.WhenShown(Of frmError)(Sub(e)
                                                     expiredMessage = e.lblError.Text
                                                     e.btnOK.PerformClick()
                                                     UI.WhenShown(Of frmActivate)(Sub(a)
                                                                                      offeredNumber = a.lblKey.Text
                                                                                      a.t_key.Text = "123456"
                                                                                      UI.WhenShown(Of frmError)(Sub(e2)
                                                                                                                    refused = e2.lblError.Text
                                                                                                                    e2.btnOK.PerformClick()
                                                                                                                End Sub)
                                                                                      a.btnActivate.PerformClick()
                                                                                      a.btnCancel.PerformClick()
                                                                                  End Sub)
                                                 End Sub)
                       Dim numpad = ShowNumpad()
                       LoginAndLeave(numpad, Sub() TypeKeys(numpad, "4321" & vbCr),
                                     Sub(m)
                                         ' Collects the names of the payment and report controls
                                         ' that are still enabled. A locked program gives "".
                                         unlocked = String.Join(",", From c In New Object() {m.btnCash, m.btnEftpos, m.btnAccount, m.SalesReportToolStripMenuItem, m.StockReportToolStripMenuItem, m.TillReportToolStripMenuItem}
                                                                     Where c.Enabled Select c.Name)
                                         m.Close()
                                     End Sub)
                       numpad.Close()
                   End Sub)
            Assert.True(trialPanel)
            Assert.True(importantShown)
            Assert.StartsWith("Your software has expired", expiredMessage)
            ' The number frmActivate offers is only compared as the text "0".
            Assert.Equal("0", offeredNumber)
            Assert.StartsWith("This activation key is not valid.", refused)
            Assert.Equal("", unlocked)
            ' The expired start sets isExpired and moves exe_path to a second value.
            Assert.Equal(1, Common.Constants.isExpired)
            Assert.Equal("wilpldc.dll", RegistryValue("exe_path"))
        Finally
            ' isExpired and the registry outlive this test. They are reset to a start inside the
            ' trial so later tests log in normally, even when an assertion above fails.
            Common.Constants.isExpired = 0
            Using key = Registry.LocalMachine.OpenSubKey(RegistryPath, True)
                key.SetValue("exe_path", "wilplda.dll")
                key.SetValue("local_date", Now)
            End Using
        End Try
    End Sub

    <Fact>
    Public Sub CreateDatabaseClass_BuildsRenroViaBesideTheProgramsDatabase()
        Dim results As New List(Of Integer)
        Dim productsBefore = Count("select count(*) from products")
        UI.Run(Sub()
                   CloseMessageBoxes()
                   Dim db As New createDatabase
                   ' Each call's return value is recorded in order. The same createDatabase call
                   ' gives 0 the first time and 1 the second, once renroVia exists.
                   results.Add(db.doTablesExist())
                   results.Add(db.createDatabase())
                   results.Add(db.createTables())
                   results.Add(db.insertDefaultValues(1))
                   results.Add(db.createDatabase())
               End Sub)
        Assert.Equal({0, 0, 0, 0, 1}, results.ToArray())
        ' renroVia gets 16 seeded products, and its Account Customer has ID 1001.
        Assert.Equal(16, Count("select count(*) from products", "renroVia"))
        Assert.Equal(1001, Count("select t_customerID from customers where t_company = 'Account Customer'", "renroVia"))
        ' The seed rows stay out of the program's own database.
        Assert.Equal(productsBefore, Count("select count(*) from products"))
        Assert.Equal(0, Count("select count(*) from keys"))
    End Sub

    ''' <summary>
    ''' An older database: the Cash Sale customer is gone and none of the newer parts exist.
    ''' addNewDBFields rebuilds customers with Cash Sale 1000 and Account Customer 1001 and adds the
    ''' rest; a second run changes nothing.
    ''' </summary>
    <Fact>
    Public Sub AddNewDBFields_RebuildsCustomersWithoutCashSale_AndAddsTheNewerSchemaOnce()
        ' Starts from an empty data folder. The database is then built the way the fixture builds
        ' it.
        fixture.StartServer(fresh:=True)
        UI.Run(Sub()
                   Dim numpad As New frmNumpad
                   numpad.CreateDatabase("RenveLixCarWash")
                   numpad.createTables()
                   numpad.insertDefaultValues()
                   ' Removing Cash Sale gives the older database state that addNewDBFields must
                   ' repair.
                   Scalar("delete from customers where t_company = 'Cash Sale'")
                   numpad.addNewDBFields()
                   ' The second call must change nothing. The counts below would grow if rows or
                   ' customers were added twice.
                   numpad.addNewDBFields()
               End Sub)
        Assert.Equal("Cash Sale", Scalar("select t_company from customers where t_customerID = 1000"))
        Assert.Equal("Account Customer", Scalar("select t_company from customers where t_customerID = 1001"))
        ' After the rebuild only Cash Sale (1000) and Account Customer (1001) remain.
        Assert.Equal(2, Count("select count(*) from customers"))
        ' Every rebuilt customer has both loyalty fields set and t_rego null.
        Assert.Equal(0, Count("select count(*) from customers where t_loyaltyID is null or t_loyaltyDiscount is null or t_rego is not null"))
        Assert.Equal(24, Count("select count(*) from quickCategories"))
        Assert.Equal(140, Count("select count(*) from quickProducts"))
        ' Each newer table must exist and be empty. A missing table would make the count query
        ' fail.
        For Each table In {"orderItemsTemp", "orderItemsTempP", "customProducts", "awayLogs", "orderItemsDisplay"}
            Assert.Equal(0, Count("select count(*) from " & table))
        Next
        ' The new payment and order columns must exist and hold only nulls.
        Assert.Equal(0, Count("select count(*) from payments where paidBy is not null or cashDrawer is not null"))
        Assert.Equal(0, Count("select count(*) from orders where numberOfPeople is not null or t_rego is not null"))
        Assert.Equal(0, Count("select count(*) from errors"))
    End Sub
End Class
