' Runs the main point-of-sale form for a car-wash till: it reads keyboard input, guards closing,
' loads data at startup and adds products to the shared cartDTO list. Keys typed between a tilde
' and Enter are buffered in barcodeData and passed to enterKeyPressed instead of reaching
' controls. On load, setup routines run in order, and failures are logged through the DAO.
' updateCart looks up a product by ID, checks stock against quantities already in the cart, may
' prompt through frmError, then appends a line and refreshes the grid. Dialogs are set up by
' assigning their fields before ShowDialog, and the answer is read from returnClick afterwards.
Imports calvaDex.DTO.Product

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' These fields are Shared, so every instance of the form sees the same values, and they keep
    ''' those values until reassigned; the strings start empty and the integers start at zero.
    ''' </summary>
    Public Shared customerActualName As String = ""
    Public Shared customerName As String = ""
    Public Shared deliveryAdd1 As String = ""
    Public Shared postalAdd2 As String = ""
    Public Shared postalAdd3 As String = ""
    Public Shared t_notes As String = ""

    Public Shared isStep1 As Integer = 0
    Public Shared isStep2 As Integer = 0
    Public Shared isStep3 As Integer = 0
    Public Shared isStep4 As Integer = 0
    Public Shared CarWashIDNumber As Integer = 0

    Public Sub me_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress

        ' Escape closes the form, but the rest of this handler still runs after Close returns.
        If e.KeyChar = Chr(27) Then
            e.Handled = True
            Me.Close()
        End If

        Try

            ' A tilde starts a barcode scan by clearing the buffer and turning capture on, so the
            ' characters that follow are buffered rather than typed.
            If e.KeyChar.ToString() = "~" Then
                barcodeData = ""
                barcodeFlag = 1

            ElseIf e.KeyChar = Chr(Keys.Enter) And barcodeFlag = 1 Then
                ' Enter ends the scan. Clearing the flag here keeps Enter out of the buffer in the
                ' append step below, and an empty scan (a tilde straight after Enter) calls
                ' nothing.
                barcodeFlag = 0
                e.Handled = True
                If barcodeData <> "" Then
                    enterKeyPressed()
                End If
            End If

        Catch ex As Exception

        End Try
        ' While capture is on, every key except the tilde is appended and marked handled, so it
        ' never reaches the focused control; for example, typing ~123 and then Enter passes "123"
        ' to enterKeyPressed.
        If barcodeFlag = 1 Then
            If e.KeyChar.ToString().Equals("~") = False Then
                barcodeData &= e.KeyChar.ToString()
            End If
            e.Handled = True
        End If
    End Sub

    Private Sub frmMain_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' F12 only shows a notice, with Cancel hidden so the user can only acknowledge it.
        If e.KeyCode = Keys.F12 Then
            frmNotification.btnCancel.Visible = False
            frmNotification.lblError.Text = "Option not available to Trial Users."
            frmNotification.ShowDialog()
        End If
    End Sub

    Private Sub frmMain_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' If the cart has lines, the user must confirm; returnClick 2 cancels the close. Otherwise
        ' frmNumpad is shown as this form closes.
        If cartDTO.Count > 0 Then
            frmError.noError = 1
            frmError.lblError.Text = "You are in the middle of an order! " & vbNewLine & vbNewLine & "Are you sure you wish to close Simply POS?"
            frmError.ShowDialog()

            If frmError.returnClick = 2 Then
                e.Cancel = True
                Exit Sub
            End If
        End If

        frmNumpad.Show()
    End Sub

    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            If Common.Constants.isServer = 1 Then
                Me.Text = "Simply POS for Car Wash (client) 6.0"
            End If

            'Check to see what type of series we are on
            checkRestType()

            'make sure All is ok
            makeSureAllisOK()

            'populate Staff And Customerrs
            populateStaffAndCustomers()

            'Load All the Products and Categories
            populateAllProducts()

        Catch ex As Exception
            ' An exception in any setup call skips the remaining setup calls and is logged with an
            ' X1 prefix; the category click and new order below still run.
            Dim dao As New DAO.renroViaForCarWash.renroViaDAOImpl
            dao.insertError("X1 " & ex.Message)
        End Try
        ' This clicks the first category button through its normal handler, then starts a fresh
        ' order.
        btn_cat_1.PerformClick()
        startNewOrder()
    End Sub

    Public Sub updateCart(ByVal productID As Integer, ByVal isSeperator As Integer)

        ' Totals are cleared before the cart changes.
        Me.totalCash = 0
        Me.totalAccount = 0
        Me.totalEftpos = 0

        makeDouble()

        Dim t_cartDTO As New cartDTO
        Dim DTOList As New List(Of productDTO)
        With t_cartDTO

            Dim daoPRod As New DAO.Product.ProductDAOImpl
            ' If the lookup returns nothing, the not-found message at the end is shown and the
            ' cart is left unchanged.
            DTOList = daoPRod.getProduct(productID, "Product ID", 0, 0)
            If DTOList.Count > 0 Then


                .t_barcodeProperty = DTOList.Item(0).t_barcodeProperty
                .t_productIDProperty = DTOList.Item(0).t_productIDProperty
                ' Each call adds a new line of quantity 1 at the tax-inclusive price instead of
                ' raising the quantity of an existing line.
                .t_qtyProperty = 1
                .t_sellingPriceProperty = DTOList.Item(0).t_IncTax_sProperty
                .t_taxProperty = DTOList.Item(0).t_Tax_sProperty
                .t_totalProperty = DTOList.Item(0).t_IncTax_sProperty
                .t_line1Property = DTOList.Item(0).t_line1Property
                ' line2 holds the product's stock level.
                .t_line2Property = DTOList.Item(0).t_stockProperty
                .t_pictureProperty = DTOList.Item(0).t_pictureProperty
                .t_ignoreStockProperty = DTOList.Item(0).t_ignoreStockProperty

                .t_taxProperty = DTOList.Item(0).t_Tax_sProperty

                ' A non-blank line1 is added in brackets after the name, for example "Wash
                ' (Large)".
                If Trim(DTOList.Item(0).t_line1Property) <> "" Then

                    .t_productProperty = DTOList.Item(0).t_productProperty & " (" & DTOList.Item(0).t_line1Property & ")"

                Else
                    .t_productProperty = DTOList.Item(0).t_productProperty
                End If

                Dim newQty As Double
                ' Stock checks run only when ignoreStock is 0.
                If DTOList.Item(0).t_ignoreStockProperty = 0 Then

                    newQty = 1

                    ' newQty adds up this product across all existing cart lines plus the line
                    ' being added; two existing lines of quantity 1 give 3.
                    For i As Integer = 0 To cartDTO.Count - 1
                        If cartDTO.Item(i).t_productIDProperty = .t_productIDProperty Then
                            newQty = newQty + cartDTO.Item(i).t_qtyProperty

                        End If
                    Next

                    ' With stock 2 and newQty 3, the option set to 1 shows a prompt, and
                    ' returnClick 2 exits without adding; with the option off, the line is added
                    ' without a prompt.
                    If DTOList.Item(0).t_stockProperty < newQty Then
                        If Common.Constants.optionsDTO.outOfStockReminderProperty = 1 Then
                            frmError.noError = 1
                            frmError.lblError.Text = "You are about to add: " & newQty & " (" & .t_productProperty & ")." & vbNewLine & " We only have " & DTOList.Item(0).t_stockProperty & " in Stock! " & vbNewLine & vbNewLine & "Would you like to continue anyway?"
                            frmError.ShowDialog()

                            If frmError.returnClick = 2 Then
                                'ABORT - Do not add to CartDTO
                                Exit Sub
                            Else
                                'Allow product to be added
                            End If
                        End If
                    End If

                    ' The reminder fires when the remaining stock would be at or below the notify
                    ' level; for example, stock 10, newQty 7 and notify 3 give 3 ≤ 3.
                    If (DTOList.Item(0).t_stockProperty - newQty) <= DTOList.Item(0).t_notifyProperty Then
                        If newQty > 0 Then

                            If Common.Constants.optionsDTO.stockReminderProperty = 1 Then
                                frmError.noError = 1
                                frmError.lblError.Text = "REMINDER: You are running out of stock for" & vbNewLine & "Product: '" & .t_productProperty & "'."
                                frmError.btnCancel.Visible = False
                                frmError.ShowDialog()
                            End If

                        End If
                    End If

                End If

                ' The line is appended and the grid redrawn only after every check has passed.
                cartDTO.Add(t_cartDTO)
                populateDatagridBG()

            Else
                frmError.lblError.Text = "The Product ID you have entered (" & productID & ")" & vbNewLine & " doesn't exist in the database!"
                frmError.btnCancel.Visible = False
                frmError.ShowDialog()

            End If
        End With

    End Sub


End Class
