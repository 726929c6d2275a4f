' Declares the controls, disposal and form-level data state of a Windows Forms form. Controls are
' declared WithEvents so that handlers in the class can bind to them with Handles clauses. Data
' access state is held in paired fields: a SqlDataAdapter with a SqlCommandBuilder, plus
' DataTables and one ReportDocument kept for the life of the form. The constructor must call
' InitializeComponent before anything else so that every control field exists before any handler
' reads it.
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Data.SqlClient
Imports Classes
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmReceiptSalesInvoices
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base Dispose still runs when disposing the component
        ' container throws.
        Try
            ' When disposing is False the call comes from the finalizer, so managed objects are
            ' left alone. The container can also be Nothing if no designer component needed one.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The base form releases its window handle and child controls here, whichever branch
            ' ran above.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' These WithEvents fields stay Nothing until InitializeComponent assigns them, so code must
    ''' not touch them before the constructor's call returns.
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
    Friend WithEvents CmbNameCustomers As System.Windows.Forms.ComboBox
    Friend WithEvents TxtNote As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TxtTotals As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TxtDiscountAmount As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TxtDiscountPer As System.Windows.Forms.TextBox
    Friend WithEvents TxtDiscountItems As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents CmbNameSalesman As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents TxtInvoiceSalesNo As System.Windows.Forms.TextBox
    Friend WithEvents LblCu As System.Windows.Forms.Label
    Friend WithEvents TxtQtyFill As System.Windows.Forms.Label
    Friend WithEvents TxtNetItems As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    ''' <summary>
    ''' All the grid columns are text box columns, so their cells hold values edited as text.
    ''' </summary>
    Friend WithEvents OfferItem As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ProductItem As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SerialNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NotesItem As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TaxPerItem As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EmployeeID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents StatsTax As System.Windows.Forms.DataGridViewTextBoxColumn

    Dim Clsmain As New ClsClasses
    Dim X As Boolean = True
    Dim ClsPer As New ClsPermissions
    ''' <summary>
    ''' Ad and cmd, like Ad1 and cmd1, are declared without instances and stay Nothing until they
    ''' are assigned. A SqlCommandBuilder only generates insert, update and delete commands for the
    ''' adapter it is attached to.
    ''' </summary>
    Dim Ad As SqlDataAdapter
    Dim cmd As SqlCommandBuilder
    ''' <summary>
    ''' Tb1 and TbD are created with the form, so each starts as an empty table with no columns.
    ''' </summary>
    Dim Tb1 As New DataTable
    Dim Ad1 As SqlDataAdapter
    Dim cmd1 As SqlCommandBuilder
    Dim adjuR As String = ""
    Dim ProTax As String = "1"
    ''' <summary>
    ''' The report document is created once with the form, so every use within one form instance
    ''' shares the same object.
    ''' </summary>
    Dim Report As ReportDocument = New ReportDocument
    Dim TbD As New DataTable
    Dim DeleteROW As String = "", WareID As String = ""

    ''' <summary>
    ''' InitializeComponent has to run first, because it creates and lays out every control field
    ''' declared above.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub
End Class
