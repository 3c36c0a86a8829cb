''' <summary>
''' Sets which window the station opens with and whether the initial screen shows, both held in
''' oConfiguracionLocal. Load turns the stored VENTANA_INICIO into a list index through valores, and
''' Aplicar turns the index back, sets both properties and saves. CANCELADO turns False only when
''' Grabar succeeds.
''' </summary>
Public Class frmArchivos_parametros_local_pantalla_inicio

    Public CANCELADO As Boolean = True

    ' The stored VENTANA_INICIO values, in the order of the list: "" chooses the menu from the
    ' local number, "1" the central menu, "2" the point-of-sale menu.
    Private ReadOnly valores() As String = {"", "1", "2"}

    Private Sub frmArchivos_parametros_local_pantalla_inicio_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        cboVentana_inicio.Items.AddRange(New Object() {"Según el número de local", "GT Central", "Punto de venta"})
        ' A stored value not in valores gives IndexOf -1, which Math.Max turns into 0. For
        ' example, "3" shows "Según el número de local".
        cboVentana_inicio.SelectedIndex = Math.Max(0, Array.IndexOf(valores, ZenlaNix.oConfiguracionLocal.VENTANA_INICIO))
        chkPantalla_inicial.Checked = ZenlaNix.oConfiguracionLocal.PANTALLA_INICIAL
    End Sub

    Private Sub cmdAplicar_Click(sender As Object, e As EventArgs) Handles cmdAplicar.Click
        ' With no selection (SelectedIndex -1), the first value "" is stored.
        ZenlaNix.oConfiguracionLocal.VENTANA_INICIO = valores(Math.Max(0, cboVentana_inicio.SelectedIndex))
        ZenlaNix.oConfiguracionLocal.PANTALLA_INICIAL = chkPantalla_inicial.Checked
        Try
            ZenlaNix.oConfiguracionLocal.Grabar()
        Catch ex As Exception
            ' The properties set above stay changed in memory even though the save failed and the
            ' form stays open.
            Fenix_Mensajes_Pantalla.oMessageBox.MostrarError(ex.Message, "ARCHIVOS > PARAMETROS > LOCAL > PANTALLA DE INICIO > Aplicar", "", Nothing)
            Exit Sub
        End Try
        MessageBox.Show("Los datos han sido grabados.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
        CANCELADO = False
        Me.Hide()
    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        CANCELADO = True
        Me.Hide()
    End Sub

End Class
