Imports System.ComponentModel
Imports CrystalDecisions.CrystalReports.Engine

''' <summary>Typed wrapper over the layout GroupsAssets.rpt, as its twin GroupsAssetsEng.</summary>
Public Class GroupsAssets
    Inherits ReportClass

    ''' <summary>
    ''' Fixed name of the layout; the setter discards whatever it is given, so this class always
    ''' points at GroupsAssets.rpt.
    ''' </summary>
    Public Overrides Property ResourceName As String
        Get
            Return "GroupsAssets.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property

    ''' <summary>
    ''' Always True; the setter discards any value.
    ''' </summary>
    Public Overrides Property NewGenerator As Boolean
        Get
            Return True
        End Get
        Set
            'Do nothing
        End Set
    End Property

    ''' <summary>
    ''' ResourceName with the "Reports." prefix; this one, too, cannot be changed through its
    ''' setter.
    ''' </summary>
    Public Overrides Property FullResourceName As String
        Get
            Return "Reports.GroupsAssets.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property

    ''' <summary>
    ''' Section1 to Section5 take sections by position 0 to 4, not by name, so adding or moving a
    ''' section in the layout changes which section each property returns.
    ''' </summary>
    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public ReadOnly Property Section1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(0)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public ReadOnly Property Section2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(1)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public ReadOnly Property Section3() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(2)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public ReadOnly Property Section4() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(3)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public ReadOnly Property Section5() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(4)
        End Get
    End Property

    ''' <summary>
    ''' Taken by position 0, not by name; FrmMainReport sets the parameter named "Per" by name, so
    ''' this property and that call agree only while "Per" stays first in the layout.
    ''' </summary>
    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public ReadOnly Property Parameter_Per() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(0)
        End Get
    End Property

    ''' <summary>
    ''' Second parameter by position; if the layout's parameters are reordered, this property
    ''' returns a different field without any error.
    ''' </summary>
    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public ReadOnly Property Parameter_User() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(1)
        End Get
    End Property
End Class
