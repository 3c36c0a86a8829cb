' Lists the payment orders that a payments-on-account record was applied to, and closes on the
' toolbar button or Escape. When the form loads, the query is filtered by the current
' mDB.REGISTRO_CUIT and by PARAMETRO_REGISTRO. The results fill a DataTable, which is sorted
' through a BindingSource and shown in the grid, so the caller must set PARAMETRO_REGISTRO before
' the form is shown.
Imports Fenix_Datos_GT
Imports System.Data.SqlClient
Imports System.Math

Public Class frmMovimientos_ordenes_pago_imputacion_hacia_otras_op


    'PUBLICAS
    Public PARAMETRO_REGISTRO As Integer

    '----------------------------------------------------------------
    'MIS VARIABLES---------------------------------------------------
    '----------------------------------------------------------------

    Private Sub frmMovimientos_ordenes_pago_imputacion_desde_otros_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim SQL As String
        ' The INNER JOIN matches each imputation row to the order named by REGISTRO_ORDEN_PAGO
        ' under the same CUIT record, so an imputation whose order is not found is left out.
        SQL = "SELECT 
          ORDENES_PAGO.REGISTRO,
          ORDENES_PAGO.FECHA, 
          ORDENES_PAGO.NUMERO1,
          ORDENES_PAGO.NUMERO2,
          ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA.IMPORTE 
          FROM ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA
          INNER JOIN ORDENES_PAGO ON
          ORDENES_PAGO.REGISTRO_CUIT = ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA.REGISTRO_CUIT AND 
          ORDENES_PAGO.REGISTRO = ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA.REGISTRO_ORDEN_PAGO 
          WHERE 
          ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA.REGISTRO_CUIT = @REGISTRO_CUIT AND 
          ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA.REGISTRO = @REGISTRO"
        Using DA As New SqlDataAdapter(SQL, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            Dim DT As New DataTable
            DA.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
            DA.SelectCommand.Parameters.AddWithValue("@REGISTRO", PARAMETRO_REGISTRO)
            ' Fill opens and closes the connection itself, and if no rows match, the grid is
            ' simply left empty.
            DA.Fill(DT)

            ' With column generation off, only the grid's own columns are shown, so their data
            ' property names must match the query's column names.
            dg.AutoGenerateColumns = False
            Dim MyBindingSource As New BindingSource
            MyBindingSource.DataSource = DT ' tomamos el DataTable anterior como origen de datos
            ' The sort is by date, then by both number parts, and uses the column names returned
            ' by the SELECT.
            MyBindingSource.Sort = "FECHA, NUMERO1, NUMERO2"
            dg.DataSource = MyBindingSource
        End Using
    End Sub


    '----------------------------------------------------------------
    'BOTONES---------------------------------------------------
    '----------------------------------------------------------------

    Private Sub SalirToolStripButton_Click(sender As Object, e As EventArgs) Handles SalirToolStripButton.Click
        Me.Close()
    End Sub

    '----------------------------------------------------------------
    'BOTONES---------------------------------------------------
    '----------------------------------------------------------------

    '----------------------------------------------------------------
    'EVENTOS TECLAS---------------------------------------------------
    '----------------------------------------------------------------
    Private Sub frmMovimientos_ordenes_pago_imputacion_hacia_otros_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            ' The grid keeps its DataTable after the adapter is disposed, so closing the form is
            ' all that is needed here.
            Me.Close()
        End If
    End Sub
    '----------------------------------------------------------------
    'EVENTOS TECLAS---------------------------------------------------
    '----------------------------------------------------------------

End Class
