' Declares the controls and private state of a Windows Forms editing window built around a
' DataGridView of item lines, with header inputs (number, date, note, cost center), an item entry
' row of combo boxes and text boxes, and buttons for save, edit, delete, find, print and
' first/previous/next/last record navigation. Every control is a Friend WithEvents field, so any
' handler bound with a Handles clause attaches as soon as InitializeComponent assigns that
' control. The constructor must run InitializeComponent before any control is read, and Dispose
' releases the components container before handing off to the base Form.
Imports System.Data.SqlClient
Imports Accounting.ClsMain
Imports Classes.ClsMain
Imports Classes
Imports System.Drawing.Drawing2D

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmEditAdjustment
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each WithEvents field stays Nothing until InitializeComponent creates the control, so
    ''' touching one from a field initializer or before the constructor's call would throw a
    ''' NullReferenceException.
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
    Friend WithEvents TxtNote As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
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
    Friend WithEvents DataGridViewImageColumn1 As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TxtTotal As System.Windows.Forms.TextBox
    Friend WithEvents TxtNetItems As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents TxtQtyFill As System.Windows.Forms.Label
    ''' <summary>
    ''' The date picker is the project's own Classes.NullableDateTimePicker2 type rather than the
    ''' standard DateTimePicker, so its value handling depends on that class and not on the standard
    ''' control.
    ''' </summary>
    Friend WithEvents DTInvoice As Classes.NullableDateTimePicker2
    Friend WithEvents LabelCostCenter As System.Windows.Forms.Label
    Friend WithEvents CmbCostCenter As System.Windows.Forms.ComboBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents BtnBrowse As System.Windows.Forms.Button
    Friend WithEvents DataGridViewImageColumn2 As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents RECORDSLABEL As System.Windows.Forms.Label
    Friend WithEvents BtnFirst As System.Windows.Forms.Button
    Friend WithEvents BtnLast As System.Windows.Forms.Button
    Friend WithEvents BtnPrevious As System.Windows.Forms.Button
    Friend WithEvents BtnNext As System.Windows.Forms.Button
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents LblSecurityInNo As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents LblCopyNo As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents LblID As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents LblUserNo As System.Windows.Forms.Label
    Friend WithEvents LblProfit As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents LblCountNo As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents LbLItemQty As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents LblGaidNo As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents LisNo As System.Windows.Forms.ListBox
    Friend WithEvents CmbBatchNo As System.Windows.Forms.ComboBox
    Friend WithEvents LblBatchNo As System.Windows.Forms.Label
    ''' <summary>
    ''' These fields are the grid's column objects, one per line attribute, and code can reach cells
    ''' through either the column object or its Name.
    ''' </summary>
    Friend WithEvents ID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents InvoiceCode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents S As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ItemID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CmbItemNameD As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BrSer As System.Windows.Forms.DataGridViewImageColumn
    ''' <summary>
    ''' Unit and warehouse are combo box columns shown beside the hidden-style UnitID and
    ''' WarehouseID text columns, so the displayed choice and the stored key live in separate cells
    ''' and must be kept in step.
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
    Friend WithEvents NetDetails As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CostPrice As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents OtherPrice As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Delete As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents rowguid As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents OfferItem As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ProductItem As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SerialNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NotesItem As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TaxDetails As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TaxPerItem As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BtnBrowseGaid As System.Windows.Forms.Button
    Friend WithEvents LblQtyUnit As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents LblBrCode As System.Windows.Forms.Label

    ''' <summary>
    ''' These helper objects are created by field initializers, which in Visual Basic run after the
    ''' base Form constructor but before the body of New, so they exist before InitializeComponent
    ''' runs.
    ''' </summary>
    Dim Clsmain As New ClsClasses
    Dim ClsItems As New ClsItems
    Dim ClsPer As New ClsPermissions
    Dim X As Boolean = True
    Dim Tb As New DataTable
    Dim Ad As SqlDataAdapter
    ''' <summary>
    ''' A SqlCommandBuilder, once attached to a SqlDataAdapter, generates the insert, update and
    ''' delete commands from the adapter's select command; here it is only declared and stays
    ''' Nothing until assigned.
    ''' </summary>
    Dim cmd As SqlCommandBuilder
    ''' <summary>
    ''' These strings start as empty rather than Nothing, so string comparisons and concatenation on
    ''' them work before any value is assigned.
    ''' </summary>
    Dim adjuR As String = ""
    Dim DeleteROW As String = ""
    Dim WareID As String = ""

    ''' <summary>
    ''' InitializeComponent builds, configures and lays out every declared control and wires the
    ''' WithEvents handlers; any extra setup placed here must come after this call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base Form's Dispose still runs even if disposing the
        ' components container throws.
        Try
            ' When disposing is False the call comes from the finalizer, where other managed
            ' objects must not be touched; components may also be Nothing if no container-owned
            ' component was ever created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The base Form's Dispose releases the window handle and the child controls, so it
            ' must always be reached whichever branch runs above.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
