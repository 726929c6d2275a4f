' A designer-generated partial Windows Forms class for a customers screen, holding the form's
' controls and a few shared data fields. The constructor builds the controls, and Dispose releases
' them along with the designer's component container. Every control is a WithEvents field, so
' handlers declared with Handles clauses elsewhere in the class bind to whatever instance the
' field holds. The DataSet, data adapter and command builder are shared form state. Only the
' DataSet is created up front; the adapter and builder stay Nothing until assigned.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmCustomers
    Inherits System.Windows.Forms.Form

    Dim Clsmain As New Classes.ClsClasses
    Dim X As Boolean = True
    Dim ClsPer As New Classes.ClsPermissions
    Dim Tb As New DataSet
    ''' <summary>
    ''' Stays Nothing until assigned, so calling Fill or Update on it before then throws
    ''' NullReferenceException.
    ''' </summary>
    Dim Ad As SqlClient.SqlDataAdapter
    Dim cmd As SqlClient.SqlCommandBuilder

    ''' <summary>
    ''' InitializeComponent must run first, because every control field is Nothing until it has been
    ''' created there.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base form still disposes even if disposing the
        ' component container throws.
        Try
            ' When disposing is False the call comes from finalization, so managed components are
            ' left alone; the container can also be Nothing when the designer created no
            ' components.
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
    ''' Assigning a new control to a WithEvents field detaches the handlers from the old instance
    ''' and attaches them to the new one.
    ''' </summary>
    Friend WithEvents TxtTaxNo As System.Windows.Forms.TextBox
    Friend WithEvents CmbType As System.Windows.Forms.ComboBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents ChAddTax As System.Windows.Forms.CheckBox
    Friend WithEvents BtnArchive As System.Windows.Forms.Button
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents BtnPurchasesPriceItems As System.Windows.Forms.Button
    Friend WithEvents BtnDebitLimieCustomer As System.Windows.Forms.Button
    Friend WithEvents BtnReportStatment As System.Windows.Forms.Button
    Friend WithEvents BtnReportPurchasesMovement As System.Windows.Forms.Button
    Friend WithEvents BtnReportOpeningBalance As System.Windows.Forms.Button
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents TxtCustomerNameEng As System.Windows.Forms.TextBox
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents TxtCurBal As System.Windows.Forms.Label
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents TxtCreditBal As System.Windows.Forms.Label
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents TxtDebitBal As System.Windows.Forms.Label
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents TxtOpenBal As System.Windows.Forms.Label
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents ImageList2 As System.Windows.Forms.ImageList
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents DGVINVOICE As System.Windows.Forms.DataGridView
    Friend WithEvents TxtIdnitityNo As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    ''' <summary>
    ''' Grid columns are kept as fields so code can address them by name rather than by index.
    ''' </summary>
    Friend WithEvents Sr As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PCName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PCPerson As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Mobile As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
