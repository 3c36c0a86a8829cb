' Dialog that edits four amount limits held in oTABLA_CONSTANTES. Load shows each limit with two
' decimals. cmdAceptar_Click validates all four and writes them in one SQL Server transaction, so
' either every limit changes or none does.
Imports Fenix_Datos_GT
Imports Fenix_Mensajes_Pantalla

Public Class frmArchivos_parametros_tablas_constantes_maximos_por_comprobante

    ' Stays True unless the values are saved.
    Public CANCELADO As Boolean = True

    Private Sub frmArchivos_parametros_tablas_constantes_maximos_por_comprobante_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Format with "0.00" uses the current culture, the same culture Decimal.TryParse uses when
        ' reading the value back.
        txtImporte_maximo_tique.Text = Format(oTABLA_CONSTANTES.SELECT_IMPORTE_MAXIMO_TIQUE(), "0.00")
        txtImporte_maximo_tique_factura_A.Text = Format(oTABLA_CONSTANTES.SELECT_IMPORTE_MAXIMO_TIQUE_FACTURA_A(), "0.00")
        txtImporte_maximo_tique_factura_B.Text = Format(oTABLA_CONSTANTES.SELECT_IMPORTE_MAXIMO_TIQUE_FACTURA_B(), "0.00")
        txtImporte_prohibido_punto_venta_minorista.Text = Format(oTABLA_CONSTANTES.SELECT_IMPORTE_PROHIBIDO_PUNTO_VENTA_MINORISTA(), "0.00")
    End Sub

    Private Sub cmdAceptar_Click(sender As Object, e As EventArgs) Handles cmdAceptar.Click
        ' importes(3) declares indexes 0 to 3, one slot per text box in cajas, and index i of both
        ' arrays feeds the matching UPDATE below.
        Dim importes(3) As Decimal
        Dim cajas() As TextBox = {txtImporte_maximo_tique, txtImporte_maximo_tique_factura_A, txtImporte_maximo_tique_factura_B, txtImporte_prohibido_punto_venta_minorista}
        For i As Integer = 0 To cajas.Length - 1
            ' A box fails when it does not parse or is negative: "0" passes, "-1" and "abc" do
            ' not. The loop stops at the first failure and puts focus on that box.
            If Not Decimal.TryParse(cajas(i).Text, importes(i)) OrElse importes(i) < 0 Then
                oMessageBox.MostrarError("Importe incorrecto.", "ARCHIVOS > PARAMETROS > IMPORTES MAXIMOS POR COMPROBANTE > Grabar", "", Nothing)
                cajas(i).Focus()
                Exit Sub
            End If
        Next
        Using cn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER)
            cn.Open()
            ' If any UPDATE throws, the Using disposes the uncommitted transaction, which rolls
            ' back the earlier updates.
            Using trs As SqlClient.SqlTransaction = cn.BeginTransaction
                oTABLA_CONSTANTES.UPDATE_IMPORTE_MAXIMO_TIQUE(trs, importes(0))
                oTABLA_CONSTANTES.UPDATE_IMPORTE_MAXIMO_TIQUE_FACTURA_A(trs, importes(1))
                oTABLA_CONSTANTES.UPDATE_IMPORTE_MAXIMO_TIQUE_FACTURA_B(trs, importes(2))
                oTABLA_CONSTANTES.UPDATE_IMPORTE_PROHIBIDO_PUNTO_VENTA_MINORISTA(trs, importes(3))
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
