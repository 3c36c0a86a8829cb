''' <summary>
''' Pide la cantidad imputada del renglón de la factura al renglón del remito. Al abrir muestra la cantidad ya imputada
''' (VENTAS_FACTURAS_REMITOS); el que llama lee txtCantidad.Text cuando cancelado queda en False.
''' </summary>
Public Class frmMovimientos_ventas_facturas_imputacion_remitos_agregar_imputacion_cantidad

    ''' <summary>
    ''' Load resets this to True each time the form is shown. Only Aceptar with a positive parsed
    ''' quantity sets it to False, so Cancelar or closing the window leaves it True.
    ''' </summary>
    Public cancelado As Boolean = True

    ''' <summary>
    ''' The first three PARAMETRO fields identify the invoice line and the last three the
    ''' delivery-note line. The caller must set all six before showing the form, because Load uses
    ''' them as the lookup key.
    ''' </summary>
    Public PARAMETRO_NUMERO_LOCAL As Byte
    Public PARAMETRO_REGISTRO As Integer
    Public PARAMETRO_RENGLON As Short
    Public PARAMETRO_NUMERO_LOCAL_REMITO As Byte
    Public PARAMETRO_REGISTRO_REMITO As Integer
    Public PARAMETRO_RENGLON_REMITO As Short

    Private Sub frmMovimientos_ventas_facturas_imputacion_remitos_agregar_imputacion_cantidad_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        cancelado = True
        Dim cantidad As Decimal = 0
        Using cn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()
            Using cmd As New SqlClient.SqlCommand("SELECT CANTIDAD FROM VENTAS_FACTURAS_REMITOS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO AND RENGLON = @RENGLON AND NUMERO_LOCAL_REMITO = @NUMERO_LOCAL_REMITO AND REGISTRO_REMITO = @REGISTRO_REMITO AND RENGLON_REMITO = @RENGLON_REMITO", cn)
                cmd.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                cmd.Parameters.AddWithValue("@NUMERO_LOCAL", PARAMETRO_NUMERO_LOCAL)
                cmd.Parameters.AddWithValue("@REGISTRO", PARAMETRO_REGISTRO)
                cmd.Parameters.AddWithValue("@RENGLON", PARAMETRO_RENGLON)
                cmd.Parameters.AddWithValue("@NUMERO_LOCAL_REMITO", PARAMETRO_NUMERO_LOCAL_REMITO)
                cmd.Parameters.AddWithValue("@REGISTRO_REMITO", PARAMETRO_REGISTRO_REMITO)
                cmd.Parameters.AddWithValue("@RENGLON_REMITO", PARAMETRO_RENGLON_REMITO)
                ' ExecuteScalar returns Nothing when no row matches and DBNull when CANTIDAD is
                ' null. Both cases leave cantidad at 0, so a pair not yet imputed opens showing
                ' zero.
                Dim valor As Object = cmd.ExecuteScalar()
                If valor IsNot Nothing AndAlso valor IsNot DBNull.Value Then cantidad = CDec(valor)
            End Using
        End Using
        txtCantidad.Text = Format(cantidad, FORMATO_CANTIDAD)
        ' Selecting the text means the first keystroke replaces the shown quantity instead of
        ' appending to it.
        txtCantidad.SelectAll()
    End Sub

    Private Sub txtCantidad_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCantidad.KeyPress
        KeyPressed(e, KeyPressedENUM.NUMEROS)
    End Sub

    Private Sub cmdAceptar_Click(sender As Object, e As EventArgs) Handles cmdAceptar.Click
        Dim cantidad As Decimal
        ' Empty or non-numeric text, zero and negatives such as "-1" are all rejected. The form
        ' then stays open with focus back on the box.
        If Not Decimal.TryParse(txtCantidad.Text, cantidad) OrElse cantidad <= 0 Then
            MessageBox.Show("Cantidad inválida.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtCantidad.Focus()
            Exit Sub
        End If
        cancelado = False
        ' Hide keeps the instance alive so the caller can still read txtCantidad.Text.
        Me.Hide()
    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        cancelado = True
        Me.Hide()
    End Sub

    Private Sub frmMovimientos_ventas_facturas_imputacion_remitos_agregar_imputacion_cantidad_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' F12 runs the same validation as the Aceptar button.
        If e.KeyCode = Keys.F12 Then cmdAceptar_Click(sender, e)
    End Sub

End Class
