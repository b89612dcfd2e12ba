' Prints a small order receipt through Crystal Reports from the shared list printReceipt_DTO,
' which callers fill before calling printReceipt. The list is bound as data, and its first item's
' line text and price go into two formula fields; failures surface as exceptions, not through the
' returned code.
Imports System.IO
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Namespace Common
Public Class doPrint
    Public Shared printReceipt_DTO As New List(Of calvaDex.DTO.Printing.printOrderSmallDTO)
    Public Shared Function printReceipt() As Integer
        Dim errorCode As Integer
        Dim sFile As String = ""
        Using rptDocument As New CrystalDecisions.CrystalReports.Engine.ReportDocument
            sFile = ".rpt/printOrderSmall.rpt"

            ' Resolved against the current working directory; only this check uses the path, as
            ' the printOrderSmall instance below is what prints.
            If Not System.IO.File.Exists(sFile) Then
                Throw New Exception("Unable to locate report file:" & vbCrLf & sFile)
            Else
                Using rp As New printOrderSmall
                    rp.SetDataSource(printReceipt_DTO)
                    Dim lineDesc As CrystalDecisions.CrystalReports.Engine.TextObject = rp.ReportDefinition.ReportObjects("txt7")
                    ' Wraps the text in single quotes, its own quotes doubled, so the formula reads as one Crystal string literal.
                    rp.DataDefinition.FormulaFields(1).Text = "'" & printReceipt_DTO(0).TheLineProperty.Replace("'", "''").Replace("\r\n", "' + chr(10) + '") & "'"
                    Dim lineTotal As CrystalDecisions.CrystalReports.Engine.TextObject = rp.ReportDefinition.ReportObjects("txt15")
                    rp.DataDefinition.FormulaFields(0).Text = "'" & printReceipt_DTO(0).TheLinePriceProperty.Replace("'", "''").Replace("\r\n", "' + chr(10) + '") & "'"
                    rp.PrintToPrinter(1, False, 0, 2)
                End Using
            End If
        End Using
        Return errorCode
    End Function
End Class
End Namespace
