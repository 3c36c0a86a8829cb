''' <summary>
''' Pide la cantidad imputada del renglón del remito al renglón de la factura. Al abrir muestra la cantidad ya imputada
''' (VENTAS_REMITOS_FACTURAS); el que llama lee txtCantidad.Text cuando cancelado queda en False.
''' </summary>
Public Class frmMovimientos_ventas_remitos_rectificar_imputacion_facturas_agregar_imputacion_cantidad

    ''' <summary>
    ''' Load sets this back to True, so only a quantity that passes Aceptar leaves it False.
    ''' </summary>
    Public cancelado As Boolean = True

    ''' <summary>
    ''' These six keys, together with mDB.REGISTRO_CUIT, pick one row of VENTAS_REMITOS_FACTURAS;
    ''' the caller must set them before showing the form, because Load reads them.
    ''' </summary>
    Public PARAMETRO_NUMERO_LOCAL As Byte
    Public PARAMETRO_REGISTRO As Integer
    Public PARAMETRO_RENGLON As Short
    Public PARAMETRO_NUMERO_LOCAL_FACTURA As Byte
    Public PARAMETRO_REGISTRO_FACTURA As Integer
    Public PARAMETRO_RENGLON_FACTURA As Short

    Private Sub frmMovimientos_ventas_remitos_rectificar_imputacion_facturas_agregar_imputacion_cantidad_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        cancelado = True
        Dim cantidad As Decimal = 0
        ' The Using blocks dispose the command and the connection even when the query throws.
        Using cn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()
            Using cmd As New SqlClient.SqlCommand("SELECT CANTIDAD FROM VENTAS_REMITOS_FACTURAS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO AND RENGLON = @RENGLON AND NUMERO_LOCAL_FACTURA = @NUMERO_LOCAL_FACTURA AND REGISTRO_FACTURA = @REGISTRO_FACTURA AND RENGLON_FACTURA = @RENGLON_FACTURA", cn)
                cmd.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                cmd.Parameters.AddWithValue("@NUMERO_LOCAL", PARAMETRO_NUMERO_LOCAL)
                cmd.Parameters.AddWithValue("@REGISTRO", PARAMETRO_REGISTRO)
                cmd.Parameters.AddWithValue("@RENGLON", PARAMETRO_RENGLON)
                cmd.Parameters.AddWithValue("@NUMERO_LOCAL_FACTURA", PARAMETRO_NUMERO_LOCAL_FACTURA)
                cmd.Parameters.AddWithValue("@REGISTRO_FACTURA", PARAMETRO_REGISTRO_FACTURA)
                cmd.Parameters.AddWithValue("@RENGLON_FACTURA", PARAMETRO_RENGLON_FACTURA)
                ' ExecuteScalar gives Nothing when no row matches and DBNull when CANTIDAD is
                ' NULL; both leave cantidad at 0, so a new imputation opens showing zero.
                Dim valor As Object = cmd.ExecuteScalar()
                If valor IsNot Nothing AndAlso valor IsNot DBNull.Value Then cantidad = CDec(valor)
            End Using
        End Using
        txtCantidad.Text = Format(cantidad, FORMATO_CANTIDAD)
        txtCantidad.SelectAll()
    End Sub

    Private Sub txtCantidad_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCantidad.KeyPress
        KeyPressed(e, KeyPressedENUM.NUMEROS)
    End Sub

    Private Sub cmdAceptar_Click(sender As Object, e As EventArgs) Handles cmdAceptar.Click
        Dim cantidad As Decimal
        ' Text that does not parse, zero and negatives are all rejected; for example, the 0 shown
        ' for a new imputation must be changed before Aceptar passes.
        If Not Decimal.TryParse(txtCantidad.Text, cantidad) OrElse cantidad <= 0 Then
            MessageBox.Show("Cantidad inválida.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtCantidad.Focus()
            Exit Sub
        End If
        ' The caller reads txtCantidad.Text, not the parsed value, so the typed text is what it
        ' gets.
        cancelado = False
        Me.Hide()
    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        cancelado = True
        Me.Hide()
    End Sub

    Private Sub frmMovimientos_ventas_remitos_rectificar_imputacion_facturas_agregar_imputacion_cantidad_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' F12 goes through the same checks as the button, so the form hides only with a valid
        ' quantity.
        If e.KeyCode = Keys.F12 Then cmdAceptar_Click(sender, e)
    End Sub

End Class
