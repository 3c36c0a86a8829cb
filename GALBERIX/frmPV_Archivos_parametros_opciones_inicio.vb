''' <summary>
''' Dialog for two point-of-sale startup options: on load the checkboxes show the current values of
''' the shared local configuration, Apply copies them back and saves, and either button hides the
''' form instead of closing it.
''' </summary>
Public Class frmPV_Archivos_parametros_opciones_inicio

    ''' <summary>
    ''' Starts True, so only a successful Apply marks the dialog as not cancelled.
    ''' </summary>
    Dim CANCELADO As Boolean = True

    Private Sub frmArchivos_parametros_agente_retencion_ganancias_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Me.chkIniciar_menu.Checked = ZenlaNix.oConfiguracionLocal.INICIAR_MENU_TIQUEADORA
        Me.chkInicair_maximizado.Checked = ZenlaNix.oConfiguracionLocal.INICIAR_TIQUEADORA_MAXIMIZADO

    End Sub

    Private Sub cmdGrabar_Click(sender As Object, e As EventArgs) Handles cmdAplicar.Click

        ' The shared configuration is changed before saving, so if Grabar fails the new values
        ' stay in memory unsaved and the form stays open.
        ZenlaNix.oConfiguracionLocal.INICIAR_MENU_TIQUEADORA = Me.chkIniciar_menu.Checked
        ZenlaNix.oConfiguracionLocal.INICIAR_TIQUEADORA_MAXIMIZADO = Me.chkInicair_maximizado.Checked

        Try
            ZenlaNix.oConfiguracionLocal.Grabar()
        Catch ex As Exception
            Fenix_Mensajes_Pantalla.oMessageBox.MostrarError(ex.Message, "ARCHIVOS > PARAMETROS > PUNTO DE VENTA > INICIAR CON MENU > Aplicar", "", Nothing)
            Exit Sub
        End Try

        MessageBox.Show("El registro ha sido grabado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)

        CANCELADO = False
        Me.Hide()

    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        CANCELADO = True
        Me.Hide()
    End Sub
End Class
