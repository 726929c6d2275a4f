' Declares the form's shared state (helper class instances, a report document, an SMTP client
' whose events the class can handle, and scalar defaults), plus a constructor that builds the
' designer controls and a Dispose that releases them.
Imports System.Data.OleDb
Partial Public Class FrmSalesInvoices
    Inherits System.Windows.Forms.Form
    Dim Clsmain As New Classes.ClsClasses
    Dim ClsPer As New Classes.ClsPermissions
    Dim ClsTlv As New Classes.TLV
    Dim ClsItems As New Classes.ClsItems
#Region "Declartions"
    Dim X As Boolean = True
    Dim TbD As New DataTable
    Dim adjuR As String = ""
    Dim TypeIn As Short = 0
    Dim PK As Short = 0
    Dim ProTax As String = "1"
    Dim PrintIn As String = ""
    ''' <summary>
    ''' VB array bounds are upper indices, so objDis holds four slots (0 to 3) and ObInformation
    ''' five.
    ''' </summary>
    Dim objDis(3) As Object
    Dim ObInformation(4) As Object
    Dim Report As New CrystalDecisions.CrystalReports.Engine.ReportDocument
    Dim WithEvents SmtpServer As New System.Net.Mail.SmtpClient
    Dim DeleteROW As String = ""
    Dim WareID As String = ""
    Dim SaID As String = ""
#End Region

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Placed in Finally so base disposal still runs even if releasing the components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer

End Class
