''' <summary>
''' Pide la cantidad anulada y las observaciones de un renglón de factura de venta. Al abrir muestra
''' las que tiene; la cantidad va de cero a la cantidad facturada del renglón. El que llama lee
''' txtCantidad.Text y txtObservaciones.Text cuando cancelado queda en False.
''' </summary>
Public Class frmMovimientos_ventas_facturas_anular_cantidad_dato

    Public cancelado As Boolean = True
    Public PARAMETRO_NUMERO_LOCAL As Byte
    Public PARAMETRO_REGISTRO As Integer
    Public PARAMETRO_RENGLON As Short

    ''' <summary>
    ''' Invoiced quantity of the line, read at Load and used by Aceptar as the upper bound; if no
    ''' row matches it stays 0, so only zero can then be accepted.
    ''' </summary>
    Private CANTIDAD As Decimal

    Private Sub frmMovimientos_ventas_facturas_anular_cantidad_dato_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        cancelado = True
        Dim anulado As Decimal = 0
        Using cn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()
            ' The caller must set the three PARAMETRO fields before showing the form, since Load
            ' uses them with the company register to find the line.
            Using cmd As New SqlClient.SqlCommand("SELECT CANTIDAD, CANTIDAD_ANULADO, OBSERVACIONES FROM VENTAS_FACTURAS_ITEMS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO AND RENGLON = @RENGLON", cn)
                cmd.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                cmd.Parameters.AddWithValue("@NUMERO_LOCAL", PARAMETRO_NUMERO_LOCAL)
                cmd.Parameters.AddWithValue("@REGISTRO", PARAMETRO_REGISTRO)
                cmd.Parameters.AddWithValue("@RENGLON", PARAMETRO_RENGLON)
                Using dr As SqlClient.SqlDataReader = cmd.ExecuteReader
                    If dr.Read Then
                        CANTIDAD = CDec(dr("CANTIDAD"))
                        ' A NULL annulled quantity is shown as zero.
                        If dr("CANTIDAD_ANULADO") IsNot DBNull.Value Then anulado = CDec(dr("CANTIDAD_ANULADO"))
                        ' A NULL observation becomes an empty string through ToString.
                        txtObservaciones.Text = dr("OBSERVACIONES").ToString
                    End If
                End Using
            End Using
        End Using
        txtCantidad.Text = Format(anulado, FORMATO_CANTIDAD)
        ' Limits what the user can type in the observations to 255 characters.
        txtObservaciones.MaxLength = 255
    End Sub

    Private Sub txtCantidad_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCantidad.KeyPress
        KeyPressed(e, KeyPressedENUM.NUMEROS)
    End Sub

    Private Sub cmdAceptar_Click(sender As Object, e As EventArgs) Handles cmdAceptar.Click
        Dim valor As Decimal
        ' Unparsable or negative text is refused first; zero passes.
        If Not Decimal.TryParse(txtCantidad.Text, valor) OrElse valor < 0 Then
            MessageBox.Show("Cantidad inválida.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtCantidad.Focus()
            Exit Sub
        End If
        ' With 10 invoiced, 10 is accepted and 10.5 is refused with a message quoting the invoiced
        ' quantity.
        If valor > CANTIDAD Then
            MessageBox.Show("La cantidad anulada no puede superar la cantidad facturada (" & Format(CANTIDAD, FORMATO_CANTIDAD) & ").", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtCantidad.Focus()
            Exit Sub
        End If
        cancelado = False
        Me.Hide()
    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        cancelado = True
        Me.Hide()
    End Sub

    Private Sub frmMovimientos_ventas_facturas_anular_cantidad_dato_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' F12 runs the same checks as the Aceptar button.
        If e.KeyCode = Keys.F12 Then cmdAceptar_Click(sender, e)
    End Sub

End Class
