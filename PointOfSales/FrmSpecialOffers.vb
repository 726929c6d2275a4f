' Declares the special-offers form's controls, grid columns and working fields, and supplies its
' constructor and its disposal. Every control is a Friend WithEvents field, so handlers elsewhere
' in the class can bind to it with Handles clauses and any code in the project can reach it
' directly. Field initializers run first, then the constructor builds the controls through
' InitializeComponent, and Dispose tears down the components container before the base form
' releases everything else. The data-access fields hold ADO.NET objects: a SqlCommandBuilder, once
' attached to an adapter, derives insert, update and delete commands from that adapter's select
' command.
Imports System.Data.SqlClient
Imports Classes
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmSpecialOffers
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because these are WithEvents fields, every assignment to one of them re-wires the handlers
    ''' declared with Handles clauses, so a control replaced at run time keeps its events connected.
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
    Friend WithEvents TxtNameSp As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents CmbTypeInvoice As System.Windows.Forms.ComboBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents TxtDiscountItems As System.Windows.Forms.TextBox
    Friend WithEvents DataGridViewImageColumn1 As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents TxtQtyFill As System.Windows.Forms.Label
    Friend WithEvents TxtNetItems As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents RECORDSLABEL As System.Windows.Forms.Label
    Friend WithEvents BtnFirst As System.Windows.Forms.Button
    Friend WithEvents BtnLast As System.Windows.Forms.Button
    Friend WithEvents BtnPrevious As System.Windows.Forms.Button
    Friend WithEvents BtnNext As System.Windows.Forms.Button
    Friend WithEvents BtnBrowse As System.Windows.Forms.Button
    ''' <summary>
    ''' DTInvoice and DTTo use the NullableDateTimePicker2 type rather than the standard
    ''' DateTimePicker, and they are declared WithEvents like the other controls.
    ''' </summary>
    Friend WithEvents DTInvoice As NullableDateTimePicker2
    Friend WithEvents LisNo As System.Windows.Forms.ListBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents BtnSearch As System.Windows.Forms.Button
    Friend WithEvents DTTo As NullableDateTimePicker2
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TxtQtyBouns As System.Windows.Forms.TextBox
    Friend WithEvents BtnBrowseSp As System.Windows.Forms.Button
    Friend WithEvents CmbItemSpNo As System.Windows.Forms.ComboBox
    Friend WithEvents CmbItemSpName As System.Windows.Forms.ComboBox
    Friend WithEvents CmbUnitSpName As System.Windows.Forms.ComboBox
    Friend WithEvents TxtQtySpFill As System.Windows.Forms.Label
    Friend WithEvents LblBatchNo As System.Windows.Forms.Label
    Friend WithEvents CmbBatchNo As System.Windows.Forms.ComboBox
    Friend WithEvents CmbBatchNoSp As System.Windows.Forms.ComboBox
    Friend WithEvents CmbPrice As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TxtPriceIn As System.Windows.Forms.TextBox
    Friend WithEvents TxtQtyIn As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    ''' <summary>
    ''' Grid column fields. Holding each column as a field lets code address it through the field
    ''' rather than through an index or a name string, so reordering the columns does not change
    ''' which column the code touches.
    ''' </summary>
    Friend WithEvents ID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents S As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ItemIDA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ItemNameA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents InvoiceCode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ItemID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UnitID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents WarehouseID As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' A combo box column shows its cell value by matching it against the column's items, and a
    ''' value that is not in that list raises the grid's DataError event.
    ''' </summary>
    Friend WithEvents CmbWare As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents CmbUnitD As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents BatchNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Quantity As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BatchNoSp As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents QuantityBouns As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents QuantityFull As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Price As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TotalDetails As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DiscountDetails As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NetDetails As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CostPrice As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents OtherPrice As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents rowguid As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents OfferItem As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ProductItem As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SerialNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NotesItem As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TaxDetails As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TaxPerItem As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ItemSpID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents QuantitySpFull As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UnitSpID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ItemNameSp As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ItemName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Delete As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents LblBrCode As System.Windows.Forms.Label

    ''' <summary>
    ''' Created once for each form instance by the field initializer, which runs before the
    ''' constructor body and therefore before InitializeComponent.
    ''' </summary>
    Dim Clsmain As New Classes.ClsClasses
    ''' <summary>
    ''' Starts as True rather than the Boolean default of False.
    ''' </summary>
    Dim X As Boolean = True
    Dim ClsPer As New ClsPermissions
    ''' <summary>
    ''' Ad and cmd start as Nothing, so any code that reads them has to assign them first. TbD, by
    ''' contrast, exists from construction and stays non-Nothing unless it is reassigned.
    ''' </summary>
    Dim Ad As SqlDataAdapter
    Dim cmd As SqlCommandBuilder
    Dim TbD As New DataTable


    ''' <summary>
    ''' adjuR, DeleteROW and WareID are initialized to empty strings rather than being left as
    ''' Nothing.
    ''' </summary>
    Dim adjuR As String = ""
    ''' <summary>
    ''' Declared Private explicitly and defaults to False. The neighbouring Dim fields are also
    ''' Private, because Dim inside a class means Private.
    ''' </summary>
    Private mRecreating As Boolean
    Dim DeleteROW As String = ""
    Dim WareID As String = ""

    ''' <summary>
    ''' InitializeComponent must run before any other constructor code, so that the controls exist
    ''' and have their properties set by the time later statements touch them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally ensures the base Dispose still runs even when disposing the components
        ' container throws.
        Try
            ' When disposing is False the call comes from the finalizer, and other managed objects
            ' must not be touched then. The components container stays Nothing when the form has
            ' no designer components that need it.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The base Form disposes its child controls and releases its window handle. Skipping
            ' this call would leave those resources open.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
