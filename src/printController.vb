' A Windows form that shows or prints one Crystal report, chosen by the Shared formNumber when the
' form loads. Callers fill the matching Shared list and set formNumber, and stockFromDate or
' doPrintToLocal where used, before showing the form; Load reads these values once and binds them
' to the report. Load first checks that a .rpt file exists at a relative path. It then either
' builds a typed report class or, for the till balance, loads the file itself, and fills text
' objects or formula fields. Closing the form disposes whatever report the viewer holds.
Imports System.IO
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Data.OleDb
Imports System.Data.Common
Imports CrystalDecisions.Shared


Public Class printController


#Region "VARIABLES"

    'holds all information connecting to simply data
    'for pull out and print labels
    Public Shared printBarcodes As New List(Of DTO.Product.productDTO)

    'holds all information from simply restaurant
    'and simply kiosk touch screen for print receipt
    Public Shared receiptToPrint As New List(Of DTO.Printing.printOrderSmallDTO)
    Public Shared receiptToPrintNetwork As New List(Of DTO.Printing.printOrderSmallDTO)

    'holds all stock or category information for print
    'restaurant and school type
    Public Shared stockDTO As New List(Of DTO.Printing.printStockReportDTO)
    Public Shared stockDTOOz As New List(Of DTO.Printing.printStockReportDTO)
    Public Shared stockDTOSchool As New List(Of DTO.Printing.printStockReportDTO)

    ''' <summary>
    ''' Reference date for the stock report: case 4 heads its columns with the three calendar months
    ''' before it.
    ''' </summary>
    Public Shared stockFromDate As Date

    'holds all sales information from till
    'for print sales report
    Public Shared saleDTO As New List(Of DTO.Printing.printSalesReportDTO)

    'holds all payment type information for print payment type report
    Public Shared paymentTypeDTO As New List(Of DTO.Printing.printPaymentTypeReportDTO)

    'holds each money availabe in tencode register
    'for print till counter and float
    Public Shared printDTO As New List(Of DTO.Printing.printTillBalanceDTO)

    Public Shared schoolName As String = ""

    ''' <summary>
    ''' Selects the report: 1 order receipt, 4 stock, 5 sales, 8 till balance, 10 payment type. Any
    ''' other value leaves the viewer empty. Because it is Shared, it keeps its last value for the
    ''' next form opened.
    ''' </summary>
    Public Shared formNumber As Integer
    Public Shared orderID As Integer

    ' to store and print report to display
    ' please note this is only for print till balance type
    ' takes data from gui
    Public Shared receiptToPrintTill As New List(Of String)

    'if 1, the receipt is printed straight to the printer
    Public Shared doPrintToLocal As Integer = 0

#End Region


    'press Escape in key to close the form
    Public Sub me_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = ChrW(Keys.Escape) Then
            e.Handled = True
            Me.Close()
        End If
    End Sub


    ''' <summary>
    ''' TryCast gives Nothing when the viewer holds no ReportDocument, so disposal is skipped. Case
    ''' 8 relies on this disposal when it closes the form right after printing.
    ''' </summary>
    Private Sub printController_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Dim rpt As ReportDocument = TryCast(Me.CrystalReportViewer1.ReportSource, ReportDocument)
        If rpt IsNot Nothing Then
            rpt.Dispose()
        End If
    End Sub


    Private Sub printController_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim PathFileName As String = ""

        Dim oRpt As New ReportDocument

        ' Only case 1 catches exceptions and shows a message. In the other cases, a missing file
        ' or short data list raises out of Load.
        Select Case formNumber
            Case 1
                Try
                    ' The path resolves against the process's current directory. The check only
                    ' gates this case, because the typed report below uses its embedded layout.
                    PathFileName = ".rpt/printOrderSmall.rpt"
                    'check to see if report file exists  
                    If File.Exists(PathFileName) = False Then
                        Throw New Exception("Unable to locate report file:" & vbNewLine & _
                                            PathFileName)
                    End If

                    Dim orderReport As New printOrderSmall

                    orderReport.SetDataSource(receiptToPrint)

                    Me.CrystalReportViewer1.ReportSource = orderReport

                    Dim ob As CrystalDecisions.CrystalReports.Engine.TextObject
                    ob = orderReport.ReportDefinition.ReportObjects.Item("txt7")
                    ' Turns the line text into a Crystal string literal. Single quotes are
                    ' doubled, and each literal \r\n text becomes a chr(10) join; VB has no
                    ' backslash escapes, so four characters are matched. For example, Tea\r\nCake
                    ' becomes 'Tea' + chr(10) + 'Cake'. If receiptToPrint is empty, index 0 fails
                    ' and the Catch reports it.
                    orderReport.DataDefinition.FormulaFields(1).Text = "'" + receiptToPrint(0).TheLineProperty.Replace("'", "''").Replace("\r\n", "' + chr(10) + '") + "'"

                    Dim ob2 As CrystalDecisions.CrystalReports.Engine.TextObject
                    ob2 = orderReport.ReportDefinition.ReportObjects.Item("txt15")
                    ' Applies the same conversion to the price text, written to formula field 0,
                    ' so both columns break lines in step.
                    orderReport.DataDefinition.FormulaFields(0).Text = "'" + receiptToPrint(0).TheLinePriceProperty.Replace("'", "''").Replace("\r\n", "' + chr(10) + '") + "'"


                    ' Prints one copy, uncollated, with page arguments 0 and 2, then closes the
                    ' form. Without the flag, the receipt stays in the viewer.
                    If doPrintToLocal = 1 Then
                        orderReport.PrintToPrinter(1, False, 0, 2)

                        Me.Close()
                    End If
                Catch ex As Exception
                    MsgBox("Error while printing: " + ex.Message)
                End Try


            Case 4
                PathFileName = ".rpt/stockReport.rpt"
                'check to see if report file exists  
                If File.Exists(PathFileName) = False Then
                    Throw New Exception("Unable to locate report file:" & vbNewLine & _
                                        PathFileName)
                End If

                Dim stockReport As New stockReport
                stockReport.SetDataSource(stockDTO)
                Dim ob1 As CrystalDecisions.CrystalReports.Engine.TextObject
                Dim ob2 As CrystalDecisions.CrystalReports.Engine.TextObject
                Dim ob3 As CrystalDecisions.CrystalReports.Engine.TextObject

                Me.CrystalReportViewer1.ReportSource = stockReport

                ob1 = stockReport.ReportDefinition.ReportObjects.Item("Text22")
                ob2 = stockReport.ReportDefinition.ReportObjects.Item("Text23")
                ob3 = stockReport.ReportDefinition.ReportObjects.Item("Text24")

                ' For a May stockFromDate the headings are Feb, Mar and Apr; for a January date
                ' they are Oct, Nov and Dec of the previous year. AddMonths clamps the day, so the
                ' month stays correct.
                Dim fromDate As Date = stockFromDate.AddMonths(-3)
                Dim secondDate As Date = stockFromDate.AddMonths(-2)
                Dim thirdDate As Date = stockFromDate.AddMonths(-1)

                ' MonthName(..., True) gives the culture's abbreviated name, and Substring(2, 2)
                ' keeps the last two digits of a four-digit year.
                ob1.Text = MonthName(Month(fromDate), True) + " " + Year(fromDate).ToString.Substring(2, 2)
                ob2.Text = MonthName(Month(secondDate), True) + " " + Year(secondDate).ToString.Substring(2, 2)
                ob3.Text = MonthName(Month(thirdDate), True) + " " + Year(thirdDate).ToString.Substring(2, 2)


            Case 5
                PathFileName = ".rpt/salesReport.rpt"
                'check to see if report file exists  
                If File.Exists(PathFileName) = False Then
                    Throw New Exception("Unable to locate report file:" & vbNewLine & _
                                        PathFileName)
                End If

                Dim salesReport As New salesReport
                salesReport.SetDataSource(saleDTO)

                Me.CrystalReportViewer1.ReportSource = salesReport

            Case 8
                PathFileName = ".rpt/printTillBalance_Receipt.rpt"
                'check to see if report file exists  
                If File.Exists(PathFileName) = False Then
                    Throw New Exception("Unable to locate report file:" & vbNewLine & _
                                        PathFileName)
                End If
                ' Unlike the other cases, this report is read from the .rpt file at runtime rather
                ' than built from a typed class.
                oRpt.Load(PathFileName)
                Me.CrystalReportViewer1.ShowRefreshButton = False
                Me.CrystalReportViewer1.ShowCloseButton = False
                Me.CrystalReportViewer1.ShowGroupTreeButton = False
                Me.CrystalReportViewer1.ReportSource = oRpt

                Dim ob0 As CrystalDecisions.CrystalReports.Engine.TextObject
                ob0 = oRpt.ReportDefinition.ReportObjects.Item("txt0")
                ' receiptToPrintTill needs at least eight strings. Items 0 to 5 fill txt0 to txt5,
                ' and items 6 and 7 fill formula fields 1 and 0; fewer items make Item throw.
                ob0.Text = receiptToPrintTill.Item(0)

                Dim ob1 As CrystalDecisions.CrystalReports.Engine.TextObject
                ob1 = oRpt.ReportDefinition.ReportObjects.Item("txt1")
                ob1.Text = receiptToPrintTill.Item(1)

                Dim ob2 As CrystalDecisions.CrystalReports.Engine.TextObject
                ob2 = oRpt.ReportDefinition.ReportObjects.Item("txt2")
                ob2.Text = receiptToPrintTill.Item(2)

                Dim ob3 As CrystalDecisions.CrystalReports.Engine.TextObject
                ob3 = oRpt.ReportDefinition.ReportObjects.Item("txt3")
                ob3.Text = receiptToPrintTill.Item(3)

                Dim ob4 As CrystalDecisions.CrystalReports.Engine.TextObject
                ob4 = oRpt.ReportDefinition.ReportObjects.Item("txt4")
                ob4.Text = receiptToPrintTill.Item(4)

                Dim ob5 As CrystalDecisions.CrystalReports.Engine.TextObject
                ob5 = oRpt.ReportDefinition.ReportObjects.Item("txt5")
                ob5.Text = receiptToPrintTill.Item(5)

                Dim ob6 As CrystalDecisions.CrystalReports.Engine.TextObject
                ob6 = oRpt.ReportDefinition.ReportObjects.Item("txt6")
                oRpt.DataDefinition.FormulaFields(1).Text = "'" + receiptToPrintTill.Item(6).Replace("\r\n", "' + chr(10) + '") + "'"

                Dim ob7 As CrystalDecisions.CrystalReports.Engine.TextObject
                ob7 = oRpt.ReportDefinition.ReportObjects.Item("txt7")
                oRpt.DataDefinition.FormulaFields(0).Text = "'" + receiptToPrintTill.Item(7).Replace("\r\n", "' + chr(10) + '") + "'"

                ' Prints regardless of doPrintToLocal. This must happen before Me.Close, because
                ' closing disposes oRpt through FormClosed.
                oRpt.PrintToPrinter(1, False, 0, 2)

                Me.Close()

            Case 10
                PathFileName = ".rpt/paymentTypeReport.rpt"
                'check to see if report file exists  
                If File.Exists(PathFileName) = False Then
                    Throw New Exception("Unable to locate report file:" & vbNewLine & _
                                        PathFileName)
                End If

                Dim paymentTypeReport As New paymentTypeReport
                ' The payment type list becomes the report's data; the report is only displayed
                ' here, never printed.
                paymentTypeReport.SetDataSource(paymentTypeDTO)
                Me.CrystalReportViewer1.ReportSource = paymentTypeReport

        End Select


    End Sub


End Class
