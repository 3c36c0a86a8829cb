' Declares the controls of a menu form as fields and keeps one private enum value for the form.
' Every control field is Friend WithEvents, so code in the same assembly can reach it, and methods
' with a Handles clause naming it are wired to its events. The Imports lets TiposActividadENUM be
' used without qualification.
Imports Fenix_Datos_GT.mTiposGeneral

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmPV_Menu
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents fields start as Nothing, so their Handles-clause handlers run only after a
    ''' control is assigned; assigning a new control moves those handlers from the old instance to
    ''' the new one.
    ''' </summary>
    Friend WithEvents RegistrarStockOmitidoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' ToolStripStatusLabel fields are status-strip labels that show whatever Text is set on them
    ''' and raise Click like other ToolStripItems.
    ''' </summary>
    Friend WithEvents VERIFICAR_HARDKeyToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ExplorarCierresZToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' ToolStripSeparator fields only draw a divider between neighbouring items, and their numeric
    ''' suffixes are part of the name, not a position, since display order follows the order of an
    ''' Items collection.
    ''' </summary>
    Friend WithEvents ToolStripSeparator26 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ReportesSemanalHASARToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator27 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents HerramientasCierreZToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CierreXToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AyudaLicenciaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator28 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ImpresorasHasar2GToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator29 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ArchviosCotizacionesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator30 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' Accented letters are valid in Visual Basic identifiers, so any Handles clause or reference
    ''' must spell this name exactly, accents included.
    ''' </summary>
    Friend WithEvents PasarACódigoNuméricoToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator31 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator32 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ClientesToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BrimeRexSRLToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HerramientasNuevoPerfilSeguridadBrimeRexToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FacturacionPresupuestosToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator33 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ReportesSemanalEPSONToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TestMelriliaDriverIFToolStripMenuItem7 As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Despite its name, this field is a ToolStripSeparator, not a menu item. Code that uses it can
    ''' only reach ToolStripItem members, and it has no DropDownItems to hold a submenu.
    ''' </summary>
    Friend WithEvents HerramientasCambiarLaBaseDeDatosToolStripMenuItem As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator22 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents HerramientasRegistrarLocalGTCentralToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HerramientasSincronizarParámetrosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripStatusLabel4 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents LicenciaToolStripStatusLabel3 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripSeparator34 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents HerramientasRecuperaTiqueFiscalToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator35 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CorregirÚltimoNúmeroRemitoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' As a status label it has no DropDownItems, unlike the menu items around it; changing its
    ''' Text from code changes what the status strip shows.
    ''' </summary>
    Friend WithEvents ColaVentasFacturasToolStripStatusLabel5 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripSeparator36 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' A ToolStripMenuItem exposes DropDownItems, so this field can act as a submenu header for any
    ''' items added to that collection.
    ''' </summary>
    Friend WithEvents ToolsBaseDeDatosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ALTERINDEXALLREBUILDToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' A Handles clause on this field may only name events that ToolStripMenuItem defines, so
    ''' changing its declared type can break its handlers.
    ''' </summary>
    Friend WithEvents ArchivosParametrosLocalesToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem

#Region "Var locales"
    ''' <summary>
    ''' Class-level Dim makes this field Private. Until it is assigned, the enum holds the value 0,
    ''' whether or not TiposActividadENUM names a member for 0. The enum comes from the imported
    ''' Fenix_Datos_GT.mTiposGeneral module.
    ''' </summary>
    Dim TIPO_ACTIVIDAD As TiposActividadENUM
#End Region

End Class
