' Dialog for the weighable-item code settings stored per REGISTRO_CUIT in oTABLA_CUITS: prefix,
' code length, data type and decimals. Load reads the four values into text boxes.
' cmdAplicar_Click checks the three numeric ones, writes all four back and reports the result
' through CANCELADO once the form is hidden.
Imports Fenix_Datos_GT
Imports Fenix_Mensajes_Pantalla

Public Class frmArchivos_parametros_longitud_codigo_pesables

    ' Stays True unless the values are saved.
    Public CANCELADO As Boolean = True

    Private Sub frmArchivos_parametros_longitud_codigo_pesables_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        txtPrefijo_codigo_pesables.Text = oTABLA_CUITS.SELECT_PREFIJO_CODIGO_PESABLES(mDB.REGISTRO_CUIT)
        txtLongitud_codigo_pesables.Text = oTABLA_CUITS.SELECT_LONGITUD_CODIGO_PESABLES(mDB.REGISTRO_CUIT).ToString
        txtTipo_dato_codigo_pesables.Text = oTABLA_CUITS.SELECT_TIPO_DATO_CODIGO_PESABLES(mDB.REGISTRO_CUIT).ToString
        txtDecimales_codigos_pesables.Text = oTABLA_CUITS.SELECT_DECIMALES_CODIGOS_PESABLES(mDB.REGISTRO_CUIT).ToString
    End Sub

    Private Sub cmdAplicar_Click(sender As Object, e As EventArgs) Handles cmdAplicar.Click
        Dim v_longitud_codigo_pesables As Byte
        ' The three numeric boxes are checked in order, and the first that is not a whole number
        ' from 0 to 255 gets focus. All checks run before any update, so a bad decimals value
        ' leaves the stored prefix and length untouched.
        If Not Byte.TryParse(txtLongitud_codigo_pesables.Text, v_longitud_codigo_pesables) Then
            oMessageBox.MostrarError("Valor incorrecto: Longitud del código (PLU).", "ARCHIVOS > PARAMETROS > CODIGOS PESABLES > Grabar", "", Nothing)
            txtLongitud_codigo_pesables.Focus()
            Exit Sub
        End If
        Dim v_tipo_dato_codigo_pesalbes As Byte
        If Not Byte.TryParse(txtTipo_dato_codigo_pesables.Text, v_tipo_dato_codigo_pesalbes) Then
            oMessageBox.MostrarError("Valor incorrecto: Tipo de dato (peso o importe).", "ARCHIVOS > PARAMETROS > CODIGOS PESABLES > Grabar", "", Nothing)
            txtTipo_dato_codigo_pesables.Focus()
            Exit Sub
        End If
        Dim v_decimales_codigos_pesables As Byte
        If Not Byte.TryParse(txtDecimales_codigos_pesables.Text, v_decimales_codigos_pesables) Then
            oMessageBox.MostrarError("Valor incorrecto: Decimales del dato.", "ARCHIVOS > PARAMETROS > CODIGOS PESABLES > Grabar", "", Nothing)
            txtDecimales_codigos_pesables.Focus()
            Exit Sub
        End If
        ' The prefix is not validated, only trimmed, so "  20 " is saved as "20".
        oTABLA_CUITS.UPDATE_PREFIJO_CODIGO_PESABLES(mDB.REGISTRO_CUIT, txtPrefijo_codigo_pesables.Text.Trim)
        ' These updates run outside any Try, so an exception from one leaves the handler before
        ' CANCELADO is set to False, and the form stays visible.
        oTABLA_CUITS.UPDATE_LONGITUD_CODIGO_PESABLES(mDB.REGISTRO_CUIT, v_longitud_codigo_pesables)
        oTABLA_CUITS.UPDATE_TIPO_DATO_CODIGO_PESABLES(mDB.REGISTRO_CUIT, v_tipo_dato_codigo_pesalbes)
        oTABLA_CUITS.UPDATE_DECIMALES_CODIGOS_PESABLES(mDB.REGISTRO_CUIT, v_decimales_codigos_pesables)
        MessageBox.Show("Los datos han sido grabados.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
        CANCELADO = False
        Me.Hide()
    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        CANCELADO = True
        Me.Hide()
    End Sub

End Class
