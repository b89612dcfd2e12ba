' Stand-in for Microsoft Excel, the host program that clsExcelReport drives through
' CreateObject("Excel.Application"); Excel can't be had here. It keeps only the members
' clsExcelReport calls: Workbooks.Add, ActiveSheet.Cells(row, column).Value and Visible. Showing the
' application (Visible = True) writes the sheet as a CSV file to the temp folder and prints that
' file's path to standard output.

Imports System.IO
Imports System.Runtime.InteropServices

Namespace Global.Excel
    <ProgId("Excel.Application")>
    Public Class Application
        Private shown As Boolean
        Public ReadOnly Property Workbooks As New Workbooks(Me)
        Public Property ActiveSheet As Worksheet

        Public Property Visible As Boolean
            Get
                Return shown
            End Get
            Set(value As Boolean)
                shown = value
                If value AndAlso ActiveSheet IsNot Nothing Then
                    Dim file = Path.Combine(Path.GetTempPath(), "excel-" & DateTime.Now.ToString("yyyyMMdd-HHmmss-fff") & ".csv")
                    ActiveSheet.SaveCsv(file)
                    Console.Out.WriteLine("Excel sheet: " & file)
                    Console.Out.Flush()
                End If
            End Set
        End Property
    End Class

    Public Class Workbooks
        Private ReadOnly owner As Application

        Friend Sub New(owner As Application)
            Me.owner = owner
        End Sub

        Public Function Add() As Workbook
            Dim book As New Workbook
            owner.ActiveSheet = book.ActiveSheet
            Return book
        End Function
    End Class

    Public Class Workbook
        Public ReadOnly Property ActiveSheet As New Worksheet
    End Class

    Public Class Worksheet
        Private ReadOnly allCells As New Dictionary(Of Tuple(Of Integer, Integer), Range)

        ''' <summary>One cell; rows and columns count from 1.</summary>
        Public ReadOnly Property Cells(row As Integer, column As Integer) As Range
            Get
                Dim key = Tuple.Create(row, column)
                If Not allCells.ContainsKey(key) Then allCells(key) = New Range
                Return allCells(key)
            End Get
        End Property

        Friend Sub SaveCsv(file As String)
            Dim rows = 0, columns = 0
            For Each key In allCells.Keys
                rows = Math.Max(rows, key.Item1)
                columns = Math.Max(columns, key.Item2)
            Next
            Using writer As New StreamWriter(file)
                For r = 1 To rows
                    Dim fields As New List(Of String)
                    For c = 1 To columns
                        Dim cell As Range = Nothing
                        Dim text = If(allCells.TryGetValue(Tuple.Create(r, c), cell), Convert.ToString(cell.Value), "")
                        If text.IndexOfAny({","c, """"c, ControlChars.Cr, ControlChars.Lf}) >= 0 Then text = """" & text.Replace("""", """""") & """"
                        fields.Add(text)
                    Next
                    writer.WriteLine(String.Join(",", fields))
                Next
            End Using
        End Sub
    End Class

    Public Class Range
        Public Property Value As Object
    End Class
End Namespace
