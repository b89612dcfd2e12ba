' Declares a Windows Forms window and the state it keeps between events. It holds controls named
' for a cart grid, a numeric keypad, payment buttons, a menu strip and pages of product and
' category buttons, plus private fields for order amounts, keyed-in values, page positions and
' fifteen paired product description and ID slots. The constructor calls InitializeComponent,
' which builds and wires the controls, and the control fields are Nothing until then. Field
' initializers run earlier in construction, so the two data-access objects and the empty cart list
' exist before any control does. Two Shared fields are visible to other classes and outlive any
' single instance.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports Microsoft.Office.Interop
Imports System.Math
Imports calvaDex.DTO.Product
Imports calvaDex.DAO.Product
Imports calvaDex.DAO.Staff
Imports calvaDex.DAO.renroViaForCarWash

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally makes sure the base Form still releases its own window and child controls
        ' even if disposing the component container throws.
        Try
            ' disposing is False when the call comes from a finalizer, where other managed objects
            ' may already be finalized, so the container is touched only on an explicit Dispose;
            ' the IsNot Nothing check covers a form whose container was never created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each control field is Friend, so other code in the assembly can reach it, and WithEvents, so
    ''' handlers can attach through Handles clauses; all stay Nothing until InitializeComponent
    ''' assigns them.
    ''' </summary>
    Friend WithEvents panelEmailTop As System.Windows.Forms.Panel
    Friend WithEvents lblDesc As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents btnCash As System.Windows.Forms.Button
    Friend WithEvents btnAccount As System.Windows.Forms.Button
    Friend WithEvents btnEftpos As System.Windows.Forms.Button
    ''' <summary>
    ''' Eleven keypad buttons: the digits 0 through 9 and a decimal point, declared in no numeric
    ''' order.
    ''' </summary>
    Friend WithEvents btn_Dot As System.Windows.Forms.Button
    Friend WithEvents btn_0 As System.Windows.Forms.Button
    Friend WithEvents btn_3 As System.Windows.Forms.Button
    Friend WithEvents btn_2 As System.Windows.Forms.Button
    Friend WithEvents btn_1 As System.Windows.Forms.Button
    Friend WithEvents btn_6 As System.Windows.Forms.Button
    Friend WithEvents btn_5 As System.Windows.Forms.Button
    Friend WithEvents btn_4 As System.Windows.Forms.Button
    Friend WithEvents btn_9 As System.Windows.Forms.Button
    Friend WithEvents btn_8 As System.Windows.Forms.Button
    Friend WithEvents btn_7 As System.Windows.Forms.Button
    Friend WithEvents txtAmountEntered As System.Windows.Forms.TextBox
    Friend WithEvents txtChange As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents txtTotal As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents txtDiscount As System.Windows.Forms.TextBox
    Friend WithEvents btnAddDiscount As System.Windows.Forms.Button
    Friend WithEvents btnClearSale As System.Windows.Forms.Button
    Friend WithEvents lblCartEmpty As System.Windows.Forms.Label
    Friend WithEvents dgCart As System.Windows.Forms.DataGridView
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents btnClear As System.Windows.Forms.Button
    Friend WithEvents btnFloorMap As System.Windows.Forms.Button
    Friend WithEvents pnlExtraButtons As System.Windows.Forms.Panel
    Friend WithEvents btnSelectTable As System.Windows.Forms.Button
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents GeneralToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReportsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FILEToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AddProductsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditProductToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AddStaffToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditStaffToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ReprintOrderToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SalesReportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StockReportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TillReportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InvoiceLayoutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents POSOptionsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CreateBarcodesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents UpdatePOSToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ActivateSoftwareToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BackupDatabaseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblLoginName As System.Windows.Forms.Label
    Friend WithEvents lnkCustomerStatement As System.Windows.Forms.LinkLabel
    Friend WithEvents btnMyCustomer As System.Windows.Forms.Button
    Friend WithEvents btnDelivery As System.Windows.Forms.Button
    Friend WithEvents AddCustomerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditCustomerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnFirstPage As System.Windows.Forms.Button
    Friend WithEvents btnNextPage As System.Windows.Forms.Button
    ''' <summary>
    ''' Thirty-five product buttons, numbered 1 to 35 but declared out of order; declaration order
    ''' has no effect on layout or z-order, which come from the properties and Controls.Add calls in
    ''' InitializeComponent.
    ''' </summary>
    Friend WithEvents btn_pro_35 As System.Windows.Forms.Button
    Friend WithEvents btn_pro_30 As System.Windows.Forms.Button
    Friend WithEvents btn_pro_25 As System.Windows.Forms.Button
    Friend WithEvents btn_pro_20 As System.Windows.Forms.Button
    Friend WithEvents btn_pro_15 As System.Windows.Forms.Button
    Friend WithEvents btn_pro_10 As System.Windows.Forms.Button
    Friend WithEvents btn_pro_5 As System.Windows.Forms.Button
    Friend WithEvents btn_pro_34 As System.Windows.Forms.Button
    Friend WithEvents btn_pro_33 As System.Windows.Forms.Button
    Friend WithEvents btn_pro_32 As System.Windows.Forms.Button
    Friend WithEvents btn_pro_31 As System.Windows.Forms.Button
    Friend WithEvents btn_pro_29 As System.Windows.Forms.Button
    Friend WithEvents btn_pro_28 As System.Windows.Forms.Button
    Friend WithEvents btn_pro_27 As System.Windows.Forms.Button
    Friend WithEvents btn_pro_26 As System.Windows.Forms.Button
    Friend WithEvents btn_pro_24 As System.Windows.Forms.Button
    Friend WithEvents btn_pro_23 As System.Windows.Forms.Button
    Friend WithEvents btn_pro_22 As System.Windows.Forms.Button
    Friend WithEvents btn_pro_21 As System.Windows.Forms.Button
    Friend WithEvents btn_pro_19 As System.Windows.Forms.Button
    Friend WithEvents btn_pro_18 As System.Windows.Forms.Button
    Friend WithEvents btn_pro_17 As System.Windows.Forms.Button
    Friend WithEvents btn_pro_16 As System.Windows.Forms.Button
    Friend WithEvents btn_pro_14 As System.Windows.Forms.Button
    Friend WithEvents btn_pro_13 As System.Windows.Forms.Button
    Friend WithEvents btn_pro_12 As System.Windows.Forms.Button
    Friend WithEvents btn_pro_11 As System.Windows.Forms.Button
    Friend WithEvents btn_pro_9 As System.Windows.Forms.Button
    Friend WithEvents btn_pro_8 As System.Windows.Forms.Button
    Friend WithEvents btn_pro_7 As System.Windows.Forms.Button
    Friend WithEvents btn_pro_6 As System.Windows.Forms.Button
    Friend WithEvents btn_pro_4 As System.Windows.Forms.Button
    Friend WithEvents btn_pro_3 As System.Windows.Forms.Button
    Friend WithEvents btn_pro_2 As System.Windows.Forms.Button
    Friend WithEvents btn_pro_1 As System.Windows.Forms.Button
    ''' <summary>
    ''' Six category buttons numbered 1 to 6, declared out of order, with btn_down here and btn_up
    ''' further down the list.
    ''' </summary>
    Friend WithEvents btn_cat_2 As System.Windows.Forms.Button
    Friend WithEvents btn_down As System.Windows.Forms.Button
    Friend WithEvents btn_cat_6 As System.Windows.Forms.Button
    Friend WithEvents btn_cat_4 As System.Windows.Forms.Button
    Friend WithEvents btn_cat_5 As System.Windows.Forms.Button
    Friend WithEvents btn_cat_3 As System.Windows.Forms.Button
    Friend WithEvents btn_cat_1 As System.Windows.Forms.Button
    Friend WithEvents ToolStripMenuItem9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SetupHomepageToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btn_up As System.Windows.Forms.Button
    Friend WithEvents btnEditItem As System.Windows.Forms.Button
    Friend WithEvents lblNoRecentOrders As System.Windows.Forms.Label
    Friend WithEvents dgRecentOrders As System.Windows.Forms.DataGridView
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label

    ''' <summary>
    ''' Both data-access objects come from field initializers, which run inside the constructor
    ''' after the base Form constructor and before InitializeComponent, so each new frmMain creates
    ''' its own pair.
    ''' </summary>
    Private staffDAO As staffDAOImpl = New staffDAOImpl
    Private renroViaDAO As renroViaDAOImpl = New renroViaDAOImpl

    ''' <summary>
    ''' Shared, so one value serves every frmMain instance and any class can read or set it as
    ''' frmMain.customerID; it starts at 0 and keeps its value after a form closes.
    ''' </summary>
    Public Shared customerID As Integer

    ''' <summary>
    ''' The list starts empty rather than Nothing, so Count and For Each work on it before any item
    ''' is added.
    ''' </summary>
    Private cartDTO As New List(Of cartDTO)
    ''' <summary>
    ''' One line declares seven order-level amounts, each a Double starting at 0.0; being binary
    ''' floating point, a sum such as 0.1 + 0.2 gives 0.30000000000000004, so amounts shown from
    ''' these need rounding.
    ''' </summary>
    Private orderDiscount, orderGST, orderTotalAfterDiscount, orderProfit, orderTotal, orderDiscountExtra, loyaltyDiscount As Double
    Private AmountEntered As Double
    Private theLabel As String = ""
    ''' <summary>
    ''' DotEntered and firstLoad are set to 0 explicitly, the same value an Integer field would
    ''' default to.
    ''' </summary>
    Private DotEntered As Integer = 0
    Private firstLoad As Integer = 0
    Private barcodeData As String
    ''' <summary>
    ''' With no As clause this field is typed Object, which Option Strict Off permits; it holds a
    ''' boxed Integer 0, and operations on it are late-bound.
    ''' </summary>
    Private barcodeFlag = 0
    ''' <summary>
    ''' topProductLastNumber starts at 1, while theUpperInteger starts at 0 explicitly and
    ''' catClicked and topCategoryLastNumber start at 0 by default.
    ''' </summary>
    Private topProductLastNumber As Integer = 1
    Private theUpperInteger As Integer = 0
    Private catClicked As Integer
    Private topCategoryLastNumber As Integer
    ''' <summary>
    ''' Fifteen description slots and, below them, fifteen ID slots, paired by numeric suffix; the
    ''' descriptions start as empty strings rather than Nothing, so string members can be called on
    ''' them before assignment, while the IDs default to 0.
    ''' </summary>
    Private productDesc1 As String = ""
    Private productDesc2 As String = ""
    Private productDesc3 As String = ""
    Private productDesc4 As String = ""
    Private productDesc5 As String = ""
    Private productDesc6 As String = ""
    Private productDesc7 As String = ""
    Private productDesc8 As String = ""
    Private productDesc9 As String = ""
    Private productDesc10 As String = ""
    Private productDesc11 As String = ""
    Private productDesc12 As String = ""
    Private productDesc13 As String = ""
    Private productDesc14 As String = ""
    Private productDesc15 As String = ""
    Private productID1 As Integer
    Private productID2 As Integer
    Private productID3 As Integer
    Private productID4 As Integer
    Private productID5 As Integer
    Private productID6 As Integer
    Private productID7 As Integer
    Private productID8 As Integer
    Private productID9 As Integer
    Private productID10 As Integer
    Private productID11 As Integer
    Private productID12 As Integer
    Private productID13 As Integer
    Private productID14 As Integer
    Private productID15 As Integer
    ''' <summary>
    ''' Both default to 0 and, as instance fields, start over with each new frmMain.
    ''' </summary>
    Private lastProcessedOrderID As Integer
    Private lastProcessedOrderTotal As Double
    ''' <summary>
    ''' A Shared initializer runs once, when the class is first used, not per form, so
    ''' numberOfPeople is 0 only at first; a later frmMain sees whatever value an earlier one left.
    ''' </summary>
    Public Shared numberOfPeople As Integer = 0

    ''' <summary>
    ''' The three running totals below this default to 0.0 for each instance.
    ''' </summary>
    Private paymentButtonClicked As String = ""
    Private totalCash As Double
    Private totalEftpos As Double
    Private totalAccount As Double
    ''' <summary>
    ''' Both page numbers and categoryClicked start at 1 and productClicked at 0; categoryClicked is
    ''' a separate field from catClicked above, which starts at 0.
    ''' </summary>
    Private catPage As Integer = 1
    Private productPage As Integer = 1
    Private categoryClicked As Integer = 1
    Private productClicked As Integer = 0

    ''' <summary>
    ''' InitializeComponent must stay the first call in the constructor body, since every control
    ''' field is Nothing until it runs and any code placed above it that touches a control throws
    ''' NullReferenceException.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
