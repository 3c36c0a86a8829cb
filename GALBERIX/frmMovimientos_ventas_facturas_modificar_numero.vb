''' <summary>
''' Pide el punto de venta y el número (desde y hasta) de un comprobante de venta. Al abrir muestra
''' los que tiene; el que llama lee txtNumero1, txtNumero2 y txtNumero2_hasta cuando CANCELADO
''' queda en False.
''' </summary>
Public Class frmMovimientos_ventas_facturas_modificar_numero

    ''' <summary>
    ''' CANCELADO starts True and Load sets it True again. Only cmdAceptar_Click sets it False,
    ''' after every check passes, so closing the form any other way leaves True for the caller.
    ''' </summary>
    Public CANCELADO As Boolean = True
    Public PARAMETRO_NUMERO_LOCAL As Byte
    Public PARAMETRO_REGISTRO As Integer

    Private Sub frmMovimientos_ventas_facturas_modificar_numero_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        CANCELADO = True
        ' The row is looked up by the company REGISTRO_CUIT together with the local and record
        ' numbers that the caller set before showing the form.
        Using cn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()
            Using cmd As New SqlClient.SqlCommand("SELECT NUMERO1, NUMERO2, NUMERO2_HASTA FROM VENTAS_FACTURAS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO", cn)
                cmd.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                cmd.Parameters.AddWithValue("@NUMERO_LOCAL", PARAMETRO_NUMERO_LOCAL)
                cmd.Parameters.AddWithValue("@REGISTRO", PARAMETRO_REGISTRO)
                Using dr As SqlClient.SqlDataReader = cmd.ExecuteReader
                    ' If no row matches, the three boxes keep whatever text they already held.
                    If dr.Read Then
                        ' A NULL column becomes empty text, and cmdAceptar_Click later rejects
                        ' empty text as not numeric.
                        txtNumero1.Text = dr("NUMERO1").ToString
                        txtNumero2.Text = dr("NUMERO2").ToString
                        txtNumero2_hasta.Text = dr("NUMERO2_HASTA").ToString
                    End If
                End Using
            End Using
        End Using
    End Sub

    Private Sub txtNumero_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtNumero1.KeyPress, txtNumero2.KeyPress, txtNumero2_hasta.KeyPress
        KeyPressed(e, KeyPressedENUM.SOLO_NUMEROS)
    End Sub

    Private Sub cmdAceptar_Click(sender As Object, e As EventArgs) Handles cmdAceptar.Click
        Dim numero1 As Short, numero2 As Integer, numero2_hasta As Integer
        ' The point of sale is parsed as a Short, so only 1 through 32767 passes. For example,
        ' "40000" fails TryParse and shows this error.
        If Not Short.TryParse(txtNumero1.Text, numero1) OrElse numero1 <= 0 Then
            MessageBox.Show("Punto de venta inválido.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtNumero1.Focus()
            Exit Sub
        End If
        If Not Integer.TryParse(txtNumero2.Text, numero2) OrElse numero2 <= 0 Then
            MessageBox.Show("Número inválido.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtNumero2.Focus()
            Exit Sub
        End If
        ' An equal value is accepted. For example, 100 and 100 pass, but 100 and 99 are rejected.
        ' Because numero2 is already positive, numero2_hasta is positive too.
        If Not Integer.TryParse(txtNumero2_hasta.Text, numero2_hasta) OrElse numero2_hasta < numero2 Then
            MessageBox.Show("El número hasta no puede ser menor que el número.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtNumero2_hasta.Focus()
            Exit Sub
        End If
        CANCELADO = False
        ' Hide keeps the instance and its text boxes alive, so the caller can still read them
        ' after the dialog returns.
        Me.Hide()
    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        CANCELADO = True
        Me.Hide()
    End Sub

    Private Sub frmMovimientos_ventas_facturas_modificar_numero_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' F12 runs the same validation as the Accept button.
        If e.KeyCode = Keys.F12 Then cmdAceptar_Click(sender, e)
    End Sub

End Class
