''' <summary>
''' Shows sales invoice lines next to their recorded purchase cost so costs can be reviewed and
''' corrected in bulk. Each filter handler builds a query from SQL_VIEW plus conditions for the
''' company, comprobante type, HOJA and error type. It refills the shared dtRegistros table, which
''' feeds the grid through bs, and then calls TOTALIZA to flag and color rows by margin.
''' WHERE_FACTURAS and WHERE_ITEMS keep the last invoice filter and item filter so the parametrized
''' searches can combine them. The two update handlers write new costs for the selected rows inside
''' one transaction, patch the grid cells in place and call TOTALIZA again so the colors match the
''' new values.
''' </summary>
Public Class frmMovimientos_costos_actaulizar_costo_ventas

    ''' <summary>
    ''' Single table reused by every filter. Its rows are cleared and refilled rather than the table
    ''' being replaced, so the binding through bs to the grid stays intact.
    ''' </summary>
    Dim dtRegistros As New DataTable
    Dim bs As New BindingSource

    ''' <summary>
    ''' Row cap spliced into the TOP clause of SQL_VIEW; a query that matches more rows shows only
    ''' this many.
    ''' </summary>
    Dim nTop As Integer = 10000
    ''' <summary>
    ''' Neutral predicates that leave the query unchanged when spliced after AND, so either filter
    ''' can be included before the user has set it. WHERE_FACTURAS is replaced by each date filter
    ''' and by the invoice search; WHERE_ITEMS is replaced only by the item search.
    ''' </summary>
    Dim WHERE_FACTURAS As String = "1 = 1"
    Dim WHERE_ITEMS As String = "1 = 1"

    ''' <summary>
    ''' Opens with today's invoices. The combo index must be set before the SQL is built because
    ''' FILTRO_ERROR reads it, and index 0 adds no extra restriction.
    ''' </summary>
    Public Sub New()
        ' Llamada necesaria para el Diseñador de Windows Forms.
        InitializeComponent()
        TiposErrorToolStripComboBox1.SelectedIndex = 0
        ' The 1001 clause becomes (TIPO_COMPROBANTE <> 1001 OR 1 = 1) when
        ' PUBLIC_FLAG_COMPROBANTES_1001 is set, which keeps every type, and (... OR 0 = 1)
        ' otherwise, which drops type 1001. Dates are sent as yyyyMMdd, the unseparated form SQL
        ' Server reads the same under any language or date format setting.
        Dim SQL_FACTURAS As String = SQL_VIEW() & " WHERE VENTAS_FACTURAS.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND (VENTAS_FACTURAS.TIPO_COMPROBANTE <> 1001 OR " & IIf(PUBLIC_FLAG_COMPROBANTES_1001, 1, 0).ToString & " = 1) AND VENTAS_FACTURAS.FECHA = '" & Format(Date.Today, "yyyyMMdd") & "' AND VENTAS_FACTURAS.HOJA = 1 AND " & FILTRO_ERROR() & " ORDER BY VENTAS_FACTURAS.FECHA, VENTAS_FACTURAS.NUMERO1, VENTAS_FACTURAS.TIPO_COMPROBANTE, VENTAS_FACTURAS.NUMERO2"
        Using DataAdapter As New SqlClient.SqlDataAdapter(SQL_FACTURAS, CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            dtRegistros.Rows.Clear()
            DataAdapter.Fill(dtRegistros)
        End Using
        bs.DataSource = dtRegistros

        ' Columns come from the designer rather than from the DataTable, so the dgc... cells read
        ' by TOTALIZA and the update handlers depend on the designer columns being bound to the
        ' SQL_VIEW aliases.
        dg.AutoGenerateColumns = False
        dg.DataSource = bs

        ' TOTALIZA walks dg.Rows, not dtRegistros, so it colors only what the grid currently
        ' holds.
        TOTALIZA()

    End Sub


    ''' <summary>
    ''' Either pins the form to the MDI origin, maximized if configured, or sizes it from
    ''' _HEIGHT_VENTANA and _WIDTH_VENTANA and places it 110 pixels below the main menu form.
    ''' </summary>
    Private Sub frmHerramientas_auditoria_ventas_facturas_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        If oConfiguracionLocal.INTERFAZ_MDI Then
            Me.Top = 0
            Me.Left = 0
            If oConfiguracionLocal.FORMS_MAXIMIZED Then
                Me.WindowState = FormWindowState.Maximized
            End If
        Else
            Me.Height = _HEIGHT_VENTANA
            Me.Width = _WIDTH_VENTANA
            Me.Top = frmMenu.Top + 110
            Me.Left = frmMenu.Left
        End If

    End Sub

    Private Sub FiltroHoyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FiltroHoyToolStripMenuItem.Click

        ' Stored in WHERE_FACTURAS so a later item search combines with today's date instead of an
        ' earlier period.
        WHERE_FACTURAS = "VENTAS_FACTURAS.FECHA = '" & Format(Date.Today, "yyyyMMdd") & "'"

        Me.Cursor = Cursors.WaitCursor

        Dim SQL_FACTURAS As String = SQL_VIEW() & " WHERE VENTAS_FACTURAS.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND (VENTAS_FACTURAS.TIPO_COMPROBANTE <> 1001 OR " & IIf(PUBLIC_FLAG_COMPROBANTES_1001, 1, 0).ToString & " = 1) AND VENTAS_FACTURAS.HOJA = 1 AND " & WHERE_FACTURAS & " AND " & FILTRO_ERROR() & " ORDER BY VENTAS_FACTURAS.FECHA, VENTAS_FACTURAS.NUMERO1, VENTAS_FACTURAS.TIPO_COMPROBANTE, VENTAS_FACTURAS.NUMERO2"
        Using DataAdapter As New SqlClient.SqlDataAdapter(SQL_FACTURAS, CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            dtRegistros.Rows.Clear()
            DataAdapter.Fill(dtRegistros)
        End Using
        TOTALIZA()

        Me.Cursor = Cursors.Default

        ' An empty result still leaves the grid empty and the count at 0; the message only
        ' informs.
        If dtRegistros.Rows.Count = 0 Then
            oMessageBox.MostrarError("No se encontraron registros.", "MOVIMIENTOS > COSTOS > COSTOS DE VENTA", "", Nothing)
        End If

    End Sub

    ''' <summary>
    ''' Runs the invoice search dialog and, unless it is cancelled, replaces WHERE_FACTURAS with its
    ''' SQL_WHERE. The query also applies the current WHERE_ITEMS, so an earlier item filter keeps
    ''' narrowing the result.
    ''' </summary>
    Private Sub BuscarFacturasParametrizadoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BuscarFacturasParametrizadoToolStripMenuItem.Click
        Dim frmFiltroEstado_registros_ventas As frmBuscar_ventas_factura1
        ' Uses the Visual Basic default instance of the search form; disposing it afterwards makes
        ' the next access create a fresh instance.
        frmFiltroEstado_registros_ventas = frmBuscar_ventas_factura1
        frmFiltroEstado_registros_ventas.ShowDialog()

        If Not frmFiltroEstado_registros_ventas.CANCELADO Then
            WHERE_FACTURAS = frmFiltroEstado_registros_ventas.SQL_WHERE

            dtRegistros.Rows.Clear()


            ' No ORDER BY is appended here, unlike the date filters, so rows come back in whatever
            ' order the server returns them.
            Dim SQL_FACTURAS_VENTAS As String = SQL_VIEW() & " WHERE VENTAS_FACTURAS.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND (VENTAS_FACTURAS.TIPO_COMPROBANTE <> 1001 OR " & IIf(PUBLIC_FLAG_COMPROBANTES_1001, 1, 0).ToString & " = 1) AND VENTAS_FACTURAS.HOJA = 1 AND " & WHERE_FACTURAS & " AND " & WHERE_ITEMS & " AND " & FILTRO_ERROR()
            Using DataAdapter As New SqlClient.SqlDataAdapter(SQL_FACTURAS_VENTAS, CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                dtRegistros.Rows.Clear()
                DataAdapter.Fill(dtRegistros)
            End Using
        End If
        frmFiltroEstado_registros_ventas.Dispose()
        frmFiltroEstado_registros_ventas = Nothing

        ' Runs even on cancel, recoloring the rows already shown.
        TOTALIZA()
    End Sub

    ''' <summary>
    ''' Runs the item search preset to sale and raw-material items, active only. On accept it stores
    ''' the dialog's SQL_WHERE in WHERE_ITEMS and queries again with the current WHERE_FACTURAS.
    ''' </summary>
    Private Sub ItemsParametrizadoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ItemsParametrizadoToolStripMenuItem.Click
        Dim frmFiltroEstado_registros_ventas As frmBuscar_items_venta_sin_precio1
        frmFiltroEstado_registros_ventas = frmBuscar_items_venta_sin_precio1
        frmFiltroEstado_registros_ventas.PARAMETRO_ITEMS_VENTA = True
        frmFiltroEstado_registros_ventas.PARAMETRO_ITEMS_MATERIA_PRIMA = True
        frmFiltroEstado_registros_ventas.chkActivos.Checked = True
        frmFiltroEstado_registros_ventas.chkInactivos.Checked = False
        frmFiltroEstado_registros_ventas.ShowDialog()

        If Not frmFiltroEstado_registros_ventas.CANCELADO Then
            WHERE_ITEMS = frmFiltroEstado_registros_ventas.SQL_WHERE

            dtRegistros.Clear()
            Dim SQL As String
            ' Unlike the invoice search, this query also restricts TABLA_ITEMS_VENTA to the
            ' current REGISTRO_CUIT.
            SQL = SQL_VIEW() & " WHERE TABLA_ITEMS_VENTA.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND VENTAS_FACTURAS.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND (VENTAS_FACTURAS.TIPO_COMPROBANTE <> 1001 OR " & IIf(PUBLIC_FLAG_COMPROBANTES_1001, 1, 0).ToString & " = 1) AND VENTAS_FACTURAS.HOJA = 1 AND " & WHERE_FACTURAS & " AND " & WHERE_ITEMS & " AND " & FILTRO_ERROR()
            Using DataAdapter As New SqlClient.SqlDataAdapter(SQL, CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                DataAdapter.Fill(dtRegistros)
            End Using
            ' The dialog is disposed only on accept; on cancel the reference is just released.
            frmFiltroEstado_registros_ventas.Dispose()
        End If
        frmFiltroEstado_registros_ventas = Nothing

        TOTALIZA()

    End Sub

    ''' <summary>
    ''' Filters Sunday through Saturday of the current week.
    ''' </summary>
    Private Sub FiltroEstaSemanaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FiltroEstaSemanaToolStripMenuItem.Click

        Me.Cursor = Cursors.WaitCursor

        Dim SQL As String
        ' DayOfWeek counts Sunday as 0, so Day - DayOfWeek is the most recent Sunday and +6 the
        ' following Saturday. DateSerial rolls out-of-range days into the neighbouring month. For
        ' example, a Wednesday the 2nd gives 2 - 3 = -1, which is the second-to-last day of the
        ' previous month.
        WHERE_FACTURAS = "CAST(VENTAS_FACTURAS.FECHA AS DATE) >= '" & Format(DateSerial(Date.Today.Year, Date.Today.Month, Date.Today.Day - Date.Today.DayOfWeek), "yyyyMMdd") & "' AND CAST(VENTAS_FACTURAS.FECHA AS DATE) <= '" & Format(DateSerial(Date.Today.Year, Date.Today.Month, Date.Today.Day - Date.Today.DayOfWeek + 6), "yyyyMMdd") & "'"

        dtRegistros.Rows.Clear()
        SQL = SQL_VIEW() & " WHERE VENTAS_FACTURAS.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND (VENTAS_FACTURAS.TIPO_COMPROBANTE <> 1001 OR " & IIf(PUBLIC_FLAG_COMPROBANTES_1001, 1, 0).ToString & " = 1) AND VENTAS_FACTURAS.HOJA = 1 AND " & WHERE_FACTURAS & " AND " & FILTRO_ERROR() & " ORDER BY VENTAS_FACTURAS.FECHA, VENTAS_FACTURAS.NUMERO1, VENTAS_FACTURAS.TIPO_COMPROBANTE, VENTAS_FACTURAS.NUMERO2"
        Using DataAdapter As New SqlClient.SqlDataAdapter(SQL, CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            dtRegistros.Rows.Clear()
            DataAdapter.Fill(dtRegistros)
        End Using
        TOTALIZA()

        Me.Cursor = Cursors.Default

        If dtRegistros.Rows.Count = 0 Then
            oMessageBox.MostrarError("No se encontraron registros.", "MOVIMIENTOS > COSTOS > COSTOS DE VENTA", "", Nothing)
        End If

    End Sub

    ''' <summary>
    ''' Filters the calendar month that contains today.
    ''' </summary>
    Private Sub FiltroEsteMesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FiltroEsteMesToolStripMenuItem.Click
        Dim SQL As String
        ' Day 0 of the following month is the last day of this one. In December, month 13 rolls
        ' into January of the next year, so day 0 still lands on December 31.
        WHERE_FACTURAS = "CAST(VENTAS_FACTURAS.FECHA AS DATE) >= '" & Format(DateSerial(Date.Today.Year, Date.Today.Month, 1), "yyyyMMdd") & "' AND CAST(VENTAS_FACTURAS.FECHA AS DATE) <= '" & Format(DateSerial(Date.Today.Year, Date.Today.Month + 1, 0), "yyyyMMdd") & "'"

        Me.Cursor = Cursors.WaitCursor

        dtRegistros.Rows.Clear()
        SQL = SQL_VIEW() & " WHERE VENTAS_FACTURAS.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND (VENTAS_FACTURAS.TIPO_COMPROBANTE <> 1001 OR " & IIf(PUBLIC_FLAG_COMPROBANTES_1001, 1, 0).ToString & " = 1) AND VENTAS_FACTURAS.HOJA = 1 AND " & WHERE_FACTURAS & " AND " & FILTRO_ERROR() & " ORDER BY VENTAS_FACTURAS.FECHA, VENTAS_FACTURAS.NUMERO1, VENTAS_FACTURAS.TIPO_COMPROBANTE, VENTAS_FACTURAS.NUMERO2"
        Using DataAdapter As New SqlClient.SqlDataAdapter(SQL, CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            dtRegistros.Rows.Clear()
            DataAdapter.Fill(dtRegistros)
        End Using
        TOTALIZA()

        Me.Cursor = Cursors.Default

        If dtRegistros.Rows.Count = 0 Then
            oMessageBox.MostrarError("No se encontraron registros.", "MOVIMIENTOS > COSTOS > COSTOS DE VENTA", "", Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Filters January 1 through December 31 of the current year.
    ''' </summary>
    Private Sub FiltroEsteAñoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FiltroEsteAñoToolStripMenuItem.Click
        Dim SQL As String
        WHERE_FACTURAS = "CAST(VENTAS_FACTURAS.FECHA AS DATE) >= '" & Format(DateSerial(Date.Today.Year, 1, 1), "yyyyMMdd") & "' AND CAST(VENTAS_FACTURAS.FECHA AS DATE) <= '" & Format(DateSerial(Date.Today.Year, 12, 31), "yyyyMMdd") & "'"

        Me.Cursor = Cursors.WaitCursor

        dtRegistros.Rows.Clear()
        ' The year range is written inline and also kept in WHERE_FACTURAS so a later item search
        ' uses the same year.
        SQL = SQL_VIEW() & " WHERE VENTAS_FACTURAS.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND (VENTAS_FACTURAS.TIPO_COMPROBANTE <> 1001 OR " & IIf(PUBLIC_FLAG_COMPROBANTES_1001, 1, 0).ToString & " = 1) AND CAST(VENTAS_FACTURAS.FECHA AS DATE) >= '" & Format(DateSerial(Date.Today.Year, 1, 1), "yyyyMMdd") & "' AND CAST(VENTAS_FACTURAS.FECHA AS DATE) <= '" & Format(DateSerial(Date.Today.Year, 12, 31), "yyyyMMdd") & "' AND VENTAS_FACTURAS.HOJA = 1 AND " & WHERE_FACTURAS & " AND " & FILTRO_ERROR() & " ORDER BY VENTAS_FACTURAS.FECHA, VENTAS_FACTURAS.NUMERO1, VENTAS_FACTURAS.TIPO_COMPROBANTE, VENTAS_FACTURAS.NUMERO2"
        Using DataAdapter As New SqlClient.SqlDataAdapter(SQL, CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            dtRegistros.Rows.Clear()
            DataAdapter.Fill(dtRegistros)
        End Using
        TOTALIZA()
        Me.Cursor = Cursors.Default

        If dtRegistros.Rows.Count = 0 Then
            oMessageBox.MostrarError("No se encontraron registros.", "MOVIMIENTOS > COSTOS > COSTOS DE VENTA", "", Nothing)
        End If

    End Sub

    ''' <summary>
    ''' Filters the previous calendar month.
    ''' </summary>
    Private Sub BuscarElMesPasadoToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BuscarElMesPasadoToolStripMenuItem1.Click

        Dim SQL As String
        ' In January, Month - 1 is month 0, which DateSerial turns into December of the previous
        ' year. Day 0 of the current month is the last day of the previous one; in March, for
        ' example, that is the end of February, the 28th or 29th.
        WHERE_FACTURAS = "CAST(VENTAS_FACTURAS.FECHA AS DATE) >= '" & Format(DateSerial(Date.Today.Year, Date.Today.Month - 1, 1), "yyyyMMdd") & "' AND CAST(VENTAS_FACTURAS.FECHA AS DATE) <= '" & Format(DateSerial(Date.Today.Year, Date.Today.Month, 0), "yyyyMMdd") & "'"

        dtRegistros.Rows.Clear()
        ' The range is written inline and WHERE_FACTURAS is not spliced here; it is stored only
        ' for a later item search. Unlike the other date filters, this one does not switch the
        ' cursor or warn on an empty result.
        SQL = SQL_VIEW() & " WHERE VENTAS_FACTURAS.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND (VENTAS_FACTURAS.TIPO_COMPROBANTE <> 1001 OR " & IIf(PUBLIC_FLAG_COMPROBANTES_1001, 1, 0).ToString & " = 1) AND CAST(VENTAS_FACTURAS.FECHA AS DATE) >= '" & Format(DateSerial(Date.Today.Year, Date.Today.Month - 1, 1), "yyyyMMdd") & "' AND CAST(VENTAS_FACTURAS.FECHA AS DATE) <= '" & Format(DateSerial(Date.Today.Year, Date.Today.Month, 0), "yyyyMMdd") & "' AND VENTAS_FACTURAS.HOJA = 1 AND " & FILTRO_ERROR() & " ORDER BY VENTAS_FACTURAS.FECHA, VENTAS_FACTURAS.NUMERO1, VENTAS_FACTURAS.TIPO_COMPROBANTE, VENTAS_FACTURAS.NUMERO2"
        Using DataAdapter As New SqlClient.SqlDataAdapter(SQL, CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            dtRegistros.Rows.Clear()
            DataAdapter.Fill(dtRegistros)
        End Using
        TOTALIZA()
    End Sub

    ''' <summary>
    ''' Returns one row per invoice line. The INNER JOIN to TABLA_ITEMS_VENTA drops lines whose
    ''' CODIGO has no item record for the same REGISTRO_CUIT. The LEFT JOINs keep lines whose
    ''' comprobante or document type has no description.
    ''' </summary>
    Function SQL_VIEW() As String
        ' Callers append WHERE and ORDER BY after the last join. PORCENTAJE_UTILIDAD is the markup
        ' over cost on the net price: PRECIO_NETO 150 and PRECIO_COMPRA 100 give (150 - 100) / 100
        ' * 100 = 50. A zero cost yields NULL instead of a division error.
        Return "SELECT  TOP " & nTop.ToString & "   
                      VENTAS_FACTURAS.NUMERO_LOCAL, 
                      VENTAS_FACTURAS.REGISTRO, 
                      VENTAS_FACTURAS.FECHA, 
                      VENTAS_FACTURAS.NUMERO1, 
                      TIPOS_COMPROBANTE.DESCRIPCION_CORTA AS DESCRIPCION_CORTA_TIPO_COMPROBANTE, 
                      VENTAS_FACTURAS.NUMERO2, 
                      VENTAS_FACTURAS.NUMERO2_HASTA, 
                      VENTAS_FACTURAS_ITEMS.RENGLON,
                      TIPOS_DOCUMENTO.DESCRIPCION AS TIPO_DOCUMENTO, 
                      VENTAS_FACTURAS.NUMERO_DOCUMENTO AS [NUMERO DOCUMENTO], 
                      VENTAS_FACTURAS.NUMERO_CLIENTE, 
                      VENTAS_FACTURAS.NOMBRE, 
                      VENTAS_FACTURAS_ITEMS.CODIGO, 
                      VENTAS_FACTURAS_ITEMS.DESCRIPCION, 
                      VENTAS_FACTURAS_ITEMS.UNIDAD_MEDIDA, 
                      TABLA_ITEMS_VENTA.UNIDAD_MEDIDA_COMPRA,
                      VENTAS_FACTURAS_ITEMS.CANTIDAD, 
                      VENTAS_FACTURAS_ITEMS.PRECIO, 
                      VENTAS_FACTURAS_ITEMS.PRECIO_NETO, 
                      VENTAS_FACTURAS_ITEMS.FECHA_PRECIO_COMPRA, 
                      VENTAS_FACTURAS_ITEMS.PRECIO_COMPRA, 
                      CASE WHEN VENTAS_FACTURAS_ITEMS.PRECIO_COMPRA <> 0 THEN (VENTAS_FACTURAS_ITEMS.PRECIO_NETO - VENTAS_FACTURAS_ITEMS.PRECIO_COMPRA) / VENTAS_FACTURAS_ITEMS.PRECIO_COMPRA * 100 ELSE NULL END AS PORCENTAJE_UTILIDAD, 
                      VENTAS_FACTURAS_ITEMS.BULTO,
                      VENTAS_FACTURAS.F_MODI,
                      VENTAS_FACTURAS.USUARIO
            FROM      VENTAS_FACTURAS_ITEMS 
                      INNER JOIN VENTAS_FACTURAS ON VENTAS_FACTURAS_ITEMS.REGISTRO_CUIT = VENTAS_FACTURAS.REGISTRO_CUIT AND VENTAS_FACTURAS_ITEMS.NUMERO_LOCAL = VENTAS_FACTURAS.NUMERO_LOCAL AND VENTAS_FACTURAS_ITEMS.REGISTRO = VENTAS_FACTURAS.REGISTRO 
                      INNER JOIN TABLA_ITEMS_VENTA ON VENTAS_FACTURAS_ITEMS.REGISTRO_CUIT = TABLA_ITEMS_VENTA.REGISTRO_CUIT AND VENTAS_FACTURAS_ITEMS.CODIGO = TABLA_ITEMS_VENTA.CODIGO
                      LEFT JOIN TIPOS_COMPROBANTE ON VENTAS_FACTURAS.TIPO_COMPROBANTE = TIPOS_COMPROBANTE.TIPO 
                      LEFT JOIN TIPOS_DOCUMENTO ON VENTAS_FACTURAS.TIPO_DOCUMENTO = TIPOS_DOCUMENTO.TIPO"
    End Function

    ''' <summary>
    ''' Flags and colors each grid row by cost and margin, then shows the row count.
    ''' </summary>
    Private Sub TOTALIZA()

        For i = 0 To dg.Rows.Count - 1
            Dim fila As DataGridViewRow
            fila = dg.Rows(i)

            Dim NUMERO_LOCAL As Byte = fila.Cells(dgcNumero_local.Name).Value
            Dim REGISTRO As Integer = fila.Cells(dgcRegistro.Name).Value
            Dim RENGLON As Short = fila.Cells(dgcRenglon.Name).Value
            ' A null price counts as 0, which sends a missing cost to the error branch below.
            Dim PRECIO_VENTA As Decimal = If(IsDBNull(fila.Cells("dgcPrecio_venta").Value), 0D, CType(fila.Cells("dgcPrecio_venta").Value, Decimal))
            Dim PRECIO_COMPRA As Decimal = If(IsDBNull(fila.Cells("dgcPrecio_compra").Value), 0D, CType(fila.Cells("dgcPrecio_compra").Value, Decimal))

            ' Reset first because the same rows are recolored after each update; without the
            ' reset, a corrected row would keep its old error color.
            dg.Rows(i).Cells("dgcError").Value = False
            dg.Rows(i).DefaultCellStyle.BackColor = Color.Empty
            dg.Rows(i).DefaultCellStyle.ForeColor = Color.Empty

            If PRECIO_COMPRA <> 0 Then 'Si o si tiene que ingresar un precio de costo o nunca va a actualizar el costo del item.

                ' A cost at or above the sale price is an error, and so is a zero cost in the else
                ' branch. Otherwise the markup picks the color: under 10% Tomato, under 20%
                ' LightSalmon, under 30% LightYellow, and 30% or more unchanged. For example, sale
                ' 115 and cost 100 give 15, so the row is LightSalmon.
                If PRECIO_COMPRA >= PRECIO_VENTA Then
                    dg.Rows(i).Cells("dgcError").Value = True
                    dg.Rows(i).DefaultCellStyle.BackColor = Color.Maroon
                    dg.Rows(i).DefaultCellStyle.ForeColor = Color.White
                ElseIf (PRECIO_VENTA - PRECIO_COMPRA) / PRECIO_COMPRA * 100 < 10 Then
                    dg.Rows(i).DefaultCellStyle.BackColor = Color.Tomato
                ElseIf (PRECIO_VENTA - PRECIO_COMPRA) / PRECIO_COMPRA * 100 < 20 Then
                    dg.Rows(i).DefaultCellStyle.BackColor = Color.LightSalmon
                ElseIf (PRECIO_VENTA - PRECIO_COMPRA) / PRECIO_COMPRA * 100 < 30 Then
                    dg.Rows(i).DefaultCellStyle.BackColor = Color.LightYellow
                End If


            Else
                dg.Rows(i).Cells("dgcError").Value = True
                dg.Rows(i).DefaultCellStyle.BackColor = Color.Maroon
                dg.Rows(i).DefaultCellStyle.ForeColor = Color.White

            End If

        Next

        ' Counts grid rows, which after a search is the number of rows returned, at most nTop.
        txtRegistros.Text = dg.Rows.Count.ToString

    End Sub

    Private Sub SalirToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalirToolStripButton.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Builds the condition for the error-type combo. Index 0 adds nothing; index 1 keeps only
    ''' lines whose cost is null or zero.
    ''' </summary>
    Private Function FILTRO_ERROR() As String
        Dim SQL As String = ""

        Select Case TiposErrorToolStripComboBox1.SelectedIndex
            Case 0
                SQL = "1 = 1"
            Case 1
                SQL = "ISNULL(VENTAS_FACTURAS_ITEMS.PRECIO_COMPRA, 0) = 0"
        End Select

        Return SQL

    End Function

    ''' <summary>
    ''' Writes one purchase cost, and optionally its date, to every selected line.
    ''' </summary>
    Private Sub CambiarPrecioDeCompraYFechaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CambiarPrecioDeCompraYFechaToolStripMenuItem.Click

        ' With no explicit selection, the current row is selected so the loop below has one row to
        ' work on.
        If dg.SelectedRows.Count = 0 Then
            If IsNothing(dg.CurrentRow) Then
                oMessageBox.MostrarError("Seleccione los registros.", "MOVIMIENTOS > COSTOS > COSTOS DE VENTA", "Ubique el puntero a la izquierda primer columna sin datos de la grilla de datos y arrastre el mouse hasta el final de los registros que desea modificar.", Nothing)
                Exit Sub
            End If

            dg.CurrentRow.Selected = True
        End If

        Dim frm As frmMovimientos_costos_actualizar_costo_ventas_actualizar_precio_compra = frmMovimientos_costos_actualizar_costo_ventas_actualizar_precio_compra
        frm.ShowDialog()

        Dim FECHA_PRECIO_COMPRA As DateTime
        Dim PRECIO_COMPRA As Decimal

        If Not frm.CANCELADO Then
            ' Decimal.MinValue serves as the cancel sentinel and is checked after the dialog is
            ' disposed.
            PRECIO_COMPRA = Decimal.Parse(frm.txtPrecio.Text)

            ' A masked box holding only spaces and separators means no date was entered. Nothing
            ' leaves FECHA_PRECIO_COMPRA at DateTime.MinValue. Each <> Nothing test below then
            ' picks the update overload without a date and leaves the grid date cell as it was.
            If frm.txtFecha.Text <> "  /  /" Then
                FECHA_PRECIO_COMPRA = DateTime.Parse(frm.txtFecha.Text)
            Else
                FECHA_PRECIO_COMPRA = Nothing
            End If
        Else
            PRECIO_COMPRA = Decimal.MinValue
        End If
        frm.Dispose()
        frm = Nothing

        If PRECIO_COMPRA <> Decimal.MinValue Then

            ' Proceeds on any answer other than No.
            If oMessageBox.MostrarPregunta(dg.SelectedRows.Count & " registros van a ser actualizados." & vbNewLine & "Continúa?", "MOVIMIENTOS > VENTAS > FACTURACION > Rectificar fecha", MessageBoxDefaultButton.Button2, MessageBoxIcon.Question) <> DialogResult.No Then
                Using connection As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))

                    connection.Open()
                    ' All item updates and F_MODI updates share one transaction that is committed
                    ' after the loop. If an exception is thrown before that, Commit is never
                    ' reached and disposing the connection rolls the uncommitted work back.
                    Dim tran As SqlClient.SqlTransaction = connection.BeginTransaction

                    For i = 0 To dg.SelectedRows.Count - 1
                        Dim fila As DataGridViewRow
                        fila = dg.SelectedRows(i)

                        Dim NUMERO_LOCAL As Byte = fila.Cells(dgcNumero_local.Name).Value
                        Dim REGISTRO As Integer = fila.Cells(dgcRegistro.Name).Value
                        Dim RENGLON As Short = fila.Cells(dgcRenglon.Name).Value
                        Dim PRECIO_VENTA As Decimal = CType(fila.Cells("dgcPrecio_venta").Value, Decimal)

                        'UPDATE ITEMS
                        If FECHA_PRECIO_COMPRA <> Nothing Then
                            oVENTAS_FACTURAS_ITEMS.UPDATE_PRECIO_COMPRA(tran, NUMERO_LOCAL, REGISTRO, RENGLON, PRECIO_COMPRA, FECHA_PRECIO_COMPRA)
                        Else
                            oVENTAS_FACTURAS_ITEMS.UPDATE_PRECIO_COMPRA(tran, NUMERO_LOCAL, REGISTRO, RENGLON, PRECIO_COMPRA)
                        End If

                        'UPDATE F_MODI
                        oVENTAS_FACTURAS.UPDATE_F_MODI(tran, NUMERO_LOCAL, REGISTRO, Date.Now, mDB.USUARIO)

                        ' Grid cells are patched in place rather than reloaded, so the view shows
                        ' the new values without another query.
                        fila.Cells("dgcPrecio_compra").Value = PRECIO_COMPRA

                        If FECHA_PRECIO_COMPRA <> Nothing Then
                            fila.Cells("dgcFecha_precio_compra").Value = FECHA_PRECIO_COMPRA
                        End If

                        If PRECIO_COMPRA <> 0 Then
                            ' Markup over the grid's sale price: sale 120 and cost 100 give 20. A
                            ' zero cost is accepted here and shown as DBNull, the same as SQL_VIEW
                            ' returns for it.
                            fila.Cells("dgcPorcentaje_utilidad").Value = (PRECIO_VENTA - PRECIO_COMPRA) / PRECIO_COMPRA * 100
                        Else
                            fila.Cells("dgcPorcentaje_utilidad").Value = DBNull.Value
                        End If

                        fila.Cells("dgcF_modi").Value = Date.Now()

                    Next
                    tran.Commit()

                End Using

                ' Recolors the rows with the new costs.
                TOTALIZA()
                oMessageBox.MostrarInformacion("Los registros han sido grabados.", "MOVIMIENTOS > VENTAS > FACTURACION > Rectificar fecha")

            End If

        End If


    End Sub

    ''' <summary>
    ''' Works back from a target markup to a purchase cost for every selected line. It uses the same
    ''' selection, dialog, confirmation and transaction steps as the direct cost update.
    ''' </summary>
    Private Sub EstablecerUtilidadToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EstablecerUtilidadToolStripMenuItem.Click

        If dg.SelectedRows.Count = 0 Then
            If IsNothing(dg.CurrentRow) Then
                oMessageBox.MostrarError("Seleccione los registros.", "MOVIMIENTOS > COSTOS > COSTOS DE VENTA", "Ubique el puntero a la izquierda primer columna sin datos de la grilla de datos y arrastre el mouse hasta el final de los registros que desea modificar.", Nothing)
                Exit Sub
            End If

            dg.CurrentRow.Selected = True
        End If

        Dim frm As frmMovimientos_costos_actualizar_costo_ventas_actualizar_utilidad = frmMovimientos_costos_actualizar_costo_ventas_actualizar_utilidad
        frm.ShowDialog()

        Dim FECHA_PRECIO_COMPRA As DateTime
        Dim PORCENTAJE_UTILIDAD As Decimal

        If Not frm.CANCELADO Then
            PORCENTAJE_UTILIDAD = Decimal.Parse(frm.txtPorcentaje_utilidad.Text)

            If frm.txtFecha.Text <> "  /  /" Then
                FECHA_PRECIO_COMPRA = DateTime.Parse(frm.txtFecha.Text)
            Else
                FECHA_PRECIO_COMPRA = Nothing
            End If
        Else
            ' Cancel sentinel, checked after the dialog is disposed.
            PORCENTAJE_UTILIDAD = Decimal.MinValue
        End If
        frm.Dispose()
        frm = Nothing

        If PORCENTAJE_UTILIDAD <> Decimal.MinValue Then

            If oMessageBox.MostrarPregunta(dg.SelectedRows.Count & " registros van a ser actualizados." & vbNewLine & "Continúa?", "MOVIMIENTOS > VENTAS > FACTURACION > Rectificar fecha", MessageBoxDefaultButton.Button2, MessageBoxIcon.Question) <> DialogResult.No Then
                Using connection As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))

                    connection.Open()
                    Dim tran As SqlClient.SqlTransaction = connection.BeginTransaction

                    For i = 0 To dg.SelectedRows.Count - 1
                        Dim fila As DataGridViewRow
                        fila = dg.SelectedRows(i)

                        Dim NUMERO_LOCAL As Byte = fila.Cells(dgcNumero_local.Name).Value
                        Dim REGISTRO As Integer = fila.Cells(dgcRegistro.Name).Value
                        Dim RENGLON As Short = fila.Cells(dgcRenglon.Name).Value
                        ' Inverse of the markup formula: cost = sale / (100 + pct) * 100. For
                        ' example, sale 130 at 30% gives 130 / 130 * 100 = 100.
                        Dim PRECIO_COMPRA As Decimal = (CType(fila.Cells("dgcPrecio_venta").Value, Decimal) / (100 + PORCENTAJE_UTILIDAD)) * 100

                        'UPDATE ITEMS
                        If FECHA_PRECIO_COMPRA <> Nothing Then
                            oVENTAS_FACTURAS_ITEMS.UPDATE_PRECIO_COMPRA(tran, NUMERO_LOCAL, REGISTRO, RENGLON, PRECIO_COMPRA, FECHA_PRECIO_COMPRA)
                        Else
                            oVENTAS_FACTURAS_ITEMS.UPDATE_PRECIO_COMPRA(tran, NUMERO_LOCAL, REGISTRO, RENGLON, PRECIO_COMPRA)
                        End If

                        'UPDATE F_MODI
                        oVENTAS_FACTURAS.UPDATE_F_MODI(tran, NUMERO_LOCAL, REGISTRO, Date.Now, mDB.USUARIO)

                        fila.Cells("dgcPrecio_compra").Value = PRECIO_COMPRA

                        If FECHA_PRECIO_COMPRA <> Nothing Then
                            fila.Cells("dgcFecha_precio_compra").Value = FECHA_PRECIO_COMPRA
                        End If

                        ' The entered percentage is shown directly instead of being recomputed
                        ' from the cost.
                        fila.Cells("dgcPorcentaje_utilidad").Value = PORCENTAJE_UTILIDAD
                        fila.Cells("dgcF_modi").Value = Date.Now()
                    Next
                    tran.Commit()

                End Using

                ' Recolors the rows with the new costs.
                TOTALIZA()
                oMessageBox.MostrarInformacion("Los registros han sido grabados.", "MOVIMIENTOS > VENTAS > FACTURACION > Rectificar fecha")

            End If

        End If

    End Sub

End Class
