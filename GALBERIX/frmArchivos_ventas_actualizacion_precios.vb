' Loads sale items into a grid with one row per item and price list. The user changes prices by
' editing net price, final price, profit, differential or margin cells, or by running bulk
' recalculations, and the changed rows are then written to the price table. Rows always come from
' SQL_PRECIOS and are added by invoice search, item search or barcode scan; an item already
' present is skipped by probing the key made of its code and the lowest list code read at Load.
' TOTALIZA runs after each load, clear and save to reformat values, accept changes and shade the
' item blocks. Grabar saves only rows whose RowState is Modified and flags them for label
' printing, and only such rows trigger the warning on closing.
Imports System.Data.SqlClient
Imports System.ComponentModel
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mTiposGeneral
Imports ZenlaNix
Imports Fenix_Mensajes_Pantalla

Public Class frmArchivos_ventas_actualizacion_precios
    ''' <summary>
    ''' Sits between the typed table and the grid, so edits in grid cells land in the data rows and
    ''' change their RowState.
    ''' </summary>
    Private bsTABLA_ITEMS_VENTA_PRECIOS As New BindingSource
    ''' <summary>
    ''' Number of rows each item occupies in the grid, because SQL_PRECIOS pairs every item with
    ''' every price list of the same REGISTRO_CUIT; the shading code steps through the grid in
    ''' blocks of this size.
    ''' </summary>
    Private N_LISTAS_PRECIOS As Integer
    ''' <summary>
    ''' Lowest price-list code of the current REGISTRO_CUIT, used as the probe key that decides
    ''' whether an item is already loaded.
    ''' </summary>
    Private CODIGO_LISTA_PRINCIPAL As Integer

    ''' <summary>
    ''' Working copy of the loaded rows; the Modified state of its rows drives both Grabar and the
    ''' closing warning.
    ''' </summary>
    Private dsArchivos_ventas_actualizacion_precios As New DataSetArchivos_ventas_actualizacion_precios

    ''' <summary>
    ''' Fills the price-list combo with "CODIGO - DESCRIPCION" entries, preselecting the list
    ''' configured for tickets, and fills the label-format combo in the order that Imprimir relies
    ''' on.
    ''' </summary>
    Public Sub New()
        InitializeComponent()

        'PARA CARGAR EL COMBOBOX
        Using da As New SqlClient.SqlDataAdapter("SELECT CODIGO, DESCRIPCION FROM TABLA_LISTAS_PRECIOS " _
                   & "WHERE REGISTRO_CUIT = " & Fenix_Datos_GT.mDB.REGISTRO_CUIT, Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER())
            Dim dt As New DataTable
            da.Fill(dt)
            For i As Integer = 0 To dt.Rows.Count - 1
                Me.txtCodigo_lista_precios.Items.Add(dt.Rows(i)("CODIGO").ToString + " - " + dt.Rows(i)("DESCRIPCION").ToString)
                ' The comparison is on text, so list code 3 matches the configured value "3"; on a
                ' match the entry just added becomes the selection.
                If dt.Rows(i)("CODIGO").ToString = oTABLA_CUITS.SELECT_CODIGO_LISTA_PRECIOS_TIQUES(Fenix_Datos_GT.mDB.REGISTRO_CUIT).ToString Then
                    Me.txtCodigo_lista_precios.SelectedIndex = Me.txtCodigo_lista_precios.Items.Count - 1
                End If
            Next
        End Using
        ' When no entry matched the configured list, the first entry is selected so that Imprimir
        ' can parse a code from the combo text, provided at least one list exists.
        If Me.txtCodigo_lista_precios.SelectedIndex = -1 AndAlso Me.txtCodigo_lista_precios.Items.Count > 0 Then
            Me.txtCodigo_lista_precios.SelectedIndex = 0
        End If

        ' Imprimir adds the selected position to Columnas4, so entry 0 prints with Columnas4 and
        ' each later entry with the enum value that many steps above it; reordering these lines
        ' changes which format gets printed.
        Me.txtFormato_etiqueta.Items.Add("1 - 4 COLUMNAS X RENGLON")
        Me.txtFormato_etiqueta.Items.Add("2 - 3 COLUMNAS x RENGLON")
        Me.txtFormato_etiqueta.Items.Add("3 - 2 COLUMNAS x RENGLON")
        Me.txtFormato_etiqueta.Items.Add("4 - 4 COLUMNAS x RENGLON SOLO IVA 0%")

        Me.txtFormato_etiqueta.SelectedIndex = 0
    End Sub


    ''' <summary>
    ''' Places the window, reads the list count and the principal list code, then binds an empty
    ''' table to the grid; the search handlers depend on both fields being set here.
    ''' </summary>
    Private Sub frmArchivos_ventas_actualizacion_precios_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' In MDI mode the form is anchored at the top left and may be maximized; otherwise it gets
        ' the fixed window size and sits 110 pixels below the menu form.
        If oConfiguracionLocal.INTERFAZ_MDI = True Then
            Me.Top = 0
            Me.Left = 0
            If oConfiguracionLocal.FORMS_MAXIMIZED Then
                Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
            End If
        Else
            Me.Height = _HEIGHT_VENTANA
            Me.Width = _WIDTH_VENTANA
            Me.Top = frmMenu.Top + 110
            Me.Left = frmMenu.Left
        End If


        'PARA SABER LA CANTIDAD DE LISTAS DE PRECIOS
        Using cn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER())
            cn.Open()
            Using cm As New SqlClient.SqlCommand("SELECT COUNT(*) FROM TABLA_LISTAS_PRECIOS WHERE REGISTRO_CUIT = @REGISTRO_CUIT", cn)
                cm.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                ' Stays 0 when the current REGISTRO_CUIT has no price lists, and then no principal
                ' code is read below.
                N_LISTAS_PRECIOS = cm.ExecuteScalar
            End Using
        End Using

        If N_LISTAS_PRECIOS > 0 Then
            'PARA SABER EL CODIGO DE LISTA PRINCIPAL
            Using cn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER())
                cn.Open()
                Using cm As New SqlClient.SqlCommand("SELECT TOP 1 CODIGO FROM TABLA_LISTAS_PRECIOS WHERE REGISTRO_CUIT = @REGISTRO_CUIT ORDER BY CODIGO", cn)
                    cm.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                    ' The lowest code works as a probe because an item's rows for all lists are
                    ' always imported together, so finding (code, principal list) means the whole
                    ' block is already present.
                    CODIGO_LISTA_PRINCIPAL = cm.ExecuteScalar
                End Using
            End Using
        End If

        ' The always-false condition returns no rows, so the grid starts bound but empty; rows are
        ' added only by the search and scan handlers.
        Dim SQL_PRECIO As String = SQL_PRECIOS() & " WHERE 1 = 0"
        Using da As New SqlDataAdapter(SQL_PRECIO, CADENA_CONEXION_SQLSERVER)
            da.Fill(dsArchivos_ventas_actualizacion_precios.TABLA_ITEMS_VENTA_PRECIOS)
            Me.bsTABLA_ITEMS_VENTA_PRECIOS.DataSource = Me.dsArchivos_ventas_actualizacion_precios.TABLA_ITEMS_VENTA_PRECIOS
            ' Only the designer columns are shown, each mapped to a query column through its
            ' DataPropertyName.
            Me.dg.AutoGenerateColumns = False
            Me.dg.DataSource = bsTABLA_ITEMS_VENTA_PRECIOS
        End Using

        'PARA DESACTIVAR FILTROS DE LAS COLUMNAS
        For i As Integer = 0 To Me.dg.Columns.Count - 1
            ' Sorting is turned off because a sorted grid would scatter the contiguous blocks of
            ' N_LISTAS_PRECIOS rows that the shading by row index depends on.
            Me.dg.Columns(i).SortMode = DataGridViewColumnSortMode.NotSortable
            ' The price columns show DECIMALES_PRECIO decimals, for example a setting of 3 gives
            ' the format "0.000".
            Me.dg.Columns("dgcPrecio_neto").DefaultCellStyle.Format = "0." + New String("0"c, mVariablesGlobales.DECIMALES_PRECIO)
            Me.dg.Columns("dgcPrecio_final").DefaultCellStyle.Format = "0." + New String("0"c, mVariablesGlobales.DECIMALES_PRECIO)
        Next
    End Sub

    ''' <summary>
    ''' Reformats every loaded row, accepts the result, shades the grid by item block, marks stale
    ''' cost dates and updates the record count.
    ''' </summary>
    Private Sub TOTALIZA()
        Dim FORMATO As String = mVariablesGlobales.FORMATO_PRECIO

        If Me.dsArchivos_ventas_actualizacion_precios.TABLA_ITEMS_VENTA_PRECIOS.Count > 0 Then
            Me.Cursor = Cursors.WaitCursor
            ToolStripProgressBar1.Visible = True
            ' The bar runs from 0 to Count - 1, matching IND, which starts at 0 and grows by one
            ' per row.
            ToolStripProgressBar1.Maximum = Me.dsArchivos_ventas_actualizacion_precios.TABLA_ITEMS_VENTA_PRECIOS.Count - 1
            Dim IND As Integer = 0
            ' Values are written back as formatted text: cost to four decimals, percentages to two
            ' and prices with FORMATO_PRECIO, so a cost of 12.5 becomes "12.5000".
            For Each row As DataSetArchivos_ventas_actualizacion_precios.TABLA_ITEMS_VENTA_PRECIOSRow In Me.dsArchivos_ventas_actualizacion_precios.TABLA_ITEMS_VENTA_PRECIOS
                row("PRECIO_COSTO") = Format(CDec(row("PRECIO_COSTO")), "###,###,##0.0000")
                row("PORCENTAJE_UTILIDADES") = Format(CDec(row("PORCENTAJE_UTILIDADES")), "###,###,##0.00")
                row("PORCENTAJE_DIFERENCIAL") = Format(CDec(row("PORCENTAJE_DIFERENCIAL")), "###,###,##0.00")

                ' Margin can be empty (the query gives null when cost is zero) or "ERR!" from the
                ' recalculation handlers; neither can go through CDec, so both are left as they
                ' are.
                If row("PORCENTAJE_MARGEN").ToString <> "" AndAlso row("PORCENTAJE_MARGEN").ToString <> "ERR!" Then
                    row("PORCENTAJE_MARGEN") = Format(CDec(row("PORCENTAJE_MARGEN")), "###,###,##0.00")
                End If

                If row("PRECIO_NETO") IsNot DBNull.Value Then
                    row("PRECIO_NETO") = Format(CDec(row("PRECIO_NETO")), FORMATO)
                End If

                ' PRECIO_FINAL is null from the query when the item has no price row for that
                ' list, and null prices are left unformatted.
                If row("PRECIO_FINAL") IsNot DBNull.Value Then
                    row("PRECIO_FINAL") = Format(CDec(row("PRECIO_FINAL")), FORMATO)
                End If

                ToolStripProgressBar1.Value = IND
                IND += 1
            Next
            ToolStripProgressBar1.Visible = False
            Me.Cursor = Cursors.Default
        End If
        ' Accepting here keeps the text rewrites above from counting as edits. The call covers
        ' every row in the dataset, so any row edited but not yet saved also returns to Unchanged,
        ' and Grabar and the closing warning no longer see it.
        dsArchivos_ventas_actualizacion_precios.AcceptChanges()

        'PAR ENSOMBRAR GRUPOS DE ITEMS
        If dg.Rows.Count > 0 Then
            Dim ROW_ACTUAL As Integer = 0
            Dim W_N_GRUPO As Integer = 0

            ' Walks the grid in blocks of N_LISTAS_PRECIOS rows, one block per item. With 3 lists,
            ' rows 0-2 form block 0, which gets gray rows and dark cyan editable cells; rows 3-5
            ' form block 1, which gets light blue editable cells; rows 6-8 are colored like block
            ' 0 again.
            Do
                If W_N_GRUPO Mod 2 = 0 Then
                    For ROW As Integer = 0 To N_LISTAS_PRECIOS - 1
                        dg.Rows(ROW_ACTUAL + ROW).DefaultCellStyle.BackColor = Color.LightGray
                        For C As Integer = 0 To dg.Columns.Count - 1
                            ' Only columns not marked ReadOnly get the editable color, so the user
                            ' can see which cells accept input.
                            If Not dg.Columns(C).ReadOnly Then
                                dg.Rows(ROW_ACTUAL + ROW).Cells(C).Style.BackColor = Color.DarkCyan
                            End If
                        Next
                    Next
                Else
                    For ROW As Integer = 0 To N_LISTAS_PRECIOS - 1
                        For C As Integer = 0 To dg.Columns.Count - 1
                            If Not dg.Columns(C).ReadOnly Then
                                dg.Rows(ROW_ACTUAL + ROW).Cells(C).Style.BackColor = Color.LightBlue
                            End If
                        Next
                    Next
                End If
                ROW_ACTUAL += N_LISTAS_PRECIOS
                W_N_GRUPO += 1
            Loop While ROW_ACTUAL <= dg.Rows.Count - 1

            'PASO FECHAS EN BACKCOLOR ROJO SI EL COSTO ES MAS NUEVO QUE EL PRECIO
            For Each rowDg As System.Windows.Forms.DataGridViewRow In dg.Rows
                ' The cost-date cell turns red when the cost date is later than the price date, or
                ' when a cost date exists but no price date does. Dates are compared as
                ' fixed-width year-month-day text, which sorts the same way as the dates
                ' themselves.
                If rowDg.Cells(dgcFecha_costo.Name).Value IsNot DBNull.Value Then
                    If rowDg.Cells(dgcFecha_precio.Name).Value IsNot DBNull.Value Then
                        If Format(rowDg.Cells(dgcFecha_costo.Name).Value, "yyyyMMdd") > Format(rowDg.Cells(dgcFecha_precio.Name).Value, "yyyyMMdd") Then
                            rowDg.Cells(dgcFecha_costo.Name).Style.BackColor = Color.Red
                        End If
                    Else
                        rowDg.Cells(dgcFecha_costo.Name).Style.BackColor = Color.Red
                    End If
                End If
            Next
        End If

        ' Counts table rows, that is, items times price lists, not distinct items.
        RegistrosToolStripStatusLabel2.Text = Me.dsArchivos_ventas_actualizacion_precios.TABLA_ITEMS_VENTA_PRECIOS.Count.ToString
    End Sub

    ''' <summary>
    ''' Rejects edits on rows whose update type is Destantedido. For the net, final, profit and
    ''' differential columns it also rejects empty or non-numeric input; setting e.Cancel keeps the
    ''' cell in edit mode until the value is fixed.
    ''' </summary>
    Private Sub dg_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles dg.CellValidating
        If dg.Rows(e.RowIndex).Cells(e.ColumnIndex).IsInEditMode Then
            ' A row with a null update type skips the Destantedido check and can be edited.
            If dg.Rows(e.RowIndex).Cells("dgcTipo_actualizacion_precio").Value IsNot DBNull.Value Then
                If CByte(dg.Rows(e.RowIndex).Cells("dgcTipo_actualizacion_precio").Value) = TiposActualizacionPrecioVentaENUM.Destantedido Then
                    oMessageBox.MostrarError("No puede realizar esta operación si el precio está establecdio a Destantedido.", "ARCHIVOS > VENTAS > Actaulizar precios venta.")
                    e.Cancel = True
                    Exit Sub
                End If
            End If

            If dg.Columns(e.ColumnIndex).DataPropertyName = "PRECIO_NETO" Or _
               dg.Columns(e.ColumnIndex).DataPropertyName = "PRECIO_FINAL" Or _
               dg.Columns(e.ColumnIndex).DataPropertyName = "PORCENTAJE_UTILIDADES" Or _
               dg.Columns(e.ColumnIndex).DataPropertyName = "PORCENTAJE_DIFERENCIAL" Then
                ' The typed text is passed through CadenaNumeroSinError before TryParse, the same
                ' way CellValidated parses it, so a value accepted here parses there too.
                Dim XX As String = CadenaNumeroSinError(e.FormattedValue.ToString)
                Dim P As Decimal
                If e.FormattedValue.ToString = "" Then
                    oMessageBox.MostrarError("Valor invalido.", "Valida celda.")
                    e.Cancel = True
                    Exit Sub
                ElseIf Not Decimal.TryParse(XX, P) Then
                    oMessageBox.MostrarError("Valor invalido.", "Valida celda.")
                    e.Cancel = True
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' After an edit, recomputes the rest of the row from the edited value, using the item's tax
    ''' settings fetched by code, and writes every result back as formatted text.
    ''' </summary>
    Private Sub dg_CellValidated(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg.CellValidated
        ' Runs only while the cell is still in edit mode, so moving through cells without typing
        ' does not recompute the row.
        If dg.Rows(e.RowIndex).Cells(e.ColumnIndex).IsInEditMode Then
            Dim P_CODIGO As String = dg.CurrentRow.Cells(dgcCodigo.Name).Value.ToString
            ' Tax settings are read from the item record on each edit, not from the tax columns in
            ' the grid.
            Dim P_TIPO_PORCENTAJE_IVA As TiposPorcentajeIvaENUM = oTABLA_ITEMS_VENTA.SELECT_TIPO_PORCENTAJE_IVA(P_CODIGO)
            Dim PORCENTAJE_IVA As Decimal = oTIPOS_PORCENTAJE_IVA.SELECT_PORCENTAJE(P_TIPO_PORCENTAJE_IVA)
            Dim PORCENTAJE_IMPUESTO_INTERNO As Decimal = oTABLA_ITEMS_VENTA.SELECT_PORCENTAJE_IMPUESTO_INTERNO(P_CODIGO)
            Dim IMPUESTO_INTERNO_FIJO As Decimal = oTABLA_ITEMS_VENTA.SELECT_IMPUESTO_INTERNO_FIJO(P_CODIGO)
            Dim IMPUESTO_ICLYGN As Decimal = oTABLA_ITEMS_VENTA.SELECT_IMPUESTO_ICLYGN(P_CODIGO)
            Dim IMPUESTO_TH As Decimal = oTABLA_ITEMS_VENTA.SELECT_IMPUESTO_TH(P_CODIGO)

            ' Cost, profit and differential are read as stored before this edit; each Case branch
            ' re-reads the edited column from the cell's formatted value.
            Dim PRECIO_COSTO As Decimal = dg.Rows(e.RowIndex).Cells(dgcPrecio_costo.Name).Value
            Dim PORCENTAJE_UTILIDAD As Decimal = dg.Rows(e.RowIndex).Cells(dgcPorcentaje_utilidad.Name).Value
            Dim PORCENTAJE_DIFERENCIAL As Decimal = dg.Rows(e.RowIndex).Cells(dgcPorcentaje_diferencial.Name).Value

            Dim PRECIO_NUEVO_NETO As Decimal
            Dim PRECIO_NUEVO_FINAL As Decimal
            Dim PORCENTAJE_MARGEN As Decimal

            ' Each branch fixes one value from the input and derives the net and final prices from
            ' it. The examples below use a cost of 100 and a differential of 10.
            Select Case dg.Columns(e.ColumnIndex).DataPropertyName
                Case "PRECIO_NETO"
                    ' The typed net is rounded to DECIMALES_PRECIO and written back formatted
                    ' before the final price is derived from it.
                    PRECIO_NUEVO_NETO = Redondeo(Decimal.Parse(CadenaNumeroSinError(dg.Rows(e.RowIndex).Cells(e.ColumnIndex).FormattedValue.ToString)), mVariablesGlobales.DECIMALES_PRECIO)
                    dg.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = Format(PRECIO_NUEVO_NETO, mVariablesGlobales.FORMATO_PRECIO)
                    PRECIO_NUEVO_FINAL = Redondeo(mDB.CALCULA_PRECIO_FINAL(PRECIO_NUEVO_NETO, PORCENTAJE_IVA, PORCENTAJE_IMPUESTO_INTERNO, IMPUESTO_INTERNO_FIJO, IMPUESTO_ICLYGN, IMPUESTO_TH), mVariablesGlobales.DECIMALES_PRECIO)
                    If PRECIO_COSTO <> 0 Then
                        ' Profit is backed out of net by first removing the differential: a net of
                        ' 132 gives 132 / 1.1 = 120, and (120 - 100) / 100 * 100 = 20. A zero cost
                        ' gives the Decimal.MinValue marker, which is later stored as 0.
                        PORCENTAJE_UTILIDAD = Redondeo((((PRECIO_NUEVO_NETO / (1 + (PORCENTAJE_DIFERENCIAL / 100))) - PRECIO_COSTO) / PRECIO_COSTO) * 100, 2)
                    Else
                        PORCENTAJE_UTILIDAD = Decimal.MinValue
                    End If

                ' The final price is typed here and the net is derived from it through
                ' CALCULA_PRECIO_NETO.
                Case "PRECIO_FINAL"
                    PRECIO_NUEVO_FINAL = Redondeo(Decimal.Parse(CadenaNumeroSinError(dg.Rows(e.RowIndex).Cells(e.ColumnIndex).FormattedValue.ToString)), mVariablesGlobales.DECIMALES_PRECIO)
                    dg.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = Format(PRECIO_NUEVO_FINAL, mVariablesGlobales.FORMATO_PRECIO)
                    PRECIO_NUEVO_NETO = Redondeo(mDB.CALCULA_PRECIO_NETO(PRECIO_NUEVO_FINAL, PORCENTAJE_IVA, PORCENTAJE_IMPUESTO_INTERNO, IMPUESTO_INTERNO_FIJO, IMPUESTO_ICLYGN, IMPUESTO_TH), mVariablesGlobales.DECIMALES_PRECIO)
                    ' Profit is recomputed only when this box is checked; otherwise the stored
                    ' profit stays even if it no longer matches the new net.
                    If chkCambiaPorcentajeUtilidadConPrecioFinal.Checked Then
                        If PRECIO_COSTO <> 0 Then
                            PORCENTAJE_UTILIDAD = Redondeo((((PRECIO_NUEVO_NETO / (1 + (PORCENTAJE_DIFERENCIAL / 100))) - PRECIO_COSTO) / PRECIO_COSTO) * 100, 2)
                        Else
                            PORCENTAJE_UTILIDAD = Decimal.MinValue
                        End If
                    End If

                Case "PORCENTAJE_UTILIDADES"
                    ' A zero cost shows an error and returns before any derived value is written.
                    If PRECIO_COSTO = 0 Then
                        oMessageBox.MostrarError("El precio de costo es cero.", "ARCHIVOS > VENTAS > Actualización de precios de venta.")
                        Exit Sub
                    Else
                        PORCENTAJE_UTILIDAD = Redondeo(Decimal.Parse(CadenaNumeroSinError(dg.Rows(e.RowIndex).Cells(e.ColumnIndex).FormattedValue.ToString)), 2)
                        dg.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = Format(PORCENTAJE_UTILIDAD, "###,###,##0.00")
                        PORCENTAJE_DIFERENCIAL = CDec(dg.Rows(e.RowIndex).Cells("dgcPorcentaje_diferencial").Value)
                        ' Net = cost * (1 + profit / 100) * (1 + differential / 100); a profit of
                        ' 20 gives 100 * 1.2 * 1.1 = 132.
                        PRECIO_NUEVO_NETO = Redondeo(((PRECIO_COSTO * (1 + (PORCENTAJE_UTILIDAD / 100))) * (1 + (PORCENTAJE_DIFERENCIAL / 100))), mVariablesGlobales.DECIMALES_PRECIO)
                        PRECIO_NUEVO_FINAL = Redondeo(mDB.CALCULA_PRECIO_FINAL(PRECIO_NUEVO_NETO, PORCENTAJE_IVA, PORCENTAJE_IMPUESTO_INTERNO, IMPUESTO_INTERNO_FIJO, IMPUESTO_ICLYGN, IMPUESTO_TH), mVariablesGlobales.DECIMALES_PRECIO)
                    End If

                Case "PORCENTAJE_DIFERENCIAL"
                    If PRECIO_COSTO = 0 Then
                        oMessageBox.MostrarError("El precio de costo es cero.", "ARCHIVOS > VENTAS > Actualización de precios de venta.")
                        Exit Sub
                    Else
                        ' Same formula, this time using the stored profit: a profit of 20 with the
                        ' differential raised to 15 gives 100 * 1.2 * 1.15 = 138.
                        PORCENTAJE_DIFERENCIAL = Redondeo(Decimal.Parse(CadenaNumeroSinError(dg.Rows(e.RowIndex).Cells(e.ColumnIndex).FormattedValue.ToString)), 2)
                        dg.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = Format(PORCENTAJE_DIFERENCIAL, "###,###,##0.00")
                        PORCENTAJE_UTILIDAD = CDec(dg.Rows(e.RowIndex).Cells("dgcPorcentaje_utilidad").Value)
                        PRECIO_NUEVO_NETO = Redondeo(((PRECIO_COSTO * (1 + (PORCENTAJE_UTILIDAD / 100))) * (1 + (PORCENTAJE_DIFERENCIAL / 100))), mVariablesGlobales.DECIMALES_PRECIO)
                        PRECIO_NUEVO_FINAL = Redondeo(mDB.CALCULA_PRECIO_FINAL(PRECIO_NUEVO_NETO, PORCENTAJE_IVA, PORCENTAJE_IMPUESTO_INTERNO, IMPUESTO_INTERNO_FIJO, IMPUESTO_ICLYGN, IMPUESTO_TH), mVariablesGlobales.DECIMALES_PRECIO)
                    End If

                Case "PORCENTAJE_MARGEN"
                    If PRECIO_COSTO = 0 Then
                        oMessageBox.MostrarError("El precio de costo es cero.", "ARCHIVOS > VENTAS > Actualización de precios de venta.")
                        Exit Sub
                    Else
                        PORCENTAJE_MARGEN = Redondeo(Decimal.Parse(CadenaNumeroSinError(dg.Rows(e.RowIndex).Cells(e.ColumnIndex).FormattedValue.ToString)), 2)
                        dg.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = Format(PORCENTAJE_MARGEN, "###,###,##0.00")
                        ' Margin ignores the differential: a margin of 25 on a cost of 80 gives a
                        ' net of 100.
                        PRECIO_NUEVO_NETO = Redondeo(PRECIO_COSTO * (1 + (PORCENTAJE_MARGEN / 100)), mVariablesGlobales.DECIMALES_PRECIO)
                        PRECIO_NUEVO_FINAL = Redondeo(mDB.CALCULA_PRECIO_FINAL(PRECIO_NUEVO_NETO, PORCENTAJE_IVA, PORCENTAJE_IMPUESTO_INTERNO, IMPUESTO_INTERNO_FIJO, IMPUESTO_ICLYGN, IMPUESTO_TH), mVariablesGlobales.DECIMALES_PRECIO)
                        ' As with the final-price branch, profit follows the new net only when the
                        ' box is checked.
                        If chkCambiaPorcentajeUtilidadConPrecioFinal.Checked Then
                            PORCENTAJE_UTILIDAD = Redondeo((((PRECIO_NUEVO_NETO / (1 + (PORCENTAJE_DIFERENCIAL / 100))) - PRECIO_COSTO) / PRECIO_COSTO) * 100, 2)
                        End If
                    End If
            End Select


            ' Every edit path sets the update type to PorcentajeMargen, the same type Grabar uses
            ' when inserting.
            dg.Rows(e.RowIndex).Cells(dgcTipo_actualizacion_precio.Name).Value = TiposActualizacionPrecioVentaENUM.PorcentajeMargen

            ' Margin is recomputed for every branch from the resulting net: (net - cost) / cost *
            ' 100, so a net of 132 on a cost of 100 gives 32. A zero cost makes the cell null.
            If PRECIO_COSTO <> 0 Then
                PORCENTAJE_MARGEN = Redondeo((((PRECIO_NUEVO_NETO - PRECIO_COSTO) / PRECIO_COSTO) * 100), 2)
            Else
                PORCENTAJE_MARGEN = Decimal.MinValue
            End If

            ' These writes go through the binding and mark the data row Modified, which is what
            ' Grabar and FormClosing look for; the price date becomes today.
            dg.CurrentRow.Cells(dgcFecha_precio.Name).Value = Date.Today
            dg.CurrentRow.Cells(dgcPrecio_neto.Name).Value = Format(PRECIO_NUEVO_NETO, mVariablesGlobales.FORMATO_PRECIO)
            dg.CurrentRow.Cells(dgcPrecio_final.Name).Value = Format(PRECIO_NUEVO_FINAL, mVariablesGlobales.FORMATO_PRECIO)
            If PORCENTAJE_MARGEN <> Decimal.MinValue Then
                dg.CurrentRow.Cells(dgcPorcentaje_margen.Name).Value = Format(PORCENTAJE_MARGEN, "###,###,##0.00")
            Else
                dg.CurrentRow.Cells(dgcPorcentaje_margen.Name).Value = DBNull.Value
            End If
            ' The Decimal.MinValue marker for a zero cost is stored as profit 0.
            If PORCENTAJE_UTILIDAD <> Decimal.MinValue Then
                dg.CurrentRow.Cells(dgcPorcentaje_utilidad.Name).Value = Format(PORCENTAJE_UTILIDAD, "###,###,##0.00")
            Else
                dg.CurrentRow.Cells(dgcPorcentaje_utilidad.Name).Value = 0
            End If

            ' Highlights the cell the user edited.
            dg.Rows(e.RowIndex).Cells(e.ColumnIndex).Style.BackColor = System.Drawing.Color.GreenYellow
        End If
    End Sub

    ''' <summary>
    ''' Removes the selected grid rows, falling back to the current row when nothing is selected.
    ''' </summary>
    Private Sub BorrarToolStripButton_Click(ByVal sender As Object, ByVal e As EventArgs)
        If dg.SelectedRows.Count = 0 Then
            If dg.CurrentRow IsNot Nothing Then
                dg.CurrentRow.Selected = True
            End If
        End If

        For Each row As DataGridViewRow In dg.SelectedRows
            ' Removal goes through the binding to the underlying table, and only the selected rows
            ' go, not the other list rows of the same item.
            dg.Rows.Remove(row)
        Next row
    End Sub

    Private Sub SalirToolStripButton1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles SalirToolStripButton1.Click
        Me.Close()
    End Sub

    Private Sub frmArchivos_ventas_actualizacion_precios_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            ' Escape goes through the same close path, so FormClosing still asks about unsaved
            ' changes.
            SalirToolStripButton1_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Builds the grid query with one row per item and per price list of the same REGISTRO_CUIT.
    ''' Price data is left-joined, so an item with no price for a list still appears, with net price
    ''' 0 and a null final price. The description appears only on the row for list code 1. The query
    ''' has no WHERE clause, and every caller appends one. Final price = price * (1 + IVA / 100 +
    ''' internal % / 100) + fixed + ICLYGN + TH, rounded to DECIMALES_PRECIO; with price 100, IVA 21
    ''' and the rest 0, that gives 121.
    ''' </summary>
    Private Function SQL_PRECIOS() As String
        Return "SELECT TABLA_ITEMS_VENTA.CODIGO, " _
        & "CASE WHEN TABLA_LISTAS_PRECIOS.CODIGO = 1 THEN TABLA_ITEMS_VENTA.DESCRIPCION ELSE '' END AS DESCRIPCION, " _
        & "TABLA_ITEMS_VENTA.UNIDAD_MEDIDA, " _
        & "TABLA_ITEMS_VENTA.PORCENTAJE_IMPUESTO_INTERNO, " _
        & "TABLA_ITEMS_VENTA.IMPUESTO_INTERNO_FIJO, " _
        & "TABLA_ITEMS_VENTA.IMPUESTO_ICLYGN, " _
        & "TABLA_ITEMS_VENTA.IMPUESTO_TH, " _
        & "TABLA_ITEMS_VENTA.PRECIO_COMPRA, " _
        & "TABLA_ITEMS_VENTA.PORCENTAJE_COSTO, " _
        & "TABLA_ITEMS_VENTA.PRECIO_COSTO, " _
        & "TABLA_ITEMS_VENTA.FECHA_COSTO, " _
        & "TIPOS_PORCENTAJE_IVA.PORCENTAJE AS PORCENTAJE_IVA, " _
        & "TIPOS_PORCENTAJE_IVA.DESCRIPCION AS DESCRIPCION_TIPO_PORCENTAJE_IVA, " _
        & "TABLA_FAMILIAS_ITEMS.DESCRIPCION AS DESCRIPCION_FAMILIA, " _
        & "TABLA_DEPARTAMENTOS_ITEMS.DESCRIPCION AS DESCRIPCION_DEPARTAMENTO, " _
        & "TABLA_LISTAS_PRECIOS.CODIGO AS CODIGO_LISTA_PRECIOS, " _
        & "TABLA_LISTAS_PRECIOS.DESCRIPCION AS DESCRIPCION_LISTA_PRECIOS, " _
        & "ISNULL(TABLA_ITEMS_VENTA_PRECIOS.PORCENTAJE_UTILIDADES, 0) AS PORCENTAJE_UTILIDADES, " _
        & "ISNULL(TABLA_ITEMS_VENTA_PRECIOS.PORCENTAJE_DIFERENCIAL, 0) AS PORCENTAJE_DIFERENCIAL, " _
        & "ISNULL(TABLA_ITEMS_VENTA_PRECIOS.PRECIO, 0) AS PRECIO_NETO, " _
        & "CASE WHEN TABLA_ITEMS_VENTA.PRECIO_COSTO <> 0 THEN (TABLA_ITEMS_VENTA_PRECIOS.PRECIO - TABLA_ITEMS_VENTA.PRECIO_COSTO) / TABLA_ITEMS_VENTA.PRECIO_COSTO * 100 ELSE NULL END AS PORCENTAJE_MARGEN, " _
        & "ROUND(TABLA_ITEMS_VENTA_PRECIOS.PRECIO * " _
        & "(1 + TIPOS_PORCENTAJE_IVA.PORCENTAJE / 100 + PORCENTAJE_IMPUESTO_INTERNO / 100) + " _
        & "IMPUESTO_INTERNO_FIJO + IMPUESTO_ICLYGN + IMPUESTO_TH, " & mVariablesGlobales.DECIMALES_PRECIO & ") AS PRECIO_FINAL, " _
        & "TABLA_ITEMS_VENTA_PRECIOS.FECHA AS FECHA_PRECIO, " _
        & "TABLA_ITEMS_VENTA_PRECIOS.TIPO_ACTUALIZACION_PRECIO, " _
        & "TIPOS_ACTUALIZACION_PRECIOS_VENTA.DESCRIPCION AS DESCRIPCION_TIPO_ACTUALIZACION_PRECIO " _
        & "FROM TABLA_ITEMS_VENTA LEFT JOIN TABLA_LISTAS_PRECIOS ON TABLA_LISTAS_PRECIOS.REGISTRO_CUIT = TABLA_ITEMS_VENTA.REGISTRO_CUIT " _
        & "LEFT JOIN TABLA_ITEMS_VENTA_PRECIOS ON TABLA_ITEMS_VENTA_PRECIOS.REGISTRO_CUIT = TABLA_ITEMS_VENTA.REGISTRO_CUIT AND TABLA_ITEMS_VENTA_PRECIOS.CODIGO_LISTA_PRECIOS = TABLA_LISTAS_PRECIOS.CODIGO AND TABLA_ITEMS_VENTA_PRECIOS.CODIGO = TABLA_ITEMS_VENTA.CODIGO " _
        & "LEFT JOIN TABLA_DEPARTAMENTOS_ITEMS ON TABLA_DEPARTAMENTOS_ITEMS.REGISTRO_CUIT = TABLA_ITEMS_VENTA.REGISTRO_CUIT AND TABLA_DEPARTAMENTOS_ITEMS.CODIGO = TABLA_ITEMS_VENTA.CODIGO_DEPARTAMENTO " _
        & "LEFT JOIN TIPOS_PORCENTAJE_IVA ON TIPOS_PORCENTAJE_IVA.TIPO = TABLA_ITEMS_VENTA.TIPO_PORCENTAJE_IVA " _
        & "LEFT JOIN TABLA_FAMILIAS_ITEMS ON TABLA_FAMILIAS_ITEMS.REGISTRO_CUIT = TABLA_ITEMS_VENTA.REGISTRO_CUIT AND TABLA_FAMILIAS_ITEMS.CODIGO = TABLA_ITEMS_VENTA.CODIGO_FAMILIA " _
        & "LEFT JOIN TIPOS_ACTUALIZACION_PRECIOS_VENTA ON TIPOS_ACTUALIZACION_PRECIOS_VENTA.TIPO = TABLA_ITEMS_VENTA_PRECIOS.TIPO_ACTUALIZACION_PRECIO"
    End Function

    ''' <summary>
    ''' Writes every Modified row inside one transaction, updating the price row when one exists for
    ''' (REGISTRO_CUIT, CODIGO, CODIGO_LISTA_PRECIOS) and inserting one otherwise.
    ''' </summary>
    Private Sub GrabarToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GrabarToolStripButton1.Click
        Me.Cursor = Cursors.WaitCursor
        ToolStripProgressBar1.Visible = True
        ToolStripProgressBar1.Minimum = 0
        ' Math.Max keeps the maximum at 0 when the table is empty.
        ToolStripProgressBar1.Maximum = Math.Max(0, dsArchivos_ventas_actualizacion_precios.TABLA_ITEMS_VENTA_PRECIOS.Count - 1)
        Using cn As New SqlConnection(CADENA_CONEXION_SQLSERVER)
            cn.Open()
            Dim TR As SqlTransaction = cn.BeginTransaction
            Dim CT As Integer = 0
            For Each row As DataSetArchivos_ventas_actualizacion_precios.TABLA_ITEMS_VENTA_PRECIOSRow In dsArchivos_ventas_actualizacion_precios.TABLA_ITEMS_VENTA_PRECIOS
                If row.RowState = DataRowState.Modified Then
                    Dim P_CODIGO As String = row.Item("CODIGO").ToString
                    Dim P_PRECIO_NETO As Decimal = row.Item("PRECIO_NETO")
                    Dim P_CODIGO_LISTA_PRECIOS As Integer = row.Item("CODIGO_LISTA_PRECIOS")
                    Dim P_PORCENTAJE_UTILIDADES As Decimal = row.Item("PORCENTAJE_UTILIDADES")
                    Dim P_PORCENTAJE_DIFERENCIAL As Decimal = row.Item("PORCENTAJE_DIFERENCIAL")

                    Dim Existe_registro As Boolean
                    ' The existence count runs on the transaction's connection and inside the
                    ' transaction, so it sees rows written earlier in this same loop.
                    Using cm As New SqlClient.SqlCommand("SELECT COUNT(*) FROM TABLA_ITEMS_VENTA_PRECIOS " _
                          & "WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CODIGO AND CODIGO_LISTA_PRECIOS = @CODIGO_LISTA_PRECIOS", TR.Connection, TR)
                        cm.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                        cm.Parameters.AddWithValue("@CODIGO", P_CODIGO)
                        cm.Parameters.AddWithValue("@CODIGO_LISTA_PRECIOS", P_CODIGO_LISTA_PRECIOS)
                        If CInt(cm.ExecuteScalar) > 0 Then
                            Existe_registro = True
                        Else
                            Existe_registro = False
                        End If
                    End Using

                    ' New rows get the current timestamp and type PorcentajeMargen; updates pass
                    ' the same values but leave the type out.
                    If Existe_registro = False Then
                        oTABLA_ITEMS_VENTA_PRECIOS.INSERT(TR, _
                                        P_CODIGO, _
                                        P_CODIGO_LISTA_PRECIOS, _
                                        P_PRECIO_NETO, _
                                        DateTime.Now, _
                                        TiposActualizacionPrecioVentaENUM.PorcentajeMargen, _
                                        P_PORCENTAJE_UTILIDADES, _
                                        P_PORCENTAJE_DIFERENCIAL)
                    Else
                        oTABLA_ITEMS_VENTA_PRECIOS.UPDATE_PRECIO_VENTA_Y_UTILIDAD(TR, _
                                                     P_CODIGO, _
                                                     P_CODIGO_LISTA_PRECIOS, _
                                                     P_PRECIO_NETO, _
                                                     DateTime.Now, _
                                                     P_PORCENTAJE_UTILIDADES, _
                                                     P_PORCENTAJE_DIFERENCIAL)
                    End If
                    ' Saved rows are flagged for label printing and set to Unchanged, so a second
                    ' save or the closing check skips them.
                    row.IMPRIMIR_ETIQUETA = True
                    row.AcceptChanges()

                End If

                ToolStripProgressBar1.Value = CT
                CT += 1
            Next
            ' A single commit after the loop, so nothing is committed until every modified row has
            ' been written.
            TR.Commit()
        End Using
        ToolStripProgressBar1.Value = 0
        Me.Cursor = Cursors.Default
        ' Reformats and reshades the grid after the save.
        TOTALIZA()

        MessageBox.Show("Los registros han sido grabados.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    ''' <summary>
    ''' Asks once, at the first Modified row found: No cancels the close, while Yes lets the form
    ''' close and drops the edits.
    ''' </summary>
    Private Sub frmArchivos_ventas_actualizacion_precios_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        For Each row As DataSetArchivos_ventas_actualizacion_precios.TABLA_ITEMS_VENTA_PRECIOSRow In dsArchivos_ventas_actualizacion_precios.TABLA_ITEMS_VENTA_PRECIOS
            If row.RowState = DataRowState.Modified Then
                Dim resp As DialogResult = MessageBox.Show("Ha realizado cambios pero no los ha guardado." & vbCrLf & vbCrLf & "Desea descartar los cambios?", "ATENCION", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
                If resp = Windows.Forms.DialogResult.No Then
                    e.Cancel = True
                    Exit Sub
                Else
                    Exit For
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' The search dialog supplies a WHERE fragment that selects purchase invoices from the central
    ''' database. Each invoice's lines are then read, and every line with TIPO_CONCEPTO 1 whose code
    ''' is not yet loaded brings in all of that item's price-list rows from the local database.
    ''' </summary>
    Private Sub BuscarParámetrosDeCompraToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BuscarParámetrosDeCompraToolStripMenuItem.Click
        Dim dt As New DataTable
        With frmBuscar_compras_factura1
            .ShowDialog()
            If Not .CANCELADO Then
                Dim SQL As String = oCOMPRAS_FACTURAS.SQL & " WHERE COMPRAS_FACTURAS.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND " & .SQL_WHERE

                Using da As New SqlClient.SqlDataAdapter(SQL, oDBCentral.CADENA_CONEXION_SQLSERVER_CENTRAL)
                    da.Fill(dt)
                End Using
            End If

            .Dispose()
        End With

        ' A cancelled search leaves dt empty, so it also ends at this message.
        If dt.Rows.Count = 0 Then
            MessageBox.Show("No se encontraron registros.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            For Each row As DataRow In dt.Rows
                Dim dt2 As New DataTable
                Using da As New SqlClient.SqlDataAdapter("SELECT * FROM COMPRAS_FACTURAS_ITEMS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO = @REGISTRO", oDBCentral.CADENA_CONEXION_SQLSERVER_CENTRAL)
                    da.SelectCommand.Parameters.AddWithValue("REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                    da.SelectCommand.Parameters.AddWithValue("REGISTRO", row("REGISTRO").ToString)
                    da.Fill(dt2)

                    For i As Integer = 0 To dt2.Rows.Count - 1
                        If CByte(dt2.Rows(i).Item("TIPO_CONCEPTO")) = 1 Then
                            ' Finding the item under the principal list means all of its list rows
                            ' are already loaded.
                            If dsArchivos_ventas_actualizacion_precios.TABLA_ITEMS_VENTA_PRECIOS.FindByCODIGOCODIGO_LISTA_PRECIOS(dt2.Rows(i)("CODIGO").ToString, CODIGO_LISTA_PRINCIPAL) Is Nothing Then

                                Dim SQL As String = SQL_PRECIOS() & " WHERE TABLA_ITEMS_VENTA.REGISTRO_CUIT = @REGISTRO_CUIT AND TABLA_ITEMS_VENTA.CODIGO = @CODIGO"

                                Using da2 As New SqlClient.SqlDataAdapter(SQL, CADENA_CONEXION_SQLSERVER)
                                    da2.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                                    da2.SelectCommand.Parameters.AddWithValue("@CODIGO", dt2.Rows(i).Item("CODIGO").ToString)
                                    Dim dt3 As New DataTable
                                    ' A code with no matching item in the local database returns
                                    ' no rows, so nothing is imported for it.
                                    da2.Fill(dt3)
                                    For Each row3 As DataRow In dt3.Rows
                                        ' Filled rows arrive Unchanged and ImportRow keeps that
                                        ' state, so loading alone does not trigger a save or the
                                        ' closing warning.
                                        dsArchivos_ventas_actualizacion_precios.TABLA_ITEMS_VENTA_PRECIOS.ImportRow(row3)
                                    Next row3
                                End Using
                            End If

                        End If
                    Next i

                End Using
            Next row
            ' Runs once after all invoices are processed, not once per row.
            TOTALIZA()
        End If
    End Sub

    ''' <summary>
    ''' Works like the purchase search, but lines are matched by NUMERO_LOCAL and REGISTRO and no
    ''' TIPO_CONCEPTO filter applies.
    ''' </summary>
    Private Sub BuscarParámetrosDeFacturasDeVentaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BuscarParámetrosDeFacturasDeVentaToolStripMenuItem.Click
        Dim dt As New DataTable
        With frmBuscar_ventas_factura1
            .ShowDialog()
            If Not .CANCELADO Then
                Dim SQL As String = oVENTAS_FACTURAS.SQL() & " WHERE VENTAS_FACTURAS.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND " & .SQL_WHERE
                Using da As New SqlClient.SqlDataAdapter(SQL, oDBCentral.CADENA_CONEXION_SQLSERVER_CENTRAL)
                    da.Fill(dt)
                End Using
            End If

            .Dispose()
            .Close()
        End With
        If dt.Rows.Count = 0 Then
            MessageBox.Show("No se encontraron registros.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            For Each row As DataRow In dt.Rows
                Dim dt2 As New DataTable
                Using da As New SqlClient.SqlDataAdapter("SELECT * FROM VENTAS_FACTURAS_ITEMS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO", oDBCentral.CADENA_CONEXION_SQLSERVER_CENTRAL)
                    da.SelectCommand.Parameters.AddWithValue("REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                    da.SelectCommand.Parameters.AddWithValue("NUMERO_LOCAL", row("NUMERO_LOCAL").ToString)
                    da.SelectCommand.Parameters.AddWithValue("REGISTRO", row("REGISTRO").ToString)
                    da.Fill(dt2)

                    For i As Integer = 0 To dt2.Rows.Count - 1
                        ' The same probe on the principal list key keeps an item that appears in
                        ' several invoices from being loaded twice.
                        If dsArchivos_ventas_actualizacion_precios.TABLA_ITEMS_VENTA_PRECIOS.FindByCODIGOCODIGO_LISTA_PRECIOS(dt2.Rows(i)("CODIGO").ToString, CODIGO_LISTA_PRINCIPAL) Is Nothing Then
                            Dim SQL As String = SQL_PRECIOS() & " WHERE TABLA_ITEMS_VENTA.REGISTRO_CUIT = @REGISTRO_CUIT AND TABLA_ITEMS_VENTA.CODIGO = @CODIGO"

                            Using da2 As New SqlClient.SqlDataAdapter(SQL, CADENA_CONEXION_SQLSERVER)
                                da2.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                                da2.SelectCommand.Parameters.AddWithValue("@CODIGO", dt2.Rows(i)("CODIGO").ToString)
                                Dim dt3 As New DataTable
                                da2.Fill(dt3)
                                For Each row3 As DataRow In dt3.Rows
                                    dsArchivos_ventas_actualizacion_precios.TABLA_ITEMS_VENTA_PRECIOS.ImportRow(row3)
                                Next row3
                            End Using
                        End If
                    Next i


                End Using
            Next row
            ' Reformats and reshades once, after all imports.
            TOTALIZA()
        End If
    End Sub

    Private Sub VaciarToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VaciarToolStripButton1.Click
        ' Any answer other than No clears the table, including modified rows that were never
        ' saved, and gives no further warning.
        If oMessageBox.MostrarPregunta("Ha seleccionado vaciar el contenido en pantalla." & vbCrLf & vbCrLf & "Está seguro?", "ARCHIVOS > VENTAS > PRECIOS > Vaciar", MessageBoxDefaultButton.Button2) <> DialogResult.No Then
            dsArchivos_ventas_actualizacion_precios.TABLA_ITEMS_VENTA_PRECIOS.Clear()
            ' With an empty table the count label shows 0 and the shading is skipped.
            TOTALIZA()
        End If
    End Sub

    ''' <summary>
    ''' Opens the item search set to active items only, reads the matches joined to their price rows
    ''' for the principal list, and loads each matched item not yet present.
    ''' </summary>
    Private Sub BuscarParametrosDeItemToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BuscarParametrosDeItemToolStripMenuItem.Click
        With frmBuscar_items_venta_con_precio1
            .chkActivos.Checked = True
            .chkInactivos.Checked = False
            .ShowDialog()
            If Not .CANCELADO Then
                Me.Cursor = Cursors.WaitCursor
                Using cn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER())
                    cn.Open()
                    ' The search's WHERE fragment is appended after the REGISTRO_CUIT filter; the
                    ' join takes the list code through the @CODIGO_LISTA_PRECIOS parameter.
                    Dim SQL As String = oTABLA_ITEMS_VENTA.SQL & " LEFT JOIN TABLA_ITEMS_VENTA_PRECIOS ON TABLA_ITEMS_VENTA_PRECIOS.REGISTRO_CUIT = TABLA_ITEMS_VENTA.REGISTRO_CUIT AND TABLA_ITEMS_VENTA_PRECIOS.CODIGO = TABLA_ITEMS_VENTA.CODIGO AND TABLA_ITEMS_VENTA_PRECIOS.CODIGO_LISTA_PRECIOS = @CODIGO_LISTA_PRECIOS WHERE TABLA_ITEMS_VENTA.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND " & .SQL_WHERE
                    Using da As New SqlClient.SqlDataAdapter(SQL, cn)
                        da.SelectCommand.Parameters.AddWithValue("@CODIGO_LISTA_PRECIOS", CODIGO_LISTA_PRINCIPAL)
                        Dim dt As New DataTable
                        da.Fill(dt)
                        ToolStripProgressBar1.Visible = True
                        ToolStripProgressBar1.Maximum = Math.Max(0, dt.Rows.Count - 1)
                        Dim IND As Integer = 0
                        For Each row As DataRow In dt.Rows
                            ' Each search result that is not loaded brings in its full block of
                            ' list rows through SQL_PRECIOS.
                            If dsArchivos_ventas_actualizacion_precios.TABLA_ITEMS_VENTA_PRECIOS.FindByCODIGOCODIGO_LISTA_PRECIOS(row("CODIGO").ToString, CODIGO_LISTA_PRINCIPAL) Is Nothing Then
                                SQL = SQL_PRECIOS() & " WHERE TABLA_ITEMS_VENTA.REGISTRO_CUIT = @REGISTRO_CUIT AND TABLA_ITEMS_VENTA.CODIGO = @CODIGO"
                                Using da2 As New SqlClient.SqlDataAdapter(SQL, CADENA_CONEXION_SQLSERVER)
                                    da2.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                                    da2.SelectCommand.Parameters.AddWithValue("@CODIGO", row("CODIGO").ToString)
                                    Dim dt2 As New DataTable
                                    da2.Fill(dt2)
                                    For Each row2 As DataRow In dt2.Rows
                                        Me.dsArchivos_ventas_actualizacion_precios.TABLA_ITEMS_VENTA_PRECIOS.ImportRow(row2)
                                    Next row2
                                End Using
                            End If

                            ToolStripProgressBar1.Value = IND
                            IND += 1
                        Next row

                        ToolStripProgressBar1.Visible = False
                        Me.Cursor = Cursors.Default

                        ' Reformats and reshades once, after all results are imported.
                        TOTALIZA()
                    End Using
                End Using
            End If
            .Dispose()
        End With

    End Sub

    ''' <summary>
    ''' On Enter, looks the barcode up among the items of the current REGISTRO_CUIT and loads the
    ''' first match unless it is already present.
    ''' </summary>
    Private Sub txtCodigo_barras_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCodigo_barras.KeyDown
        If e.KeyCode = Keys.Enter Then
            Using CN As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER())
                Dim SQL As String = Fenix_Datos_GT.oTABLA_ITEMS_VENTA.SQL & " WHERE TABLA_ITEMS_VENTA.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & _
                    " AND CODIGO_BARRAS = @CODIGO_BARRAS"
                Using DA As New SqlClient.SqlDataAdapter(SQL, CN)
                    DA.SelectCommand.Parameters.AddWithValue("@CODIGO_BARRAS", txtCodigo_barras.Text)
                    Dim DT As New DataTable
                    DA.Fill(DT)
                    ' An unknown barcode shows an error and keeps the text in the box so it can be
                    ' corrected.
                    If DT.Rows.Count = 0 Then
                        oMessageBox.MostrarError("Inexistente.", "ARCHIVOS > VENTAS > ACTUALIZACION DE PRECIOS")
                        Exit Sub
                    Else
                        ' When several items share the barcode, only the first row returned is
                        ' used.
                        Dim ROW As DataRow = DT.Rows(0)
                        If dsArchivos_ventas_actualizacion_precios.TABLA_ITEMS_VENTA_PRECIOS.FindByCODIGOCODIGO_LISTA_PRECIOS(ROW("CODIGO").ToString, CODIGO_LISTA_PRINCIPAL) Is Nothing Then
                            SQL = SQL_PRECIOS() & " WHERE TABLA_ITEMS_VENTA.REGISTRO_CUIT = @REGISTRO_CUIT AND TABLA_ITEMS_VENTA.CODIGO = @CODIGO"
                            Using da2 As New SqlClient.SqlDataAdapter(SQL, CADENA_CONEXION_SQLSERVER)
                                da2.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                                da2.SelectCommand.Parameters.AddWithValue("@CODIGO", ROW("CODIGO").ToString)
                                Dim dt2 As New DataTable
                                da2.Fill(dt2)
                                For Each row2 As DataRow In dt2.Rows
                                    Me.dsArchivos_ventas_actualizacion_precios.TABLA_ITEMS_VENTA_PRECIOS.ImportRow(row2)
                                Next row2
                            End Using
                        End If


                        ' The box is cleared only after a successful lookup, ready for the next
                        ' scan.
                        Me.txtCodigo_barras.Text = ""
                        TOTALIZA()
                    End If
                End Using
            End Using
        End If
    End Sub

    ''' <summary>
    ''' For the selected rows, or the current one, recomputes net, final price and margin from the
    ''' stored cost, profit and differential. The taxes are read from the item record. Only the grid
    ''' changes; Grabar must still run to store the results.
    ''' </summary>
    Private Sub AplicarPorcentajeDeUtilidadToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RecalculoAplicaPorcentajeUtilidadToolStripMenuItem.Click
        If dg.SelectedRows.Count = 0 Then
            If dg.CurrentRow Is Nothing Then
                oMessageBox.MostrarError("Seleccione uno o más registros.", "ARCHIVOS > VENTAS > ACTUALIZACION DE PRECIOS > Aplicar utilidad.")
                Exit Sub
            Else
                dg.CurrentRow.Selected = True
            End If
        End If

        oMessageBox.MostrarInformacion("Se van a intentar actualizar " & dg.SelectedRows.Count.ToString & " registros seleccionados." & _
                                       vbCrLf & "Los registros cuyos costos o porcentaje de utiliad y porcentaje diferencia resultaren cero serán ignorados.", _
                                       "ARCHIVOS > VENTAS > Actualización de precios")

        Me.Cursor = Cursors.WaitCursor

        Dim CT_MODIFICADO As Integer = 0
        Dim CT_IGNORADO As Integer = 0

        Dim CT_PROGRESO As Integer = 0
        ToolStripProgressBar1.Minimum = 0
        ToolStripProgressBar1.Maximum = dg.SelectedRows.Count - 1
        Using cn As New SqlConnection(CADENA_CONEXION_SQLSERVER())
            cn.Open()

            For Each rowDg As DataGridViewRow In dg.SelectedRows
                Dim CODIGO As String = rowDg.Cells(dgcCodigo.Name).Value.ToString
                Dim PRECIO_COSTO As Decimal = CDec(rowDg.Cells(dgcPrecio_costo.Name).Value)
                Dim PORCENTAJE_UTILIDADES As Decimal = CDec(rowDg.Cells(dgcPorcentaje_utilidad.Name).Value)
                Dim PORCENTAJE_DIFERNCIAL As Decimal = CDec(rowDg.Cells(dgcPorcentaje_diferencial.Name).Value)
                ' Rows are skipped when cost is zero or when profit plus differential is zero, so
                ' profit 10 with differential -10 is skipped as well.
                If PRECIO_COSTO <> 0 And (PORCENTAJE_UTILIDADES + PORCENTAJE_DIFERNCIAL) <> 0 Then
                    Using cm As New SqlClient.SqlCommand("SELECT * FROM TABLA_ITEMS_VENTA WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CODIGO", cn)
                        cm.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                        cm.Parameters.AddWithValue("@CODIGO", CODIGO)
                        Dim dr As SqlDataReader = cm.ExecuteReader
                        ' The reader is positioned on the item's record so its tax columns can be
                        ' read below.
                        dr.Read()


                        ' Net is kept unrounded for the final price and margin: cost 100, profit
                        ' 20 and differential 10 give a net of 132 and a margin of 32. Rounding
                        ' happens only when the value is written to the cell.
                        Dim PRECIO_NETO As Decimal = (PRECIO_COSTO * (1 + (PORCENTAJE_UTILIDADES / 100))) * (1 + (PORCENTAJE_DIFERNCIAL / 100))
                        Dim TPIVA As Decimal = oTIPOS_PORCENTAJE_IVA.SELECT_PORCENTAJE(dr("TIPO_PORCENTAJE_IVA"))
                        Dim PI As Decimal = dr("PORCENTAJE_IMPUESTO_INTERNO")
                        Dim IIF As Decimal = dr("IMPUESTO_INTERNO_FIJO")
                        Dim ICLYGN As Decimal = dr("IMPUESTO_ICLYGN")
                        Dim TH As Decimal = dr("IMPUESTO_TH")
                        Dim PRECIO_FINAL As Decimal = Redondeo(mDB.CALCULA_PRECIO_FINAL(PRECIO_NETO, TPIVA, PI, IIF, ICLYGN, TH), mVariablesGlobales.DECIMALES_PRECIO)
                        Dim PORCENTAJE_MARGEN As Decimal
                        If PRECIO_COSTO <> 0 Then
                            PORCENTAJE_MARGEN = Redondeo((((PRECIO_NETO - PRECIO_COSTO) / PRECIO_COSTO) * 100), 2)
                        Else
                            PORCENTAJE_MARGEN = -1
                        End If
                        rowDg.Cells(dgcPrecio_final.Name).Value = DBNull.Value
                        rowDg.Cells(dgcPrecio_neto.Name).Value = Format(Redondeo(PRECIO_NETO, mVariablesGlobales.DECIMALES_PRECIO), mVariablesGlobales.FORMATO_PRECIO)
                        rowDg.Cells(dgcPrecio_final.Name).Value = Format(Redondeo(PRECIO_FINAL, mVariablesGlobales.DECIMALES_PRECIO), mVariablesGlobales.FORMATO_PRECIO)
                        If PORCENTAJE_MARGEN <> -1 Then
                            rowDg.Cells(dgcPorcentaje_margen.Name).Value = Format(PORCENTAJE_MARGEN, "###,###,##0.00")
                        Else
                            rowDg.Cells(dgcPorcentaje_margen.Name).Value = "ERR!"
                        End If
                        rowDg.Cells(dgcFecha_precio.Name).Value = Date.Today
                        rowDg.Cells(dgcPrecio_neto.Name).Style.BackColor = System.Drawing.Color.GreenYellow
                        rowDg.Cells(dgcPrecio_final.Name).Style.BackColor = System.Drawing.Color.GreenYellow
                        'PARA ENSOMBRAR TODO EL GRUPO
                        If CInt(Fix(rowDg.Index / N_LISTAS_PRECIOS) + 1) Mod 2 <> 0 Then
                            rowDg.Cells(dgcFecha_costo.Name).Style.BackColor = System.Drawing.Color.LightGray
                        Else
                            rowDg.Cells(dgcFecha_costo.Name).Style.BackColor = System.Drawing.Color.White
                        End If

                        dr.Close()
                    End Using
                    CT_MODIFICADO += 1
                Else
                    CT_IGNORADO += 1

                End If
                ToolStripProgressBar1.Value = CT_PROGRESO
                CT_PROGRESO += 1
            Next

        End Using

        ToolStripProgressBar1.Visible = False
        Me.Cursor = Cursors.Default
        ' Clears the current cell so no row stays highlighted by selection over the new colors.
        dg.CurrentCell = Nothing
        MessageBox.Show(CT_MODIFICADO & " registros han sido modificados." & vbCrLf & _
                        CT_IGNORADO & " registros han sido ignorados porque falta el costo o es cero." & vbCrLf & _
                        "Recuerde grabar para actualizar los registros.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    ''' <summary>
    ''' Asks for a percentage and raises the final price of each selected row that has one, then
    ''' derives the net back from the row's own tax columns and recomputes the margin.
    ''' </summary>
    Private Sub RecalculoIncrementoPorcentualToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RecalculoIncrementoPorcentualToolStripMenuItem.Click
        If dg.SelectedRows.Count = 0 Then
            If dg.CurrentRow Is Nothing Then
                oMessageBox.MostrarError("Seleccione uno o más registros.", "ARCHIVOS > VENTAS > ACTUALIZACION DE PRECIOS > Aplicar utilidad.")
                Exit Sub
            Else
                dg.CurrentRow.Selected = True
            End If
        End If

        Dim PORCENTAJE As Decimal
        With frmArchivos_ventas_actualizacion_precios_recalculo_general
            .ShowDialog()
            ' A cancelled dialog leaves PORCENTAJE at 0, and the whole update is then skipped.
            If Not .CANCELADO Then
                PORCENTAJE = Decimal.Parse(.txtPorcentaje.Text)
            End If

            .Dispose()
        End With

        Dim CT As Integer
        Dim FORMATO_PRECIO As String
        If PORCENTAJE <> 0 Then
            CT = 0
            FORMATO_PRECIO = mVariablesGlobales.FORMATO_PRECIO
            For Each rowDg As DataGridViewRow In dg.SelectedRows
                If rowDg.Cells(dgcPrecio_final.Name).Value IsNot DBNull.Value Then
                    CT += 1
                    ' The final price is scaled from the formatted cell text, read with the
                    ' current culture: 121 with 10 percent gives 133.1.
                    Dim PRECIO_NUEVO_FINAL As Decimal = Decimal.Parse(rowDg.Cells(dgcPrecio_final.Name).Value.ToString) * (1 + (PORCENTAJE / 100))
                    Dim precio_nuevo_neto As Decimal = Redondeo(mDB.CALCULA_PRECIO_NETO(PRECIO_NUEVO_FINAL, _
                                                                                        Decimal.Parse(rowDg.Cells(dgcPorcentaje_iva.Name).Value.ToString), _
                                                                                        Decimal.Parse(rowDg.Cells(dgcPorcentaje_impuesto_interno.Name).Value.ToString), _
                                                                                        Decimal.Parse(rowDg.Cells(dgcImpuesto_interno_fijo.Name).Value.ToString), _
                                                                                        Decimal.Parse(rowDg.Cells(dgcImpuesto_iclygn.Name).Value.ToString), _
                                                                                        Decimal.Parse(rowDg.Cells(dgcImpuesto_th.Name).Value.ToString)), mVariablesGlobales.DECIMALES_PRECIO)
                    Dim PRECIO_COSTO As Decimal = Decimal.Parse(rowDg.Cells(dgcPrecio_costo.Name).Value.ToString)
                    Dim PORCENTAJE_UTILIDADES As Decimal
                    If PRECIO_COSTO <> 0 Then
                        ' Uses (net - cost) / cost * 100 with no differential, and the result goes
                        ' to the margin column; a zero cost shows "ERR!".
                        PORCENTAJE_UTILIDADES = Redondeo(((precio_nuevo_neto - PRECIO_COSTO) / PRECIO_COSTO) * 100, 2)
                    Else
                        PORCENTAJE_UTILIDADES = Decimal.MinValue
                    End If
                    rowDg.Cells(dgcFecha_precio.Name).Value = Date.Today
                    rowDg.Cells(dgcPrecio_neto.Name).Value = Format(precio_nuevo_neto, FORMATO_PRECIO)
                    rowDg.Cells(dgcPrecio_final.Name).Value = Format(PRECIO_NUEVO_FINAL, FORMATO_PRECIO)
                    If PORCENTAJE_UTILIDADES <> Decimal.MinValue Then
                        rowDg.Cells(dgcPorcentaje_margen.Name).Value = Format(PORCENTAJE_UTILIDADES, "###,###,##0.00")
                    Else
                        rowDg.Cells(dgcPorcentaje_margen.Name).Value = "ERR!"
                    End If
                    rowDg.Cells(dgcPrecio_final.Name).Style.BackColor = System.Drawing.Color.GreenYellow
                End If
            Next

            Me.dg.CurrentCell = Nothing

            ' CT counts only rows that had a final price; rows without one are passed over.
            If CT > 0 Then
                oMessageBox.MostrarInformacion(CT.ToString & " registros han sido grabados.", "ARCHIVOS > VENTAS > ACTUALIZACION DE PRECIOS > Incremento procentual.")
            Else
                oMessageBox.MostrarInformacion("No se encontraron registros para actualizar.", "ARCHIVOS > VENTAS > ACTUALIZACION DE PRECIOS > Incremento procentual.")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Prints labels for rows flagged by Grabar whose list matches the combo's list, in the format
    ''' chosen in the format combo.
    ''' </summary>
    Private Sub ImprimirToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImprimirToolStripButton3.Click
        ' The code is the text before " - ": for "12 - X", IndexOf("-") is 3, so Substring(0, 2)
        ' gives "12".
        Dim CODIGO_LISTA_PRECIOS As Short = Short.Parse(Me.txtCodigo_lista_precios.Text.Substring(0, Me.txtCodigo_lista_precios.Text.IndexOf("-") - 1).Trim)
        ' The report table is emptied first, so each print holds only the rows gathered now.
        oListados_archivos_items_venta_etiquetas_producto.ds.TABLA_ITEMS_VENTA.Clear()

        Dim SQL As String = oTABLA_ITEMS_VENTA_PRECIOS.SQL() _
            & " WHERE TABLA_ITEMS_VENTA.REGISTRO_CUIT = @REGISTRO_CUIT AND TABLA_ITEMS_VENTA.ITEM_VENTA = 1" _
            & " AND TABLA_ITEMS_VENTA_PRECIOS.CODIGO_LISTA_PRECIOS = @CODIGO_LISTA_PRECIOS" _
            & " AND TABLA_ITEMS_VENTA_PRECIOS.CODIGO = @CODIGO"

        For Each row As DataSetArchivos_ventas_actualizacion_precios.TABLA_ITEMS_VENTA_PRECIOSRow In dsArchivos_ventas_actualizacion_precios.TABLA_ITEMS_VENTA_PRECIOS
            ' IMPRIMIR_ETIQUETA is set only by Grabar, so only prices saved while this form is
            ' open get labels.
            If row.IMPRIMIR_ETIQUETA And row.CODIGO_LISTA_PRECIOS = CODIGO_LISTA_PRECIOS Then
                Using da As New SqlClient.SqlDataAdapter(SQL, mDB.CADENA_CONEXION_SQLSERVER())
                    da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                    da.SelectCommand.Parameters.AddWithValue("@CODIGO_LISTA_PRECIOS", row.CODIGO_LISTA_PRECIOS)
                    da.SelectCommand.Parameters.AddWithValue("@CODIGO", row.CODIGO)

                    ' Each fill appends one item's rows to the report table.
                    da.Fill(oListados_archivos_items_venta_etiquetas_producto.ds.TABLA_ITEMS_VENTA)
                End Using
            End If
        Next

        oListados_archivos_items_venta_etiquetas_producto.Imprimir(mTiposGeneral.TiposFormatoImpresionEtiquetasENUM.Columnas4 + Me.txtFormato_etiqueta.SelectedIndex)
    End Sub

    ''' <summary>
    ''' Edits the cost of the current row's item. It reads the item's purchase price, cost
    ''' percentage, cost, cost date and VAT type, lets the user change them in a dialog, stores them
    ''' with UPDATE_PRECIO_COSTO, then updates every loaded row of that item.
    ''' </summary>
    Private Sub PrecioCompraToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrecioCompraToolStripButton1.Click
        If dg.CurrentRow Is Nothing Then
            oMessageBox.MostrarError("Seleccione un Item de venta y luego reintente.", "ARCHIVOS > VENTAS > ACTUALIZACION DE PRECIOS > Establecer precio de costo")
            Exit Sub
        End If

        Dim CODIGO As String = dg.CurrentRow.Cells(dgcCodigo.Name).Value.ToString
        Using cn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER())
            cn.Open()
            Dim PRECIO_COMPRA As Decimal
            Dim PORCENTAJE_COSTO As Decimal
            Dim PRECIO_COSTO As Decimal
            Dim FECHA_COSTO As Date
            Dim P_TIPO_PORCENTAJE_IVA As TiposPorcentajeIvaENUM
            Using cm As New SqlClient.SqlCommand("SELECT * FROM TABLA_ITEMS_VENTA WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CODIGO", cn)
                cm.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                cm.Parameters.AddWithValue("@CODIGO", CODIGO)
                Dim dr As SqlDataReader = cm.ExecuteReader()
                ' When no item record is found the values keep their defaults, the VAT type stays
                ' 0 and the check below stops the process.
                If dr.Read Then
                    If dr("PRECIO_COMPRA") IsNot DBNull.Value Then
                        PRECIO_COMPRA = dr("PRECIO_COMPRA")
                    End If
                    If dr("PORCENTAJE_COSTO") IsNot DBNull.Value Then
                        PORCENTAJE_COSTO = dr("PORCENTAJE_COSTO")
                    Else
                        PORCENTAJE_COSTO = 0
                    End If
                    If dr("PRECIO_COSTO") IsNot DBNull.Value Then
                        PRECIO_COSTO = dr("PRECIO_COSTO")
                    Else
                        PRECIO_COSTO = 0
                    End If
                    If dr("FECHA_COSTO") IsNot DBNull.Value Then
                        FECHA_COSTO = dr("FECHA_COSTO")
                    Else
                        ' Nothing for a Date is its default value, used here to mean no date and
                        ' checked later with <> Nothing.
                        FECHA_COSTO = Nothing
                    End If
                    If dr("TIPO_PORCENTAJE_IVA") IsNot DBNull.Value Then
                        P_TIPO_PORCENTAJE_IVA = dr("TIPO_PORCENTAJE_IVA")
                    Else
                        P_TIPO_PORCENTAJE_IVA = 0
                    End If
                End If
                dr.Close()
            End Using

            If P_TIPO_PORCENTAJE_IVA = 0 Then
                oMessageBox.MostrarError("Tipo de porcentaje de IVA no establecido en Item de venta.", _
                                         "ARCHIVOS > VENTAS > ACTUALIZACION DE PRECIOS > Establecer precio de costo")
                Exit Sub
            End If


            With frmArchivos_items_venta_grabar_precio_costo
                .txtPrecio_compra.Text = Format(PRECIO_COMPRA, "#,###,###,##0.00####")
                .txtPorcentaje_costo.Text = Format(PORCENTAJE_COSTO, "###,###,##0.00")
                .txtPrecio_costo.Text = Format(PRECIO_COSTO, "###,###,##0.00##")
                If FECHA_COSTO <> Nothing Then
                    .txtFecha_costo.Text = Format(FECHA_COSTO, "dd/MM/yyyy")
                Else
                    ' The literal "  /  /" stands for no date, both when filling the dialog and
                    ' when reading it back.
                    .txtFecha_costo.Text = "  /  /"
                End If

                .ShowDialog()

                If Not .CANCELADO Then
                    PRECIO_COMPRA = Decimal.Parse(.txtPrecio_compra.Text)
                    PORCENTAJE_COSTO = Decimal.Parse(.txtPorcentaje_costo.Text)
                    PRECIO_COSTO = Decimal.Parse(.txtPrecio_costo.Text)
                    If .txtFecha_costo.Text <> "  /  /" Then
                        FECHA_COSTO = Date.Parse(.txtFecha_costo.Text)
                    Else
                        FECHA_COSTO = Nothing
                    End If
                End If

                .Dispose()
                .Close()

                ' A cancel exits after the dialog is closed, without touching the database.
                If .CANCELADO Then Exit Sub

                ' The update runs in its own transaction on the open connection and is committed
                ' at once, separate from Grabar.
                Dim TR As SqlTransaction = cn.BeginTransaction

                Fenix_Datos_GT.oTABLA_ITEMS_VENTA.UPDATE_PRECIO_COSTO(TR, _
                                                              CODIGO, _
                                                              PRECIO_COMPRA, _
                                                              PORCENTAJE_COSTO, _
                                                              FECHA_COSTO)

                TR.Commit()

                ' Selects every loaded row of the item, one per price list, so all of them show
                ' the new cost.
                Dim ROWS() As DataSetArchivos_ventas_actualizacion_precios.TABLA_ITEMS_VENTA_PRECIOSRow = Me.dsArchivos_ventas_actualizacion_precios.TABLA_ITEMS_VENTA_PRECIOS.Select("CODIGO = '" & CODIGO & "'", "")

                For i As Integer = 0 To ROWS.Count - 1
                    ROWS(i).PRECIO_COMPRA = PRECIO_COMPRA
                    ROWS(i).PORCENTAJE_COSTO = PORCENTAJE_COSTO
                    ' Cost = purchase price * (1 + cost % / 100), so 50 with 20 gives 60; it is
                    ' computed here, not taken from the dialog's cost field.
                    ROWS(i).PRECIO_COSTO = PRECIO_COMPRA * (1 + (PORCENTAJE_COSTO / 100))
                    ' These assignments mark the rows Modified, so a later Grabar also writes
                    ' their price rows and closing the form asks about them.
                    If FECHA_COSTO <> Nothing Then
                        ROWS(i).FECHA_COSTO = FECHA_COSTO
                    Else
                        ROWS(i).SetFECHA_COSTONull()
                    End If
                Next

                oMessageBox.MostrarInformacion("El costo ha sido establecido en el Item de venta, ahora puede establecer el precio de venta indicando el % margen, precio neto o final.", "ARCHIVOS > VENTAS > ACTUALIZACION DE PRECIOS > Establecer precio de costo")
            End With

        End Using
    End Sub
End Class
