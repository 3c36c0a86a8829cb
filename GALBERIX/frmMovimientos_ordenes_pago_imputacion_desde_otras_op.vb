''' <summary>
''' Lists the ORDENES_PAGO rows, with date, both number parts and imputed amount, whose
''' ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA entries point at the payment order held in
''' PARAMETRO_REGISTRO. The caller must set PARAMETRO_REGISTRO before the form loads, because Load
''' reads it once to run the query and bind the result. Later changes have no effect. Escape or the
''' exit button closes the form.
''' </summary>
Public Class frmMovimientos_ordenes_pago_imputacion_desde_otras_op
    ''' <summary>
    ''' Defaults to 0 if never set, and that value is then used in the filter as is.
    ''' </summary>
    Public PARAMETRO_REGISTRO As Int32

    Private Sub frmMovimientos_ordenes_pago_imputacion_desde_otros_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Dim SELECT1 As String = "SELECT 
          ORDENES_PAGO.REGISTRO,
          ORDENES_PAGO.FECHA, 
          ORDENES_PAGO.NUMERO1,
          ORDENES_PAGO.NUMERO2,
          ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA.IMPORTE 
          FROM ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA
          INNER JOIN ORDENES_PAGO ON
          ORDENES_PAGO.REGISTRO_CUIT = ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA.REGISTRO_CUIT AND 
          ORDENES_PAGO.REGISTRO = ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA.REGISTRO 
          WHERE 
          ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA.REGISTRO_CUIT = @REGISTRO_CUIT AND 
          ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA.REGISTRO_ORDEN_PAGO = @REGISTRO_ORDEN_PAGO"

        ' Fill opens and closes its own connection. The Using block disposes the adapter once
        ' binding is done.
        Using da1 As New SqlClient.SqlDataAdapter(SELECT1, Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            Dim Tabla As New DataTable()
            ' Restricts rows to the REGISTRO_CUIT currently held in the shared mDB, in addition to
            ' the target order.
            da1.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", Fenix_Datos_GT.mDB.REGISTRO_CUIT)
            da1.SelectCommand.Parameters.AddWithValue("@REGISTRO_ORDEN_PAGO", PARAMETRO_REGISTRO)


            da1.Fill(Tabla)

            dg.AutoGenerateColumns = False
            Dim bs As New BindingSource()
            bs.DataSource = Tabla
            ' Sorts in memory, first by FECHA, then NUMERO1, then NUMERO2. For example, two orders
            ' with the same FECHA are ordered by NUMERO1, and by NUMERO2 if that also ties.
            bs.Sort = "FECHA, NUMERO1, NUMERO2"
            dg.DataSource = bs

        End Using

    End Sub

    Private Sub SalirToolStripButton_Click(sender As Object, e As EventArgs) Handles SalirToolStripButton.Click
        Me.Close()
    End Sub

    Private Sub frmMovimientos_ordenes_pago_imputacion_desde_otros_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub
End Class
