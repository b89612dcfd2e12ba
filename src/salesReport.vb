' Ties the Crystal Reports engine to the stock layout embedded in the assembly. The inherited
' ReportClass loads that layout through the resource-name properties, and the section properties
' hand back its sections by position. Every setter here discards the value given to it.
Imports System.ComponentModel
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared

''' <summary>
''' Typed wrapper for the embedded salesReport.rpt. The engine loads the layout from the
''' resource named below.
''' </summary>
Public Class salesReport
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    ''' <summary>
    ''' Runs only the base constructor; the layout is loaded later, through the resource properties.
    ''' </summary>
    Public Sub New()
        MyBase.New()
    End Sub

    Public Overrides Property ResourceName() As String
        Get
            Return "salesReport.rpt"
        End Get
        Set

        End Set
    End Property

    ''' <summary>
    ''' Always true, whatever is assigned.
    ''' </summary>
    Overrides Public Property NewGenerator() As Boolean
        Get
            Return true
        End Get
        Set(Byval value as Boolean)

        End Set
    End Property

    ''' <summary>
    ''' Embedded resource name: the root namespace, a dot, then the file name. Renaming either the
    ''' .rpt or the namespace means changing this string.
    ''' </summary>
    Overrides Public Property FullResourceName() As String
        Get
            Return "calvaDex.salesReport.rpt"
        End Get
        Set

        End Set
    End Property

    ''' <summary>
    ''' Section1 to Section5 read zero-based indexes 0 to 4, so Section5 needs a layout with at
    ''' least five sections. The attributes keep these properties out of the designer's property
    ''' grid and generated code.
    ''' </summary>
    <Browsable(false),  _
     DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Section1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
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
