' Declares a Windows Forms form for entering invoices: an item grid with its text columns, combo
' boxes for item, unit, warehouse, price, customer, branch, salesman, fund, payment and cost
' center, and text boxes for quantity, discounts, totals, net amounts and VAT. It also declares
' command and record-navigation buttons, an options menu, a tooltip and a status strip. Because
' the class is Partial, these declarations merge at compile time with every other Partial
' declaration of FrmSalesInvoices in the assembly. The SQL adapter, command builder and recreation
' flag are class-level state that starts as Nothing or False until assigned.
Imports BasicData
Imports System.Drawing.Printing
Imports System.Data
Imports System.Data.SqlClient
Imports System.Math
Imports Classes.ClsMain.Main
Imports Classes
Imports System.Resources
Imports System.ComponentModel
Imports System.Net.Mail
Imports System.Net.NetworkInformation
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports PointOfSales.Information_Database

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmSalesInvoices
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each control is Friend, so code anywhere in the assembly can reach it, and WithEvents, so
    ''' handler methods with Handles clauses on these fields bind to whatever instance the field
    ''' holds; assigning a new control to a field detaches those handlers from the old instance and
    ''' attaches them to the new one.
    ''' </summary>
    Friend WithEvents TxtIDDe As System.Windows.Forms.TextBox
    ''' <summary>
    ''' The column fields named EmployeeID through StatsTax further down are
    ''' DataGridViewTextBoxColumn instances, so cells in those columns hold edited values as
    ''' text-box content rather than images or check states.
    ''' </summary>
    Friend WithEvents DGVINVOICE As System.Windows.Forms.DataGridView
    Friend WithEvents CmbItemName As System.Windows.Forms.ComboBox
    Friend WithEvents TxtQty As System.Windows.Forms.TextBox
    Friend WithEvents BtnAddItem As System.Windows.Forms.Button
    Friend WithEvents CmbUnitName As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' The field name is spelled CmbWarehoseName, and any Handles clause or reference must use that
    ''' exact spelling.
    ''' </summary>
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
    Friend WithEvents CmbPayments As System.Windows.Forms.ComboBox
    Friend WithEvents CmbFund As System.Windows.Forms.ComboBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents CmbNameSalesman As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    ''' <summary>
    ''' Declared as an image column, unlike the text columns declared below.
    ''' </summary>
    Friend WithEvents DataGridViewImageColumn1 As System.Windows.Forms.DataGridViewImageColumn
    ''' <summary>
    ''' Despite its Txt prefix this field is a Label, so it only displays text and raises no
    ''' text-box editing events such as KeyPress for user input.
    ''' </summary>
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
    ''' <summary>
    ''' BtnBrowse and BtnBrows are two separate buttons, so a handler bound to one does not fire for
    ''' the other.
    ''' </summary>
    Friend WithEvents BtnBrowse As System.Windows.Forms.Button
    Friend WithEvents BtnBrows As System.Windows.Forms.Button
    ''' <summary>
    ''' DTInvoice and DTSalesman use two different picker types from the Classes namespace,
    ''' NullableDateTimePicker2 and NullableDateTimePicker1, so members used on one cannot be
    ''' assumed to exist on the other.
    ''' </summary>
    Friend WithEvents DTInvoice As Classes.NullableDateTimePicker2
    Friend WithEvents LblBranchCus As System.Windows.Forms.Label
    Friend WithEvents LisNo As System.Windows.Forms.ListBox
    Friend WithEvents BtnCashier As System.Windows.Forms.Button
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents CmbNameCustomers As System.Windows.Forms.ComboBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    ''' <summary>
    ''' BtnOption is a menu item rather than a Button, so it raises ToolStripItem events and has no
    ''' Button-specific members.
    ''' </summary>
    Friend WithEvents BtnOption As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BtnRepetInvoice As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExpInvoice As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents DTSalesman As Classes.NullableDateTimePicker1
    Friend WithEvents TxtSalesmanNo As System.Windows.Forms.TextBox
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents LabelCostCenter As System.Windows.Forms.Label
    Friend WithEvents CmbCostCenter As System.Windows.Forms.ComboBox
    Friend WithEvents CmbBranchCustomer As System.Windows.Forms.ComboBox
    Friend WithEvents TxtExAmount As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    ''' <summary>
    ''' The status strip holds ToolStripStatusLabel items, which are not controls on the form and so
    ''' are not found by searching the form's Controls collection.
    ''' </summary>
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel12 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents TsMaxCreditCustomers As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel10 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents EmployeeID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ComisEmp As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ItemSpID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PriceS As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents QuantityS As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents St As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SGroNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents StatsTax As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' TxtVat0 and TxtVat1 are distinct text boxes, so each needs its own reference where its value
    ''' is read or written.
    ''' </summary>
    Friend WithEvents TxtVat0 As System.Windows.Forms.TextBox
    Friend WithEvents TxtVat1 As System.Windows.Forms.TextBox
    Friend WithEvents LblRecieNo As System.Windows.Forms.Label

    ''' <summary>
    ''' Class-level Dim makes this Private to the form; it stays Nothing until assigned, so calling
    ''' Fill or Update on it before that raises a NullReferenceException.
    ''' </summary>
    Dim Ad As SqlDataAdapter
    ''' <summary>
    ''' A SqlCommandBuilder attached to an adapter derives insert, update and delete commands from
    ''' that adapter's select command, which needs the select to return a primary key or unique
    ''' column.
    ''' </summary>
    Dim cmd As SqlCommandBuilder

    ''' <summary>
    ''' Private Boolean that starts False, kept for the lifetime of the form instance.
    ''' </summary>
    Private mRecreating As Boolean

End Class
