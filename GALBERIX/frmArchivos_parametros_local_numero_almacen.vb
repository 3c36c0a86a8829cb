''' <summary>
''' Edits the warehouse number held in oConfiguracionLocalEmpresa as a Short. Load displays it, and
''' Aplicar parses, assigns and saves it with Grabar, hiding the form with CANCELADO False only
''' after a successful save.
''' </summary>
Public Class frmArchivos_parametros_local_numero_almacen

    ' Starts True, so any close other than a successful save counts as cancelled.
    Public CANCELADO As Boolean = True

    Private Sub frmArchivos_parametros_local_numero_almacen_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        txtNumero_almacen.Text = ZenlaNix.oConfiguracionLocalEmpresa.NUMERO_ALMACEN.ToString
    End Sub

    Private Sub cmdAplicar_Click(sender As Object, e As EventArgs) Handles cmdAplicar.Click
        Dim v_numero_almacen As Short
        ' Short.TryParse limits the number to -32768 through 32767, so '40000', '' or '1,5' are
        ' rejected here, while negative values such as '-3' still pass.
        If Not Short.TryParse(txtNumero_almacen.Text, v_numero_almacen) Then
            Fenix_Mensajes_Pantalla.oMessageBox.MostrarError("Valor incorrecto: Número de almacén.", "ARCHIVOS > PARAMETROS > LOCAL > Aplicar", "", Nothing)
            txtNumero_almacen.Focus()
            Exit Sub
        End If
        ZenlaNix.oConfiguracionLocalEmpresa.NUMERO_ALMACEN = v_numero_almacen
        Try
            ' On an exception, the assigned number stays in memory and the form remains open.
            ZenlaNix.oConfiguracionLocalEmpresa.Grabar()
        Catch ex As Exception
            Fenix_Mensajes_Pantalla.oMessageBox.MostrarError(ex.Message, "ARCHIVOS > PARAMETROS > LOCAL > Aplicar", "", Nothing)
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
