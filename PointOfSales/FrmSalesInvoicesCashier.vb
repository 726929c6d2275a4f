' Declares the controls and form-level state of a cashier sales-invoice window. Item, unit,
' warehouse, batch, quantity and price inputs sit beside the DGVINVOICE grid, whose typed columns
' hold one invoice line per row, while text boxes show totals, discounts, VAT and net amounts. The
' fields below the controls hold serial-port settings, paired setting strings, a data adapter and
' command builder over one DataTable, and a Crystal Reports document, which the rest of the
' partial class works with. The constructor must build the controls before any of them is used,
' and Dispose releases the designer's component container.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmSalesInvoicesCashier
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend lets other code in the same assembly reach these controls, and WithEvents lets
    ''' Handles clauses attach to whatever control is currently assigned to the field. The fields
    ''' are only declared here, so each one stays Nothing until InitializeComponent assigns it.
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
    Friend WithEvents BtnExit As System.Windows.Forms.Button
    Friend WithEvents BtnSave As System.Windows.Forms.Button
    Friend WithEvents CmbItemNo As System.Windows.Forms.ComboBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents TxtTime As System.Windows.Forms.TextBox
    Friend WithEvents LblType As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TxtTotals As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TxtDiscountAmount As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TxtDiscountPer As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents CmbFund As System.Windows.Forms.ComboBox
    Friend WithEvents DataGridViewImageColumn1 As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents TxtQtyFill As System.Windows.Forms.Label
    Friend WithEvents TxtNetItems As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents BtnBrowse As System.Windows.Forms.Button
    ''' <summary>
    ''' This control is the Classes.NullableDateTimePicker2 type rather than the stock
    ''' DateTimePicker, so its value handling follows that class, not the framework control.
    ''' </summary>
    Friend WithEvents DTInvoice As Classes.NullableDateTimePicker2
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TxtDiscountItems As System.Windows.Forms.TextBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TxtQtyTotal As System.Windows.Forms.TextBox
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    ''' <summary>
    ''' This is a ToolStripStatusLabel, which is a ToolStrip item and not a Control, so it lives in
    ''' a strip's Items collection rather than in a form or panel Controls collection.
    ''' </summary>
    Friend WithEvents TSQtyOld As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents CmbPrice As System.Windows.Forms.ComboBox
    Friend WithEvents TxtSeachInNo As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents TxtCustomerName As System.Windows.Forms.TextBox
    Friend WithEvents BtnReturnInvoice As System.Windows.Forms.Button
    Friend WithEvents BtnAdd As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents LblBatchNo As System.Windows.Forms.Label
    Friend WithEvents CmbBatchNo As System.Windows.Forms.ComboBox
    Friend WithEvents BtnFav As System.Windows.Forms.Button
    Friend WithEvents BtnReturnAmount As System.Windows.Forms.Button
    Friend WithEvents LblBrCode As System.Windows.Forms.Label
    Friend WithEvents TxtVat0 As System.Windows.Forms.TextBox
    Friend WithEvents TxtVat1 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' From here on, the fields are the columns of DGVINVOICE. The ID columns UnitID and
    ''' WarehouseID are declared alongside the combo-box columns CmbUnitD and CmbWare.
    ''' </summary>
    Friend WithEvents ID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents InvoiceCode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents S As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ItemID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CmbItemNameD As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' An image column shows a picture in each cell instead of editable text. Delete, declared
    ''' below, is the same kind of column.
    ''' </summary>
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
    Friend WithEvents rowguid As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents OfferItem As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ProductItem As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SerialNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NotesItem As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TaxPerItem As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ItemSpID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UnitSpID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents QuantitySpFull As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EmployeeID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ComisEmp As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PriceS As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents QuantityS As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents St As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SGroNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents StatsTax As System.Windows.Forms.DataGridViewTextBoxColumn

    ''' <summary>
    ''' These helper objects are created once for each form instance when its fields initialise,
    ''' which happens before the constructor body runs.
    ''' </summary>
    Dim Clsmain As New Classes.ClsClasses
    Dim ClsPer As New Classes.ClsPermissions
    Dim ClsTlv As New Classes.TLV
    ''' <summary>
    ''' The adapter and command builder are declared but not created here. A SqlCommandBuilder, once
    ''' attached to an adapter, generates the insert, update and delete commands from that adapter's
    ''' select command. TbD starts out as an empty DataTable.
    ''' </summary>
    Dim Ad As SqlClient.SqlDataAdapter
    Dim cmd As SqlClient.SqlCommandBuilder
    Dim TbD As New DataTable
    Dim ParityNo As String
    Dim DataBit As String
    Dim StopBit As String
    Dim HandShaking As String
    Dim MSGWelcome As String
    Dim PortNo As String
    Dim Speed As String
    ''' <summary>
    ''' ParitySelected holds a System.IO.Ports.Parity enum value, while the settings above it are
    ''' plain strings.
    ''' </summary>
    Dim ParitySelected As System.IO.Ports.Parity
    Dim DataSelected As System.IO.Ports.Parity
    Dim StopSelected As System.IO.Ports.Parity

    ''' <summary>
    ''' Each name in this group has a matching field that ends in Value just below it. None of these
    ''' are given a starting value, so they read as Nothing until they are set.
    ''' </summary>
    Dim POSFlag As String
    Dim PosCode As String
    Dim TotalPriceCategory As String
    Dim Weight As String
    Dim CheckDigit As String
    Dim WeightTax As String

    Dim POSFlagValue As String
    Dim PosCodeValue As String
    Dim TotalPriceCategoryValue As String
    Dim WeightValue As String
    Dim CheckDigitValue As String
    ''' <summary>
    ''' These strings start non-empty or empty on purpose, so that reads made before any assignment
    ''' never see Nothing.
    ''' </summary>
    Dim BarCodeAdd As String = ""
    ''' <summary>
    ''' Flags such as OfferItems, ShowPa and ProTax are kept as strings, so tests against them are
    ''' string comparisons and not Boolean or numeric ones.
    ''' </summary>
    Dim OfferItems As String = "0"
    ''' <summary>
    ''' In VB, the number in an array declaration is the upper bound. objDis(3) therefore has four
    ''' slots, 0 to 3, and ObInformation(4) has five.
    ''' </summary>
    Dim objDis(3) As Object
    Dim ObInformation(4) As Object
    Dim PrintAuto As String = ""
    Dim SelectMobile As String = ""
    Dim ShowPa As String = "True"
    ''' <summary>
    ''' PK is an Int16, so it holds only values from -32768 to 32767.
    ''' </summary>
    Dim PK As Int16 = 0
    Dim ProTax As String = "1"
    Dim NameComPrint As String = ""
    Dim Report As New CrystalDecisions.CrystalReports.Engine.ReportDocument
    ''' <summary>
    ''' mRecreating is the only field here declared Private, and as a Boolean it starts as False.
    ''' </summary>
    Private mRecreating As Boolean
    Dim DeleteROW As String = ""
    ''' <summary>
    ''' ObOffer(2) gives three slots and ObItemsData(4) gives five, again counting from index 0.
    ''' </summary>
    Dim ObOffer(2) As Object
    Dim ObItemsData(4) As Object
    Dim WareID As String = ""

    ''' <summary>
    ''' InitializeComponent has to run first so that the WithEvents fields refer to real controls
    ''' before any handler or other member touches them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes sure the base Form dispose still runs even if disposing the component
        ' container throws.
        Try
            ' When disposing is False, the call comes from finalization, so managed components are
            ' left alone. components can also be Nothing when the designer created no container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
