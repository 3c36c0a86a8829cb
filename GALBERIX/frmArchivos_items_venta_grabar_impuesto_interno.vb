' Checks four tax boxes before the caller reads them: an empty box becomes "0", and a box that is
' not a number or is negative is refused with focus moved to it, so the first bad box in order
' stops the check.
Imports Fenix_Mensajes_Pantalla

Public Class frmArchivos_items_venta_grabar_impuesto_interno

    ' The caller copies the four boxes back when CANCELADO is False; each then holds a number.
    Public CANCELADO As Boolean = True

    Private Sub cmdAceptar_Click(sender As Object, e As EventArgs) Handles cmdAceptar.Click
        For Each caja As TextBox In {txtPorcentaje_impuesto_interno, txtImpuesto_interno_fijo, txtImporte_impuesto_clygn, txtImporte_impuesto_th}
            If caja.Text.Trim = "" Then caja.Text = "0"
            Dim valor As Decimal
            ' Decimal.TryParse uses the current culture, so the decimal separator follows the
            ' machine's settings.
            If Not Decimal.TryParse(caja.Text, valor) OrElse valor < 0 Then
                oMessageBox.MostrarError("Valor incorrecto.", "ARCHIVOS > ITEMS DE VENTA > IMPUESTOS INTERNOS", "", Nothing)
                caja.Focus()
                Exit Sub
            End If
        Next
        CANCELADO = False
        Me.Hide()
    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        CANCELADO = True
        Me.Hide()
    End Sub

End Class
