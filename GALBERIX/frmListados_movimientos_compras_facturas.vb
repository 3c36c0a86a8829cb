' A setup form for purchase invoice listings between two accounting dates, offered by grouping on
' one tab each: none, supplier, VAT condition, sale condition, month or warehouse. The constructor
' fills dtEncabezadoXLSX with one row per listing column. The screen button checks both date boxes
' and turns the checked items of the active tab into a typed DataTable. It passes that table,
' CONSULTA_SQL() and the dates to that grouping's dialog, shows it modally and disposes it. The
' printer button runs the same date checks, then requires VerificarConexionHARDKey() and calls the
' matching Imprimir_ method.
#Region "Imports"

Imports Fenix_Datos_GT
Imports ZenlaNix
Imports ValleVo.mTiposGeneralImpresiones
Imports Fenix_Seriales_GT.mSeriales
Imports Fenix_Driver_HARDKey_GT.mHARDKeyGT
Imports Fenix_Encripta_Lib.mEncripta

#End Region

Partial Public Class frmListados_movimientos_compras_facturas
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Filter text kept by the form; it starts from CONST_FILTRO_NULO.
    ''' </summary>
    Private SQL_WHERE As String = CONST_FILTRO_NULO
    Private lvActualizados As Boolean = False

    ''' <summary>
    ''' InitializeComponent must run first so that every designer control exists before anything
    ''' else in the form touches it.
    ''' </summary>
    Public Sub New()

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Each row describes one listing column: source field, header caption, alignment word
        ' (IZQUIERDA or DERECHA), whether the column is totalled, and an optional number format.
        ' Rows are added in the order the columns are listed below.
        dtEncabezadoXLSX = New DataTable
        dtEncabezadoXLSX.Columns.Add("CAMPO", GetType(String))
        dtEncabezadoXLSX.Columns.Add("LEYENDA", GetType(String))
        dtEncabezadoXLSX.Columns.Add("ALINEADO", GetType(String))
        dtEncabezadoXLSX.Columns.Add("TOTALIZA", GetType(Boolean))
        dtEncabezadoXLSX.Columns.Add("FORMATO", GetType(String))

        Dim dRow As DataRow

        ' Columns are declared in upper case but written in lower case. DataTable column lookup
        ' falls back to a case-insensitive match, so "campo" finds CAMPO.
        dRow = dtEncabezadoXLSX.NewRow()
        dRow("campo") = "FECHA_CONTABLE"
        dRow("leyenda") = "FECHA CONTABLE"
        dRow("alineado") = "IZQUIERDA"
        dRow("totaliza") = False
        ' No FORMATO is assigned, so that cell stays DBNull for this and every other text or date
        ' column.
        dtEncabezadoXLSX.Rows.Add(dRow)

        dRow = dtEncabezadoXLSX.NewRow()
        dRow("campo") = "DESCRIPCION_TIPO_COMPROBANTE"
        dRow("leyenda") = "TIPO DE COMPROBANTE"
        dRow("alineado") = "IZQUIERDA"
        dRow("totaliza") = False
        dtEncabezadoXLSX.Rows.Add(dRow)

        dRow = dtEncabezadoXLSX.NewRow()
        dRow("campo") = "FECHA"
        dRow("leyenda") = "FECHA"
        dRow("alineado") = "IZQUIERDA"
        dRow("totaliza") = False
        dtEncabezadoXLSX.Rows.Add(dRow)

        dRow = dtEncabezadoXLSX.NewRow()
        dRow("campo") = "NUMERO1"
        dRow("leyenda") = "PUNTO DE VENTA"
        dRow("alineado") = "IZQUIERDA"
        dRow("totaliza") = False
        ' As a .NET custom numeric format, "00000" pads to five digits, so point of sale 3 shows
        ' as 00003.
        dRow("formato") = "00000"
        dtEncabezadoXLSX.Rows.Add(dRow)

        dRow = dtEncabezadoXLSX.NewRow()
        dRow("campo") = "NUMERO2"
        dRow("leyenda") = "NUMERO DE COMPROBANTE"
        dRow("alineado") = "IZQUIERDA"
        dRow("totaliza") = False
        ' Eight zero placeholders pad the number, so 125 shows as 00000125.
        dRow("formato") = "00000000"
        dtEncabezadoXLSX.Rows.Add(dRow)

        dRow = dtEncabezadoXLSX.NewRow()
        dRow("campo") = "NOMBRE"
        dRow("leyenda") = "NOMBRE"
        dRow("alineado") = "IZQUIERDA"
        dRow("totaliza") = False
        dtEncabezadoXLSX.Rows.Add(dRow)

        dRow = dtEncabezadoXLSX.NewRow()
        dRow("campo") = "NUMERO_PROVEEDOR"
        dRow("leyenda") = "NUMERO DE CLIENTE"
        dRow("alineado") = "IZQUIERDA"
        dRow("totaliza") = False
        dtEncabezadoXLSX.Rows.Add(dRow)

        dRow = dtEncabezadoXLSX.NewRow()
        dRow("campo") = "NUMERO_DOCUMENTO"
        dRow("leyenda") = "CUIT"
        dRow("alineado") = "IZQUIERDA"
        dRow("totaliza") = False
        dtEncabezadoXLSX.Rows.Add(dRow)

        dRow = dtEncabezadoXLSX.NewRow()
        dRow("campo") = "DESCRIPCION_CONDICION_IVA"
        dRow("leyenda") = "CONDICION IVA"
        dRow("alineado") = "IZQUIERDA"
        dRow("totaliza") = False
        dtEncabezadoXLSX.Rows.Add(dRow)

        dRow = dtEncabezadoXLSX.NewRow()
        dRow("campo") = "DESCRIPCION_CONDICION_VENTA"
        dRow("leyenda") = "CONDICION DE VENTA"
        dRow("alineado") = "IZQUIERDA"
        dRow("totaliza") = False
        dtEncabezadoXLSX.Rows.Add(dRow)

        dRow = dtEncabezadoXLSX.NewRow()
        dRow("campo") = "IMPORTE_GRAVADO"
        dRow("leyenda") = "GRAVADO"
        dRow("totaliza") = True
        dRow("alineado") = "DERECHA"
        dRow("totaliza") = True
        ' Group separators with two fixed decimals and at least one integer digit: 1234.5 gives
        ' 1,234.50 and 0 gives 0.00, using the current culture's separator characters.
        dRow("formato") = "###,###,##0.00"
        dtEncabezadoXLSX.Rows.Add(dRow)

        dRow = dtEncabezadoXLSX.NewRow()
        dRow("campo") = "IMPORTE_IVA"
        dRow("leyenda") = "IVA"
        dRow("alineado") = "DERECHA"
        dRow("totaliza") = True
        dRow("formato") = "###,###,##0.00"
        dtEncabezadoXLSX.Rows.Add(dRow)

        dRow = dtEncabezadoXLSX.NewRow()
        dRow("campo") = "IMPORTE_EXENTO"
        dRow("leyenda") = "EXENTO"
        dRow("alineado") = "DERECHA"
        dRow("totaliza") = True
        dRow("formato") = "###,###,##0.00"
        dtEncabezadoXLSX.Rows.Add(dRow)

        dRow = dtEncabezadoXLSX.NewRow()
        dRow("campo") = "IMPORTE_NO_GRAVADO"
        dRow("leyenda") = "NO GRAVADO"
        dRow("alineado") = "DERECHA"
        dRow("totaliza") = True
        dRow("formato") = "###,###,##0.00"
        dtEncabezadoXLSX.Rows.Add(dRow)

        dRow = dtEncabezadoXLSX.NewRow()
        dRow("campo") = "IMPORTE_PERCEPCION_IVA"
        dRow("leyenda") = "PERCEPCION IVA"
        dRow("alineado") = "DERECHA"
        dRow("totaliza") = True
        dRow("formato") = "###,###,##0.00"
        dtEncabezadoXLSX.Rows.Add(dRow)

        dRow = dtEncabezadoXLSX.NewRow()
        dRow("campo") = "IMPORTE_PERCEPCION_IIBB"
        dRow("leyenda") = "PERCEPCION IIBB"
        dRow("alineado") = "DERECHA"
        dRow("totaliza") = True
        dRow("formato") = "###,###,##0.00"
        dtEncabezadoXLSX.Rows.Add(dRow)

        dRow = dtEncabezadoXLSX.NewRow()
        dRow("campo") = "IMPORTE_PERCEPCION_MUNICIPAL"
        dRow("leyenda") = "PERCEPCION MNPAL"
        dRow("alineado") = "DERECHA"
        dRow("totaliza") = True
        dRow("formato") = "###,###,##0.00"
        dtEncabezadoXLSX.Rows.Add(dRow)

        dRow = dtEncabezadoXLSX.NewRow()
        dRow("campo") = "IMPORTE_PERCEPCION_NACIONAL"
        dRow("leyenda") = "PERCEPCION NACIONAL"
        dRow("alineado") = "DERECHA"
        dRow("totaliza") = True
        dRow("formato") = "###,###,##0.00"
        dtEncabezadoXLSX.Rows.Add(dRow)

        dRow = dtEncabezadoXLSX.NewRow()
        dRow("campo") = "IMPORTE_IMPUESTOS_INTERNOS"
        dRow("leyenda") = "IMPUESTOS INTERNOS"
        dRow("alineado") = "DERECHA"
        dRow("totaliza") = True
        dRow("formato") = "###,###,##0.00"
        dtEncabezadoXLSX.Rows.Add(dRow)

        dRow = dtEncabezadoXLSX.NewRow()
        dRow("campo") = "IMPORTE_TOTAL"
        dRow("leyenda") = "TOTAL"
        dRow("alineado") = "DERECHA"
        dRow("totaliza") = True
        dRow("formato") = "###,###,##0.00"
        dtEncabezadoXLSX.Rows.Add(dRow)

        dRow = dtEncabezadoXLSX.NewRow()
        dRow("campo") = "DESCRIPCION"
        dRow("leyenda") = "DESCRIPCION"
        dRow("alineado") = "IZQUIERDA"
        dRow("totaliza") = False
        dtEncabezadoXLSX.Rows.Add(dRow)

    End Sub

#Region "Form"

    ''' <summary>
    ''' Window placement depends on local configuration. In MDI mode the form sits at the origin and
    ''' may be maximized. Otherwise it gets the fixed _HEIGHT_VENTANA by _WIDTH_VENTANA size and
    ''' sits 110 pixels below frmMenu's top edge, aligned with its left edge.
    ''' </summary>
    Private Sub frmListados_movimientos_compras_facturas_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        With Me
            If oConfiguracionLocal.INTERFAZ_MDI Then
                .Top = 0
                .Left = 0
                If oConfiguracionLocal.FORMS_MAXIMIZED Then
                    .WindowState = FormWindowState.Maximized
                End If
            Else
                .Height = _HEIGHT_VENTANA
                .Width = _WIDTH_VENTANA
                .Top = frmMenu.Top + 110
                .Left = frmMenu.Left
            End If
        End With

    End Sub

    ''' <summary>
    ''' Both accounting date boxes share one key filter in FECHA mode, despite the handler names.
    ''' </summary>
    Private Sub txtFecha_desde_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtFecha_contable_desde.KeyPress
        KeyPressed(e, KeyPressedENUM.FECHA)
    End Sub

    Private Sub txtFecha_hasta_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtFecha_contable_hasta.KeyPress
        KeyPressed(e, KeyPressedENUM.FECHA)
    End Sub

#End Region

#Region "Refresh"

    ''' <summary>
    ''' Shows the listing on screen for the active tab, after both date boxes parse.
    ''' </summary>
    Private Sub PantallaToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PantallaToolStripButton.Click

        Dim FechaDesde As Date, FechaHasta As Date

        ' TryParse reads the text with the current culture. On failure the user is told, focus
        ' returns to the bad box and nothing opens. The parsed values are not reused: later
        ' Date.Parse calls read the same text again, which cannot fail once this check has passed.
        If Not Date.TryParse(txtFecha_contable_desde.Text, FechaDesde) Then
            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtFecha_contable_desde.Focus()
            Exit Sub
        End If

        If Not Date.TryParse(txtFecha_contable_hasta.Text, FechaHasta) Then
            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtFecha_contable_hasta.Focus()
            Exit Sub
        End If

        ' Tab index picks the grouping. Indexes 0 to 5 are handled, and any other index does
        ' nothing.
        Select Case tc.SelectedIndex

            Case 0 ' No agrupado

                ' The default form instance is used and disposed after ShowDialog, so the next
                ' access yields a fresh instance. Because of that, the title suffix appended below
                ' does not pile up across runs.
                With frmListados_movimientos_compras_facturas_no_agrupado
                    ' The non-grouped listing receives the full query from CONSULTA_SQL(). The
                    ' grouped listings below receive it as a subquery parameter instead.
                    .PARAMETRO_CONSULTASQL = CONSULTA_SQL()
                    .PARAMETRO_FECHA_CONTABLE_DESDE = Date.Parse(txtFecha_contable_desde.Text)
                    .PARAMETRO_FECHA_CONTABLE_HASTA = Date.Parse(txtFecha_contable_hasta.Text)
                    If TituloToolStripStatusLabel.Text <> "" Then
                        .Text = .Text & " - " & TituloToolStripStatusLabel.Text
                    End If
                    .ShowDialog()
                    .Dispose()
                End With

            Case 1 ' Por proveedor

                ' At least one supplier must be checked, or the user is told and nothing opens.
                If lvProveedores.CheckedItems.Count = 0 Then
                    MessageBox.Show("Marque uno o más clientes.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If

                Dim dtProveedores As New DataSetListados_movimientos_compras_facturas_por_proveedor.PROVEEDORESDataTable
                Dim dRowPROVEEDOR As DataSetListados_movimientos_compras_facturas_por_proveedor.PROVEEDORESRow

                ' Subitem layout of each supplier row: 1 supplier number, 2 name, 3 document type,
                ' 4 document type description, 5 document number. Byte.Parse throws if subitem 3
                ' is not an integer from 0 to 255.
                For Each item As ListViewItem In lvProveedores.CheckedItems
                    dRowPROVEEDOR = dtProveedores.NewPROVEEDORESRow
                    dRowPROVEEDOR.NUMERO_PROVEEDOR = item.SubItems(1).Text
                    dRowPROVEEDOR.NOMBRE = item.SubItems(2).Text
                    dRowPROVEEDOR.TIPO_DOCUMENTO = Byte.Parse(item.SubItems(3).Text)
                    dRowPROVEEDOR.DESCRIPCION_TIPO_DOCUMENTO = item.SubItems(4).Text
                    dRowPROVEEDOR.NUMERO_DOCUMENTO = item.SubItems(5).Text
                    dtProveedores.Rows.Add(dRowPROVEEDOR)
                Next

                With frmListados_movimientos_compras_facturas_por_proveedor
                    ' PARAMETROS
                    .dtProveedores = dtProveedores
                    ' CONSULTA_SQL() is called afresh for each dialog, so it reflects the controls
                    ' at the moment of the click.
                    .PARAMETRO_SUBCONSULTASQL = CONSULTA_SQL()
                    .fecha_contable_desde = Date.Parse(txtFecha_contable_desde.Text)
                    .fecha_contable_hasta = Date.Parse(txtFecha_contable_hasta.Text)
                    ' END PARAMETROS
                    If TituloToolStripStatusLabel.Text <> "" Then
                        ' Here the title goes to the dialog's status label rather than being
                        ' appended to its caption as in the non-grouped case.
                        .TituloToolStripStatusLabel.Text = TituloToolStripStatusLabel.Text
                    End If
                    .ShowDialog()
                    .Dispose()
                End With

            Case 2 ' Por condicion IVA

                ' The table is built before the checked-count test, but it only reaches the dialog
                ' when at least one VAT condition is checked.
                Dim dtChecked As New DataSetListados_movimientos_compras_facturas_por_condicion_iva.TIPOS_CONDICION_IVA_EMPRESADataTable
                Dim dRowCondicionIva As DataSetListados_movimientos_compras_facturas_por_condicion_iva.TIPOS_CONDICION_IVA_EMPRESARow

                If lvCondicion_iva.CheckedItems.Count = 0 Then
                    MessageBox.Show("Marque uno o más condición en IVA.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                Else
                    For Each item As ListViewItem In lvCondicion_iva.CheckedItems
                        dRowCondicionIva = dtChecked.NewTIPOS_CONDICION_IVA_EMPRESARow
                        ' Subitem 1 holds the condition code. Convert.ToByte throws on text that
                        ' is not a number or falls outside 0 to 255.
                        dRowCondicionIva.TIPO = Convert.ToByte(item.SubItems(1).Text)
                        dRowCondicionIva.DESCRIPCION = item.SubItems(2).Text
                        dtChecked.Rows.Add(dRowCondicionIva)
                    Next

                    With frmListados_movimientos_compras_facturas_por_condicion_iva
                        ' PARAMETROS
                        .dtChecked = dtChecked
                        .PARAMETRO_SUBCONSULTASQL = CONSULTA_SQL()
                        .PARAMETRO_FECHA_CONTABLE_DESDE = Date.Parse(txtFecha_contable_desde.Text)
                        .PARAMETRO_FECHA_CONTABLE_HASTA = Date.Parse(txtFecha_contable_hasta.Text)
                        ' END PARAMETROS
                        If TituloToolStripStatusLabel.Text <> "" Then
                            .TituloToolStripStatusLabel.Text = TituloToolStripStatusLabel.Text
                        End If
                        .ShowDialog()
                        .Dispose()
                    End With

                End If

            Case 3 ' Por condicion de venta

                ' Same pattern as the VAT tab: the code comes from subitem 1 as a Byte and the
                ' description from subitem 2.
                Dim dtChecked As New DataSetListados_movimientos_compras_facturas_por_condicion_venta.TIPOS_CONDICION_VENTADataTable
                Dim dRowCondicionVenta As DataSetListados_movimientos_compras_facturas_por_condicion_venta.TIPOS_CONDICION_VENTARow

                If lvCondicion_venta.CheckedItems.Count = 0 Then
                    ' With nothing checked, the user is warned and the dialog is never created.
                    MessageBox.Show("Marque una o más condiciones de venta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                Else

                    For Each item As ListViewItem In lvCondicion_venta.CheckedItems
                        dRowCondicionVenta = dtChecked.NewTIPOS_CONDICION_VENTARow
                        dRowCondicionVenta.TIPO = Convert.ToByte(item.SubItems(1).Text)
                        dRowCondicionVenta.DESCRIPCION = item.SubItems(2).Text
                        dtChecked.Rows.Add(dRowCondicionVenta)
                    Next

                    With frmListados_movimientos_compras_facturas_por_condicion_venta
                        ' PARAMETROS
                        .dtChecked = dtChecked
                        .PARAMETRO_SUBCONSULTASQL = CONSULTA_SQL()
                        .PARAMETRO_FECHA_CONTABLE_DESDE = Date.Parse(txtFecha_contable_desde.Text)
                        .PARAMETRO_FECHA_CONTABLE_HASTA = Date.Parse(txtFecha_contable_hasta.Text)
                        ' END PARAMETROS
                        If TituloToolStripStatusLabel.Text <> "" Then
                            .TituloToolStripStatusLabel.Text = TituloToolStripStatusLabel.Text
                        End If
                        .ShowDialog()
                        .Dispose()
                    End With

                End If

            Case 4 ' Por mes

                Dim dtMeses As New DataSetListados_movimientos_compras_facturas_por_mes.MESDataTable
                Dim dRowMESES As DataSetListados_movimientos_compras_facturas_por_mes.MESRow

                ' At least one month must be checked.
                If lvPorMes.CheckedItems.Count = 0 Then
                    MessageBox.Show("Marque uno o más meses.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                Else

                    For Each item As ListViewItem In lvPorMes.CheckedItems
                        dRowMESES = dtMeses.NewMESRow
                        ' The month is copied as the raw text of subitem 1, without parsing.
                        dRowMESES.MES = item.SubItems(1).Text
                        dtMeses.Rows.Add(dRowMESES)
                    Next

                    With frmListados_movimientos_compras_facturas_por_mes
                        ' PARAMETROS
                        .dtMeses = dtMeses
                        .PARAMETRO_SUBCONSULTASQL = CONSULTA_SQL()
                        .PARAMETRO_FECHA_CONTABLE_DESDE = Date.Parse(txtFecha_contable_desde.Text)
                        .PARAMETRO_FECHA_CONTABLE_HASTA = Date.Parse(txtFecha_contable_hasta.Text)
                        ' END PARAMETROS
                        If TituloToolStripStatusLabel.Text <> "" Then
                            .TituloToolStripStatusLabel.Text = TituloToolStripStatusLabel.Text
                        End If
                        .ShowDialog()
                        .Dispose()
                    End With

                End If

            Case 5 ' Por almacen

                ' The warehouse dialog receives the ListView itself rather than a built table, and
                ' reads the checked state directly from it. It also receives no dates and no
                ' title, and no checked-count test runs first.
                With frmListados_movimientos_compras_facturas_por_almacen
                    ' PARAMETROS
                    .lv = lvPorAlmacen
                    .PARAMETRO_CONSULTA_SQL = CONSULTA_SQL()
                    ' END PARAMETROS
                    .ShowDialog()
                    .Dispose()
                End With

        End Select

    End Sub

    ''' <summary>
    ''' Writes the picked date as day/month/four-digit year (the 5th of March becomes 05/03 followed
    ''' by the year). It then runs the same LostFocus handler as leaving the box by keyboard, so
    ''' both entry paths end alike.
    ''' </summary>
    Private Sub dtpHasta_CloseUp(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpHasta.CloseUp
        ' The button handlers later read this text with Date.TryParse under the current culture.
        txtFecha_contable_hasta.Text = Format(dtpHasta.Value, "dd/MM/yyyy")
        txtFecha_hasta_LostFocus(sender, e)
    End Sub

    ''' <summary>
    ''' Mirror of the closing handler above, for the start date.
    ''' </summary>
    Private Sub dtpDesde_CloseUp(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpDesde.CloseUp
        txtFecha_contable_desde.Text = Format(dtpDesde.Value, "dd/MM/yyyy")
        txtFecha_desde_LostFocus(sender, e)
    End Sub

#End Region

#Region "Impresion"

    ''' <summary>
    ''' Prints for the active tab. It runs the same date checks as the screen path.
    ''' </summary>
    Private Sub ImpresoraToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImpresoraToolStripButton.Click

        Dim FechaDesde As Date, FechaHasta As Date

        If Not Date.TryParse(txtFecha_contable_desde.Text, FechaDesde) Then
            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtFecha_contable_desde.Focus()
            Exit Sub
        End If

        If Not Date.TryParse(txtFecha_contable_hasta.Text, FechaHasta) Then
            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtFecha_contable_hasta.Focus()
            Exit Sub
        End If

        ' Printing also requires VerificarConexionHARDKey() to return True; otherwise the handler
        ' stops with no further action here.
        If Not VerificarConexionHARDKey() Then Exit Sub

        ' Same tab-index mapping as the screen path. Each Imprimir_ method handles its own
        ' grouping, and an index outside 0 to 5 prints nothing.
        Select Case tc.SelectedIndex

            Case 0 ' No Agrupado
                Imprimir_no_agrupado()
            Case 1 ' Por proveedor
                Imprimir_por_proveedor()
            Case 2 ' Por condicion IVA
                Imprimir_por_condicion_iva()
            Case 3 ' Por condicion de venta
                Imprimir_por_condicion_venta()
            Case 4 ' Por mes
                Imprimir_por_mes()
            Case 5 ' Por almacen
                Imprimir_por_almacen()

        End Select

    End Sub

#End Region

End Class
