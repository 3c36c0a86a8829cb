' Declares the menu form's menu-item and separator fields as the designer-generated part of a
' partial Windows Forms class, each as WithEvents so handlers can bind to their events through
' Handles clauses.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmMenu
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds the form's non-visual components. Disposing the container disposes every component
    ''' added to it, which ties their lifetime to the container's rather than requiring separate
    ''' cleanup.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because these fields are WithEvents, assigning a new item to one moves its Handles-bound
    ''' handlers from the old item to the new one.
    ''' </summary>
    Friend WithEvents ArchivosParametrosPuntoVentaConsumidorFinalToolStripMenuItem7 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator100 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents VerificarIntegridadDeCódigosDeFamiliaEnItemsDeVentaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WelrazoToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents JalnevikTalrefenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HerramientasFingerprintToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ArchviosYerbaMateOperadoresProductorToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator101 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ImportarProductosDesdeCsvToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' The short type name resolves only through a project-level import of System.Windows.Forms,
    ''' since this file has no Imports. Field order has no effect on where separators appear in the
    ''' menu.
    ''' </summary>
    Friend WithEvents ToolStripSeparator103 As ToolStripSeparator
    Friend WithEvents ToolStripSeparator102 As ToolStripSeparator
    Friend WithEvents ListadosGenerarArchivosQendraDeSystelToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator104 As ToolStripSeparator
    Friend WithEvents ListadosStockValorizadoToolStripMenuItem As ToolStripMenuItem
End Class
