' Holds form-level fields, builds the designer controls in the constructor and frees the component
' container on disposal.
Imports Classes
Imports CrystalDecisions.CrystalReports.Engine
Imports Accounting
Partial Public Class FrmReturnSalesInvoices
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Dim Clsmain As New ClsClasses

    Dim ClsTlv As New TLV
    Dim ClsPer As New ClsPermissions

    Dim X As Boolean = True

    Dim TbD As New DataTable
    Dim adjuR As String = ""

    Dim ProTax As String = "1"
    Dim objDis(2)

    Dim ObInformation(4)

    Private Property SmtpServer As New System.Net.Mail.SmtpClient

    Dim Report As New ReportDocument

    Dim DeleteROW As String = ""
    Dim ObOffer(5)
    Dim WareID As String = ""
    Dim SaID As String = ""

    ''' <summary>
    ''' InitializeComponent creates the designer controls.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Components are freed only on explicit disposal (disposing True), and the container
            ' may be Nothing when the form has no designer components.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Placing this in Finally makes the base form's cleanup run even if disposing the
            ' components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
