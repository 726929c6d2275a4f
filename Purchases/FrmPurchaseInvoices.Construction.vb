' Declares the form's shared working fields, builds its controls on construction, and releases its
' component container on disposal.
Imports System.Data.SqlClient
Imports Classes.ClsMain.ClsFill
Imports Classes.ClsMain
Imports Classes
Imports System.Net.Mail
Imports CrystalDecisions.CrystalReports.Engine
Partial Public Class FrmPurchaseInvoices
    Inherits Form

    Dim Clsmain As New ClsClasses
    Dim X As Boolean = True, ClsPer As New ClsPermissions
    Dim Tb2 As New DataTable
    Dim adjuR As String = ""
    Dim TbU As New DataTable
    Dim TypeIn As Short = 0
    Dim UpdatePr As String = "False"
    Dim ProTax As String = "1"
    Dim Report As New ReportDocument
    Private Property SmtpServer As New SmtpClient
    Dim TbD As New DataTable
    Dim DeleteROW As String = ""

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally makes sure the base form still disposes even if releasing the components
        ' throws.
        Try
            ' Components are released only on an explicit dispose, not from a finalizer, and only
            ' when the container exists.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
