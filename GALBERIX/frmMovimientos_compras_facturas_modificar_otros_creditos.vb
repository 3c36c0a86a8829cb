''' <summary>
''' Pide el importe de otros créditos de la factura de compra. Al abrir muestra el que tiene; el que llama lee
''' txtImporte_otros_creditos.Text cuando CANCELADO queda en False.
''' </summary>
Public Class frmMovimientos_compras_facturas_modificar_otros_creditos

    ''' <summary>
    ''' Set back to True on every Load, so only an Aceptar with a valid amount leaves it False.
    ''' </summary>
    Public CANCELADO As Boolean = True
    ''' <summary>
    ''' REGISTRO of the invoice in COMPRAS_FACTURAS, matched together with the company's
    ''' REGISTRO_CUIT.
    ''' </summary>
    Public PARAMETRO_REGISTRO As Integer

    Private Sub frmMovimientos_compras_facturas_modificar_otros_creditos_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        CANCELADO = True
        Dim importe As Decimal = 0
        Using cn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()
            Using cmd As New SqlClient.SqlCommand("SELECT IMPORTE_OTROS_CREDITOS FROM COMPRAS_FACTURAS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO = @REGISTRO", cn)
                cmd.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                cmd.Parameters.AddWithValue("@REGISTRO", PARAMETRO_REGISTRO)
                ' ExecuteScalar gives Nothing when no invoice matches and DBNull when the column
                ' is empty, and both leave the amount at 0.
                Dim valor As Object = cmd.ExecuteScalar()
                If valor IsNot Nothing AndAlso valor IsNot DBNull.Value Then importe = CDec(valor)
            End Using
        End Using
        ' Shown with grouping, so 1234.5 appears as 1,234.50, and SelectAll lets the first
        ' keystroke replace it.
        txtImporte_otros_creditos.Text = Format(importe, "###,###,##0.00")
        txtImporte_otros_creditos.SelectAll()
    End Sub

    Private Sub txtImporte_otros_creditos_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtImporte_otros_creditos.KeyPress
        KeyPressed(e, KeyPressedENUM.NUMEROS)
    End Sub

    Private Sub cmdAceptar_Click(sender As Object, e As EventArgs) Handles cmdAceptar.Click
        Dim valor As Decimal
        ' TryParse accepts the grouped text written on Load; negative amounts are refused and 0 is
        ' accepted.
        If Not Decimal.TryParse(txtImporte_otros_creditos.Text, valor) OrElse valor < 0 Then
            MessageBox.Show("Importe inválido.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtImporte_otros_creditos.Focus()
            Exit Sub
        End If
        ' Rewritten without grouping, so 1,234.50 becomes 1234.50 for the caller to read.
        txtImporte_otros_creditos.Text = valor.ToString
        CANCELADO = False
        Me.Hide()
    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        CANCELADO = True
        Me.Hide()
    End Sub

    Private Sub frmMovimientos_compras_facturas_modificar_otros_creditos_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' F12 acts as Aceptar; no key is bound to Cancelar.
        If e.KeyCode = Keys.F12 Then cmdAceptar_Click(sender, e)
    End Sub

End Class
