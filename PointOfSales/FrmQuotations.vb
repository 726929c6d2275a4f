' Declares one part of a Windows Forms form: the controls placed by the designer, the columns for
' the DataGridView cells, and private working state. The working state includes a SQL data adapter
' and command builder, a DataTable, a Crystal Reports document, helper and permission objects, and
' a few string and boolean flags. The constructor builds the controls through InitializeComponent.
' The Dispose override tears down the designer's component container before handing off to the
' base form.
Imports Classes
Imports System.Data.SqlClient
Imports System.ComponentModel
Imports CrystalDecisions.CrystalReports.Engine

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmQuotations
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally makes sure MyBase.Dispose still runs if disposing the component
        ' container throws, so the form's window handle and controls are always released.
        Try
            ' Disposal only happens when disposing is True, meaning Dispose was called explicitly
            ' and not from finalization. The check for Nothing covers forms whose designer never
            ' created the container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The disposing flag is passed through unchanged so the base Form applies the same
            ' managed-versus-finalizer distinction.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declaring controls as Friend WithEvents lets handlers bind with Handles clauses. Assigning a
    ''' new control to one of these fields moves the handlers to that control automatically. Every
    ''' one of them is Nothing until InitializeComponent runs.
    ''' </summary>
    Friend WithEvents TxtIDDe As System.Windows.Forms.TextBox
    Friend WithEvents DGVINVOICE As System.Windows.Forms.DataGridView
    Friend WithEvents CmbItemName As System.Windows.Forms.ComboBox
    Friend WithEvents TxtQty As System.Windows.Forms.TextBox
    Friend WithEvents BtnAddItem As System.Windows.Forms.Button
    Friend WithEvents CmbUnitName As System.Windows.Forms.ComboBox
    Friend WithEvents CmbWarehoseName As System.Windows.Forms.ComboBox
    Friend WithEvents TxtPrice As System.Windows.Forms.TextBox
    Friend WithEvents TxtID As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents TxtInvoiceNo As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TxtNet As System.Windows.Forms.TextBox
    Friend WithEvents BtnFind As System.Windows.Forms.Button
    Friend WithEvents BtnPrint As System.Windows.Forms.Button
    Friend WithEvents BtnUndo As System.Windows.Forms.Button
    Friend WithEvents BtnExit As System.Windows.Forms.Button
    Friend WithEvents BtnNew As System.Windows.Forms.Button
    Friend WithEvents BtnDelete As System.Windows.Forms.Button
    Friend WithEvents BtnEdit As System.Windows.Forms.Button
    Friend WithEvents BtnSave As System.Windows.Forms.Button
    Friend WithEvents CmbItemNo As System.Windows.Forms.ComboBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents TxtTime As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents LblType As System.Windows.Forms.Label
    Friend WithEvents CmbPrice As System.Windows.Forms.ComboBox
    Friend WithEvents TxtNote As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TxtTotals As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TxtDiscountAmount As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TxtDiscountPer As System.Windows.Forms.TextBox
    Friend WithEvents CmbTypeInvoice As System.Windows.Forms.ComboBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents TxtDiscountItems As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents CmbFund As System.Windows.Forms.ComboBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    ''' <summary>
    ''' These designer-numbered column fields, from 7 to 26, are separate from the named columns
    ''' declared below. Renaming or removing one means updating every place that refers to it by
    ''' this name.
    ''' </summary>
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn15 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn16 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn17 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn18 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn19 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn20 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn21 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn22 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn23 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn24 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn25 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn26 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TxtVat0 As System.Windows.Forms.TextBox
    Friend WithEvents TxtVat1 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' The columns from ID to Delete are typed individually. Text columns hold editable text cells,
    ''' image columns show pictures, and combo box columns give each row a drop-down of values.
    ''' </summary>
    Friend WithEvents ID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents InvoiceCode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents S As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ItemID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CmbItemNameD As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' BrSer and Delete are DataGridViewImageColumn. Their cells display images and cannot be
    ''' edited as text, so clicks on them have to be handled as cell events.
    ''' </summary>
    Friend WithEvents BrSer As System.Windows.Forms.DataGridViewImageColumn
    ''' <summary>
    ''' CmbUnitD and CmbWare are DataGridViewComboBoxColumn. Each value stored in their cells has to
    ''' match an item of the column's data source, or the grid raises a DataError.
    ''' </summary>
    Friend WithEvents CmbUnitD As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents CmbWare As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents UnitID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents WarehouseID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BatchNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Quantity As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents QuantityBouns As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents QuantityFull As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Price As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TotalDetails As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DiscountDetails As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TaxDetails As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NetDetails As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CostPrice As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents OtherPrice As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents OfferItem As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ProductItem As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SerialNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NotesItem As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TaxPerItem As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ItemSpID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EmployeeID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents StatsTax As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SpeciaQty As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Delete As System.Windows.Forms.DataGridViewImageColumn

    ''' <summary>
    ''' Field initializers such as this one run in the constructor after the base Form is
    ''' constructed but before InitializeComponent. The helper objects therefore exist before any
    ''' control does.
    ''' </summary>
    Dim Clsmain As New ClsClasses
    ''' <summary>
    ''' X starts as True for every new instance of the form.
    ''' </summary>
    Dim X As Boolean = True
    Dim ClsPer As New ClsPermissions
    ''' <summary>
    ''' Ad and cmd start as Nothing and must be assigned before use. A SqlCommandBuilder attached to
    ''' an adapter derives its insert, update and delete commands from the adapter's SelectCommand,
    ''' and that query must return a primary key or unique column.
    ''' </summary>
    Dim Ad As SqlClient.SqlDataAdapter
    Dim cmd As SqlCommandBuilder
    ''' <summary>
    ''' TbD starts as an empty DataTable with no columns. An adapter's Fill adds the schema and
    ''' rows.
    ''' </summary>
    Dim TbD As New DataTable
    Dim adjuR As String = ""
    ''' <summary>
    ''' ProTax is kept as the string "1", not as a number, so any comparison against it is a string
    ''' comparison.
    ''' </summary>
    Dim ProTax As String = "1"
    ''' <summary>
    ''' One ReportDocument is created with each form instance and kept in this field for the form's
    ''' lifetime.
    ''' </summary>
    Dim Report As New ReportDocument
    ''' <summary>
    ''' mRecreating starts as False because that is the Boolean default.
    ''' </summary>
    Dim mRecreating As Boolean
    ''' <summary>
    ''' DeleteROW, WareID and SaID start as empty strings rather than Nothing, so string methods can
    ''' be called on them without a null check.
    ''' </summary>
    Dim DeleteROW As String = ""
    Dim WareID As String = ""
    Dim SaID As String = ""

    ''' <summary>
    ''' InitializeComponent has to run first in the constructor. It creates every control and
    ''' column, sets their properties and wires their events.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
