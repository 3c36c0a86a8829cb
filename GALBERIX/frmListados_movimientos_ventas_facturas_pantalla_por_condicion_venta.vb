' Shows sales invoice totals grouped by sale condition, with a drill-down into the invoices behind
' each one. On load, each checked item in lv gives a condition code; an aggregate query over the
' caller's subquery text fills one summary row per code, and a computed TOTAL row is added last
' before binding to dg1. Entering a summary row in dg1 loads that condition's invoices into dg2,
' while the TOTAL row clears dg2. lv and PARAMETRO_SQL_SUBCONSULTA must be set before the form
' loads, because both Load and RowEnter read them.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT


Public Class frmListados_movimientos_ventas_facturas_pantalla_por_condicion_venta
    ''' <summary>
    ''' Set by the caller; the text of SubItems(1) of each checked item is the condition code that
    ''' gets summarised.
    ''' </summary>
    Public lv As ListView
    ''' <summary>
    ''' SQL text used as a derived table in both queries, so it must expose CONDICION_VENTA,
    ''' DESCRIPCION_CONDICION_VENTA, ANULADO, every IMPORTE_* column summed below, and FECHA,
    ''' NUMERO1, TIPO_COMPROBANTE and NUMERO2.
    ''' </summary>
    Public PARAMETRO_SQL_SUBCONSULTA As String

    Private ds As New DataSetListados_movimientos_ventas_facturas_registros_facturas
    Private Sub frmListadosMovimientosMovimientoValores_pantalla_pantalla_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '1- SELECCIONO LOS REGISTROS DE LA GRILLA DIRECTAMENTE
        Dim sqlstring As String = ""

        For Each lvitem As ListViewItem In lv.CheckedItems
            ' Rows with ANULADO other than 0 add 0 to every sum. A code with no matching rows
            ' produces no summary row at all, because GROUP BY returns nothing for it.
            sqlstring = "SELECT CONDICION_VENTA AS TIPO, DESCRIPCION_CONDICION_VENTA AS DESCRIPCION, ISNULL(SUM(CASE WHEN ANULADO = 0 THEN IMPORTE_GRAVADO ELSE 0 END), 0) AS SUM_GRAVADO, ISNULL(SUM(CASE WHEN ANULADO = 0 THEN IMPORTE_EXENTO ELSE 0 END), 0) AS SUM_EXENTO, ISNULL(SUM(CASE WHEN ANULADO = 0 THEN IMPORTE_IVA ELSE 0 END), 0) AS SUM_IVA, ISNULL(SUM(CASE WHEN ANULADO = 0 THEN IMPORTE_NO_GRAVADO ELSE 0 END), 0) AS SUM_NO_GRAVADO, ISNULL(SUM(CASE WHEN ANULADO = 0 THEN IMPORTE_PERCEPCION_IVA ELSE 0 END), 0) AS SUM_PERCEPCION_IVA, ISNULL(SUM(CASE WHEN ANULADO = 0 THEN IMPORTE_PERCEPCION_IIBB ELSE 0 END), 0) AS SUM_PERCEPCION_IIBB, ISNULL(SUM(CASE WHEN ANULADO = 0 THEN IMPORTE_PERCEPCION_MUNICIPAL ELSE 0 END), 0) AS SUM_PERCEPCION_MUNICIPAL, ISNULL(SUM(CASE WHEN ANULADO = 0 THEN IMPORTE_IMPUESTOS_INTERNOS ELSE 0 END), 0) AS SUM_IMPUESTO_INTERNO, ISNULL(SUM(CASE WHEN ANULADO = 0 THEN IMPORTE_IMPUESTO_ICLYGN ELSE 0 END), 0) AS SUM_IMPUESTO_ICLYGN, ISNULL(SUM(CASE WHEN ANULADO = 0 THEN IMPORTE_IMPUESTO_TH ELSE 0 END), 0) AS SUM_IMPUESTO_TH, ISNULL(SUM(CASE WHEN ANULADO = 0 THEN IMPORTE_PERCEPCION_IVA_NO_CATEGORIZADO ELSE 0 END), 0) AS SUM_PERCEPCION_IVA_NO_CATEGORIZADO, ISNULL(SUM(CASE WHEN ANULADO = 0 THEN IMPORTE_TASA_FORESTAL ELSE 0 END), 0) AS SUM_TASA_FORESTAL, ISNULL(SUM(CASE WHEN ANULADO = 0 THEN IMPORTE_TOTAL ELSE 0 END), 0) AS SUM_TOTAL FROM (" & PARAMETRO_SQL_SUBCONSULTA & ") AS SQL " & "WHERE CONDICION_VENTA = @CONDICION_VENTA" & " GROUP BY CONDICION_VENTA, DESCRIPCION_CONDICION_VENTA"

            Using SQLDA As New SqlClient.SqlDataAdapter(sqlstring, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                SQLDA.SelectCommand.Parameters.AddWithValue("@CONDICION_VENTA", lvitem.SubItems(1).Text)
                ' Each Fill appends to the same table, so one row accumulates per checked code
                ' that has data; with nothing checked the table stays empty.
                SQLDA.Fill(ds.TIPOS_CONDICION_VENTA)
            End Using
        Next

        Dim TIPOS_CONDICION_VENTARow As DataSetListados_movimientos_ventas_facturas_registros_facturas.TIPOS_CONDICION_VENTARow
        TIPOS_CONDICION_VENTARow = ds.TIPOS_CONDICION_VENTA.NewTIPOS_CONDICION_VENTARow
        TIPOS_CONDICION_VENTARow.DESCRIPCION = "TOTAL"

        ' Columns from index 2 onward are the sums, after TIPO and DESCRIPCION. They are zeroed
        ' first because CDec on the row's initial DBNull values would throw in the loop below.
        For Numero_Columna As Int32 = 2 To ds.TIPOS_CONDICION_VENTA.Columns.Count - 1
            TIPOS_CONDICION_VENTARow.Item(Numero_Columna) = 0
        Next


        ' The TOTAL row is not in the table yet, so it is not added into itself. For example,
        ' SUM_TOTAL values of 100 and 250 give 350.
        For Each TIPOS_CONDICION_VENTA As DataSetListados_movimientos_ventas_facturas_registros_facturas.TIPOS_CONDICION_VENTARow In ds.TIPOS_CONDICION_VENTA
            For Numero_Columna As Int32 = 2 To ds.TIPOS_CONDICION_VENTA.Columns.Count - 1
                TIPOS_CONDICION_VENTARow.Item(Numero_Columna) = CDec(TIPOS_CONDICION_VENTARow.Item(Numero_Columna)) + CDec(TIPOS_CONDICION_VENTA.Item(Numero_Columna))
            Next
        Next

        ' Adding the TOTAL row last makes it the final grid row, which the colouring below and the
        ' last-row check in RowEnter rely on.
        ds.TIPOS_CONDICION_VENTA.AddTIPOS_CONDICION_VENTARow(TIPOS_CONDICION_VENTARow)

        dg1.AutoGenerateColumns = False
        dg1.DataSource = ds.TIPOS_CONDICION_VENTA

        'ORDENAMIENTO A CERO
        For Each col As DataGridViewColumn In Me.dg1.Columns
            col.SortMode = DataGridViewColumnSortMode.NotSortable
        Next


        Me.dg1.Rows(dg1.Rows.Count - 1).DefaultCellStyle.BackColor = mCONSTANTES.CONST_COLOR_BACKCOLOR_TOTAL
        Me.dg1.Rows(dg1.Rows.Count - 1).DefaultCellStyle.ForeColor = mCONSTANTES.CONST_COLOR_FORECOLOR_TOTAL

        Me.dg1.CurrentCell = Me.dg1.Rows(0).Cells(0)
    End Sub

    Private Sub cmdSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSalir.Click
        Me.Close()
    End Sub

    Private Sub dg1_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg1.RowEnter

        ' With at most one row, only TOTAL can be present, so there is no condition to show.
        If dg1.Rows.Count > 1 Then


            ' The last row is TOTAL, whose TIPO was never set, so entering it clears dg2 instead
            ' of querying.
            If e.RowIndex < dg1.Rows.Count - 1 Then

                Using Connection = New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                    Connection.Open()

                    Dim sqlstring As String
                    sqlstring = "SELECT * FROM (" & PARAMETRO_SQL_SUBCONSULTA & ") AS VENTAS_FACTURAS " & "WHERE VENTAS_FACTURAS.CONDICION_VENTA = @CONDICION_VENTA" & " ORDER BY VENTAS_FACTURAS.FECHA, VENTAS_FACTURAS.NUMERO1, VENTAS_FACTURAS.TIPO_COMPROBANTE, VENTAS_FACTURAS.NUMERO2"
                    Using SQLDA As New SqlClient.SqlDataAdapter(sqlstring, Connection)
                        ' The dgc1Tipo cell holds the condition code, sent as a parameter rather
                        ' than joined into the SQL text.
                        SQLDA.SelectCommand.Parameters.AddWithValue("@CONDICION_VENTA", dg1.Rows(e.RowIndex).Cells("dgc1Tipo").Value.ToString)
                        Dim DT As New DataTable

                        SQLDA.Fill(DT)

                        dg2.AutoGenerateColumns = False
                        dg2.DataSource = DT

                        Call Totaliza()
                    End Using
                End Using
            Else
                dg2.AutoGenerateColumns = False
                dg2.DataSource = Nothing
                Call Totaliza()
            End If


        Else
            dg2.AutoGenerateColumns = False
            dg2.DataSource = Nothing
            Call Totaliza()
        End If

    End Sub

    Private Sub Totaliza()
        ' Reflects however many rows dg2 shows after each reload or clear.
        RegistrosToolStripStatusLabel2.Text = "REGISTROS: " & dg2.Rows.Count.ToString
    End Sub
End Class
