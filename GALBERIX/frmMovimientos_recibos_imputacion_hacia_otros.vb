' Lists the receipts that one on-account payment record was applied to, read-only. On load it
' joins RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA to RECIBOS, filtered by the REGISTRO_CUIT held in
' Fenix_Datos_GT.mDB and by PARAMETRO_REGISTRO, then binds the rows to the grid.
' PARAMETRO_REGISTRO must be set before the form loads, because Load reads it only once.
Imports System.Data.SqlClient

Public Class frmMovimientos_recibos_imputacion_hacia_otros
    Public PARAMETRO_REGISTRO As Integer

    Private Sub frmMovimientos_ordenes_pago_imputacion_desde_otros_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Dim DT As DataTable

        Dim strSQL As String
        strSQL = "SELECT " & vbNewLine &
        "          RECIBOS.REGISTRO," & vbNewLine &
        "          RECIBOS.FECHA, " & vbNewLine &
        "          RECIBOS.NUMERO1," & vbNewLine &
        "          RECIBOS.NUMERO2," & vbNewLine &
        "          RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA.IMPORTE " & vbNewLine &
        "          FROM RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA" & vbNewLine &
        "          INNER JOIN RECIBOS ON" & vbNewLine &
        "          RECIBOS.REGISTRO_CUIT = RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA.REGISTRO_CUIT AND " & vbNewLine &
        "          RECIBOS.REGISTRO = RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA.REGISTRO_RECIBO " & vbNewLine &
        "          WHERE " & vbNewLine &
        "          RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA.REGISTRO_CUIT = @REGISTRO_CUIT AND " & vbNewLine &
        "          RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA.REGISTRO = @REGISTRO"

        ' Fill opens and closes the connection itself. Using disposes only the adapter, and the
        ' filled table stays bound to the grid.
        Using DA As SqlDataAdapter = New SqlDataAdapter(strSQL, Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER)

            DT = New DataTable

            DA.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", Fenix_Datos_GT.mDB.REGISTRO_CUIT)
            DA.SelectCommand.Parameters.AddWithValue("@REGISTRO", PARAMETRO_REGISTRO)
            DA.Fill(DT)

            ' Columns are not generated, so the grid shows only designer columns whose
            ' DataPropertyName matches these fields.
            dg.AutoGenerateColumns = False

            Dim BS As New BindingSource
            BS.DataSource = DT
            ' Ascending by date, and within a date by NUMERO1 then NUMERO2.
            BS.Sort = "FECHA, NUMERO1, NUMERO2"

            dg.DataSource = BS
        End Using
    End Sub

    Private Sub SalirToolStripButton_Click(sender As System.Object, e As System.EventArgs) Handles SalirToolStripButton.Click
        Me.Close()
    End Sub

    Private Sub frmMovimientos_ordenes_pago_imputacion_hacia_otros_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape
                Me.Close()
        End Select
    End Sub
End Class
