' Declares part of a Windows Forms class: grid column fields, a SQL data adapter with a command
' builder, serial port settings kept as text, and integer and boolean fields in two matching
' coordinate-and-flag sets. Only fields appear here, so any order of use comes from the class's
' methods. The Imports give the class unqualified access to the shared members of the accounting,
' basic data, report and invoice classes, and to System.IO.Ports.
Imports Accounting.ClsAccounting
Imports Accounting.ClsVouchers
Imports Accounting.ClsVouchersDetails
Imports System.IO.Ports
Imports BasicData.ClsBasic
Imports System.Data.SqlClient
Imports Classes
Imports Classes.ClsClasses
Imports Reports.GeneralReports
Imports Reports.FrmReports
Imports Purchases.ClsInvoices
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmSalesInvoicesCashierDisplay
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declaring the columns WithEvents lets handlers in the class bind to their events with
    ''' Handles clauses.
    ''' </summary>
    Friend WithEvents BatchNoD As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents QuantityD As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents QuantityBounsD As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents QuantityFullD As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PriceD As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TotalDetailsD As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DiscountDetailsD As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TaxDetailsD As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NetDetailsD As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CostPriceD As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents OtherPriceD As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DeleteD As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents rowguidD As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents OfferItemD As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ProductItemD As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SerialNoD As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NotesItemD As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TaxPerItemD As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ItemSpIDD As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SNoD As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents QuantitySD As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PriceSD As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents StD As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SGroNoD As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LblBrCode As System.Windows.Forms.Label

    ''' <summary>
    ''' A SqlCommandBuilder builds insert, update and delete commands only for the adapter it is
    ''' attached to, and only when that adapter's select command returns a primary key or unique
    ''' column.
    ''' </summary>
    Dim Ad As SqlClient.SqlDataAdapter
    Dim cmd As SqlClient.SqlCommandBuilder
    'Variables
    ''' <summary>
    ''' Serial port settings are kept as text. SerialPort takes baud rate and data bits as integers
    ''' and stop bits and handshake as enums, so each value has to be converted first, and malformed
    ''' text fails at that conversion.
    ''' </summary>
    Dim ParityNo As String
    Dim DataBit As String
    Dim StopBit As String
    Dim HandShaking As String
    Dim MSGWelcome As String
    Dim PortNo As String
    Dim Speed As String
    ''' <summary>
    ''' ParitySelected is a System.IO.Ports.Parity value, so it can be given to SerialPort.Parity
    ''' without the text conversion the string settings need.
    ''' </summary>
    Dim ParitySelected As Parity
    Dim DataSelected As Parity
    Dim StopSelected As Parity
    ''' <summary>
    ''' Each of these five strings is paired with a field of the same name plus Value below, giving
    ''' two parallel sets of five.
    ''' </summary>
    Dim POSFlag As String
    Dim PosCode As String
    Dim TotalPriceCategory As String
    Dim Weight As String
    Dim CheckDigit As String
    Dim SecBg As String
    Dim WeightTax As String
    Dim POSFlagValue As String
    Dim PosCodeValue As String
    Dim TotalPriceCategoryValue As String
    Dim WeightValue As String
    Dim CheckDigitValue As String
    Private mRecreating As Boolean
    ''' <summary>
    ''' Two independent sets of X, Y and drag flag are kept, so updating one set leaves the other
    ''' unchanged.
    ''' </summary>
    Dim cursorX As Integer
    Dim CursorY As Integer
    Dim Dragging As Boolean
    Dim cursorX1 As Integer
    Dim CursorY1 As Integer
    Dim Dragging1 As Boolean
End Class
