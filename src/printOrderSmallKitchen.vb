' Wraps the embedded kitchen version of the small order layout as a typed ReportClass, plus an
' ICachedReport component. printOrderSmallKitchen fixes its resource names, and Section1 to
' Section5 hand back sections 0 to 4 of the report definition. CachedprintOrderSmallKitchen tells
' a caching host that the report may be cached, does not share database logon details, and uses
' the library's default timeout. Its CreateReport constructs a new printOrderSmallKitchen each
' time.
Imports System.ComponentModel
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared

Public Class printOrderSmallKitchen
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' Only the file name is returned here; the setter is empty, so the value cannot be replaced.
    ''' </summary>
    Public Overrides Property ResourceName() As String
        Get
            Return "printOrderSmallKitchen.rpt"
        End Get
        Set

        End Set
    End Property

    Overrides Public Property NewGenerator() As Boolean
        Get
            Return true
        End Get
        Set(Byval value as Boolean)

        End Set
    End Property

    ''' <summary>
    ''' Returns the qualified resource name, which stays fixed because assignments are ignored.
    ''' </summary>
    Overrides Public Property FullResourceName() As String
        Get
            Return "calvaDex.printOrderSmallKitchen.rpt"
        End Get
        Set

        End Set
    End Property

    <Browsable(false),  _
     DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Section1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Section indexes start at zero, so Section1 through Section5 need a layout with five
            ' or more sections.
            Return Me.ReportDefinition.Sections(0)
        End Get
    End Property

    <Browsable(false),  _
     DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Section2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(1)
        End Get
    End Property

    <Browsable(false),  _
     DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Section3() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(2)
        End Get
    End Property

    <Browsable(false),  _
     DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Section4() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(3)
        End Get
    End Property

    <Browsable(false),  _
     DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Section5() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(4)
        End Get
    End Property

End Class

<System.Drawing.ToolboxBitmap(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")>  _
Public Class CachedprintOrderSmallKitchen
    Inherits Component
    Implements ICachedReport

    Public Sub New()
        MyBase.New()
    End Sub

    Public Overridable Property IsCacheable() As Boolean Implements ICachedReport.IsCacheable
        Get
            ' Caching is always allowed, and the setter has no effect.
            Return True
        End Get
        Set(ByVal Value As Boolean)

        End Set
    End Property

    Public Overridable Property ShareDBLogonInfo() As Boolean Implements ICachedReport.ShareDBLogonInfo
        Get
            Return False
        End Get
        Set(ByVal Value As Boolean)

        End Set
    End Property

    Public Overridable Property CacheTimeOut() As System.TimeSpan Implements ICachedReport.CacheTimeOut
        Get
            ' Uses the library's default cache timeout constant, and setting CacheTimeOut does not
            ' override it.
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal Value As System.TimeSpan)

        End Set
    End Property

    ''' <summary>
    ''' Creates a fresh printOrderSmallKitchen per call, passing this component's Site to it.
    ''' </summary>
    Public Overridable Function CreateReport() As CrystalDecisions.CrystalReports.Engine.ReportDocument Implements ICachedReport.CreateReport
        Dim rpt As printOrderSmallKitchen = New printOrderSmallKitchen()
        rpt.Site = Me.Site
        Return rpt
    End Function

    ''' <summary>
    ''' The same Nothing result is returned for any request, so no custom cache key is ever built.
    ''' </summary>
    Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
        Dim key As String = Nothing
        Return key
    End Function
End Class
