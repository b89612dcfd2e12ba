' Stand-in for the Crystal Reports runtime (CrystalDecisions.*): a renderer that can't be had here.
' It keeps only the members the program calls. PrintToPrinter stands in for the printer: it writes the
' report's name, its text objects and formulas, and each row of its data source as text to standard
' output. The viewer control shows its report's rows in a grid.

Namespace Global.CrystalDecisions.Shared
    ''' <summary>
    ''' Empty, unlike the Crystal Reports class, which carries the export format and destination
    ''' settings.
    ''' </summary>
    Public Class ExportOptions
    End Class

    Public Class RequestContext
    End Class
End Namespace

Namespace Global.CrystalDecisions.ReportSource
    Public Interface ICachedReport
        Property IsCacheable As Boolean
        Property ShareDBLogonInfo As Boolean
        Property CacheTimeOut As TimeSpan
        Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument
        Function GetCustomizedCacheKey(request As CrystalDecisions.Shared.RequestContext) As String
    End Interface

    Public Class CachedReportConstants
        Public Shared ReadOnly DEFAULT_TIMEOUT As TimeSpan = TimeSpan.FromHours(6)
    End Class
End Namespace

Namespace Global.CrystalDecisions.CrystalReports.Engine
    Public Class ReportObject
        Public Property Name As String
    End Class

    Public Class TextObject
        Inherits ReportObject
        Public Property Text As String = ""
    End Class

    Public Class Section
        Public Property Name As String
    End Class

    Public Class FormulaFieldDefinition
        Public Property Text As String = ""
    End Class

    ''' <summary>Named objects are made the first time they are asked for.</summary>
    Public Class ReportObjects
        Friend ReadOnly All As New Dictionary(Of String, ReportObject)

        Default Public ReadOnly Property Item(name As String) As ReportObject
            Get
                If Not All.ContainsKey(name) Then All(name) = New TextObject With {.Name = name}
                Return All(name)
            End Get
        End Property
    End Class

    Public Class ReportDefinition
        Private ReadOnly allSections As New List(Of Section)
        Public ReadOnly Property ReportObjects As New ReportObjects

        Public ReadOnly Property Sections(index As Integer) As Section
            Get
                Do While allSections.Count <= index
                    allSections.Add(New Section With {.Name = "Section" & (allSections.Count + 1)})
                Loop
                Return allSections(index)
            End Get
        End Property
    End Class

    Public Class DataDefinition
        Friend ReadOnly All As New List(Of FormulaFieldDefinition)

        Public ReadOnly Property FormulaFields(index As Integer) As FormulaFieldDefinition
            Get
                Do While All.Count <= index
                    All.Add(New FormulaFieldDefinition)
                Loop
                Return All(index)
            End Get
        End Property
    End Class

    Public Class ReportDocument
        Inherits System.ComponentModel.Component

        Private fileName As String
        Public ReadOnly Property ReportDefinition As New ReportDefinition
        Public ReadOnly Property DataDefinition As New DataDefinition
        ''' <summary>The rows handed to SetDataSource.</summary>
        Public ReadOnly Property Rows As New List(Of Object)

        Public Sub SetDataSource(dataSource As IEnumerable)
            Rows.Clear()
            For Each row In dataSource
                Rows.Add(row)
            Next
        End Sub

        ''' <summary>
        ''' Only checks that the file exists and keeps its name. Unlike Crystal Reports, no layout,
        ''' text objects or formulas are read from the file.
        ''' </summary>
        Public Sub Load(path As String)
            If Not System.IO.File.Exists(path) Then Throw New System.IO.FileNotFoundException("Load report failed.", path)
            fileName = System.IO.Path.GetFileName(path)
        End Sub

        Public ReadOnly Property Name As String
            Get
                Return If(fileName, Me.GetType().Name)
            End Get
        End Property

        ''' <summary>The report's columns: the public properties of its rows.</summary>
        Public Function Columns() As System.Reflection.PropertyInfo()
            If Rows.Count = 0 Then Return New System.Reflection.PropertyInfo() {}
            Return Rows(0).GetType().GetProperties()
        End Function

        ''' <summary>
        ''' The copy count, collation and page range are ignored, and nothing goes to a printer.
        ''' </summary>
        Public Sub PrintToPrinter(nCopies As Integer, collated As Boolean, startPageN As Integer, endPageN As Integer)
            Dim output = Console.Out
            output.WriteLine("=== " & Name)
            For Each item In ReportDefinition.ReportObjects.All
                output.WriteLine(item.Key & ": " & CType(item.Value, TextObject).Text)
            Next
            For i = 0 To DataDefinition.All.Count - 1
                output.WriteLine("formula " & i & ": " & DataDefinition.All(i).Text)
            Next
            Dim props = Columns()
            For Each row In Rows
                output.WriteLine(String.Join(" | ", Array.ConvertAll(props, Function(p) p.Name & "=" & Convert.ToString(p.GetValue(row, Nothing)))))
            Next
            output.Flush()
        End Sub
    End Class

    Public Class ReportClass
        Inherits ReportDocument

        Public Overridable Property ResourceName As String
        Public Overridable Property NewGenerator As Boolean
        Public Overridable Property FullResourceName As String
    End Class
End Namespace

Namespace Global.CrystalDecisions.Windows.Forms
    ''' <summary>Shows the report source's rows in a grid.</summary>
    Public Class CrystalReportViewer
        Inherits UserControl

        Private ReadOnly grid As New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False, .Name = "grid"}
        Private source As Object

        Public Sub New()
            Controls.Add(grid)
        End Sub

        ''' <summary>
        ''' These viewer settings are stored, but nothing here reads them, so they change nothing
        ''' that is shown.
        ''' </summary>
        Public Property ActiveViewIndex As Integer
        Public Property DisplayGroupTree As Boolean
        Public Property ShowRefreshButton As Boolean = True
        Public Property ShowCloseButton As Boolean = True
        Public Property ShowGroupTreeButton As Boolean = True

        Public Property ReportSource As Object
            Get
                Return source
            End Get
            Set(value As Object)
                ' Fills a plain grid with the rows instead of rendering the report's layout. A
                ' source that is not a ReportDocument, such as a file path, leaves the grid empty.
                source = value
                grid.Columns.Clear()
                Dim report = TryCast(value, CrystalDecisions.CrystalReports.Engine.ReportDocument)
                If report Is Nothing Then Return
                Dim props = report.Columns()
                For Each p In props
                    grid.Columns.Add(p.Name, p.Name)
                Next
                For Each row In report.Rows
                    grid.Rows.Add(Array.ConvertAll(props, Function(p) p.GetValue(row, Nothing)))
                Next
            End Set
        End Property
    End Class
End Namespace
