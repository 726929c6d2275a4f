' Declares the fields of a Windows Forms window built around an invoice-line grid, with combo
' boxes, text boxes, labels, command buttons and menu items around it. Each control field is
' Friend WithEvents, so any method of this partial class can attach to its events with a Handles
' clause, and Visual Basic re-attaches those handlers whenever the field is assigned a new
' control. The closing pair of fields is a SQL Server data adapter and command builder, which
' carry no events and are visible only inside the class.
Imports Classes
Imports System.Data.SqlClient
Imports BasicData
Imports System.Net.Mail
Imports CrystalDecisions
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Math
Imports Reports.ClsReports
Imports Accounting.ClsAccount
Imports System.Drawing.Printing

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmReturnSalesInvoices
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents TxtIDDe As System.Windows.Forms.TextBox
    ''' <summary>
    ''' The grid's columns are declared separately below as individual column fields; a column
    ''' appears in the grid only once it is added to the grid's Columns collection, and its Name is
    ''' what index lookups such as Cells("Price") match against.
    ''' </summary>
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
    Friend WithEvents LblType As System.Windows.Forms.Label
    ''' <summary>
    ''' A combo box and a text box both carry price data; when changing one, check how the other is
    ''' filled and read so the two do not drift apart.
    ''' </summary>
    Friend WithEvents CmbPrice As System.Windows.Forms.ComboBox
    Friend WithEvents CmbNameCustomers As System.Windows.Forms.ComboBox
    Friend WithEvents TxtNote As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TxtTotals As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    ''' <summary>
    ''' Kept beside the percentage field that follows; if one is derived from the other, for example
    ''' 10 percent of a total of 200 giving 20, edits must keep both consistent.
    ''' </summary>
    Friend WithEvents TxtDiscountAmount As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TxtDiscountPer As System.Windows.Forms.TextBox
    Friend WithEvents CmbTypeInvoice As System.Windows.Forms.ComboBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents TxtDiscountItems As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSDeliveryReport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrmQrCode As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FrmInvoiceSendEmail As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrmCashierSendEmail As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LblBrCode As System.Windows.Forms.Label
    Friend WithEvents LblBrCode1 As System.Windows.Forms.Label
    Friend WithEvents TxtVat0 As System.Windows.Forms.TextBox
    Friend WithEvents TxtVat1 As System.Windows.Forms.TextBox
    Friend WithEvents DataGridViewTextBoxColumn32 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents InvoiceCode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents S As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ItemID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CmbItemNameD As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' An image column's cells hold Image values rather than text, so reading them as numbers or
    ''' strings fails; clicks on the image raise the grid's cell click events with this column's
    ''' index.
    ''' </summary>
    Friend WithEvents BrSer As System.Windows.Forms.DataGridViewImageColumn
    ''' <summary>
    ''' Combo box column cells only display values found in the column's Items or DataSource; a cell
    ''' value absent from that list makes the grid raise its DataError event when the row is painted
    ''' or committed.
    ''' </summary>
    Friend WithEvents CmbUnitD As System.Windows.Forms.DataGridViewComboBoxColumn
    ''' <summary>
    ''' Same list rule as the unit column applies: every warehouse value placed in a cell must exist
    ''' among the column's items before the row is shown.
    ''' </summary>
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
    ''' <summary>
    ''' Image column used as a per-row button; handlers typically compare the clicked ColumnIndex
    ''' with this column's Index before acting, so that clicks elsewhere in the row are ignored.
    ''' </summary>
    Friend WithEvents Delete As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents OfferItem As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ProductItem As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SerialNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NotesItem As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TaxPerItem As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EmployeeID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ComisEmp As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ItemSpID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents QuantityS As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PriceS As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents St As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents StatsTax As System.Windows.Forms.DataGridViewTextBoxColumn

    ''' <summary>
    ''' A class-level Dim is Private; a SqlDataAdapter fills DataTables through Fill and writes
    ''' changed rows back through Update, which needs insert, update and delete commands.
    ''' </summary>
    Dim Ad As SqlDataAdapter
    ''' <summary>
    ''' Despite the name, this is a command builder, not a command; once tied to an adapter it
    ''' generates that adapter's insert, update and delete commands from a single-table SELECT,
    ''' which must return a primary key or unique column for updates and deletes to be generated.
    ''' </summary>
    Dim cmd As SqlCommandBuilder
End Class
