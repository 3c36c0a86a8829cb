' Lists the remittance records for each client in a clients grid. The caller sets the public
' client table, the extra SQL condition and the date range before the form loads. Entering a
' client row queries the remittances matching that row's document type and number and the date
' range into the second grid. The status label then shows how many rows came back.
Option Explicit On
Option Strict On

Imports Fenix_Datos_GT
Imports System.Data.SqlClient
Public Class frmListados_movimientos_ventas_remitos_pantalla_por_cliente
    Public parametro_dtClientes As DataSetListados_movimientos_ventas_remitos.CLIENTESDataTable
    ''' <summary>
    ''' Appended verbatim after " AND " in the query, so it must be a complete boolean SQL
    ''' condition.
    ''' </summary>
    Public PARAMETRO_SQL As String

    Public fecha_desde As Date
    Public fecha_hasta As Date
    ''' <summary>
    ''' One table is reused for every row change, so it is cleared before each fill and rows from
    ''' the previous client don't accumulate.
    ''' </summary>
    Dim dtDataGrid2 As System.Data.DataTable = New System.Data.DataTable
    Private Sub frmListados_movimientos_compras_facturas_pantalla_por_cliente_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        dg1.AutoGenerateColumns = False
        dg1.DataSource = parametro_dtClientes

    End Sub

    Private Sub cmdSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSalir.Click
        Me.Close()
    End Sub
    Private Sub dg1_RowEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg1.RowEnter

        If dg1.Rows.Count > 0 Then
            If e.RowIndex < dg1.Rows.Count Then
                Using sqlconnection1 As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                    sqlconnection1.Open()
                    Dim SQL As String = oVENTAS_REMITOS.SQL + " WHERE VENTAS_REMITOS.REGISTRO_CUIT = @REGISTRO_CUIT" _
                                      + " AND VENTAS_REMITOS.FECHA >= @FECHA_DESDE" _
                                      + " AND VENTAS_REMITOS.FECHA <= @FECHA_HASTA" _
                                      + " AND VENTAS_REMITOS.TIPO_DOCUMENTO = @TIPO_DOCUMENTO" _
                                      + " AND VENTAS_REMITOS.NUMERO_DOCUMENTO = @NUMERO_DOCUMENTO" _
                                      + " AND " + PARAMETRO_SQL _
                                      + " ORDER BY VENTAS_REMITOS.FECHA, VENTAS_REMITOS.REGISTRO"

                    Using sqldataadapter1 As New SqlDataAdapter(SQL, sqlconnection1)
                        sqldataadapter1.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                        ' Dates are sent as eight-digit year-month-day strings, so both ends of
                        ' the range are compared as whole days.
                        sqldataadapter1.SelectCommand.Parameters.AddWithValue("@FECHA_DESDE", Format(fecha_desde, "yyyyMMdd"))
                        sqldataadapter1.SelectCommand.Parameters.AddWithValue("@FECHA_HASTA", Format(fecha_hasta, "yyyyMMdd"))
                        sqldataadapter1.SelectCommand.Parameters.AddWithValue("@TIPO_DOCUMENTO", dg1.Rows(e.RowIndex).Cells("dgc1Tipo_documento").Value)
                        sqldataadapter1.SelectCommand.Parameters.AddWithValue("@NUMERO_DOCUMENTO", dg1.Rows(e.RowIndex).Cells("dgc1Numero_documento").Value)
                        dtDataGrid2.Rows.Clear()
                        sqldataadapter1.Fill(dtDataGrid2)
                        dg2.AutoGenerateColumns = False
                        dg2.DataSource = dtDataGrid2
                        Totaliza()
                    End Using
                End Using
            Else
                ' An index past the last row unbinds the second grid instead of leaving stale
                ' rows.
                dtDataGrid2.Rows.Clear()
                dg2.AutoGenerateColumns = False
                dg2.DataSource = Nothing
                Totaliza()
            End If
        Else
            ' With no client rows the second grid stays bound but empty, and the label shows
            ' "REGISTROS: 0".
            dtDataGrid2.Rows.Clear()
            dg2.AutoGenerateColumns = False
            dg2.DataSource = dtDataGrid2
            Totaliza()
        End If

    End Sub
    ''' <summary>
    ''' Counts the table's rows rather than the grid's, so the label follows the query result even
    ''' when the grid is unbound.
    ''' </summary>
    Private Sub Totaliza()
        RegistrosToolStripStatusLabel2.Text = "REGISTROS: " + dtDataGrid2.Rows.Count.ToString

    End Sub

End Class
