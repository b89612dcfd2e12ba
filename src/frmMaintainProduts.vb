' Edits one product record at a time in a Windows Forms screen, loading and saving through
' ProductDAOImpl and productDTO. The shared ProductID sets the mode: 0 means a blank new product,
' and any other value is the record on screen. Load, search, navigation and save all read or
' change it, and closing the form sets it back to 0. For both cost and selling, TextChanged
' handlers guarded by focus keep an exclusive price, a tax rate and an inclusive price in step. A
' key buffer captures barcode scans that start with "~" and end with Enter, and many buttons
' finish an open scan before they act. The form can also generate a barcode, attach a picture,
' adjust stock and insert products in bulk from an Excel worksheet.
Imports System.Data
Imports System.Data.SqlClient
Imports calvaDex.Common
Imports calvaDex.DAO.renroViaForCarWash
Imports calvaDex.DAO.Product
Imports calvaDex.DTO.Product
Imports System.Data.OleDb
Imports System.Windows.Forms

Public Class frmMaintainProduts
    ''' <summary>
    ''' Shared, so its value outlives one opening of the form and can be set by other code before
    ''' the form is shown. Load reads it to choose between freshLoad and fetching that record.
    ''' populateFields and nextPrevious overwrite it with the record they display. saveProduct
    ''' treats 0 as insert and anything else as update, and FormClosing resets it to 0.
    ''' </summary>
    Public Shared _
        ProductID _
        As Integer
    ''' <summary>
    ''' Supplies the key filters used by the stock, notify, tax-rate and price boxes.
    ''' </summary>
    Dim _
        mainFunctions _
        As New _
        Common.mainFunctions
    ''' <summary>
    ''' Used by Load, populateFields, freshLoad, saveProduct, delete and barcode generation.
    ''' btnSearch_Click, nextPrevious and populateFromExcel build their own ProductDAOImpl instances
    ''' instead.
    ''' </summary>
    Private _
        productDAO _
        As New _
        DAO.Product.ProductDAOImpl
    ''' <summary>
    ''' Path of the picture attached to the shown product, with "" meaning none. It is shared and
    ''' read again after frmChangePicture closes, so the path it holds when that dialog returns is
    ''' what resizePicture displays and what saveProduct stores.
    ''' </summary>
    Public Shared _
        picture _
        As _
        String = _
        ""


    ''' <summary>
    ''' Holds the characters typed between a "~" and the closing Enter while a scan is being
    ''' captured. enterKeyPressed copies it into t_barcode.
    ''' </summary>
    Private _
        barcodeData _
        As String
    ''' <summary>
    ''' Set to 1 while a scan is being captured, and back to 0 when Enter arrives or enterKeyPressed
    ''' runs. Most button handlers test it before doing anything else.
    ''' </summary>
    Private _
        barcodeFlag _
        = 0

    ''' <summary>
    ''' Handles keys pressed on the form in three steps, in order: Escape closes the form, "~" and
    ''' Enter open and close barcode capture, and while capture is open each key is swallowed into
    ''' barcodeData. Example with the keys "~", "4", "2", Enter: "~" clears the buffer and sets the
    ''' flag but is not stored. "4" and "2" make the buffer "42". Enter clears the flag before the
    ''' append step, so it is not stored, and enterKeyPressed puts "42" in t_barcode.
    ''' </summary>
    Public Sub me_KeyPress(sender As _
                           Object, _
                           e _
                           As Windows.Forms.KeyPressEventArgs) _
        Handles Me.KeyPress

        If e.KeyChar = _
           Chr(Windows.Forms.Keys.Escape) _
           Then
            e.Handled = True
            Me.Close()
        End If
        ' Exceptions raised inside the capture logic are discarded here, so a bad key press does
        ' not show an error.
        Try
            If e.KeyChar.ToString() = "~" _
                Then
                ' Starting a new scan throws away whatever an earlier scan left in the buffer.
                barcodeData = ""
                barcodeFlag = 1
            ElseIf e.KeyChar = _
                   Chr(Keys.Enter) _
                       And _
                   barcodeFlag = _
                   1 Then
                ' The flag is cleared here, before the append block below, so the Enter itself is
                ' kept out of barcodeData.
                barcodeFlag = 0
                e.Handled = True
                ' An Enter that closes an empty scan leaves t_barcode unchanged.
                If _
                    barcodeData <> _
                    "" _
                    Then
                    enterKeyPressed()
                End If
            End If

        Catch _
            ex _
            As _
                Exception
        End Try
        ' Only keys that arrive while capture is open reach this block. The "~" that opened the
        ' capture is skipped, so it is not added to the barcode.
        If _
            barcodeFlag = _
            1 Then
            Dim _
                char1 _
                As _
                Char = _
                e.KeyChar
            If Not _
                   char1.ToString().Equals( _
                                            "~") _
                Then
                barcodeData = _
                barcodeData & _
                e.KeyChar.ToString()
            End If
            ' Marking the key handled stops it from reaching whichever box has focus. Without
            ' this, scanned characters would also land in, for example, the product description.
            e.Handled = _
            True
        End If
    End Sub

#Region "Events : Navigations Keys -Tab, Backspace"

    ''' <summary>
    ''' F5 saves the product. F1 runs the same code as the Search button, passing the KeyEventArgs
    ''' where an EventArgs is expected.
    ''' </summary>
    Private Sub _
        frmMaintainProduts_KeyDown(sender _
                                   As _
                                   Object, _
                                   e _
                                   As _
                                       System.Windows.Forms.KeyEventArgs) _
        Handles _
        Me.KeyDown
        If e.KeyCode = _
           Keys.F5 Then
            e.Handled = True
            saveProduct()
        ElseIf e.KeyCode = _
               Keys.F1 Then
            Me.btnSearch_Click(sender, _
                               e)
        End If
    End Sub

#End Region

#Region "Events : On Form Close"

    ''' <summary>
    ''' ProductID is shared, so clearing it here makes the next opening start on a blank new product
    ''' unless a caller sets an ID first.
    ''' </summary>
    Private Sub _
        frmMaintainProduts_FormClosing(sender _
                                       As _
                                           Object, _
                                       e _
                                       As _
                                           System. _
                                           Windows. _
                                           Forms. _
                                           FormClosingEventArgs) _
        Handles Me.FormClosing

        ProductID _
            = 0
        t_product.Select()
        Me.Dispose()

    End Sub

#End Region

