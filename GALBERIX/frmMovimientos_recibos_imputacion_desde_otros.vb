' Lists the receipts whose payments on account are imputed to one given receipt, with each one's
' date, two numbers and imputed amount. The caller must set PARAMETRO_REGISTRO before the form
' loads, because the load handler reads it once; the grid is not refreshed afterwards.
Imports Fenix_Datos_GT.mDB
Imports System.Data.SqlClient


Public Class frmMovimientos_recibos_imputacion_desde_otros
    
    ''' <summary>
    ''' Key of the receipt receiving the imputations, matched against REGISTRO_RECIBO.
    ''' </summary>
    Public PARAMETRO_REGISTRO As Integer
    
    Private Sub frmMovimientos_ordenes_pago_imputacion_desde_otros_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        Dim strSQL As String
        ' Joining on both REGISTRO_CUIT and REGISTRO pairs each imputation row with the receipt it
        ' came from; with no matches the grid stays empty.
        strSQL = "SELECT " & vbCrLf &
                       "          RECIBOS.REGISTRO," & vbCrLf &
                       "          RECIBOS.FECHA, " & vbCrLf &
                       "          RECIBOS.NUMERO1," & vbCrLf &
                       "          RECIBOS.NUMERO2," & vbCrLf &
                       "          RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA.IMPORTE " & vbCrLf &
                       "          FROM RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA" & vbCrLf &
                       "          INNER JOIN RECIBOS ON" & vbCrLf &
                       "          RECIBOS.REGISTRO_CUIT = RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA.REGISTRO_CUIT AND " & vbCrLf &
                       "          RECIBOS.REGISTRO = RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA.REGISTRO " & vbCrLf &
                       "          WHERE " & vbCrLf &
                       "          RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA.REGISTRO_CUIT = @REGISTRO_CUIT AND " & vbCrLf &
                       "          RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA.REGISTRO_RECIBO = @REGISTRO_RECIBO"

        Using da As New SqlDataAdapter(strSQL, CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            Dim dt As New DataTable
            With da
                .SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                .SelectCommand.Parameters.AddWithValue("@REGISTRO_RECIBO", PARAMETRO_REGISTRO)
                .Fill(dt)
            End With
            ' Columns come from the designer, so their bindings must match these field names.
            dg.AutoGenerateColumns = False
            Dim bds As New BindingSource
            bds.DataSource = dt
            ' Sorting in the BindingSource orders rows by date, then by both numbers.
            bds.Sort = "FECHA, NUMERO1, NUMERO2"
            dg.DataSource = bds
        End Using


    End Sub

    Private Sub SalirToolStripButton_Click(sender As System.Object, e As System.EventArgs) Handles SalirToolStripButton.Click
        Me.Close()
    End Sub

    Private Sub frmMovimientos_ordenes_pago_imputacion_desde_otros_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub
End Class
