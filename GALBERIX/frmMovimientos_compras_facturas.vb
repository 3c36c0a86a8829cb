' Declares one part of a Windows Forms form class that is split across partial files and carries
' the designer-generated attribute used by the Forms designer. This part holds the designer's
' component container, twenty-four DataGridView column fields declared Friend WithEvents, and a
' private string field. The Imports below apply only to this file, so names from those namespaces
' resolve here without qualification.
Imports Microsoft.VisualBasic.PowerPacks
Imports System.Reflection 'libreria necesaria para poder recorer las propiedades y metodos de las clases
Imports System.Data
Imports System.Data.SqlClient
Imports System.Web
Imports System.Web.Mail.MailMessage
Imports System.Web.Mail.SmtpMail
Imports System.Web.UI
Imports System.Web.UI.Page
Imports System.Resources
Imports System.Data.DataRow
Imports System.Data.DataTable
Imports Gma.QrCodeNet.Encoding

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmMovimientos_compras_facturas
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend lets other code in the same assembly reach these columns. WithEvents turns each field
    ''' into a property, so a Handles clause on a column detaches from the old instance and attaches
    ''' to the new one whenever the field is reassigned.
    ''' </summary>
    Friend WithEvents Column13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column15 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column16 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column17 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column18 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column19 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column21 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column22 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column20 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column26 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column24 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcDescripcion As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcTipo_interno As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column23 As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' Column7 is the only check box column among these fields; its cells hold check states, while
    ''' every other column here is a text box column.
    ''' </summary>
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column25 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcF_alta As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcf_modi As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcUsuario As System.Windows.Forms.DataGridViewTextBoxColumn

    ''' <summary>
    ''' This field is Private and has no initializer, so its value is Nothing until a statement is
    ''' assigned to it.
    ''' </summary>
    Dim SQL As String

End Class
