' Builds an on-screen debt summary for the clients checked in a supplied ListView, and shows the
' vouchers of whichever summary row the user enters. The public fields and lv must be set before
' the form loads, because Load reads them to run one aggregate query per checked client over the
' union subquery from CONSULTA_UNION. Load then appends a TOTAL row at the end of dg1. RowEnter
' refills dtRegistros, which the constructor binds to dg2, for the entered client, and clears it
' on the TOTAL row. Totaliza then sums dtRegistros into the amount boxes and the status label.
Imports Fenix_Datos_GT

Public Class frmListados_movimientos_ventas_resumen_deuda_pantalla_por_cliente

#Region "Variables generales de la clase que contienen los parametros de inicio"

    ''' <summary>
    ''' Subitem 1 of each checked item must hold a client number that Integer.Parse accepts,
    ''' otherwise Load throws.
    ''' </summary>
    Public lv As Windows.Forms.ListView
    ''' <summary>
    ''' Date.MinValue means no lower bound, and Load then sets the opening balance to zero instead
    ''' of computing it.
    ''' </summary>
    Public PARAMETRO_FECHA_DESDE As Date
    Public PARAMETRO_FECHA_HASTA As Date
    Public PARAMETRO_EXCLUIR_INCOBRABLES As Boolean
    Public PARAMETRO_NUMERO_UNIDAD_NEGOCIO As Byte
