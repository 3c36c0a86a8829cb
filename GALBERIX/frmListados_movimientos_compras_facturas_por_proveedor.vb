''' <summary>
''' Shows, for each supplier passed in dtProveedores, the totals of its purchase invoices, and below
''' them the invoices of the supplier row the user enters. Both queries wrap the SQL text in
''' PARAMETRO_SUBCONSULTASQL as a derived table and filter it by NUMERO_PROVEEDOR, so the caller
''' must set that field and dtProveedores before the form loads. On load, one aggregate query per
''' supplier fills dtDATAGRID1, a totals row summing the amount columns is appended, and dg1 is
''' bound to it. Entering a dg1 row then loads that supplier's invoices into dtDATAGRID2 for dg2,
''' except on the totals row.
''' </summary>
Public Class frmListados_movimientos_compras_facturas_por_proveedor
    '____________________________________________________________________________________________
    '___________________________________________Atributos________________________________________

    'Parametros sin asignacion directa de tablas
    Public PARAMETRO_SUBCONSULTASQL As String

    'Tablas de Tablas pasadas por parametro
    Public dtProveedores As DataSetListados_movimientos_compras_facturas_por_proveedor.PROVEEDORESDataTable

    'Tablas Aux para la comunicacion pantalla/tabla
    Private dtDATAGRID1 As New DataSetListados_movimientos_compras_facturas_por_proveedor.DTGRID1DataTable

    'Tablas que alimentan a los datagrid
    Private dtDATAGRID2 As New DataTable

    'Valores fijos pasados por parametro que no dependen de una fila
    Public fecha_contable_desde As Date
    Public fecha_contable_hasta As Date

    '___________________________________________Métodos__________________________________________

    Private Sub frmListadosMovimientosMovimientoValores_pantalla_pantalla_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        dg1.AutoGenerateColumns = False
        dg1.DataSource = dtProveedores

        Dim fila_datagrid1 = dtDATAGRID1.NewDTGRID1Row
        For Each fila_Proveedores In dtProveedores
            Dim dt1 = New DataTable
            Dim fila_proveedor As DataRow
            ' Without GROUP BY, COUNT(*) makes the query return exactly one row even for a
            ' supplier with no invoices in the subquery. ISNULL turns the empty sums into 0
            ' instead of NULL.
            Dim sSQL1 = "SELECT COUNT(*) AS CANTIDAD_REGISTROS," &
                        " ISNULL(SUM(IMPORTE_GRAVADO), 0) AS SUM_GRAVADO," &
                        " ISNULL(SUM(IMPORTE_IVA), 0) AS SUM_IVA," &
                        " ISNULL(SUM(IMPORTE_EXENTO), 0) AS SUM_EXENTO," &
                        " ISNULL(SUM(IMPORTE_NO_GRAVADO), 0) AS SUM_NO_GRAVADO," &
                        " ISNULL(SUM(IMPORTE_PERCEPCION_IVA), 0) AS SUM_PERCEPCION_IVA," &
                        " ISNULL(SUM(IMPORTE_PERCEPCION_IIBB), 0) AS SUM_PERCEPCION_IIBB," &
                        " ISNULL(SUM(IMPORTE_PERCEPCION_MUNICIPAL), 0) AS SUM_PERCEPCION_MUNICIPAL," &
                        " ISNULL(SUM(IMPORTE_PERCEPCION_NACIONAL), 0) AS SUM_PERCEPCION_NACIONAL," &
                        " ISNULL(SUM(IMPORTE_IMPUESTOS_INTERNOS), 0) AS SUM_IMPUESTO_INTERNO," &
                        " ISNULL(SUM(IMPORTE_PAGO_A_CUENTA_IVA), 0) AS SUM_PAGO_A_CUENTA_IVA," &
                        " ISNULL(SUM(IMPORTE_OTROS_TRIBUTOS), 0) AS SUM_OTROS_TRIBUTOS," &
                        " ISNULL(SUM(IMPORTE_TOTAL), 0) AS SUM_TOTAL" &
                        " FROM (" & PARAMETRO_SUBCONSULTASQL & ")" &
                        " AS COMPRAS_FACTURAS" &
                        " WHERE NUMERO_PROVEEDOR = @NUMERO_PROVEEDOR"
            Using adp1 = New SqlClient.SqlDataAdapter(sSQL1, Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                adp1.SelectCommand.Parameters.AddWithValue("@NUMERO_PROVEEDOR", fila_Proveedores.NUMERO_PROVEEDOR)
                adp1.Fill(dt1)
                ' Rows(0) always exists because of the ungrouped aggregate. Its values are never
                ' DBNull, so the CDec conversions below do not fail on suppliers without invoices.
                fila_proveedor = dt1.Rows(0)
            End Using

            fila_datagrid1 = dtDATAGRID1.NewDTGRID1Row
            ' The identifying columns come from the supplier row passed in, not from the
            ' aggregate, so a supplier with zero invoices still appears with all sums at 0.
            fila_datagrid1.NUMERO = fila_Proveedores.NUMERO_PROVEEDOR
            fila_datagrid1.NOMBRE = fila_Proveedores.NOMBRE.ToString
            fila_datagrid1.TIPO_DOCUMENTO = fila_Proveedores.TIPO_DOCUMENTO
            fila_datagrid1.DESCRIPCION_TIPO_DOCUMENTO = fila_Proveedores.DESCRIPCION_TIPO_DOCUMENTO
            fila_datagrid1.NUMERO_DOCUMENTO = fila_Proveedores.NUMERO_DOCUMENTO

            'Llenado de registros en la fila calculada
            fila_datagrid1.SUM_GRAVADO = CDec(fila_proveedor.Item("SUM_GRAVADO"))
            fila_datagrid1.SUM_IVA = CDec(fila_proveedor.Item("SUM_IVA"))
            fila_datagrid1.SUM_EXENTO = CDec(fila_proveedor.Item("SUM_EXENTO"))
            fila_datagrid1.SUM_NO_GRAVADO = CDec(fila_proveedor.Item("SUM_NO_GRAVADO"))
            fila_datagrid1.SUM_PERCEPCION_IVA = CDec(fila_proveedor.Item("SUM_PERCEPCION_IVA"))
            fila_datagrid1.SUM_PERCEPCION_IIBB = CDec(fila_proveedor.Item("SUM_PERCEPCION_IIBB"))
            fila_datagrid1.SUM_PERCEPCION_MUNICIPAL = CDec(fila_proveedor.Item("SUM_PERCEPCION_MUNICIPAL"))
            fila_datagrid1.SUM_PERCEPCION_NACIONAL = CDec(fila_proveedor.Item("SUM_PERCEPCION_NACIONAL"))
            fila_datagrid1.SUM_IMPUESTO_INTERNO = CDec(fila_proveedor.Item("SUM_IMPUESTO_INTERNO"))
            fila_datagrid1.SUM_PAGO_A_CUENTA_IVA = CDec(fila_proveedor.Item("SUM_PAGO_A_CUENTA_IVA"))
            fila_datagrid1.SUM_OTROS_TRIBUTOS = CDec(fila_proveedor.Item("SUM_OTROS_TRIBUTOS"))
            fila_datagrid1.SUM_TOTAL = CDec(fila_proveedor.Item("SUM_TOTAL"))

            dtDATAGRID1.AddDTGRID1Row(fila_datagrid1)
        Next fila_Proveedores

        'Cantidad de proveedores listados
        RegistrosToolStripStatusLabel.Text = dtDATAGRID1.Rows.Count.ToString

        'Calculo de la fila de totales
        fila_datagrid1 = dtDATAGRID1.NewDTGRID1Row

        fila_datagrid1.NOMBRE = "TOTAL"

        ' Columns from index 5 onward are zeroed so the running sum starts from 0 rather than
        ' DBNull. Columns before index 5 stay unset on the totals row. Moving or inserting a
        ' column in the typed table before that index would change which columns are summed.
        For i = 5 To dtDATAGRID1.Columns.Count - 1
            fila_datagrid1.Item(i) = 0
        Next i

        '-- Recorrido de las Filas
        For Each fila_grid In dtDATAGRID1
            '-- Recorrido de las Columnas
            For i = 5 To dtDATAGRID1.Columns.Count - 1
                ' The totals row is not yet in the table, so it is not added to itself. For
                ' example, two suppliers with SUM_IVA of 21 and 10.5 give 31.5 in the totals row.
                fila_datagrid1.Item(i) = CDec(fila_datagrid1.Item(i)) + CDec(fila_grid.Item(i))
            Next i
        Next fila_grid

        dtDATAGRID1.AddDTGRID1Row(fila_datagrid1)

        '-- PARA ACTUALIZAR LOS DATOS DE LA GRID Y QUE SE VEAN
        dg1.AutoGenerateColumns = False
        dg1.DataSource = dtDATAGRID1

        'Formato de la fila de totales
        For Each clmn As DataGridViewColumn In dg1.Columns
            ' With sorting disabled, the totals row stays last. Both the colouring below and
            ' dg1_RowEnter identify it by being the last row.
            clmn.SortMode = DataGridViewColumnSortMode.NotSortable
        Next clmn
        ' The last grid row is the totals row just appended.
        dg1.Rows.Item(dg1.Rows.Count - 1).DefaultCellStyle.BackColor = Fenix_Datos_GT.mCONSTANTES.CONST_COLOR_BACKCOLOR_TOTAL
        dg1.Rows.Item(dg1.Rows.Count - 1).DefaultCellStyle.ForeColor = Fenix_Datos_GT.mCONSTANTES.CONST_COLOR_FORECOLOR_TOTAL

        'Seleccion de la primer fila de la grilla para que por evento se carguen las facturas
        '   del primer proveedor
        dg1.CurrentCell = dg1.Rows.Item(0).Cells(0)
    End Sub

    Private Sub cmdSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSalir.Click
        Me.Close()
    End Sub

    Private Sub dg1_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg1.RowEnter
        'Si se elige la última fila (totales) no se carga la grilla 2 por estar fuera de rango.
        If dg1.Rows.Count > 1 Then
            ' The last index is the totals row, which has no supplier number to query.
            If e.RowIndex < dg1.Rows.Count - 1 Then
                Using cn As New SqlClient.SqlConnection(Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                    cn.Open()

                    ' The supplier's invoices are listed by accounting date, then by voucher type
                    ' and the two number parts.
                    Dim sSQL = "SELECT * FROM (" & PARAMETRO_SUBCONSULTASQL & ")" &
                               " AS COMPRAS_FACTURAS" &
                               " WHERE COMPRAS_FACTURAS.NUMERO_PROVEEDOR = @NUMERO_PROVEEDOR" &
                               " ORDER BY COMPRAS_FACTURAS.FECHA_CONTABLE, COMPRAS_FACTURAS.TIPO_COMPROBANTE, COMPRAS_FACTURAS.NUMERO1, COMPRAS_FACTURAS.NUMERO2"

                    Using adp2 = New SqlClient.SqlDataAdapter(sSQL, cn)
                        ' The supplier number is read from the grid cell of the entered row, in
                        ' column dgc1Numero_proveedor.
                        adp2.SelectCommand.Parameters.AddWithValue("@NUMERO_PROVEEDOR", dg1.Rows.Item(e.RowIndex).Cells("dgc1Numero_proveedor").Value)
                        ' Fill appends to existing rows, so the table is emptied first. Otherwise
                        ' invoices of previously entered suppliers would accumulate.
                        dtDATAGRID2.Rows.Clear()
                        adp2.Fill(dtDATAGRID2)

                        dg2.AutoGenerateColumns = False
                        dg2.DataSource = dtDATAGRID2
                    End Using
                End Using
            Else
                ' On the totals row, dg2 is unbound so no invoices are shown.
                dtDATAGRID2.Rows.Clear()
                dg2.AutoGenerateColumns = False
                dg2.DataSource = Nothing
            End If
        Else
            ' This branch is reached when dg1 holds at most the totals row, that is, when no
            ' suppliers were passed in. dg2 stays bound to an empty table.
            dtDATAGRID2.Rows.Clear()
            dg2.AutoGenerateColumns = False
            dg2.DataSource = dtDATAGRID2
        End If
    End Sub
End Class
