' Declares the item form's instance state (a report document, a barcode generator, several data
' tables and text-valued flags) along with its construction and disposal.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports Classes
Imports System.Drawing.Printing
Imports System.Windows
Imports CrystalDecisions
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.CrystalReports.Engine
Imports BarcodeLib
Partial Public Class FrmItems
    Inherits System.Windows.Forms.Form

    Dim Report As New ReportDocument
    Private Clsmain As New ClsClasses
    Dim X As Boolean = True
    Dim ClsPer As New ClsPermissions
    Dim b As New Barcode
    ''' <summary>
    ''' With As New on a multi-name declaration, each of the seven names gets its own separate
    ''' DataTable instance.
    ''' </summary>
    Dim Tb, Tb1, TbW, TbWB, TbBR, TbJ, TbA As New DataTable
    Dim ITE As String = ""
    Dim ItemAuto As String = "", ItemGroupAuto As String = "", TaxPer As String = ""
    ''' <summary>
    ''' This flag is kept as text, so it must be compared as the string "False" rather than as a
    ''' Boolean.
    ''' </summary>
    Dim ShowTax As String = "False"
    Dim ExDayNo As String = ""
    Dim ActiveBatchNo As String = "", SerialBatchNo As String = ""
    Dim ActiveExDate As String = "", RequstQty As String = ""
    Dim DeleteROW As String = "", RU As String = "", RQ As String = ""

    ''' <summary>
    ''' InitializeComponent creates the designer controls, so it must run before any control is
    ''' touched.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes the base Dispose run even if disposing the components throws.
        Try
            ' Components are released only on an explicit Dispose, and only if the designer
            ' created a container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
End Class
