' Collects a percentage and a fixed amount for a bulk price change and only validates them; the
' caller reads the two text boxes once the dialog hides. Both buttons hide the form instead of
' closing it, so the instance and its controls stay readable, and CANCELADO is the only signal of
' which button ended it.
Imports Fenix_Mensajes_Pantalla

Public Class frmArchivos_listas_precios_precios_actualizacion_masiva

    ' The caller applies txtPorcentaje and then adds txtImporte to each selected net price when
    ' CANCELADO is False.
    Public CANCELADO As Boolean = True

    Private Sub frmArchivos_listas_precios_precios_actualizacion_masiva_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Blank boxes start as "0", so leaving either one untouched means that part makes no
        ' change.
        If txtPorcentaje.Text.Trim = "" Then txtPorcentaje.Text = "0"
        If txtImporte.Text.Trim = "" Then txtImporte.Text = "0"
    End Sub

    Private Sub cmdAceptar_Click(sender As Object, e As EventArgs) Handles cmdAceptar.Click
        Dim porcentaje, importe As Decimal
        If txtPorcentaje.Text.Trim = "" Then txtPorcentaje.Text = "0"
        If txtImporte.Text.Trim = "" Then txtImporte.Text = "0"
        ' Percentages of -100 or lower are refused: -99.5 passes, while -100 and -150 fail.
        ' Parsing follows the current culture's decimal separator.
        If Not Decimal.TryParse(txtPorcentaje.Text, porcentaje) OrElse porcentaje <= -100 Then
            oMessageBox.MostrarError("Porcentaje incorrecto.", "ARCHIVOS > LISTAS DE PRECIOS > Actualización masiva.", "", Nothing)
            txtPorcentaje.Focus()
            Exit Sub
        End If
        If Not Decimal.TryParse(txtImporte.Text, importe) Then
            oMessageBox.MostrarError("Importe incorrecto.", "ARCHIVOS > LISTAS DE PRECIOS > Actualización masiva.", "", Nothing)
            txtImporte.Focus()
            Exit Sub
        End If
        ' With both values at zero nothing would change, so at least one must be nonzero.
        If porcentaje = 0 AndAlso importe = 0 Then
            oMessageBox.MostrarError("Ingrese un porcentaje o un importe.", "ARCHIVOS > LISTAS DE PRECIOS > Actualización masiva.", "", Nothing)
            txtPorcentaje.Focus()
            Exit Sub
        End If
        CANCELADO = False
        Me.Hide()
    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        CANCELADO = True
        Me.Hide()
    End Sub

End Class
