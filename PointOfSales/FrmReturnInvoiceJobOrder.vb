' Declares the columns, helper objects and state fields of a Windows form, builds its controls in
' the constructor, and on disposal releases its designer component container before the base form
' cleans up.
Imports System.Data.SqlClient
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmReturnInvoiceJobOrder
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declaring these grid columns WithEvents lets event handlers bind to them with Handles
    ''' clauses.
    ''' </summary>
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
    Friend WithEvents SpeciaQty As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Delete As System.Windows.Forms.DataGridViewImageColumn

    Private Clsmain As New Classes.ClsClasses
    Dim X As Boolean = True
    Private ClsPer As New Classes.ClsPermissions
    ''' <summary>
    ''' The table exists from construction but stays empty until something fills it.
    ''' </summary>
    Private TbD As New DataTable
    ''' <summary>
    ''' The adapter and command builder stay Nothing until assigned.
    ''' </summary>
    Dim Ad As SqlDataAdapter
    Dim cmd As SqlCommandBuilder
    Private adjuR As String = ""
    ''' <summary>
    ''' Held as the string "1", not a number.
    ''' </summary>
    Private ProTax As String = "1"
    Private Report As New CrystalDecisions.CrystalReports.Engine.ReportDocument
    ''' <summary>
    ''' Declared WithEvents so the client's events, such as SendCompleted, can be handled.
    ''' </summary>
    Private WithEvents SmtpServer As New System.Net.Mail.SmtpClient
    Private DeleteROW As String = ""
    Private WareID As String = ""
    Private SaID As String = ""

    ''' <summary>
    ''' InitializeComponent must run before any control is touched.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally guarantees the base form is disposed even if releasing components throws.
        Try
            ' Managed components are released only on explicit disposal, and only when the
            ' designer created a container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
