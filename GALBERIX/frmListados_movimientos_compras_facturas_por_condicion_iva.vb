''' <summary>
''' Summarises purchase invoices by VAT condition. On load it runs, for each condition row in
''' dtChecked, one aggregate query over the caller-supplied subquery PARAMETRO_SUBCONSULTASQL. The
''' results fill dtDATAGRID1 with one row per condition, followed by a final TOTAL row, and that
''' table is shown in dg1. Entering a condition row in dg1 reloads dtDATAGRID2 with that condition's
''' individual invoices from the same subquery and shows them in dg2. PARAMETRO_SUBCONSULTASQL and
''' dtChecked must be set before the form loads.
''' </summary>
Public Class frmListados_movimientos_compras_facturas_por_condicion_iva

    ''' <summary>
    ''' Raw SELECT text that is embedded as a derived table. It must expose CONDICION_IVA, every
    ''' IMPORTE_ column summed below, and the ordering columns used in dg1_RowEnter.
    ''' </summary>
    Public PARAMETRO_SUBCONSULTASQL As String

    ''' <summary>
    ''' Each row of this table produces exactly one summary row, in table order.
    ''' </summary>
    Public dtChecked As DataSetListados_movimientos_compras_facturas_por_condicion_iva.TIPOS_CONDICION_IVA_EMPRESADataTable

    Public PARAMETRO_FECHA_CONTABLE_DESDE As Date
    Public PARAMETRO_FECHA_CONTABLE_HASTA As Date

    ''' <summary>
    ''' Columns from index 2 onward are treated as numeric totals by the TOTAL loop below; indexes 0
    ''' and 1 are skipped there.
    ''' </summary>
    Private dtDATAGRID1 As New DataSetListados_movimientos_compras_facturas_por_condicion_iva.DATAGRID1DataTable

    ''' <summary>
    ''' Untyped table whose columns are created by the first Fill from whatever the subquery
    ''' returns.
    ''' </summary>
    Private dtDATAGRID2 As New System.Data.DataTable

    Private Sub frmListadosMovimientosMovimientoValores_pantalla_pantalla_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        dg1.AutoGenerateColumns = False
        ' This binding is temporary; dg1 is rebound to dtDATAGRID1 once the totals are built.
        dg1.DataSource = dtChecked

        For Each drCondicionesIva As DataSetListados_movimientos_compras_facturas_por_condicion_iva.TIPOS_CONDICION_IVA_EMPRESARow In dtChecked.Rows

            Dim dt As New System.Data.DataTable

            Dim dr As System.Data.DataRow
            Using cn As New SqlClient.SqlConnection(Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                ' An aggregate with no GROUP BY always returns exactly one row, so Rows.Item(0)
                ' exists. ISNULL turns the sums for a condition with no invoices into 0 instead of
                ' DBNull, so the CDec calls below succeed.
                Dim strSQL As String = "SELECT " & _
                    "COUNT(*) AS CANTIDAD_REGISTROS, " & _
                    "ISNULL(SUM(IMPORTE_GRAVADO), 0) AS SUM_GRAVADO, " & _
                    "ISNULL(SUM(IMPORTE_IVA), 0) AS SUM_IVA, " & _
                    "ISNULL(SUM(IMPORTE_EXENTO), 0) AS SUM_EXENTO, " & _
                    "ISNULL(SUM(IMPORTE_NO_GRAVADO), 0) AS SUM_NO_GRAVADO, " & _
                    "ISNULL(SUM(IMPORTE_PERCEPCION_IVA), 0) AS SUM_PERCEPCION_IVA, " & _
                    "ISNULL(SUM(IMPORTE_PERCEPCION_IIBB), 0) AS SUM_PERCEPCION_IIBB, " & _
                    "ISNULL(SUM(IMPORTE_PERCEPCION_MUNICIPAL), 0) AS SUM_PERCEPCION_MUNICIPAL, " & _
                    "ISNULL(SUM(IMPORTE_PERCEPCION_NACIONAL), 0) AS SUM_PERCEPCION_NACIONAL, " & _
                    "ISNULL(SUM(IMPORTE_IMPUESTOS_INTERNOS), 0) AS SUM_IMPUESTO_INTERNO, " & _
                    "ISNULL(SUM(IMPORTE_PAGO_A_CUENTA_IVA), 0) AS SUM_PAGO_A_CUENTA_IVA, " & _
                    "ISNULL(SUM(IMPORTE_OTROS_TRIBUTOS), 0) AS SUM_OTROS_TRIBUTOS, " & _
                    "ISNULL(SUM(IMPORTE_TOTAL), 0) AS SUM_TOTAL " & _
                    "FROM (" & PARAMETRO_SUBCONSULTASQL & ") AS COMPRAS_FACTURAS " & _
                    "WHERE CONDICION_IVA = @CONDICION_IVA"

                Using da As New SqlClient.SqlDataAdapter(strSQL, cn)
                    ' The condition code is passed as a parameter, while the subquery text itself
                    ' is concatenated.
                    da.SelectCommand.Parameters.AddWithValue("@CONDICION_IVA", drCondicionesIva.TIPO)
                    ' Fill opens and closes the connection itself because it is not open yet.
                    da.Fill(dt)
                    dr = dt.Rows.Item(0)
                End Using
            End Using

            Dim drNUEVO As DataSetListados_movimientos_compras_facturas_por_condicion_iva.DATAGRID1Row = dtDATAGRID1.NewDATAGRID1Row

            drNUEVO.TIPO = drCondicionesIva.TIPO
            drNUEVO.DESCRIPCION = drCondicionesIva.DESCRIPCION
            drNUEVO.SUM_GRAVADO = CDec(dr.Item("SUM_GRAVADO"))
            drNUEVO.SUM_IVA = CDec(dr.Item("SUM_IVA"))
            drNUEVO.SUM_EXENTO = CDec(dr.Item("SUM_EXENTO"))
            drNUEVO.SUM_NO_GRAVADO = CDec(dr.Item("SUM_NO_GRAVADO"))
            drNUEVO.SUM_PERCEPCION_IVA = CDec(dr.Item("SUM_PERCEPCION_IVA"))
            drNUEVO.SUM_PERCEPCION_IIBB = CDec(dr.Item("SUM_PERCEPCION_IIBB"))
            drNUEVO.SUM_PERCEPCION_MUNICIPAL = CDec(dr.Item("SUM_PERCEPCION_MUNICIPAL"))
            drNUEVO.SUM_PERCEPCION_NACIONAL = CDec(dr.Item("SUM_PERCEPCION_NACIONAL"))
            drNUEVO.SUM_IMPUESTO_INTERNO = CDec(dr.Item("SUM_IMPUESTO_INTERNO"))
            drNUEVO.SUM_PAGO_A_CUENTA_IVA = CDec(dr.Item("SUM_PAGO_A_CUENTA_IVA"))
            drNUEVO.SUM_OTROS_TRIBUTOS = CDec(dr.Item("SUM_OTROS_TRIBUTOS"))
            drNUEVO.SUM_TOTAL = CDec(dr.Item("SUM_TOTAL"))
            dtDATAGRID1.Rows.Add(drNUEVO)

        Next

        '' GENERAMOS EL DATAROW DEL TOTAL GENERAL
        Dim drDatagrid1NUEVO As DataSetListados_movimientos_compras_facturas_por_condicion_iva.DATAGRID1Row = dtDATAGRID1.NewDATAGRID1Row

        drDatagrid1NUEVO.DESCRIPCION = "TOTAL"

        ' Seeding every numeric column with 0 keeps the additions below from reading DBNull. TIPO
        ' stays unset on this row.
        For Ccampos As Integer = 2 To dtDATAGRID1.Columns.Count - 1
            drDatagrid1NUEVO.Item(Ccampos) = 0
        Next

        ' TOTALIZACION DE LAS DIFERENTES COLUMNAS DEL DATAGRID
        For Each Drdatagrid1 As DataSetListados_movimientos_compras_facturas_por_condicion_iva.DATAGRID1Row In dtDATAGRID1.Rows
            For Ccampos As Integer = 2 To dtDATAGRID1.Columns.Count - 1
                drDatagrid1NUEVO.Item(Ccampos) = CDec(drDatagrid1NUEVO.Item(Ccampos)) + CDec(Drdatagrid1.Item(Ccampos))
            Next
        Next

        ' The TOTAL row must stay last, because the colouring below and dg1_RowEnter find it by
        ' position.
        dtDATAGRID1.AddDATAGRID1Row(drDatagrid1NUEVO)

        dg1.AutoGenerateColumns = False
        dg1.DataSource = dtDATAGRID1

        For Each dgcColumn As DataGridViewColumn In dg1.Columns
            ' Disabling sorting keeps the TOTAL row at the bottom.
            dgcColumn.SortMode = DataGridViewColumnSortMode.NotSortable
        Next

        dg1.Rows.Item(dg1.Rows.Count - 1).DefaultCellStyle.BackColor = Fenix_Datos_GT.mCONSTANTES.CONST_COLOR_BACKCOLOR_TOTAL
        dg1.Rows.Item(dg1.Rows.Count - 1).DefaultCellStyle.ForeColor = Fenix_Datos_GT.mCONSTANTES.CONST_COLOR_FORECOLOR_TOTAL

        dg1.CurrentCell = dg1.Rows.Item(0).Cells(0)

    End Sub

    Private Sub cmdSalir_Click(sender As System.Object, e As System.EventArgs) Handles cmdSalir.Click
        Me.Close()
    End Sub

    Private Sub dg1_RowEnter(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg1.RowEnter

        ' More than one row means at least one condition plus TOTAL. With fewer rows, the detail
        ' grid is emptied but stays bound.
        If dg1.Rows.Count > 1 Then
            ' Any row except the last is a single condition; the last one is TOTAL.
            If e.RowIndex < dg1.Rows.Count - 1 Then
                Using cn As New SqlClient.SqlConnection(Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                    ' The connection is opened explicitly, so Fill leaves it open, and the Using
                    ' block closes it.
                    cn.Open()

                    Dim strSQL As String = "SELECT * " & _
                        "FROM (" & PARAMETRO_SUBCONSULTASQL & ") AS COMPRAS_FACTURAS " & _
                        "WHERE COMPRAS_FACTURAS.CONDICION_IVA = @CONDICION_IVA " & _
                        "ORDER BY COMPRAS_FACTURAS.FECHA_CONTABLE, COMPRAS_FACTURAS.NOMBRE, COMPRAS_FACTURAS.TIPO_COMPROBANTE, COMPRAS_FACTURAS.NUMERO1, COMPRAS_FACTURAS.NUMERO2"

                    Using da As New SqlClient.SqlDataAdapter(strSQL, cn)
                        da.SelectCommand.Parameters.AddWithValue("@CONDICION_IVA", dg1.Rows.Item(e.RowIndex).Cells("dgc1Tipo").Value)
                        ' Fill appends rows, so clearing first prevents invoices from the
                        ' previously entered condition from piling up.
                        dtDATAGRID2.Rows.Clear()
                        da.Fill(dtDATAGRID2)

                        dg2.AutoGenerateColumns = False
                        dg2.DataSource = dtDATAGRID2

                    End Using
                End Using
            Else
                ' Entering the TOTAL row shows no detail, because it does not stand for one
                ' condition.
                dtDATAGRID2.Rows.Clear()
                dg2.AutoGenerateColumns = False
                dg2.DataSource = Nothing
            End If
        Else
            dtDATAGRID2.Rows.Clear()
            dg2.AutoGenerateColumns = False
            dg2.DataSource = dtDATAGRID2
        End If

    End Sub

End Class
