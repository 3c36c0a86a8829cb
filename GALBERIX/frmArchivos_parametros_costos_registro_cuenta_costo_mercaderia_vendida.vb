' A form for choosing the cost account used for cost of goods sold on the current CUIT record. On
' load, it shows the stored account's code and description, unless the stored record number is
' Integer.MinValue. Apply validates the typed code, saves that account's record number, sets
' CANCELADO to False and hides the form. Cancel only sets CANCELADO to True and hides the form, so
' the caller reads CANCELADO afterwards to learn the outcome.
Imports Fenix_Datos_GT

Public Class frmArchivos_parametros_costos_registro_cuenta_costo_mercaderia_vendida

    ''' <summary>
    ''' Starts True and becomes False only after a successful save. Because the form hides rather
    ''' than closes, the caller can still read this flag.
    ''' </summary>
    Public CANCELADO As Boolean = True

    Private Sub frmArchivos_parametros_habilitar_habilita_registro_costos_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' Integer.MinValue means no account is stored yet, so the text boxes stay as they are.
        If oTABLA_CUITS.SELECT_REGISTRO_CUENTA_COSTO_MERCADERIA_VENDIDA(mDB.REGISTRO_CUIT) <> Integer.MinValue Then
            txtCodigo_cuenta_costos.Text = oTABLA_CUENTAS_COSTOS.SELECT_CODIGO(oTABLA_CUITS.SELECT_REGISTRO_CUENTA_COSTO_MERCADERIA_VENDIDA(mDB.REGISTRO_CUIT))
            txtDescripcion_cuenta_costos.Text = oTABLA_CUENTAS_COSTOS.SELECT_DESCRIPCION(oTABLA_CUITS.SELECT_REGISTRO_CUENTA_COSTO_MERCADERIA_VENDIDA(mDB.REGISTRO_CUIT))
        End If

    End Sub

    Private Sub cmdAplicar_Click(sender As Object, e As EventArgs) Handles cmdAplicar.Click
        ' An empty code skips the existence check, so only a non-empty code that is not found is
        ' rejected here.
        If txtCodigo_cuenta_costos.Text <> "" And oTABLA_CUENTAS_COSTOS.EXISTE(txtCodigo_cuenta_costos.Text) = False Then
            oMessageBox.MostrarError("Código de cuenta de costos inexistente.", "ARCHIVOS > CONCEPTOS DE GASTOS > Grabar")
            txtCodigo_cuenta_costos.Focus()
            Exit Sub
        End If

        ' Besides existing, the account must be imputable before it can be saved.
        If oTABLA_CUENTAS_COSTOS.SELECT_IMPUTABLE(oTABLA_CUENTAS_COSTOS.REGISTRO(txtCodigo_cuenta_costos.Text)) = False Then
            oMessageBox.MostrarError("El código introducido no es imputable.", "ARCHIVOS > CONCEPTOS DE GASTOS > Grabar")
            txtCodigo_cuenta_costos.Focus()
            Exit Sub
        End If

        ' Stores the account's record number for the current CUIT, not its code text.
        oTABLA_CUITS.UPDATE_REGISTRO_CUENTA_COSTO_MERCADERIA_VENDIDA(mDB.REGISTRO_CUIT, oTABLA_CUENTAS_COSTOS.REGISTRO(txtCodigo_cuenta_costos.Text))

        CANCELADO = False

        MessageBox.Show("Los cambios han sido grabados.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)

        Me.Hide()

    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click

        CANCELADO = True

        Me.Hide()

    End Sub

    Private Sub cmdBuscarCuentaCostos_Click(sender As Object, e As EventArgs) Handles cmdBuscarCuentaCostos.Click

        Dim mcodigo As String = oBuscar_cuenta_costo.Buscar

        ' An empty search result, or a code that is not found, clears only the description and
        ' leaves the typed code unchanged.
        If mcodigo = "" Then
            txtDescripcion_cuenta_costos.Text = ""
            Exit Sub
        End If
        If oTABLA_CUENTAS_COSTOS.EXISTE(mcodigo) = False Then
            txtDescripcion_cuenta_costos.Text = ""
            Exit Sub
        End If

        txtCodigo_cuenta_costos.Text = mcodigo

        Dim mREGISTRO As Integer = oTABLA_CUENTAS_COSTOS.REGISTRO(txtCodigo_cuenta_costos.Text)

        txtDescripcion_cuenta_costos.Text = oTABLA_CUENTAS_COSTOS.SELECT_DESCRIPCION(mREGISTRO)

        txtCodigo_cuenta_costos.Focus()
        ' Focusing the box and then sending TAB moves focus away, which fires LostFocus and
        ' repeats the lookup on the new code.
        SendKeys.Send("{TAB}")

    End Sub

    Private Sub txtCodigo_cuenta_costos_GotFocus(sender As Object, e As EventArgs) Handles txtCodigo_cuenta_costos.GotFocus
        txtCodigo_cuenta_costos.SelectAll()
    End Sub

    Private Sub txtCodigo_cuenta_costos_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigo_cuenta_costos.KeyPress
        KeyPressed(e, KeyPressedENUM.FOR_FIND)
    End Sub

    Private Sub txtCodigo_cuenta_costos_LostFocus(sender As Object, e As EventArgs) Handles txtCodigo_cuenta_costos.LostFocus

        ' The code is trimmed first so surrounding spaces do not make a valid code look unknown.
        ' The trimmed text is also what Apply validates.
        txtCodigo_cuenta_costos.Text = txtCodigo_cuenta_costos.Text.Trim

        If oTABLA_CUENTAS_COSTOS.EXISTE(txtCodigo_cuenta_costos.Text) = False Then
            txtDescripcion_cuenta_costos.Text = ""
            Exit Sub
        End If

        Dim mREGISTRO As Integer = oTABLA_CUENTAS_COSTOS.REGISTRO(txtCodigo_cuenta_costos.Text)

        txtDescripcion_cuenta_costos.Text = oTABLA_CUENTAS_COSTOS.SELECT_DESCRIPCION(mREGISTRO)

    End Sub

End Class
