''' <summary>
''' Shows purchase invoice rows, one per row with no grouping, from an SQL query that the caller
''' puts in PARAMETRO_CONSULTASQL before the form loads. On load, that query is wrapped in an
''' ordered outer SELECT, the results fill the shared table dt, and the grid is bound to it.
''' Totaliza then adds up twelve amount columns of dt into the footer text boxes and shows the row
''' count.
''' </summary>
Public Class frmListados_movimientos_compras_facturas_no_agrupado
    Public PARAMETRO_CONSULTASQL As String
    Public PARAMETRO_FECHA_CONTABLE_DESDE As Date
    Public PARAMETRO_FECHA_CONTABLE_HASTA As Date

    ''' <summary>
    ''' Filled once in Load and then read by both the grid binding and Totaliza.
    ''' </summary>
    Dim dt As New DataTable

    Private Sub frmListadosMovimientosFacturas_no_agrupado_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' RECUPERA DATOS DE COMPRAS
        Using cn As New SqlClient.SqlConnection(Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()

            ' The derived table lets any inner query be sorted here. SQL Server rejects an ORDER
            ' BY inside a derived table unless it has TOP or OFFSET. The inner query must expose
            ' FECHA_CONTABLE, NOMBRE, TIPO_COMPROBANTE, NUMERO1 and NUMERO2.
            Dim sql As String = "SELECT * FROM (" + PARAMETRO_CONSULTASQL + ") AS COMPRAS_FACTURAS ORDER BY FECHA_CONTABLE, COMPRAS_FACTURAS.NOMBRE, TIPO_COMPROBANTE, NUMERO1, NUMERO2"
            Using da As New SqlClient.SqlDataAdapter(sql, cn)
                da.Fill(dt)
            End Using
        End Using

        ' Only the columns defined in the designer show, matched to dt by DataPropertyName.
        dg.AutoGenerateColumns = False
        dg.DataSource = dt
        Me.Cursor = Cursors.WaitCursor
        Totaliza()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub Totaliza()
        Dim importe_gravado As Decimal = 0
        Dim importe_exento As Decimal = 0
        Dim importe_no_gravado As Decimal = 0
        Dim importe_iva As Decimal = 0
        Dim importe_percepcion_iva As Decimal = 0
        Dim importe_percepcion_iibb As Decimal = 0
        Dim importe_percepcion_iibb_nacional As Decimal = 0
        Dim importe_percepcion_municipal As Decimal = 0
        Dim importe_impuestos_internos As Decimal = 0
        Dim importe_pago_a_cuenta_iva As Decimal = 0
        Dim importe_otros_tributos As Decimal = 0
        Dim importe_total As Decimal = 0

        ' Every row needs non-null values in these twelve columns, because CDec of DBNull throws.
        ' With no rows, every total stays 0 and shows "0.00".
        For Each r As DataRow In dt.Rows
            importe_gravado += CDec(r("monto_gravado"))
            importe_iva += CDec(r("monto_iva"))
            importe_exento += CDec(r("monto_exento"))
            importe_no_gravado += CDec(r("monto_no_gravado"))
            importe_percepcion_iva += CDec(r("monto_percepcion_iva"))
            importe_percepcion_iibb += CDec(r("monto_percepcion_iibb"))
            importe_percepcion_municipal += CDec(r("monto_percepcion_municipal"))
            importe_percepcion_iibb_nacional += CDec(r("monto_percepcion_nacional"))
            importe_impuestos_internos += CDec(r("monto_impuestos_internos"))
            importe_pago_a_cuenta_iva += CDec(r("monto_pago_a_cuenta_iva"))
            ' This column uses the importe_ prefix, unlike the others, so the query must return it
            ' under that name.
            importe_otros_tributos += CDec(r("importe_otros_tributos"))
            importe_total += CDec(r("monto_total"))
        Next

        ' For example, 1234567.5 becomes "1,234,567.50" and -12 becomes "-12.00", with separators
        ' taken from the current culture.
        txtImporte_gravado.Text = Format(importe_gravado, "###,###,##0.00")
        txtImporte_iva.Text = Format(importe_iva, "###,###,##0.00")
        txtImporte_exento.Text = Format(importe_exento, "###,###,##0.00")
        txtImporte_no_gravado.Text = Format(importe_no_gravado, "###,###,##0.00")
        txtImporte_percepcion_iva.Text = Format(importe_percepcion_iva, "###,###,##0.00")
        txtImporte_percepcion_iibb.Text = Format(importe_percepcion_iibb, "###,###,##0.00")
        txtImporte_percepcion_municipal.Text = Format(importe_percepcion_municipal, "###,###,##0.00")
        txtImporte_percepcion_nacional.Text = Format(importe_percepcion_iibb_nacional, "###,###,##0.00")
        txtImporte_impuestos_internos.Text = Format(importe_impuestos_internos, "###,###,##0.00")
        txtImporte_pago_a_cuenta_iva.Text = Format(importe_pago_a_cuenta_iva, "###,###,##0.00")
        txtImporte_otros_tributos.Text = Format(importe_otros_tributos, "###,###,##0.00")
        txtImporte_total.Text = Format(importe_total, "###,###,##0.00")

        RegistrosToolStripStatusLabel.Text = "REGISTROS: " + dt.Rows.Count.ToString
    End Sub

    Private Sub cmdSalir_Click(sender As Object, e As EventArgs) Handles cmdSalir.Click
        Me.Close()
    End Sub
End Class
