' Declares part of a designer-generated form class with four grid columns, a SQL data adapter and
' its command builder, and a Boolean flag.
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Net.Mail
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmInvoiceJobOrder
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer
    Friend WithEvents TaxPerItem As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ItemSpID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SpeciaQty As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Delete As System.Windows.Forms.DataGridViewImageColumn
    ''' <summary>
    ''' Ad and cmd start as Nothing; a command builder generates insert, update and delete commands
    ''' only for the adapter it is attached to.
    ''' </summary>
    Dim Ad As SqlDataAdapter
    Dim cmd As SqlCommandBuilder
    ''' <summary>
    ''' mRecreating defaults to False.
    ''' </summary>
    Private mRecreating As Boolean
End Class
