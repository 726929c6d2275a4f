' Declares the designer-side half of a cashier form for returning sales invoices: the label, text
' boxes and grid columns for invoice detail rows, plus form-level state. That state covers helper
' class instances, a data table with its SQL adapter fields, serial-port and barcode-weight
' settings held as strings, and a Crystal Reports document. The constructor builds the controls
' through InitializeComponent, and the Dispose override tears down the designer component
' container before the base form.
Imports System.IO.Ports
Imports System.Data.SqlClient
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmReturnSalesInvoicesCashier
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally guarantees the base form still disposes even if disposing the component
        ' container throws.
        Try
            ' Managed components are released only on an explicit Dispose (disposing True), and
            ' only when the container was created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets other parts of the class attach handlers to these controls through Handles
    ''' clauses.
    ''' </summary>
    Friend WithEvents LblBrCode1 As System.Windows.Forms.Label
    Friend WithEvents TxtVat0 As System.Windows.Forms.TextBox
    Friend WithEvents TxtVat1 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' These fields are the columns of the invoice detail grid; text, image and combo box column
    ''' types set how each cell is edited.
    ''' </summary>
    Friend WithEvents ID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents InvoiceCode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents S As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ItemID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CmbItemNameD As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BrSer As System.Windows.Forms.DataGridViewImageColumn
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
    Friend WithEvents Delete As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents OfferItem As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ProductItem As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SerialNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NotesItem As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TaxPerItem As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EmployeeID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ItemSpID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PriceS As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents QuantityS As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents St As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents StatsTax As System.Windows.Forms.DataGridViewTextBoxColumn

    ''' <summary>
    ''' Field initializers run once per form instance, before the constructor body, so these helpers
    ''' exist before InitializeComponent is called.
    ''' </summary>
    Dim Clsmain As New Classes.ClsClasses
    Dim ClsPer As New Classes.ClsPermissions
    Dim ClsTlv As New Classes.TLV
    Dim Tb As New DataTable
    ''' <summary>
    ''' Ad and cmd are declared without New and stay Nothing until assigned elsewhere.
    ''' </summary>
    Dim Ad As SqlClient.SqlDataAdapter
    Dim cmd As SqlClient.SqlCommandBuilder
    Dim adjuR As String = ""

    ''' <summary>
    ''' Every setting here is a String, so numeric values such as a port speed need converting
    ''' before use.
    ''' </summary>
    Dim ParityNo, DataBit, StopBit, HandShaking, MSGWelcome, PortNo, Speed As String
    Dim POSFlag, PosCode, TotalPriceCategory, Weight, CheckDigit, WeightTax As String
    Dim POSFlagValue, PosCodeValue, TotalPriceCategoryValue, WeightValue, CheckDigitValue As String
    Dim BarCodeAdd As String = ""
    ''' <summary>
    ''' VB array bounds are upper indexes, so objDis(2) holds three slots (0 to 2) and
    ''' ObInformation(4) holds five.
    ''' </summary>
    Dim objDis(2), ObInformation(4) As Object
    Dim PrintAuto As String = ""
    Dim ProTax As String = "1"
    ''' <summary>
    ''' Int16 limits PK to the range -32768 to 32767.
    ''' </summary>
    Dim PK As Int16 = 0
    Dim NameComPrint As String = ""
    Private Report As New CrystalDecisions.CrystalReports.Engine.ReportDocument
    Dim TbD As New DataTable()
    Dim DeleteROW As String = ""

    ''' <summary>
    ''' ObOffer(5) holds six slots, indexes 0 through 5.
    ''' </summary>
    Dim ObOffer(5) As Object
    Dim WareID As String = ""

    ''' <summary>
    ''' InitializeComponent must run first so the declared controls exist before any other code
    ''' touches them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub
End Class