#Region "Events : Each Textbox Background Color Change"

    ''' <summary>
    ''' Every input box uses the same pair of handlers. On focus the box takes the colour (51, 102,
    ''' 153) and selects all its text, so typing replaces the value. On leaving it goes back to
    ''' (135, 135, 135). A new box needs both handlers with the same colours to match the rest.
    ''' </summary>
    Private Sub _
        t_product_GotFocus(sender As Object, _
                           e As System.EventArgs) _
        Handles t_product.GotFocus
        t_product.BackColor = _
            Color.FromArgb(51, _
                           102, _
                           153)
        t_product.SelectAll()
    End Sub

    Private Sub _
        t_product_LostFocus(sender As Object, _
                            e As System.EventArgs) _
        Handles t_product.LostFocus
        t_product.BackColor = _
            Color.FromArgb(135, _
                           135, _
                           135)
    End Sub

    Private Sub _
        t_barcode_GotFocus(sender As Object, _
                           e As System.EventArgs) _
        Handles t_barcode.GotFocus
        t_barcode.BackColor = _
            Color.FromArgb(51, _
                           102, _
                           153)
        t_barcode.SelectAll()
    End Sub

    Private Sub _
        t_barcode_LostFocus(sender As Object, _
                            e As System.EventArgs) _
        Handles t_barcode.LostFocus
        t_barcode.BackColor = _
            Color.FromArgb(135, _
                           135, _
                           135)
    End Sub

    Private Sub _
        t_line1_GotFocus(sender As Object, _
                         e As System.EventArgs) _
        Handles t_line1.GotFocus
        t_line1.BackColor = _
            Color.FromArgb(51, _
                           102, _
                           153)
        t_line1.SelectAll()
    End Sub

    Private Sub _
        t_line1_LostFocus(sender As Object, _
                          e As System.EventArgs) _
        Handles t_line1.LostFocus
        t_line1.BackColor = _
            Color.FromArgb(135, _
                           135, _
                           135)
    End Sub

    Private Sub _
        t_line2_GotFocus(sender As Object, _
                         e As System.EventArgs) _
        Handles t_line2.GotFocus
        t_line2.BackColor = _
            Color.FromArgb(51, _
                           102, _
                           153)
        t_line2.SelectAll()
    End Sub

    Private Sub _
        t_line2_LostFocus(sender As Object, _
                          e As System.EventArgs) _
        Handles t_line2.LostFocus
        t_line2.BackColor = _
            Color.FromArgb(135, _
                           135, _
                           135)
    End Sub

    Private Sub _
        t_category_GotFocus(sender As Object, _
                            e As System.EventArgs) _
        Handles t_category.GotFocus
        t_category.BackColor = _
            Color.FromArgb(51, _
                           102, _
                           153)
        t_category.SelectAll()

    End Sub

    Private Sub _
        t_category_LostFocus(sender As Object, _
                             e As System.EventArgs) _
        Handles t_category.LostFocus
        t_category.BackColor = _
            Color.FromArgb(135, _
                           135, _
                           135)

    End Sub

    Private Sub _
        t_location_GotFocus(sender As Object, _
                            e As System.EventArgs) _
        Handles t_location.GotFocus
        t_location.BackColor = _
            Color.FromArgb(51, _
                           102, _
                           153)
        t_location.SelectAll()
    End Sub

    Private Sub _
        t_location_LostFocus(sender As Object, _
                             e As System.EventArgs) _
        Handles t_location.LostFocus
        t_location.BackColor = _
            Color.FromArgb(135, _
                           135, _
                           135)
    End Sub

    Private Sub _
        t_stock_GotFocus(sender As Object, _
                         e As System.EventArgs) _
        Handles t_stock.GotFocus
        t_stock.BackColor = _
            Color.FromArgb(51, _
                           102, _
                           153)
        t_stock.SelectAll()
    End Sub

    Private Sub _
        t_stock_LostFocus(sender As Object, _
                          e As System.EventArgs) _
        Handles t_stock.LostFocus
        t_stock.BackColor = _
            Color.FromArgb(135, _
                           135, _
                           135)
    End Sub

    Private Sub _
        t_notify_GotFocus(sender As Object, _
                          e As System.EventArgs) _
        Handles t_notify.GotFocus
        t_notify.BackColor = _
            Color.FromArgb(51, _
                           102, _
                           153)
        t_notify.SelectAll()
    End Sub

    Private Sub _
        t_notify_LostFocus(sender As Object, _
                           e As System.EventArgs) _
        Handles t_notify.LostFocus
        t_notify.BackColor = _
            Color.FromArgb(135, _
                           135, _
                           135)
    End Sub

#End Region

#Region "Events : Input Restrictions"

    ''' <summary>
    ''' Stock accepts only what mainFunctions.checkIfNumberIsInteger lets through. That method
    ''' receives the event args, so it makes the filtering decision, and any exception it throws is
    ''' discarded here so typing carries on.
    ''' </summary>
    Private Sub _
        t_stock_KeyPress(sender As Object, _
                         e As _
                             System.Windows.Forms.KeyPressEventArgs) _
        Handles t_stock.KeyPress
        Try
            mainFunctions.checkIfNumberIsInteger(sender, _
                                                 e)
        Catch _
            ex _
            As _
                Exception
        End Try
    End Sub

    ''' <summary>
    ''' Notify uses the same integer filter as stock, with errors discarded the same way.
    ''' </summary>
    Private Sub _
        t_notify_KeyPress(sender As Object, _
                          e As _
                              System.Windows.Forms.KeyPressEventArgs) _
        Handles _
        t_notify.KeyPress
        Try
            mainFunctions.checkIfNumberIsInteger(sender, _
                                                 e)
        Catch _
            ex _
            As _
                Exception
        End Try
    End Sub
#End Region

#Region "Events : Tax, Price Changed"

    ''' <summary>
    ''' Both tax-rate boxes and all four price boxes, cost and selling, go through
    ''' checkIfNumberIsDouble. They accept whatever that filter allows for decimal input, and its
    ''' exceptions are discarded in the same way as for the integer boxes.
    ''' </summary>
    Private Sub _
        txtTax_c_KeyPress(sender As Object, _
                          e As _
                              System. _
                              Windows. _
                              Forms. _
                              KeyPressEventArgs) _
        Handles t_Tax_c.KeyPress
        Try
            mainFunctions.checkIfNumberIsDouble(sender, _
                                                e)
        Catch _
            ex _
            As _
                Exception
        End Try
    End Sub

    Private Sub _
        txtExTax_c_KeyPress(sender As Object, _
                            e As _
                                System. _
                                Windows. _
                                Forms. _
                                KeyPressEventArgs) _
        Handles t_ExTax_c.KeyPress
        Try
            mainFunctions.checkIfNumberIsDouble(sender, _
                                                e)
        Catch _
            ex _
            As _
                Exception
        End Try
    End Sub

    Private Sub _
        txtIncTax_c_KeyPress(sender As Object, _
                             e As _
                                 System. _
                                 Windows. _
                                 Forms. _
                                 KeyPressEventArgs) _
        Handles t_IncTax_c.KeyPress
        Try
            mainFunctions.checkIfNumberIsDouble(sender, _
                                                e)
        Catch _
            ex _
            As _
                Exception
        End Try
    End Sub

    Private Sub _
        txtTax_s_KeyPress(sender As Object, _
                          e As _
                              System. _
                              Windows. _
                              Forms. _
                              KeyPressEventArgs) _
        Handles t_Tax_s.KeyPress
        Try
            mainFunctions.checkIfNumberIsDouble(sender, _
                                                e)
        Catch _
            ex _
            As _
                Exception
        End Try
    End Sub

    Private Sub _
        txtExTax_s_KeyPress(sender As Object, _
                            e As _
                                System. _
                                Windows. _
                                Forms. _
                                KeyPressEventArgs) _
        Handles t_ExTax_s.KeyPress
        Try
            mainFunctions.checkIfNumberIsDouble(sender, _
                                                e)
        Catch _
            ex _
            As _
                Exception
        End Try
    End Sub

    Private Sub _
        txtIncTax_s_KeyPress(sender As Object, _
                             e As _
                                 System. _
                                 Windows. _
                                 Forms. _
                                 KeyPressEventArgs) _
        Handles t_IncTax_s.KeyPress
        Try
            mainFunctions.checkIfNumberIsDouble(sender, _
                                                e)
        Catch _
            ex _
            As _
                Exception
        End Try
    End Sub

    ''' <summary>
    ''' Leaving the picture link moves focus to the cost tax box, which sets that step of the tab
    ''' order in code.
    ''' </summary>
    Private Sub _
        lnkChangePicture_Leave(sender As Object, _
                               e _
                               As System.EventArgs) _
        Handles _
        lnkChangePicture.Leave
        t_Tax_c.Select()
    End Sub

    ''' <summary>
    ''' Leaving the inclusive selling price moves focus to the Delete button.
    ''' </summary>
    Private Sub _
        t_IncTax_s_Leave(sender As Object, _
                         e As System.EventArgs) _
        Handles t_IncTax_s.Leave
        btnDelete.Select()
    End Sub

#End Region

#Region "Events : Prices, Tax Changed"

    ''' <summary>
    ''' A change to the cost rate recomputes the inclusive cost from the exclusive cost. The focus
    ''' test stops feedback: while the user types in either price box, that box's handler owns the
    ''' update, and recomputing here would overwrite what is being typed. Example: exclusive "100"
    ''' with rate "10" gives a factor of 1.1 and an inclusive cost of "110.00".
    ''' </summary>
    Private Sub _
        txtTax_c_TextChanged(sender As Object, _
                             e As System.EventArgs) _
        Handles t_Tax_c.TextChanged


        If _
            t_IncTax_c.Focused Or _
            t_ExTax_c.Focused _
            Then
            Exit Sub
        End If

        If _
           t_ExTax_c.Text <> _
           "" And _
           t_Tax_c.Text = _
           "" Then
            ' A blank rate means no tax, so the inclusive cost takes the exclusive value.
            t_IncTax_c.Text = _
                Format(t_ExTax_c.Text, _
                       "0.00")
        End If

        If _
           t_ExTax_c.Text <> _
           "" And _
           t_Tax_c.Text <> _
           "" Then
            ' Turns the percentage into a multiplier, so a rate of "15" gives 1.15. The box text
            ' is converted to Double implicitly in this expression.
            Dim _
                tax _
                As _
                Double = 1 + _
                         t_Tax_c.Text / _
                         100
            t_IncTax_c.Text = _
                Format(t_ExTax_c.Text * _
                       tax, _
                       "0.00")
        End If
    End Sub

    ''' <summary>
    ''' Handles an edit to the exclusive cost. A blank value blanks the inclusive cost, a blank rate
    ''' copies the value across, and otherwise the value is multiplied by 1 + rate/100. It exits
    ''' when the inclusive or rate box has focus, because their handlers are then the ones writing
    ''' into this box. When code sets these boxes and none of them has focus, the three handlers set
    ''' each other in turn. Assigning text a box already shows raises no TextChanged, which lets
    ''' that chain stop once the values agree.
    ''' </summary>
    Private Sub _
        txtExTax_c_TextChanged(sender As _
                               Object, _
                               e As _
                                   System. _
                                   EventArgs) _
        Handles t_ExTax_c.TextChanged


        If _
            t_IncTax_c.Focused Or _
            t_Tax_c.Focused _
            Then
            Exit Sub
        End If

        If t_ExTax_c.Text = "" Then
            t_IncTax_c.Text = _
                ""
        Else
            If t_Tax_c.Text = "" Then
                t_IncTax_c.Text = _
                    Format(t_ExTax_c.Text, _
                           "0.00")
            Else
                If _
                    t_Tax_c.Text <> _
                    "" Then
                    Dim _
                        tax _
                        As _
                        Double = 1 + _
                                 t_Tax_c.Text / _
                                 100
                    t_IncTax_c.Text = _
                        Format(t_ExTax_c.Text * _
                               tax, _
                               "0.00")
                End If
            End If

        End If
    End Sub

    ''' <summary>
    ''' Handles an edit to the inclusive cost and works in reverse: it divides by the tax factor.
    ''' Example: inclusive "115" with rate "15" gives 115 / 1.15, so the exclusive cost becomes
    ''' "100.00". With a blank rate the inclusive value is copied across as it stands.
    ''' </summary>
    Private Sub _
        txtIncTax_c_TextChanged(sender As _
                                Object, _
                                e As _
                                    System. _
                                    EventArgs) _
        Handles t_IncTax_c.TextChanged
        Dim _
            IncPrice _
            As _
                Double
        Try
            IncPrice = _
                t_IncTax_c. _
                    Text
        Catch _
            ex _
            As _
                Exception
            IncPrice = _
                0
        End Try

        ' Exits while the exclusive or rate box has focus, because the change then comes from
        ' their handlers writing here.
        If _
            t_ExTax_c.Focused Or _
            t_Tax_c.Focused _
            Then
            Exit Sub
        End If

        If t_IncTax_c.Text = "" Then
            t_ExTax_c.Text = _
                ""
        Else
            If _
                t_Tax_c.Text = _
                "" Then
                t_ExTax_c.Text = _
                    Format(t_IncTax_c.Text, _
                           "0.00")
            Else
                If _
                    t_Tax_c.Text <> _
                    "" Then
                    Dim _
                        tax _
                        As _
                        Double = 1 + _
                                 t_Tax_c.Text / _
                                 100
                    t_ExTax_c.Text = _
                        Format(t_IncTax_c.Text / _
                               tax, _
                               "0.00")
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Selling-side copy of the cost rate handler, working on t_Tax_s, t_ExTax_s and t_IncTax_s. A
    ''' change to the cost formulas needs the same change here to keep both sides consistent.
    ''' </summary>
    Private Sub _
        txtTax_s_TextChanged(sender As Object, _
                             e As System.EventArgs) _
        Handles t_Tax_s.TextChanged
        If _
            t_IncTax_s.Focused Or _
            t_ExTax_s.Focused _
            Then
            Exit Sub
        End If

        If _
           t_ExTax_s.Text <> _
           "" And _
           t_Tax_s.Text = _
           "" Then
            t_IncTax_s.Text = _
                Format(t_ExTax_s.Text, _
                       "0.00")
        End If

        If _
           t_ExTax_s.Text <> _
           "" And _
           t_Tax_s.Text <> _
           "" Then
            Dim _
                tax _
                As _
                Double = 1 + _
                         t_Tax_s.Text / _
                         100
            t_IncTax_s.Text = _
                Format(t_ExTax_s.Text * _
                       tax, _
                       "0.00")
        End If
    End Sub

    ''' <summary>
    ''' Selling-side copy of the exclusive cost handler. Example: exclusive selling "20" with rate
    ''' "10" gives an inclusive selling price of "22.00".
    ''' </summary>
    Private Sub _
        txtExTax_s_TextChanged(sender As _
                               Object, _
                               e As _
                                   System. _
                                   EventArgs) _
        Handles t_ExTax_s.TextChanged


        If _
            t_IncTax_s.Focused Or _
            t_Tax_s.Focused _
            Then
            Exit Sub
        End If

        If t_ExTax_s.Text = "" Then
            t_IncTax_s.Text = _
                ""
        Else
            If t_Tax_s.Text = "" Then
                t_IncTax_s.Text = _
                    Format(t_ExTax_s.Text, _
                           "0.00")
            Else
                If _
                    t_Tax_s.Text <> _
                    "" Then
                    Dim _
                        tax _
                        As _
                        Double = 1 + _
                                 t_Tax_s.Text / _
                                 100
                    t_IncTax_s.Text = _
                        Format(t_ExTax_s.Text * _
                               tax, _
                               "0.00")
                End If
            End If

        End If
    End Sub

    ''' <summary>
    ''' Selling-side copy of the inclusive cost handler. Example: inclusive selling "22" with rate
    ''' "10" gives 22 / 1.1, so the exclusive selling price becomes "20.00".
    ''' </summary>
    Private Sub _
        txtIncTax_s_TextChanged(sender As _
                                Object, _
                                e As _
                                    System. _
                                    EventArgs) _
        Handles t_IncTax_s.TextChanged
        If _
            t_ExTax_s.Focused Or _
            t_Tax_s.Focused _
            Then
            Exit Sub
        End If

        If t_IncTax_s.Text = "" Then
            t_ExTax_s.Text = _
                ""
        Else
            If _
                t_Tax_s.Text = _
                "" Then
                t_ExTax_s.Text = _
                    Format(t_IncTax_s.Text, _
                           "0.00")
            Else
                If _
                    t_Tax_s.Text <> _
                    "" Then
                    Dim _
                        tax _
                        As _
                        Double = 1 + _
                                 t_Tax_s.Text / _
                                 100
                    t_ExTax_s.Text = _
                        Format(t_IncTax_s.Text / _
                               tax, _
                               "0.00")
                End If
            End If
        End If
    End Sub

#End Region

#Region "Events: Form Load"

    ''' <summary>
    ''' Set to 1 by the Add New link just before the form closes, and reset to 0 on each Load.
    ''' Nothing in this class reads it. Because it is shared, it keeps its value after the form is
    ''' gone.
    ''' </summary>
    Public Shared addNew As Integer
    ''' <summary>
    ''' Loads either a blank form or the record named by ProductID. The lookup passes "Product ID"
    ''' as the search kind and 0 for both navigation arguments, and it takes the first row returned.
    ''' When no row comes back, a new, unfilled productDTO goes to populateFields instead.
    ''' </summary>
    Private Sub _
        frmMaintainProduct_Load(sender As _
                                Object, _
                                e As _
                                    System. _
                                    EventArgs) _
        Handles _
        MyBase.Load

        addNew = 0
        ' picture is shared, so any path left by a previously shown product is cleared before
        ' anything loads.
        picture = ""
        If ProductID = _
           0 Then
            freshLoad()
        Else
            Dim _
                product As _
                New _
                List(Of _
                     productDTO)()
            Dim _
                oneProduct _
                As _
                New _
                productDTO()
            product = _
                productDAO.getProduct( _
                                       ProductID, _
                                       "Product ID", _
                                       0, 0)
            If product.Count _
               > 0 Then
                oneProduct = _
                    product(0)
            End If
            populateFields(oneProduct)
        End If


        ' The stock-receiving button is hidden while ProductID is 0 and shown for an existing
        ' record.
        If ProductID = _
           0 Then
            btnAdd.Visible = False
        Else
            btnAdd.Visible = True
        End If

    End Sub

#End Region

#Region "Events : Buttons Save, Cancel, Search, Delete"

    Private Sub _
        btnSave_Click(sender As Object, _
                      e As System.EventArgs) _
        Handles btnSave.Click
        ' A scan may still be open, because a "~" arrived without its closing Enter. In that case
        ' a click on this button, or on many of the other buttons, only ends the scan and copies
        ' the buffer into t_barcode. A second click then performs the action.
        If _
            barcodeFlag = _
            1 Then
            enterKeyPressed()
        Else
            saveProduct()
        End If
    End Sub

    Private Sub _
        btnCancel_Click(sender As Object, _
                        e As System.EventArgs) _
        Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub _
        btnSearch_Click(sender As Object, _
                        e As System.EventArgs) _
        Handles btnSearch.Click
        If _
            barcodeFlag = _
            1 Then
            enterKeyPressed()
        Else
            ' The form is cleared, and frmSearch.isProduct is set to 1, before the search dialog
            ' is shown.
            freshLoad()
            frmSearch.isProduct _
                = 1
            frmSearch.ShowDialog()

            ' After the dialog closes, whatever ProductID now holds decides what loads. If it
            ' still has the value from before the search, that product loads again. If it is 0,
            ' the form stays blank.
            If ProductID _
               > 0 Then
                ' A separate DAO instance for this lookup. Inside this block it hides the form's
                ' productDAO field.
                Dim _
                    productDAO _
                    As _
                        New _
                        DAO.Product. _
                        ProductDAOImpl()
                Dim _
                    product As _
                    New _
                    List(Of _
                         productDTO)()
                Dim _
                    oneProduct _
                    As _
                    New _
                    productDTO()
                product = _
                    productDAO. _
                    getProduct(ProductID, _
                               "Product ID", _
                               0, _
                               0)
                If _
                    product.Count _
                    > 0 _
                    Then
                    oneProduct _
                        = _
                        product(0)
                End If

                ' The status label is hidden so that an "Added!" or "Updated!" from an earlier
                ' save does not stay next to a different product.
                populateFields(oneProduct)
                t_product.SelectAll()
                lblStatus.Visible _
                    = _
                    False
            End If

        End If
    End Sub

    ''' <summary>
    ''' Asks for confirmation through frmError and deletes only when returnClick comes back as 1.
    ''' After a confirmed click, nextPrevious(3) runs whether the row was deleted or the
    ''' last-product warning was shown. With ProductID at 0 there is no record to delete, so a
    ''' message box appears and the form closes.
    ''' </summary>
    Private Sub _
        btnDelete_Click(sender As Object, _
                        e As System.EventArgs) _
        Handles btnDelete.Click
        If _
            barcodeFlag = _
            1 Then
            enterKeyPressed()
        Else
            If ProductID _
               > 0 Then
                frmError. _
                    noError _
                    = _
                    1
                frmError.lblError. _
                    Text = _
                    "You are about to delete Product ID '" & _
                    ProductID & _
                    "'. Are you sure?"
                frmError.ShowDialog()
                If _
                    frmError. _
                        returnClick _
                    = 1 _
                    Then
                    ' Example: with 2 products the count is 2, which is above 1, so the delete
                    ' goes ahead. With 1 product the warning is shown and the row stays.
                    If _
                        productDAO. _
                            getProductCount _
                            > 1 _
                        Then
                        productDAO. _
                            deleteProduct( _
                                           ProductID)
                    Else
                        frmError. _
                            noError _
                            = _
                            1
                        frmError. _
                            lblError. _
                            Text = _
                            "This is the last product in the database. You can't delete it. Try editing?"
                        frmError. _
                            ShowDialog()
                    End If
                    ' ProductID still holds the deleted ID at this point. Moving with direction 3
                    ' from it lets the DAO pick the record after it. When nothing comes back,
                    ' nextPrevious falls back to direction 4.
                    nextPrevious(3)
                End If
            Else
                MsgBox( _
                       "No ID was sent, form will close now!")
                Me.Close()
            End If
        End If
    End Sub

#End Region

#Region "Events : Upload, Download Image"

    ''' <summary>
    ''' When Common.Constants.isServer is 1, only a message is shown. Otherwise the current path
    ''' goes to frmChangePicture as initialPicture, and the shared picture field is read back after
    ''' the dialog closes. A non-blank path is displayed and the link reads "Change Picture". A
    ''' blank one clears the image, resets picture to "" and the link reads "Attach Picture".
    ''' </summary>
    Private Sub _
        lnkChangePicture_LinkClicked(sender As Object, _
                                     e As _
                                         Windows. _
                                         Forms. _
                                         LinkLabelLinkClickedEventArgs) _
        Handles _
        lnkChangePicture.LinkClicked
        If _
            barcodeFlag = _
            1 Then
            enterKeyPressed()
        Else
            If _
                Common.Constants. _
                    isServer = _
                1 _
                Then
                frmError. _
                    noError _
                    = _
                    1
                frmError.btnCancel. _
                    Visible _
                    = _
                    False
                frmError.lblError. _
                    Text = _
                    "You cannot modify Picture Settings when running a Client copy " & vbCrLf & _
                    " of Simply POS."
                frmError.ShowDialog()
            Else
                frmChangePicture. _
                    initialPicture _
                    = _
                    picture
                frmChangePicture. _
                    ShowDialog()

                If _
                    picture.Trim() _
                    <> _
                    "" _
                    Then
                    resizePicture(picture)
                    lnkChangePicture.Text _
                        = _
                        "Change Picture"
                Else
                    t_picture.Image = _
                        Nothing
                    picture = _
                        ""
                    lnkChangePicture.Text _
                        = _
                        "Attach Picture"
                End If
            End If
        End If
    End Sub

#End Region

#Region "Events : Generate Barcode"

    ''' <summary>
    ''' Draws random numbers and passes each to checkBarcode. A result of 0 ends the loop, and that
    ''' number is used. After 20 draws the loop stops anyway, and the 20th number goes into
    ''' t_barcode whatever checkBarcode returned for it. Example: if draws 1 and 2 return non-zero
    ''' and draw 3 returns 0, the third number is shown.
    ''' </summary>
    Private Sub _
        lnkGenerate_LinkClicked(sender As Object, _
                                e As _
                                    System. _
                                    Windows. _
                                    Forms. _
                                    LinkLabelLinkClickedEventArgs) _
        Handles lnkGenerate.LinkClicked
        If _
            barcodeFlag = _
            1 Then
            enterKeyPressed()
        Else
            Dim _
                continuO, _
                count _
                As Integer
            Dim _
                num As _
                String = ""
            count = 0

            While (True)
                continuO = 1
                count = _
                    count + 1
                num = _
                    RandomNumber( _
                                  100000000, _
                                  1000000)
                continuO = _
                    productDAO. _
                        checkBarcode(num)
                If _
                    continuO _
                    = 0 _
                    Then
                    Exit While
                ElseIf count = _
                       20 Then
                    Exit While
                End If
            End While

            t_barcode.Text = num

        End If
    End Sub

#End Region

#Region "Events : Product Navigations"

    ''' <summary>
    ''' btnFirst, btnPrevious, btnNext and btnLast pass 1, 2, 3 and 4 to nextPrevious, which hands
    ''' the same code on to getProduct.
    ''' </summary>
    Private Sub _
        btnFirst_Click(sender As Object, _
                       e As System.EventArgs) _
        Handles btnFirst.Click
        If _
            barcodeFlag = _
            1 Then
            enterKeyPressed()
        Else
            nextPrevious(1)
        End If
    End Sub

    Private Sub _
        btnPrevious_Click(sender As Object, _
                          e As System.EventArgs) _
        Handles btnPrevious.Click
        If _
            barcodeFlag = _
            1 Then
            enterKeyPressed()
        Else
            nextPrevious(2)
        End If

    End Sub

    Private Sub _
        btnNext_Click(sender As Object, _
                      e As System.EventArgs) _
        Handles btnNext.Click
        If _
            barcodeFlag = _
            1 Then
            enterKeyPressed()
        Else
            nextPrevious(3)
        End If
    End Sub

    Private Sub _
        btnLast_Click(sender As Object, _
                      e As System.EventArgs) _
        Handles btnLast.Click
        If _
            barcodeFlag = _
            1 Then
            enterKeyPressed()
        Else
            nextPrevious(4)
        End If
    End Sub

#End Region

#Region "== MAIN FUNCTIONS =="

    ''' <summary>
    ''' Copies a productDTO onto the screen and makes it the current record. ProductID takes the
    ''' DTO's ID, so a later save updates that row and navigation moves from it. The category list
    ''' is rebuilt from the DAO on every call and cleared first, so repeated loads do not add
    ''' duplicate entries. Setting the price boxes fires the tax handlers, so when none of them has
    ''' focus the shown prices can be recomputed from one another instead of staying exactly as
    ''' stored.
    ''' </summary>
    Public Function _
        populateFields(oneProduct _
                       As productDTO) _
        As Integer
        Dim _
            allCategories _
            As _
            List(Of String)
        allCategories _
            = _
            productDAO. _
                getAllCategories
        t_category.Items.Clear()
        Dim _
            i _
            As _
                Integer
        ' An empty category list makes the upper bound -1, so the loop body does not run.
        For i = 0 _
            To _
            (allCategories. _
                Count - _
             1)
            t_category.Items.Add( _
                                  allCategories _
                                  (i). _
                                      ToString())
        Next

        ' Keeps the shared ID in line with the record on screen. saveProduct and nextPrevious rely
        ' on this.
        ProductID _
            = _
            oneProduct. _
                t_productIDProperty

        t_productID.Text _
            = _
            oneProduct. _
                t_productIDProperty
        t_product.Text _
            = _
            oneProduct. _
                t_productProperty
        t_barcode.Text _
            = _
            oneProduct. _
                t_barcodeProperty
        t_line1.Text _
            = _
            oneProduct. _
                t_line1Property
        t_line2.Text _
            = _
            oneProduct. _
                t_line2Property
        t_category.Text _
            = _
            oneProduct. _
                t_categoryProperty
        t_location.Text _
            = _
            oneProduct. _
                t_locationProperty
        t_stock.Text _
            = _
            oneProduct. _
                t_stockProperty
        ' Numeric values are turned into text with CStr before going into the boxes.
        t_notify.Text _
            = _
            CStr(oneProduct. _
                t_notifyProperty)
        ' Each rate is set before its exclusive and inclusive prices, so when the price handlers
        ' fire they already find this product's rate and not the previous one's.
        t_Tax_c.Text _
            = _
            CStr(oneProduct. _
                t_Tax_cProperty)
        t_ExTax_c.Text _
            = _
            CStr(oneProduct. _
                t_ExTax_cProperty)
        t_IncTax_c.Text _
            = _
            CStr(oneProduct. _
                t_IncTax_cProperty)
        t_Tax_s.Text _
            = _
            CStr(oneProduct. _
                t_Tax_sProperty)
        t_ExTax_s.Text _
            = _
            CStr(oneProduct. _
                t_ExTax_sProperty)
        t_IncTax_s.Text _
            = _
            CStr(oneProduct. _
                t_IncTax_sProperty)

        ' A blank or all-space path means no picture. The image is cleared and picture is set to
        ' "", so saveProduct stores "" for it.
        If _
            oneProduct. _
                t_pictureProperty. _
                Trim <> _
            "" _
            Then
            resizePicture( _
                          oneProduct. _
                              t_pictureProperty)
            picture = _
                oneProduct. _
                    t_pictureProperty
            lnkChangePicture.Text _
                = _
                "Change Picture"
        Else
            t_picture.Image = _
                Nothing
            picture = ""
            lnkChangePicture.Text _
                = _
                "Attach Picture"
        End If

        ' Ignore Stock is checked only for a stored 1, and any other value leaves the box
        ' unchecked. saveProduct writes back 1 or 0.
        If _
            oneProduct. _
                t_ignoreStockProperty = _
            1 Then
            t_ignoreStock.Checked _
                = _
                True
        Else
            t_ignoreStock.Checked _
                = _
                False
        End If

        ' Delete becomes visible once a record is loaded. freshLoad hides it again.
        btnDelete.Visible = _
            True
    End Function

    ''' <summary>
    ''' Resets the screen for a new product. The ID box reads "NEW", the fields are blanked, both
    ''' tax rates default to 10, Ignore Stock is cleared, Delete is hidden, the placeholder image is
    ''' shown and the category list is reloaded. It changes neither ProductID nor picture, so its
    ''' callers set those.
    ''' </summary>
    Public Sub freshLoad()
        lblStatus.Visible = _
            False

        t_productID.Text = _
            "NEW"
        t_product.Text = _
            ""
        t_barcode.Text = _
            ""
        t_line1.Text = _
            ""
        t_line2.Text = _
            ""
        t_category.Text = _
            ""
        t_location.Text = _
            ""
        t_stock.Text = _
            ""
        t_notify.Text = ""
        t_Tax_c.Text = ""
        t_ExTax_c.Text = _
            ""
        t_IncTax_c.Text = _
            ""
        t_Tax_s.Text = ""
        t_ExTax_s.Text = _
            ""
        t_IncTax_s.Text = _
            ""
        t_picture.Text = _
            ""
        ' The rates are set after the prices were blanked, so the rate handlers find an empty
        ' exclusive price and leave the inclusive price blank.
        t_Tax_c.Text = _
            CStr(10)
        t_Tax_s.Text = _
            CStr(10)

        t_ignoreStock.Checked _
            = False

        'DURING NORMAL LOAD
        btnDelete.Visible = _
            False

        ' An empty path makes resizePicture show the noPict resource, or the sample image when
        ' isServer is 1.
        resizePicture("")

        Dim _
            allCategories _
            As _
            List(Of String)
        allCategories _
            = _
            productDAO. _
                getAllCategories
        ' Rebuilt the same way as in populateFields, so a category saved with an earlier product
        ' shows up on the next fresh form.
        t_category.Items.Clear()
        Dim _
            i _
            As _
                Integer
        For i = 0 _
            To _
            (allCategories. _
                Count - _
             1)
            t_category.Items.Add( _
                                  allCategories _
                                  (i). _
                                      ToString())
        Next
    End Sub

    ''' <summary>
    ''' Validates the screen, then inserts when ProductID is 0 and updates otherwise. On success it
    ''' refreshes the main product list. Exceptions are logged and shown in the status label.
    ''' </summary>
    Public Sub saveProduct()
        ' Used only by the Catch below, to log the exception message.
        Dim _
            renroViaDAO _
            As _
                New _
                DAO. _
                renroViaForCarWash. _
                    renroViaDAOImpl()

        Try
            lblStatus.Visible = _
                False


            ' And binds tighter than Or, so this reads: (stock blank And Ignore Stock unchecked)
            ' Or description blank Or category blank. Example: a blank stock with Ignore Stock
            ' checked, description "Soap" and category "Wash" passes. The same entries with Ignore
            ' Stock unchecked fail.
            If _
                Trim(t_stock.Text) _
                = _
                "" And _
                t_ignoreStock. _
                Checked = _
                False _
                Or _
                Trim( _
                     t_product.Text) _
                = _
                "" Or Trim(t_category.Text) = "" _
                Then
                frmError. _
                    btnCancel. _
                    Visible = _
                    False
                frmError.lblError. _
                    Text = _
                    "Please enter at least a Product Description, Category & Stock Quantity!"
                frmError. _
                    ShowDialog()
                lblStatus.Visible = _
                    True
                Exit Sub
            End If

            ' Every field comes from the screen. Nothing from the record loaded earlier is reused
            ' except ProductID, which is set below for updates.
            Dim _
                product _
                = _
                New productDTO
            product. _
                t_productProperty = _
                t_product. _
                    Text
            product. _
                t_barcodeProperty = _
                t_barcode. _
                    Text
            product. _
                t_line1Property = _
                t_line1.Text
            product. _
                t_line2Property = _
                t_line2.Text
            product. _
                t_categoryProperty = _
                t_category. _
                    Text
            product. _
                t_locationProperty = _
                t_location. _
                    Text

            ' Blank numeric boxes are stored as 0. Otherwise the text is assigned as it stands and
            ' converted to the property's type on assignment, and any failure lands in the Catch.
            If _
                t_stock.Text = "" _
                Then
                product. _
                    t_stockProperty = _
                    0
            Else
                product. _
                    t_stockProperty = _
                    t_stock.Text
            End If
            If _
                t_notify.Text = _
                "" Then
                product. _
                    t_notifyProperty _
                    = _
                    0
            Else
                product. _
                    t_notifyProperty = _
                    t_notify.Text
            End If
            If _
                t_Tax_c.Text = "" _
                Then
                product. _
                    t_Tax_cProperty = _
                    0
            Else
                product. _
                    t_Tax_cProperty = _
                    t_Tax_c.Text
            End If
            If _
                t_ExTax_c.Text = "" _
                Then
                product. _
                    t_ExTax_cProperty _
                    = 0
            Else
                product. _
                    t_ExTax_cProperty = _
                    t_ExTax_c. _
                        Text
            End If
            If _
                t_IncTax_c.Text = "" _
                Then
                product. _
                    t_IncTax_cProperty = _
                    0
            Else
                product. _
                    t_IncTax_cProperty = _
                    t_IncTax_c. _
                        Text
            End If
            If _
                t_Tax_s.Text = "" _
                Then
                product. _
                    t_Tax_sProperty = _
                    0
            Else
                product. _
                    t_Tax_sProperty = _
                    t_Tax_s.Text
            End If
            If _
                t_ExTax_s.Text = _
                "" Then
                product. _
                    t_ExTax_sProperty _
                    = 0
            Else
                product. _
                    t_ExTax_sProperty = _
                    t_ExTax_s. _
                        Text
            End If
            If _
                t_IncTax_s.Text = _
                "" Then
                product. _
                    t_IncTax_sProperty _
                    = _
                    0
            Else
                product. _
                    t_IncTax_sProperty = _
                    t_IncTax_s. _
                        Text
            End If

            ' Stored as 1 or 0, the same values populateFields reads back.
            If _
                t_ignoreStock. _
                    Checked = _
                True _
                Then
                product. _
                    t_ignoreStockProperty _
                    = _
                    1
            Else
                product. _
                    t_ignoreStockProperty = _
                    0
            End If

            ' The shared picture path is saved with the record, "" when none is attached.
            product. _
                t_pictureProperty = _
                picture

            Dim _
                success _
                = _
                0
            ' ProductID 0 means a new product on screen, so the record is inserted. Otherwise the
            ' ID is put on the DTO and that row is updated. Both DAO calls report success as 1.
            If _
                ProductID = _
                0 Then
                success = _
                    productDAO. _
                        addProduct( _
                                    product)
            Else
                product. _
                    t_productIDProperty _
                    = _
                    ProductID
                success = _
                    productDAO. _
                        updateProduct( _
                                       product)
            End If

            If _
                success = _
                1 Then

                ' After a successful save, the description and picture path are passed to
                ' updateAllProductPictures, and then the main form's product list is refreshed.
                productDAO. _
                    updateAllProductPictures( _
                                              t_product. _
                                                  Text, _
                                              picture)

                frmMain.populateAllProducts()

                ' Tested before ProductID changes below, so a new product reports "Added!" and
                ' shows the Add New link.
                If _
                    ProductID = _
                   0 Then
                    lblStatus.Text _
                        = _
                        "Added!"
                    lnkAddNew.Visible _
                        = _
                        True
                Else
                    lblStatus.Text _
                        = _
                        "Updated!"
                End If
                lblStatus.Visible _
                    = _
                    True


                ' ProductID is still 0 after an insert. Fetching getLastProduct and loading it
                ' sets ProductID to that row's ID, so saving again updates the row instead of
                ' inserting a second copy.
                If ProductID = _
                   0 _
                    Then

                    Dim _
                        oneProduct _
                        As _
                        New _
                        productDTO()
                    oneProduct _
                        = _
                        productDAO. _
                            getLastProduct _
                            ()
                    populateFields(oneProduct)
                End If

            Else
                ' Any success value other than 1 shows the error dialog and the "ERROR!!" status,
                ' and ProductID is left as it was.
                frmError.btnCancel. _
                    Visible _
                    = _
                    False
                frmError.lblError. _
                    Text = _
                    "An error has occured while trying to save your Product"
                frmError. _
                    ShowDialog()
                lblStatus.Text _
                    = _
                    "ERROR!!"
                lblStatus.Visible _
                    = _
                    True
            End If
        Catch _
            ex _
            As _
                Exception
            ' Any exception shows the error status and is logged with the prefix "G3 ".
            lblStatus.Text _
                = _
                "ERROR!!"
            lblStatus.Visible _
                = _
                True
            renroViaDAO. _
                insertError("G3 " & _
                            ex. _
                                Message)
        End Try
    End Sub

    ''' <summary>
    ''' Moves to another record relative to the current ProductID. It passes the ID as both the key
    ''' and the position, plus the direction code, with an empty search kind where Load passes
    ''' "Product ID". The first row returned becomes current. When no row comes back, the method
    ''' calls itself with direction 4.
    ''' </summary>
    Public Sub nextPrevious(direction _
                            As Integer)
        Dim _
            navigationDAO _
            As _
                New _
                DAO. _
                Product.ProductDAOImpl

        Dim _
            product As _
            New _
            List(Of _
                 productDTO)()
        Dim _
            oneProduct _
            As _
            New _
            productDTO()

        product _
            = _
            navigationDAO. _
                getProduct(ProductID, _
                           "", _
                           ProductID, _
                           direction)

        If _
            product.Count > _
            0 Then
            ' Set here and then set again from the same DTO inside populateFields, so both
            ' assignments agree.
            ProductID _
                = _
                product(0). _
                    t_productIDProperty
            oneProduct _
                = _
                product(0)
            populateFields(oneProduct)
            t_product.SelectAll()
            lblStatus.Visible _
                = _
                False
        Else
            nextPrevious(4)

        End If
    End Sub

    ''' <summary>
    ''' Ends a capture: the flag is cleared and a non-empty buffer replaces t_barcode's text. The
    ''' buffer itself is left alone and is cleared by the next "~".
    ''' </summary>
    Public Sub enterKeyPressed()
        barcodeFlag = _
            0
        If _
            barcodeData <> _
            "" Then
            t_barcode.Text = _
                barcodeData
        End If

    End Sub

    ''' <summary>
    ''' Shows a picture scaled so its longer side is at most 151 pixels, keeping the aspect ratio.
    ''' When isServer is 1, the sample resource is shown whatever the path. Otherwise the name
    ''' "sampleProduct" selects that same resource, a blank path selects noPict, and a file that
    ''' cannot be loaded falls through the Catch to noPict.
    ''' </summary>
    Public Sub _
        resizePicture(picturePath _
                      As String)
        If _
            Common.Constants. _
                isServer = _
            1 Then
            t_picture.Image = _
                My. _
                Resources. _
                sampleProduct
        Else
            Try
                If _
                    picturePath = _
                    "sampleProduct" _
                    Then
                    t_picture.Image _
                        = _
                        My. _
                        Resources. _
                        sampleProduct
                    Exit Sub
                End If

                If _
                    Trim( _
                          picturePath) _
                    = "" _
                    Then
                    t_picture.Image _
                        = _
                        My. _
                        Resources.noPict
                    Exit Sub
                End If

                Dim _
                    bitmap _
                    As _
                    New _
                    System.Drawing. _
                        Bitmap( _
                               picturePath)

                Dim _
                    resizePercentage _
                    As _
                    Single = _
                    0
                Dim _
                    newH, _
                    newW _
                    As Integer
                newH = 0
                newW = 0

                ' The longer side sets the scale, and a square image goes to the Else branch and
                ' scales by height. Images whose longer side is under 151 keep their size.
                ' Example: 302 by 200 gives 151 / 302 = 0.5, so the result is 151 by 100. A 100 by
                ' 80 image stays 100 by 80.
                If _
                    bitmap.Width > _
                    bitmap.Height _
                    Then
                    If _
                        bitmap.Width < 151 _
                        Then
                        newH = _
                            bitmap. _
                                Height
                        newW = _
                            bitmap. _
                                Width
                    Else
                        resizePercentage _
                            = _
                            (151 / _
                             bitmap. _
                                 Width)
                        ' The Single products are stored in Integers, so fractional sizes are
                        ' rounded by the conversion.
                        newH = _
                            (bitmap. _
                                 Height _
                             * _
                             resizePercentage)
                        newW = _
                            (bitmap. _
                                 Width * _
                             resizePercentage _
                            )
                    End If

                Else
                    If _
                        bitmap. _
                            Height < 151 _
                        Then
                        newH = _
                            bitmap. _
                                Height
                        newW = _
                            bitmap. _
                                Width
                    Else
                        resizePercentage _
                            = _
                            (151 / _
                             bitmap. _
                                 Height)
                        newH = _
                            (bitmap. _
                                 Height _
                             * _
                             resizePercentage)
                        newW = _
                            (bitmap. _
                                 Width * _
                             resizePercentage _
                            )
                    End If

                End If

                ' The new bitmap has the scaled size, and the source is drawn into it. The draw
                ' rectangle reaches one pixel past the bitmap on each axis.
                Dim _
                    converted _
                    As _
                    New System.Drawing. _
                        Bitmap(newW, _
                               newH)
                Dim _
                    g _
                    As _
                    System.Drawing. _
                        Graphics = _
                    System.Drawing. _
                        Graphics. _
                        FromImage( _
                                   converted)
                g.DrawImage(bitmap, _
                            0, _
                            0, _
                            (converted. _
                                 Width _
                             + 1), _
                            (converted. _
                                 Height _
                             + _
                             1))
                ' Disposing the source Bitmap releases it and the file it was loaded from. Only
                ' the scaled copy stays in the picture box.
                g.Dispose()
                bitmap.Dispose()

                t_picture.Image = _
                    converted

            Catch _
                ex _
                As _
                    Exception
                t_picture.Image = _
                    My. _
                    Resources.noPict
            End Try
        End If
    End Sub

    Private Shared ReadOnly randomGenerator As New Random()

    'Function to generate random number
    Function RandomNumber(MaxNumber _
                          As Integer, _
                          Optional _
                              MinNumber _
                          As Integer _
                          = 0) As _
        Integer
        ' Reversed bounds are swapped, so either order works. lnkGenerate_LinkClicked passes the
        ' maximum first.
        Dim _
            numTemp As _
            Integer
        If _
            MinNumber > _
            MaxNumber Then
            numTemp = _
                MinNumber
            MinNumber _
                = _
                MaxNumber
            MaxNumber _
                = _
                numTemp
        End If

        ' The upper bound is exclusive. For example, (100000000, 1000000) returns 1,000,000 to
        ' 99,999,999.
        ' One generator is shared by all calls, so repeated calls give different numbers.
        Return randomGenerator.Next( _
                        MinNumber, _
                        MaxNumber)
    End Function

    ''' <summary>
    ''' The Excel button and the Excel label both start the import unless a scan is open.
    ''' </summary>
    Private Sub _
        btnExcel_Click(sender As _
                       Object, _
                       e As System. _
                       EventArgs) _
        Handles btnExcel.Click

        If _
            barcodeFlag = _
            1 Then
            enterKeyPressed()
        Else
            selectFile()

        End If
    End Sub

    Private Sub _
        lblExcel_Click(sender As Object, _
                       e As System. _
                       EventArgs) _
        Handles lblExcel.Click

        If _
            barcodeFlag = _
            1 Then
            enterKeyPressed()
        Else
            selectFile()

        End If
    End Sub

    ''' <summary>
    ''' Opens a file dialog whose filter is limited to one fixed file name. It starts at the drive
    ''' root and restores the working directory afterwards. Only an OK result starts the import.
    ''' </summary>
    Public Sub selectFile()
        Dim _
            sf _
            As New _
            System.Windows.Forms. _
                OpenFileDialog()
        sf.Title _
            = _
            "Select your 'simplyproducts.xls' Excel File."
        sf.InitialDirectory _
            = _
            "c:\"
        sf.Filter _
            = _
            "Simply POS Excel File (simplyproducts.XLS)|simplyproducts.XLS"
        sf.FilterIndex _
            = 2
        sf.RestoreDirectory _
            = _
            True
        If _
            sf.ShowDialog() = _
            Windows. _
                Forms. _
                DialogResult. _
                OK Then
            populateFromExcel(sf. _
                                  FileName)
        End If
    End Sub

    ''' <summary>
    ''' Reads the worksheet named Products through an OLE DB Excel 8.0 connection into a DataSet,
    ''' then inserts one product per row with addProduct. If opening or reading the workbook fails,
    ''' a notification asks for the file to be closed, and nothing is imported. Rows are handled one
    ''' by one: a failed row reports its spreadsheet line, and the loop carries on with the next
    ''' row.
    ''' </summary>
    Public Sub populateFromExcel( _
        fileName _
        As _
            String)

        Dim _
            ds _
            As DataSet

        Dim _
            da _
            As OleDbDataAdapter
        Dim _
            cn _
            As OleDbConnection

        Try
            cn = New OleDbConnection( _
                                    "provider=Microsoft.Jet.OLEDB.4.0; Data Source='" & _
                                    fileName & _
                                    "'; Extended Properties=Excel 8.0;")
            da = _
                New OleDbDataAdapter( _
                                      "select * from [Products$]", _
                                      cn)
            ' Renames the adapter's default "Table" result, so the loop below can read the rows as
            ' Tables("simplyProducts").
            da.TableMappings.Add("Table", _
                                 "simplyProducts")
            ds = New DataSet
            ' Fill opens the connection itself when it is closed, so cn is not opened explicitly
            ' here.
            da.Fill(ds)
        Catch _
            ex _
            As _
                Exception

            frmNotification. _
                lblError.Text _
                = _
                "An error has occured." & vbCrLf & _
                "Please make sure that the excel file is closed, then try again!" & vbCrLf & _
                ex.Message
            frmNotification. _
                btnCancel.Visible _
                = _
                False
            frmNotification. _
                ShowDialog()
            Exit Sub
        End Try

        Dim _
            locationDAO _
            As New _
            DAO. _
            Product.ProductDAOImpl
        ' countT counts the rows for which addProduct returned non-zero. It decides whether the
        ' summary and refresh run at the end.
        Dim _
            countT _
            As _
                Integer = 0
        Dim _
            starterRow _
            As _
            Int32 = 0

        ' Runs from row 0 to Count - 1. An empty sheet leaves countT at 0, so no summary is shown
        ' and the main list is not refreshed.
        For i As Integer = starterRow To ds. _
            Tables( _
                  "simplyProducts").Rows.Count - _
            1
            ' A fresh DTO for each row, so no value carries over from the previous row.
            Dim _
                locationDTO _
                As _
                New _
                productDTO()
            Dim _
                success As _
                Integer = 0
            Try
                ' The text columns and Ignore Stock are checked for Nothing and DBNull. Empty
                ' cells become "" for text and 0 for Ignore Stock.
                If _
                    ds.Tables( _
                              "simplyProducts").Rows( _
                                                    i)( _
                                                      "Line 1") _
                    IsNot _
                    Nothing AndAlso _
                    ds.Tables( _
                              "simplyProducts").Rows( _
                                                    i)( _
                                                      "Line 1") _
                    IsNot _
                    DBNull.Value Then
                    locationDTO. _
                        t_line1Property _
                        = _
                        ds.Tables( _
                                  "simplyProducts").Rows( _
                                                        i)( _
                                                          "Line 1")
                Else
                    locationDTO. _
                        t_line1Property _
                        = ""
                End If

                If _
                    ds.Tables( _
                              "simplyProducts").Rows( _
                                                    i)( _
                                                      "Line 2") _
                    IsNot _
                    Nothing AndAlso _
                    ds.Tables( _
                              "simplyProducts").Rows( _
                                                    i)( _
                                                      "Line 2") _
                    IsNot _
                    DBNull.Value Then
                    locationDTO. _
                        t_line2Property _
                        = _
                        ds.Tables( _
                                  "simplyProducts").Rows( _
                                                        i)( _
                                                          "Line 2")
                Else
                    locationDTO. _
                        t_line2Property _
                        = ""
                End If

                If _
                    ds.Tables( _
                              "simplyProducts").Rows( _
                                                    i)( _
                                                      "Barcode") _
                    IsNot _
                    Nothing AndAlso _
                    ds.Tables( _
                              "simplyProducts").Rows( _
                                                    i)( _
                                                      "Barcode") _
                    IsNot _
                    DBNull.Value Then
                    locationDTO. _
                        t_barcodeProperty _
                        = _
                        ds.Tables( _
                                  "simplyProducts").Rows( _
                                                        i)( _
                                                          "Barcode")
                Else
                    locationDTO. _
                        t_barcodeProperty _
                        = ""
                End If

                If _
                    ds.Tables( _
                              "simplyProducts").Rows( _
                                                    i)( _
                                                      "Category") _
                    IsNot _
                    Nothing AndAlso _
                    ds.Tables( _
                              "simplyProducts").Rows( _
                                                    i)( _
                                                      "Category") _
                    IsNot _
                    DBNull.Value Then
                    locationDTO. _
                        t_categoryProperty _
                        = _
                        ds.Tables( _
                                  "simplyProducts").Rows( _
                                                        i)( _
                                                          "Category")
                Else
                    locationDTO. _
                        t_categoryProperty _
                        = ""
                End If

                If _
                    ds.Tables( _
                              "simplyProducts").Rows( _
                                                    i)( _
                                                      "Ignore Stock") _
                    IsNot _
                    Nothing AndAlso _
                    ds.Tables( _
                              "simplyProducts").Rows( _
                                                    i)( _
                                                      "Ignore Stock") _
                    IsNot _
                    DBNull.Value Then
                    locationDTO. _
                        t_ignoreStockProperty _
                        = _
                        ds.Tables( _
                                  "simplyProducts").Rows( _
                                                        i)( _
                                                          "Ignore Stock")
                Else
                    locationDTO. _
                        t_ignoreStockProperty _
                        = 0
                End If
                If _
                    ds.Tables( _
                              "simplyProducts").Rows( _
                                                    i)( _
                                                      "Location") _
                    IsNot _
                    Nothing AndAlso _
                    ds.Tables( _
                              "simplyProducts").Rows( _
                                                    i)( _
                                                      "Location") _
                    IsNot _
                    DBNull.Value Then
                    locationDTO. _
                        t_locationProperty _
                        = _
                        ds.Tables( _
                                  "simplyProducts").Rows( _
                                                        i)( _
                                                          "Location")
                Else
                    locationDTO. _
                        t_locationProperty _
                        = ""
                End If

                If _
                    ds.Tables( _
                              "simplyProducts").Rows( _
                                                    i)( _
                                                      "Product") _
                    IsNot _
                    Nothing AndAlso _
                    ds.Tables( _
                              "simplyProducts").Rows( _
                                                    i)( _
                                                      "Product") _
                    IsNot _
                    DBNull.Value Then
                    locationDTO. _
                        t_productProperty _
                        = _
                        ds.Tables( _
                                  "simplyProducts").Rows( _
                                                        i)( _
                                                          "Product")
                Else
                    locationDTO. _
                        t_productProperty _
                        = ""
                End If


                ' Imported products get no picture. The price, tax, stock and notify cells below
                ' skip the null check, so their values go straight to the properties, and any
                ' exception this raises lands in the row's Catch.
                locationDTO. _
                    t_pictureProperty _
                    = _
                    ""
                locationDTO. _
                    t_ExTax_cProperty _
                    = _
                    ds. _
                        Tables( _
                               "simplyProducts").Rows( _
                                                     i)( _
                                                       "Ex Tax Cost")
                locationDTO. _
                    t_ExTax_sProperty _
                    = _
                    ds. _
                        Tables( _
                               "simplyProducts").Rows( _
                                                     i)( _
                                                       "Ex Tax Selling")
                locationDTO. _
                    t_IncTax_cProperty _
                    = _
                    ds. _
                        Tables( _
                               "simplyProducts").Rows( _
                                                     i)( _
                                                       "Inc Tax Cost")
                locationDTO. _
                    t_IncTax_sProperty _
                    = _
                    ds. _
                        Tables( _
                               "simplyProducts").Rows( _
                                                     i)( _
                                                       "Inc Tax Selling")
                locationDTO. _
                    t_notifyProperty _
                    = _
                    ds. _
                        Tables( _
                               "simplyProducts").Rows(i)( _
                                                       "Notify")
                locationDTO. _
                    t_stockProperty _
                    = _
                    ds. _
                        Tables( _
                               "simplyProducts").Rows(i)( _
                                                       "Stock")
                locationDTO. _
                    t_Tax_cProperty _
                    = _
                    ds.Tables( _
                              "simplyProducts").Rows(i)( _
                                                      "Tax Cost")
                locationDTO. _
                    t_Tax_sProperty _
                    = _
                    ds.Tables( _
                              "simplyProducts").Rows(i)( _
                                                      "Tax Selling")

                ' A return value of 0 from addProduct counts as a failed row.
                success = _
                    locationDAO. _
                        addProduct( _
                                    locationDTO)

                If _
                    success = 0 _
                    Then

                    frmNotification. _
                        lblError.Text _
                        = _
                        "An error occured while adding one of your products (please take notes)." & _
                        vbCrLf & _
                        "Excel Line Number: " & _
                        (i + _
                         2).ToString & _
                        ", Product: " & _
                        ds.Tables( _
                                  "simplyProducts").Rows( _
                                                        i)( _
                                                          "Product") _
                        & "." & vbCrLf & _
                        "Please review your product, then try adding it again later."
                    frmNotification. _
                        btnCancel.Visible _
                        = _
                        False
                    frmNotification. _
                        ShowDialog()
                Else
                    countT = _
                        countT + 1
                End If
            Catch _
                ex _
                As _
                    Exception
                ' An exception on a row produces the same message as a failed insert, and the loop
                ' then moves to the next row.
                frmNotification. _
                    lblError.Text _
                    = _
                    "An error occured while adding one of your products (please take notes)." & _
                    vbCrLf & _
                    "Excel Line Number: " & _
                    (i + _
                     2).ToString & _
                    ", Product: " & _
                    ds.Tables( _
                              "simplyProducts").Rows( _
                                                    i)( _
                                                      "Product") _
                    & "." & vbCrLf & _
                    "Please review your product, then try adding it again later."
                frmNotification. _
                    btnCancel.Visible _
                    = _
                    False
                frmNotification. _
                    ShowDialog()

            End Try

        Next

        'Notification & refresh
        If _
            countT > 0 _
            Then

            ' Shown only when at least one row was inserted, and the main form's product list is
            ' refreshed only in that case.
            frmNotification.lblError. _
                Text _
                = _
                "A total of " & _
                countT.ToString & _
                " products were added." & vbCrLf & _
                "Click OK to close."
            frmNotification.btnCancel. _
                Visible _
                = _
                False
            frmNotification. _
                ShowDialog()
            frmMain. _
                populateAllProducts()
        End If
        ' After the loop, the connection is closed and the form moves to whatever record the DAO
        ' returns for direction 4.
        cn.Close()
        nextPrevious(4)
    End Sub

    Private Sub _
        lnkDownloadSample_LinkClicked(sender As _
                                      Object, _
                                      e As _
                                          Windows. _
                                          Forms. _
                                          LinkLabelLinkClickedEventArgs) _
        Handles _
        lnkDownloadSample. _
            LinkClicked

        ' Opens the sample download page with the system's default handler for web addresses.
        System.Diagnostics.Process. _
            Start( _
                  "http://www.vendor.example/downloads/")

    End Sub

    ''' <summary>
    ''' lnkAddNew is made visible after a new product is added. Clicking it sets addNew to 1 and
    ''' closes the form.
    ''' </summary>
    Private Sub _
        lnkAddNew_LinkClicked(sender As _
                              Object, _
                              e As _
                                  Windows. _
                                  Forms. _
                                  LinkLabelLinkClickedEventArgs) _
        Handles lnkAddNew. _
            LinkClicked
        addNew _
            = _
            1
        Me.Close()
    End Sub

    ''' <summary>
    ''' Adjusts the stock box by a received quantity. The change stays in the box until saveProduct
    ''' writes it.
    ''' </summary>
    Private Sub _
        btnAdd_Click(sender As Object, _
                     e As System. _
                     EventArgs) _
        Handles btnAdd. _
            Click
        Dim _
            newStock _
            As _
            String = ""


        ' InputBox returns "" when cancelled, and the check below then leaves stock unchanged.
        newStock = _
            InputBox("Please enter the received quantity:" & _
                     vbCrLf & _
                     "Tip: use (-) to decrease stock!", _
                     "Received Quantity", _
                     "1")
        Dim _
            amoutToAdd _
            As Integer
        Try
            ' The implicit conversion throws for text that is not a whole number. The message is
            ' then shown and amoutToAdd keeps its default of 0.
            amoutToAdd = newStock
        Catch _
            ex _
            As Exception
            MsgBox("Please enter a number.")
        End Try

        If _
            newStock <> _
            "" Then
            ' With a String on one side and an Integer on the other, + adds numerically here.
            ' Example: stock "5" and an entry of "3" give "8", and an entry of "-2" gives "3".
            t_stock.Text = _
                Me.t_stock. _
                    Text + _
                amoutToAdd
        End If
    End Sub


#End Region

End Class
