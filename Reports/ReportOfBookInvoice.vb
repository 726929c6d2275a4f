' Wraps the Crystal Reports layout ReportOfBookInvoice.rpt as a typed ReportDocument, and
' CachedReportOfBookInvoice.CreateReport builds new instances of it for report caching. The three
' overridden resource properties return fixed values and ignore assignments. The read-only
' properties return report sections and parameter fields by fixed position, so they match the
' layout only while its sections and parameters stay in the same order.
Option Strict Off
Option Explicit On

Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System
Imports System.ComponentModel

Public Class ReportOfBookInvoice
    Inherits ReportClass
    
    Public Overrides Property ResourceName() As String
        Get
            ' This short name pairs with FullResourceName below, and the empty setter discards
            ' assignments, so renaming the .rpt file means editing both strings by hand.
            Return "ReportOfBookInvoice.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property
    
    Public Overrides Property NewGenerator() As Boolean
        Get
            ' Always True whatever is assigned, because the setter is empty.
            Return true
        End Get
        Set
            'Do nothing
        End Set
    End Property
    
    Public Overrides Property FullResourceName() As String
        Get
            ' The "Reports." prefix has to match the namespace under which the .rpt is embedded in
            ' the assembly, so moving the file or changing the root namespace means updating this
            ' string too.
            Return "Reports.ReportOfBookInvoice.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property
    
    ''' <summary>
    ''' Browsable(False) keeps the property out of the designer's property grid, and the Hidden
    ''' setting stops the designer from writing it into generated code.
    ''' </summary>
    <Browsable(false),  _
     DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Section1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Sections are taken by position, with Section1 through Section5 mapping to indexes 0
            ' through 4, so adding or reordering sections in the layout changes which section each
            ' property returns.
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
    
    <Browsable(false),  _
     DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Parameter_Per() As CrystalDecisions.Shared.IParameterField
        Get
            ' Parameter fields are positional too: Parameter_Per is index 0, Parameter_Per1 index
            ' 1 and Parameter_User index 2 of DataDefinition.ParameterFields, so editing the .rpt
            ' must keep that parameter order.
            Return Me.DataDefinition.ParameterFields(0)
        End Get
    End Property
    
    <Browsable(false),  _
     DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Parameter_Per1() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(1)
        End Get
    End Property
    
    <Browsable(false),  _
     DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>  _
    Public ReadOnly Property Parameter_User() As CrystalDecisions.Shared.IParameterField
        Get
            ' This is the highest index used, so every parameter property resolves only when the
            ' layout defines at least three parameter fields.
            Return Me.DataDefinition.ParameterFields(2)
        End Get
    End Property
End Class
