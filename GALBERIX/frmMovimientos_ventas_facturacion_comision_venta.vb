' Dialog that collects a provider and a commission amount for a sale. The caller sets
' PARAMETRO_TOTAL_FACTURA before showing it and reads CANCELADO once it hides. The provider number
' box looks up the provider's name whenever it loses focus. The amount can be typed or computed as
' a percentage of the net amount in txtImporte_neto. Aceptar checks that the provider exists and
' that the amount lies within zero and the invoice total.
Option Strict On
Imports Fenix_Datos_GT.mTiposGeneral
Imports Fenix_Datos_GT
Imports Fenix_Mensajes_Pantalla
Public Class frmMovimientos_ventas_facturacion_comision_venta

    ''' <summary>
    ''' Starts True, so any exit that skips Aceptar reads as cancelled; only a fully validated
    ''' Aceptar sets it False.
    ''' </summary>
    Public CANCELADO As Boolean = True
    ''' <summary>
    ''' Upper bound for the commission; if the caller leaves it at 0, only a zero commission passes
    ''' Aceptar.
    ''' </summary>
    Public PARAMETRO_TOTAL_FACTURA As Decimal

    Private Sub cmdBuscarProveedor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBuscarProveedor.Click
        Dim LID_PROVEEDOR As Integer = oBuscar_proveedor.Buscar
        ' A result of 0 is treated as no provider chosen, so the fields are left untouched.
        If LID_PROVEEDOR = 0 Then
            txtNumero_proveedor.Focus()
            Exit Sub
        End If

        txtNombre_proveedor.Text = oTABLA_PROVEEDORES.SELECT_NOMBRE(LID_PROVEEDOR)
        txtNumero_proveedor.Text = LID_PROVEEDOR.ToString
        txtNumero_proveedor.Focus()
        ' The TAB moves focus out of the number box, which fires its LostFocus handler and repeats
        ' the name lookup.
        SendKeys.Send("{TAB}")
    End Sub

    Private Sub txtNumero_proveedor_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNumero_proveedor.GotFocus
        txtNumero_proveedor.SelectAll()
    End Sub

    Private Sub txtNumero_proveedor_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNumero_proveedor.LostFocus
        Dim LID As Integer
        ' Non-numeric or unknown numbers clear the name, so the shown name never belongs to an
        ' earlier provider.
        If Not Integer.TryParse(txtNumero_proveedor.Text, LID) Then
            txtNombre_proveedor.Text = ""
            Exit Sub
        End If

        If Not oTABLA_PROVEEDORES.EXISTE(LID) Then
            txtNombre_proveedor.Text = ""
            Exit Sub
        End If

        txtNombre_proveedor.Text = oTABLA_PROVEEDORES.SELECT_NOMBRE(LID)
    End Sub

    Private Sub txtImporte_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtImporte_comision.GotFocus
        txtImporte_comision.SelectAll()
    End Sub

    Private Sub txtImporte_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtImporte_comision.KeyPress
        KeyPressed(e, KeyPressedENUM.Importe)
    End Sub

    Private Sub txtImporte_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtImporte_comision.LostFocus
        Dim LIMPORTE As Decimal
        If Decimal.TryParse(txtImporte_comision.Text, LIMPORTE) Then
            ' For example, 1234.5 becomes "1,234.50"; Decimal.TryParse accepts the group
            ' separators, so Aceptar can parse the text again.
            txtImporte_comision.Text = Format(LIMPORTE, "###,###,##0.00")
        End If
    End Sub

    Private Sub cmdAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAceptar.Click
        Dim LID As Integer
        If Not Integer.TryParse(txtNumero_proveedor.Text, LID) Then
            txtNumero_proveedor.Focus()
            Exit Sub
        End If

        If Not oTABLA_PROVEEDORES.EXISTE(LID) Then
            txtNumero_proveedor.Focus()
            Exit Sub
        End If

        Dim LIMPORTE As Decimal
        If Not Decimal.TryParse(txtImporte_comision.Text, LIMPORTE) Then
            txtImporte_comision.Focus()
            Exit Sub
        End If

        ' Both bounds are inclusive: with a total of 1000, the amounts 0 and 1000 pass and 1000.01
        ' is rejected.
        If LIMPORTE < 0 OrElse LIMPORTE > PARAMETRO_TOTAL_FACTURA Then
            oMessageBox.MostrarError("El importe debe estar entre cero y el monto de venta.", "MOVIMIENTOS > FACTURACION > Liquidación de comisión por venta.")
            txtImporte_comision.Focus()
            Exit Sub
        End If

        CANCELADO = False
        ' Hiding instead of closing keeps the instance and its text boxes readable by the caller.
        Me.Hide()

    End Sub

    Private Sub cmdCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click
        CANCELADO = True
        Me.Hide()
    End Sub

    Private Sub txtNumero_proveedor_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumero_proveedor.KeyPress
        KeyPressed(e, KeyPressedENUM.Entero)
    End Sub

    Private Sub frmMovimientos_ventas_facturacion_comision_venta_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            ' Escape takes the same path as the Cancel button, so CANCELADO ends True.
            cmdCancelar_Click(sender, e)
        End If
    End Sub

    Private Sub txtNumero_proveedor_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNumero_proveedor.KeyDown
        If e.KeyCode = Keys.F3 Then
            ' F3 in the number box opens the same provider search as the button.
            cmdBuscarProveedor_Click(sender, e)
        End If
    End Sub

    Private Sub PorcentajeSobreNetoToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PorcentajeSobreNetoToolStripButton1.Click
        Dim LPORCENTAJE As Decimal
        If Not Decimal.TryParse(InputBox("Ingrese el porcentaje ...", "Porcentaje sobre importe Neto", Format(0, "###,###,##0.00")), LPORCENTAJE) Then
            oMessageBox.MostrarError("Porcentaje inválido.", "MOVIMIENTOS > RECIBOS > Establecer comisiones")
            Exit Sub
        End If


        ' For example, a net of 2,000.00 at 5 gives 100.00; this value is not checked against the
        ' total until Aceptar runs.
        txtImporte_comision.Text = Format((Decimal.Parse(txtImporte_neto.Text) * LPORCENTAJE) / 100, "###,###,##0.00")
        txtImporte_comision.Focus()

    End Sub

    Private Sub ComoToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComoToolStripButton1.Click
        With My.Forms.frmWebBrowserComoTrabaja
            .PARAMETRO_ARCHIVO_TXT = "http://help.example/ayudas/gt/como trabaja/frmMovimientos_ventas_facturacion_comision_venta.txt"
            .ShowDialog()
            ' Disposing the My.Forms default instance lets the next access create a fresh one.
            .Dispose()
        End With

    End Sub
End Class
