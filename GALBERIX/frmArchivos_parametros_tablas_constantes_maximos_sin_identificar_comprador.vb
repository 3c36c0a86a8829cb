' Dialog that edits the cash and card amount limits in oTABLA_CONSTANTES. Load shows both with two
' decimals. cmdAceptar_Click validates them and saves both in one transaction, marking CANCELADO
' False only after the commit.
Imports Fenix_Datos_GT
Imports Fenix_Mensajes_Pantalla

Public Class frmArchivos_parametros_tablas_constantes_maximos_sin_identificar_comprador

    ' Stays True unless the values are saved.
    Public CANCELADO As Boolean = True

    Private Sub frmArchivos_parametros_tablas_constantes_maximos_sin_identificar_comprador_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Format with "0.00" turns 2500 into "2500.00" with no group separators, and
        ' Decimal.TryParse reads that back under the same culture.
        txtImporte_maximo_efectivo.Text = Format(oTABLA_CONSTANTES.SELECT_IMPORTE_MAXIMO_EFECTIVO(), "0.00")
        txtImporte_maximo_tarjeta.Text = Format(oTABLA_CONSTANTES.SELECT_IMPORTE_MAXIMO_TARJETA(), "0.00")
    End Sub

    Private Sub cmdAceptar_Click(sender As Object, e As EventArgs) Handles cmdAceptar.Click
        Dim efectivo, tarjeta As Decimal
        ' Each amount must parse and be zero or more. The cash box is checked first, so when both
        ' are wrong only the cash box is reported.
        If Not Decimal.TryParse(txtImporte_maximo_efectivo.Text, efectivo) OrElse efectivo < 0 Then
            oMessageBox.MostrarError("Importe incorrecto: máximo en efectivo.", "ARCHIVOS > PARAMETROS > IMPORTES MAXIMOS SIN IDENTIFICAR COMPRADOR > Grabar", "", Nothing)
            txtImporte_maximo_efectivo.Focus()
            Exit Sub
        End If
        If Not Decimal.TryParse(txtImporte_maximo_tarjeta.Text, tarjeta) OrElse tarjeta < 0 Then
            oMessageBox.MostrarError("Importe incorrecto: máximo con tarjeta.", "ARCHIVOS > PARAMETROS > IMPORTES MAXIMOS SIN IDENTIFICAR COMPRADOR > Grabar", "", Nothing)
            txtImporte_maximo_tarjeta.Focus()
            Exit Sub
        End If
        Using cn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER)
            cn.Open()
            ' Both updates share the transaction trs. Without Commit, disposing it rolls back, so
            ' a failure on the card limit also undoes the cash limit.
            Using trs As SqlClient.SqlTransaction = cn.BeginTransaction
                oTABLA_CONSTANTES.UPDATE_IMPORTE_MAXIMO_EFECTIVO(trs, efectivo)
                oTABLA_CONSTANTES.UPDATE_IMPORTE_MAXIMO_TARJETA(trs, tarjeta)
                trs.Commit()
            End Using
        End Using
        MessageBox.Show("Los datos han sido grabados.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
        CANCELADO = False
        Me.Hide()
    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        CANCELADO = True
        Me.Hide()
    End Sub

End Class
