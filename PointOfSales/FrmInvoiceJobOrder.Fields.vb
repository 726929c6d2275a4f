' Declares the form's shared state (helper objects, three DataTables, a report document, an SMTP
' client and string and number flags), plus its constructor and disposal.
Imports System.Drawing.Printing
Imports System.Net.Mail
Imports CrystalDecisions.CrystalReports.Engine

Partial Public Class FrmInvoiceJobOrder
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Dim Clsmain As New Classes.ClsClasses
    Dim X As Boolean = True
    Dim ClsPer As New Classes.ClsPermissions
    ''' <summary>
    ''' Each of the three names gets its own new DataTable, not one shared instance.
    ''' </summary>
    Dim TbD, TbI, TbR As New DataTable
    Dim adjuR As String = ""
    Dim PK As Int16 = 0
    Dim ProTax As String = "1"
    Dim CloseOrder As String = ""
    Dim Report As New ReportDocument
    Private Property SmtpServer As New SmtpClient()
    Dim DeleteROW As String = ""
    Dim WareID As String = ""
    Dim SaID As String = ""

    ''' <summary>
    ''' Builds the designer controls through InitializeComponent, so any setup added here belongs
    ''' after that call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Components are released only on explicit disposal and only when the container
            ' exists. The finalizer path skips this managed cleanup.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Runs in Finally, so the base Form is disposed even if releasing the components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
