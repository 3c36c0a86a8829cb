Imports System.Data.SqlClient
Partial Public Class frmPV_Menu
    Inherits System.Windows.Forms.Form

    Private REGISTRO_FACTURA As Integer = 0

    Public Sub New()
        InitializeComponent()
        ' The hard-key status label is shown only when the license control type is exactly
        ' "HARDKEY"; any other value hides it.
        If Fenix_Datos_GT.oDatosLicencia.TIPO_CONTOL_LICENCIA = "HARDKEY" Then
            VERIFICAR_HARDKeyToolStripStatusLabel2.Visible = True
        Else
            VERIFICAR_HARDKeyToolStripStatusLabel2.Visible = False
        End If

        ' A local number of zero marks the central site, so the server transmission and table
        ' download controls are hidden in both the toolbar and the menu.
        If Fenix_Datos_GT.oGT_META_DATOS.SELECT_NUMERO_LOCAL() = 0 Then
            'GT_CENTRAL
            TransmitirServidorToolStripButton1.Visible = False
            DescargarTablasToolStripButton1.Visible = False
            DescargarToolStripSeparator9.Visible = False
            TransmitirServidorCentralToolStripMenuItem6.Visible = False
            DescargarTablasActualizadasToolStripMenuItem.Visible = False
            ActualizacionTablasToolStripSeparator9.Visible = False
        End If

        ' The pending-queue label is shown only while at least one sales invoice is still queued.
        If Fenix_Datos_GT.oCOLA_VENTAS_FACTURAS.SELECT_CANTIDAD_PENDIENTES() > 0 Then
            ColaVentasFacturasToolStripStatusLabel5.Visible = True
        Else
            ColaVentasFacturasToolStripStatusLabel5.Visible = False
        End If
    End Sub

    Private Sub frmMenu_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The title is built from the application's product name and version.
        Text = "Punto de venta de " & Application.ProductName & " - " & Application.ProductVersion

        ' Places the window at the screen's top-left corner.
        Top = 0
        Left = 0
        NombreBaseDatosToolStripStatusLabel2.Text = ZenlaNix.oConfiguracionLocal.SERVIDOR_SQLSERVER & "\" & ZenlaNix.oConfiguracionLocal.INSTANCIA_SQLSERVER & " (" & ZenlaNix.oConfiguracionLocal.NOMBRE_BASE_DATOS & ")"
        ' The "000000" format zero-pads the database version, so 42 shows as "VER: 000042".
        VersionBaseDatosToolStripStatusLabel3.Text = "VER: " & Format(Fenix_Datos_GT.oVERSION.SELECT_VERSION(), "000000")
        'Fecha Licencia
        LicenciaToolStripStatusLabel3.Text = Format(Fenix_Datos_GT.oDatosLicencia.FECHA_LICENCIA(), "dd/MM/yyyy")
        'verificar vencimiento
        If Fenix_Datos_GT.oDatosLicencia.FECHA_LICENCIA() >= Date.Today() Then
            LicenciaToolStripStatusLabel3.ForeColor = Color.Black
        Else
            LicenciaToolStripStatusLabel3.ForeColor = Color.Red
        End If

        RefreshBarraEstado()
        Me.Activate()
    End Sub

    Private Sub ImportarItemsDeVentaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DescargarTablasActualizadasToolStripMenuItem.Click
        With frmArchivos_descargar_tablas_por_apareo
            ' Shown modally, so this handler waits until the dialog closes, then disposes it.
            .ShowDialog()
            .Dispose()
        End With

    End Sub

End Class