#End Region

    ''' <summary>
    ''' Kept for the form's lifetime and only cleared and refilled, so the binding made in the
    ''' constructor stays valid.
    ''' </summary>
    Private dtRegistros As New DataSetListados_movimientos_ventas_resumen_deuda.COMPROBANTESDataTable

    Public Sub New()

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().

        Dim bs As New BindingSource
        ' Bound before Load runs, so later fills of dtRegistros show in dg2 without rebinding.
        bs.DataSource = dtRegistros

        dg2.AutoGenerateColumns = False
        dg2.DataSource = bs

    End Sub

    Private Sub frmListadosMovimientosMovimientoValores_pantalla_pantalla_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim dtClientes As New DataSetListados_movimientos_ventas_resumen_deuda.CLIENTESDataTable
        Cursor = System.Windows.Forms.Cursors.WaitCursor

        Dim drClientes As DataSetListados_movimientos_ventas_resumen_deuda.CLIENTESRow = dtClientes.NewCLIENTESRow

        For i = 0 To lv.CheckedItems.Count - 1
            Dim itm As ListViewItem = lv.CheckedItems(i)
            Dim dt As New DataTable

            ' SUM without GROUP BY yields exactly one row even when the client has no records, and
            ' ISNULL turns those empty sums into 0, so dt.Rows(0) below always exists.
            Dim SQL As String = _
                "SELECT " & _
                "       ISNULL(SUM(MONTO_TOTAL),0) AS SUM_TOTAL, " & _
                "       ISNULL(SUM(MONTO_PAGADO),0) AS SUM_PAGADO, " & _
                "       ISNULL(SUM(MONTO_OTROS_CREDITOS),0) AS SUM_OTROS_CREDITOS, " & _
                "       ISNULL(SUM(MONTO_PAGO_A_CUENTA_IMPUTADO),0) AS SUM_PAGO_A_CUENTA_IMPUTADO, " & _
                "       ISNULL(SUM(MONTO_SALDO),0) AS SUM_SALDO " & _
                "FROM (" & oListados_movimientos_ventas_resumen_deuda.CONSULTA_UNION(txtTipo_moneda.Text, PARAMETRO_FECHA_DESDE, PARAMETRO_FECHA_HASTA, PARAMETRO_EXCLUIR_INCOBRABLES, PARAMETRO_NUMERO_UNIDAD_NEGOCIO) & ") AS T " & _
                "WHERE NUMERO_CLIENTE = @NUMERO_CLIENTE"
            Using da As New SqlClient.SqlDataAdapter(SQL, mDB.CADENA_CONEXION_SQLSERVER)
                da.SelectCommand.Parameters.AddWithValue("@NUMERO_CLIENTE", Integer.Parse(itm.SubItems.Item(1).Text))
                da.Fill(dt)
                Dim dr As DataRow = dt.Rows(0)

                drClientes = dtClientes.NewCLIENTESRow
                '
                drClientes.NUMERO = Integer.Parse(itm.SubItems.Item(1).Text)
                ' Document type, document number and name each come from a separate lookup by
                ' client number.
                drClientes.DESCRIPCION_TIPO_DOCUMENTO = Fenix_Datos_GT.oTIPOS_DOCUMENTO.SELECT_DESCRIPCION(oTABLA_CLIENTES.SELECT_TIPO_DOCUMENTO(drClientes.NUMERO))
                drClientes.NUMERO_DOCUMENTO = oTABLA_CLIENTES.SELECT_NUMERO_DOCUMENTO(drClientes.NUMERO)
                drClientes.NOMBRE = oTABLA_CLIENTES.SELECT_NOMBRE(drClientes.NUMERO)
                '
                If PARAMETRO_FECHA_DESDE <> Date.MinValue Then
                    '
                    drClientes.SALDO_INICIAL = oTABLA_CLIENTES.SELECT_SALDO_DEUDA_VENTAS_FACTURAS(drClientes.NUMERO, PARAMETRO_NUMERO_UNIDAD_NEGOCIO, Nothing, PARAMETRO_FECHA_DESDE.AddDays(-1), Fenix_Datos_GT.mVariablesGlobales.PUBLIC_FLAG_COMPROBANTES_1001, txtTipo_moneda.Text) + _
                                                  oTABLA_CLIENTES.SELECT_SALDO_DEUDA_VALES(itm.SubItems.Item(1).Text, PARAMETRO_NUMERO_UNIDAD_NEGOCIO, Nothing, PARAMETRO_FECHA_DESDE.AddDays(-1)) - _
                                                  oTABLA_CLIENTES.SELECT_SALDO_DEUDA_RECIBOS(itm.SubItems.Item(1).Text, PARAMETRO_NUMERO_UNIDAD_NEGOCIO, Nothing, PARAMETRO_FECHA_DESDE.AddDays(-1), txtTipo_moneda.Text)
                    '
                Else
                    '
                    drClientes.SALDO_INICIAL = 0
                    '
                End If
                '
                drClientes.SUM_TOTAL = dr("SUM_TOTAL")
                drClientes.SUM_PAGADO = dr("SUM_PAGADO")
                drClientes.SUM_OTROS_CREDITOS = dr("SUM_OTROS_CREDITOS")
                drClientes.SUM_PAGO_A_CUENTA_IMPUTADO = dr("SUM_PAGO_A_CUENTA_IMPUTADO")
                ' The balance is cumulative. Example: invoices 150 plus vales 20 minus receipts
                ' 70, all up to the day before FECHA_DESDE, give an opening balance of 100, and a
                ' period balance of 40 then shows as 140.
                drClientes.SUM_SALDO = drClientes.SALDO_INICIAL + CType(dr("SUM_SALDO"), Decimal)
                '
                dtClientes.AddCLIENTESRow(drClientes)

            End Using
        Next

        ' TOTAL row, marked with client number 0.
        drClientes = dtClientes.NewCLIENTESRow

        drClientes.NUMERO = 0
        drClientes.NOMBRE = "TOTAL"

        ' Columns are summed by position from index 4 on, so the typed table must keep its numeric
        ' columns there, each convertible by CDec. Zeroing them first avoids CDec on an unset
        ' value.
        For i = 4 To dtClientes.Columns.Count - 1
            drClientes.Item(i) = 0
        Next
        '
        For Each r As DataSetListados_movimientos_ventas_resumen_deuda.CLIENTESRow In dtClientes
            For i = 4 To dtClientes.Columns.Count - 1
                drClientes.Item(i) = CDec(drClientes.Item(i)) + CDec(r.Item(i))
            Next
        Next
        '
        dtClientes.AddCLIENTESRow(drClientes)
        '
        Dim bs As New BindingSource
        bs.DataSource = dtClientes
        dg1.AutoGenerateColumns = False

        dg1.DataSource = bs

        ' Sorting is disabled so the TOTAL row stays last, which the styling below and RowEnter
        ' depend on.
        For Each oDataGridColumn As DataGridViewColumn In dg1.Columns
            oDataGridColumn.SortMode = DataGridViewColumnSortMode.NotSortable
        Next

        ' The last grid row is the TOTAL row added above.
        dg1.Rows(dg1.Rows.Count - 1).DefaultCellStyle.BackColor = CONST_COLOR_BACKCOLOR_TOTAL
        dg1.Rows(dg1.Rows.Count - 1).DefaultCellStyle.ForeColor = CONST_COLOR_FORECOLOR_TOTAL

        dg1.CurrentCell = dg1.Rows(0).Cells(0)
        '
        Cursor = System.Windows.Forms.Cursors.Default

        txtSigno_moneda.Text = Fenix_Datos_GT.oTIPOS_MONEDA.SELECT_SIGNO(txtTipo_moneda.Text)

    End Sub

    Private Sub cmdSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSalir.Click
        Me.Close()
    End Sub

    Private Sub dg1_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg1.RowEnter
        ' A grid with one row or none has no client rows, since a lone row can only be TOTAL, so
        ' the detail list is emptied.
        If dg1.Rows.Count > 1 Then
            ' Entering the last row, TOTAL, clears the details instead of querying client 0.
            If e.RowIndex < dg1.Rows.Count - 1 Then
                Dim numero_cliente As Integer = dg1.Rows(e.RowIndex).Cells(dgc1Numero.Name).Value
                dtRegistros.Rows.Clear()
                Using con As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER)
                    con.Open()
                    ' The client number is concatenated into the SQL text here. Rows are ordered
                    ' by FECHA and then F_ALTA.
                    Dim SQL As String = _
                        "SELECT * " & _
                        "FROM (" & oListados_movimientos_ventas_resumen_deuda.CONSULTA_UNION(txtTipo_moneda.Text, PARAMETRO_FECHA_DESDE, PARAMETRO_FECHA_HASTA, PARAMETRO_EXCLUIR_INCOBRABLES, PARAMETRO_NUMERO_UNIDAD_NEGOCIO) & ") AS PARAMETRO_SUBCONSULTA_UNION " & _
                        "WHERE NUMERO_CLIENTE = " & numero_cliente.ToString & " " & _
                        "ORDER BY FECHA, F_ALTA"
                    Using da As New SqlClient.SqlDataAdapter(SQL, con)
                        ' Fill adds to the typed table that was just cleared, so rows from the
                        ' previous client do not remain.
                        da.Fill(dtRegistros)
                    End Using
                End Using
                Totaliza()
            Else
                dtRegistros.Rows.Clear()
                Totaliza()
            End If
        Else
            dtRegistros.Rows.Clear()
            Totaliza()
        End If
    End Sub

    ''' <summary>
    ''' Sums every detail row into five amounts. An empty table shows 0.00 in each box, and the
    ''' status label shows the row count.
    ''' </summary>
    Private Sub Totaliza()
        Dim importe_total As Decimal = 0
        Dim importe_pagado As Decimal = 0
        Dim importe_otros_creditos As Decimal = 0
        Dim importe_pago_a_cuenta_imputado As Decimal = 0
        Dim importe_saldo As Decimal = 0
        '
        For Each r As DataSetListados_movimientos_ventas_resumen_deuda.COMPROBANTESRow In dtRegistros
            importe_total += r.MONTO_TOTAL
            importe_pagado += r.MONTO_PAGADO
            importe_otros_creditos += r.MONTO_OTROS_CREDITOS
            importe_pago_a_cuenta_imputado += r.MONTO_PAGO_A_CUENTA_IMPUTADO
            importe_saldo += r.MONTO_SALDO
        Next
        '
        txtImporte_total.Text = Format(importe_total, "###,###,##0.00")
        txtImporte_pagado.Text = Format(importe_pagado, "###,###,##0.00")
        txtImporte_otros_creditos.Text = Format(importe_otros_creditos, "###,###,##0.00")
        txtImporte_pago_a_cuenta_imputado.Text = Format(importe_pago_a_cuenta_imputado, "###,###,##0.00")
        txtImporte_saldo.Text = Format(importe_saldo, "###,###,##0.00")
        '
        RegistrosToolStripStatusLabel2.Text = dtRegistros.Count.ToString
        '
    End Sub

End Class
