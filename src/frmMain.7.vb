' Fills the recent-orders grid from the order data layer, then switches the background and a
' placeholder label depending on whether any orders came back. Double-clicking a row does one of
' two things: it hands off to Enter-key handling while barcode mode is on, or it builds a small
' receipt for the selected order. To build the receipt it looks up the order's payment method,
' passes it to the receipt builder, loads the result into the shared print controller and shows
' that dialog.
Imports calvaDex.Printing
Imports System.Drawing.Printing
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System.IO
Imports calvaDex.Common
Imports calvaDex.application.Main.Reports
Imports calvaDex.application.Main.Search
Imports calvaDex.application.Main.key
Imports calvaDex.application.Main.Utility.gridOrder
Imports calvaDex.application.Main.dashboard.Products
Imports calvaDex.application.Main.dashboard.Category
Imports calvaDex.DTO.Order
Imports calvaDex.DTO.OrderDetail
Imports calvaDex.DTO.Printing
Imports calvaDex.DAO.User
Imports calvaDex.DAO.Settings
Imports calvaDex.DAO.Order
Imports calvaDex.DAO.orderDetail
Imports calvaDex.BLL.Order

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebinds the grid on every call, so the column widths and visibility below are reapplied
    ''' after each refresh.
    ''' </summary>
    Public Sub populateRecentOrders()
        Dim imgDoing As Integer
        Dim orderDaoObj As New orderDAOImpl
        Dim ordersInDB As List(Of orderDTO) = New List(Of orderDTO)
        ordersInDB = orderDaoObj.getLatestOrders()

        'Put in datagridview
        dgRecentOrders.DataSource = ordersInDB
        ' Indexes follow the bound orderDTO's property order, and only columns 4, 5 and 6 stay
        ' visible. The width strings are converted to Integer implicitly.
        dgRecentOrders.Columns(4).Width = "102"
        dgRecentOrders.Columns(5).Width = "110"
        dgRecentOrders.Columns(6).Width = "107"
        dgRecentOrders.Columns(0).Visible = False
        dgRecentOrders.Columns(1).Visible = False
        dgRecentOrders.Columns(2).Visible = False
        dgRecentOrders.Columns(3).Visible = False
        dgRecentOrders.Columns(7).Visible = False
        dgRecentOrders.Columns(8).Visible = False
        dgRecentOrders.Columns(9).Visible = False
        dgRecentOrders.Columns(10).Visible = False
        dgRecentOrders.Columns(11).Visible = False
        dgRecentOrders.Columns(12).Visible = False
        dgRecentOrders.Columns(13).Visible = False
        dgRecentOrders.Columns(14).Visible = False
        dgRecentOrders.Columns(15).Visible = False
        dgRecentOrders.Columns(16).Visible = False
        dgRecentOrders.Columns(17).Visible = False
        dgRecentOrders.Columns(18).Visible = False
        dgRecentOrders.Columns(19).Visible = False
        dgRecentOrders.Columns(20).Visible = False
        dgRecentOrders.Columns(21).Visible = False
        dgRecentOrders.Columns(22).Visible = False
        dgRecentOrders.Columns(23).Visible = False

        ' imgDoing starts at 0 and becomes 1 only when at least one order is returned. An empty
        ' list leaves it at 0 and shows the placeholder.
        If ordersInDB.Count > 0 Then
            imgDoing = 1
        End If

        If imgDoing = 1 Then
            lblNoRecentOrders.Visible = False
            dgRecentOrders.BackgroundColor = Color.FromArgb(64, 64, 64)
        Else
            dgRecentOrders.BackgroundColor = Color.LightGray
            lblNoRecentOrders.Text = "No recent orders!"
            lblNoRecentOrders.Visible = True
        End If
    End Sub


    'Open receipt on double click
    Private Sub dgRecentOrders_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dgRecentOrders.DoubleClick
        ' While barcodeFlag is 1, a double click behaves as an Enter press instead of opening a
        ' receipt.
        If barcodeFlag = 1 Then
            enterKeyPressed()
            Exit Sub
        End If
        ' IndexOf gives -1 when there is no current row, which skips the receipt path.
        If dgRecentOrders.Rows.IndexOf(dgRecentOrders.CurrentRow) > -1 Then
            Dim myPrintLogic As New List(Of printOrderSmallDTO)
            Dim daoObj As New orderDAOImpl
            Dim paymentMethod As String

            ' Cell 0, a hidden column, supplies the order key for both the payment lookup and the
            ' receipt builder.
            paymentMethod = daoObj.getPaymentMethod(dgRecentOrders.SelectedRows(0).Cells(0).Value, 1)
            myPrintLogic = mainFunctions.printSmallReceipt(dgRecentOrders.SelectedRows(0).Cells(0).Value, paymentMethod, "")

            printController.receiptToPrint = myPrintLogic
            printController.formNumber = 1

            ' Any exception from the dialog is treated as a missing Crystal Reports runtime, and
            ' the handler opens the runtime's installer download in the browser.
            Try
                printController.ShowDialog()
            Catch ex As Exception
                MsgBox("It seems that Crystal Report isn't installed." & vbCrLf & "Click OK to download/intall Crystal Report and fix this problem." & vbCrLf & vbCrLf & " (A new browser will open location 'http://downloads.example/files/CRRedist2008_x86.msi' and download file: 'CRRedist2008_x86.msi')")
                Process.Start("http://downloads.example/files/CRRedist2008_x86.msi")
            End Try
        End If
    End Sub
End Class
