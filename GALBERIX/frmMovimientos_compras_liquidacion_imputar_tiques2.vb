' Lets the user pick one supplier's weighbridge tickets that are not voided, have a total amount
' and are not yet linked to another non-voided purchase invoice, optionally narrowed by material
' code and date range. The caller sets the PARAMETRO_ fields before the form loads, because Load
' runs the refresh that reads them. The refresh fills dtREGISTROS from SQL Server, drops the rows
' the caller listed in PARAMETRO_DTREMOVES and binds a sorted view to the grid. Aceptar refuses
' checked rows without a price, then sets CANCELADO to False and hides the form, so the public
' dtREGISTROS with its CHECKED flags can still be read.
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mTiposGeneral
Imports Fenix_Mensajes_Pantalla

Public Class frmMovimientos_compras_liquidacion_imputar_tiques2
    ''' <summary>
    ''' Starts True and only a successful Aceptar sets it to False, so any other way out reads as
    ''' cancelled.
    ''' </summary>
    Public CANCELADO As Boolean = True
    ''' <summary>
    ''' The purchase invoice being edited; links to this invoice do not count as "already linked",
    ''' so its own tickets stay listed.
    ''' </summary>
    Public PARAMETRO_REGISTRO_COMPRAS_FACTURAS As Integer
    Public PARAMETRO_NUMERO_PROVEEDOR As Integer
    ''' <summary>
    ''' Read on every refresh without a null check, so it must be set to a table with a REGISTRO
    ''' column before the form loads.
    ''' </summary>
    Public PARAMETRO_DTREMOVES As DataTable

    ''' <summary>
    ''' Rows.Find in the refresh needs this typed table to have a primary key, or it throws.
    ''' </summary>
    Public dtREGISTROS As New DataSetMovimientos_compras_liquidacion_compra.DATAGRID_TIQUES_BASCULADataTable
    Private bsRegistros As New BindingSource
    Private NOMBRE_MODULO As String = "MOVIMIENTOS > COMPROBANTES DE COMPRA > LIQUIDACION DE COMPRA"

    Private Sub frmMovimientos_compras_liquidacion_imputar_tiques2_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ActualizarToolStripButton1_Click(sender, e)
    End Sub

    Private Sub ActualizarToolStripButton1_Click(sender As Object, e As EventArgs) Handles ActualizarToolStripButton1.Click

        ' Checks the material code before any query, so a mistyped code stops the refresh instead
        ' of giving an empty list.
        If txtCodigo.Text <> "" Then
            If Not Fenix_Datos_GT.oTABLA_ITEMS_VENTA.EXISTE(txtCodigo.Text) Then
                oMessageBox.MostrarError("Código de materia prima inexistente.", NOMBRE_MODULO & " > Actualizar", "", Nothing)
                Exit Sub
            End If
        End If

        Dim FECHA_DESDE As DateTime
        ' The text "  /  /" counts as an empty field; anything else must parse in the current
        ' culture or the refresh stops and focus moves to the field.
        If txtFecha_desde.Text <> "  /  /" Then
            If Not DateTime.TryParse(txtFecha_desde.Text, FECHA_DESDE) Then
                oMessageBox.MostrarError("Fecha inválida.", NOMBRE_MODULO & " > Actualizar", "", Nothing)
                txtFecha_desde.Focus()
                Exit Sub
            End If
        Else
            ' #12:00:00 AM# is DateTime.MinValue and marks "no lower bound"; the filter step tests
            ' for this same value.
            FECHA_DESDE = #12:00:00 AM#
        End If

        Dim FECHA_HASTA As DateTime
        If txtFecha_hasta.Text <> "  /  /" Then
            If Not DateTime.TryParse(txtFecha_hasta.Text, FECHA_HASTA) Then
                oMessageBox.MostrarError("Fecha inválida.", NOMBRE_MODULO & " > Actualizar", "", Nothing)
                Me.txtFecha_hasta.Focus()
                Exit Sub
            End If
        Else
            FECHA_HASTA = #12:00:00 AM#
        End If

        Dim FILTRO As String = ""
        If txtCodigo.Text <> "" Then
            FILTRO &= " AND CODIGO_MATERIA_PRIMA = @CODIGO_MATERIA_PRIMA"
        End If
        ' Dates go into the SQL as yyyyMMdd literals, e.g. 5 March 2024 becomes '20240305'. Only
        ' the material code is sent as a parameter.
        If FECHA_DESDE <> #12:00:00 AM# Then
            FILTRO &= " AND TIQUES_BASCULA.FECHA >= '" & Format(FECHA_DESDE, "yyyyMMdd") & "'"
        End If
        If FECHA_HASTA <> #12:00:00 AM# Then
            FILTRO &= " AND TIQUES_BASCULA.FECHA <= '" & Format(FECHA_HASTA, "yyyyMMdd") & "'"
        End If
        ' Substring(5) removes the leading " AND " (5 characters), e.g. " AND A AND B" becomes "A
        ' AND B". With no filters, CONST_FILTRO_NULO still gives the final AND in the query
        ' something to join.
        If FILTRO <> "" Then
            FILTRO = FILTRO.Substring(5)
        Else
            FILTRO = CONST_FILTRO_NULO
        End If

        ' Clearing first stops repeated refreshes from adding rows twice; it also drops any checks
        ' the user made.
        dtREGISTROS.Rows.Clear()
        Using cn As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()

            ' Filters by company, not voided, total present, producer type and this supplier. NOT
            ' EXISTS drops tickets linked to any non-voided invoice other than
            ' PARAMETRO_REGISTRO_COMPRAS_FACTURAS.
            Dim SQL As String = oTIQUES_BASCULA.SQL & " WHERE TIQUES_BASCULA.REGISTRO_CUIT = " & REGISTRO_CUIT & " AND TIQUES_BASCULA.ANULADO = 0 " &
                                "AND NOT TIQUES_BASCULA.IMPORTE_TOTAL IS NULL AND TIQUES_BASCULA.TIPO_PRODUCTOR = " & ENUM_TIQUES_BASCULA_TIPO_PRODUCTOR.PROVEEDOR_LIQUIDACION_COMPRAS &
                                " AND TIQUES_BASCULA.NUMERO_PROVEEDOR = " & PARAMETRO_NUMERO_PROVEEDOR &
                                " AND NOT EXISTS (SELECT COMPRAS_FACTURAS_TIQUES_BASCULA.* FROM COMPRAS_FACTURAS_TIQUES_BASCULA INNER JOIN COMPRAS_FACTURAS ON COMPRAS_FACTURAS.REGISTRO_CUIT = COMPRAS_FACTURAS_TIQUES_BASCULA.REGISTRO_CUIT AND COMPRAS_FACTURAS.REGISTRO = COMPRAS_FACTURAS_TIQUES_BASCULA.REGISTRO WHERE COMPRAS_FACTURAS_TIQUES_BASCULA.REGISTRO_CUIT = TIQUES_BASCULA.REGISTRO_CUIT AND COMPRAS_FACTURAS.ANULADO = 0 AND COMPRAS_FACTURAS_TIQUES_BASCULA.REGISTRO_TIQUE_BASCULA = TIQUES_BASCULA.REGISTRO AND COMPRAS_FACTURAS_TIQUES_BASCULA.REGISTRO <> " & PARAMETRO_REGISTRO_COMPRAS_FACTURAS & ")" &
                                " AND " & FILTRO & " ORDER BY TIQUES_BASCULA.FECHA, TIQUES_BASCULA.REGISTRO"

            Using cm As New SqlClient.SqlCommand(SQL, cn)
                If txtCodigo.Text <> "" Then
                    cm.Parameters.AddWithValue("@CODIGO_MATERIA_PRIMA", txtCodigo.Text)
                End If
                Dim dr As SqlClient.SqlDataReader = cm.ExecuteReader()
                Do While dr.Read()
                    Dim row As DataSetMovimientos_compras_liquidacion_compra.DATAGRID_TIQUES_BASCULARow = dtREGISTROS.NewDATAGRID_TIQUES_BASCULARow
                    row.REGISTRO = CInt(dr.Item("REGISTRO"))
                    row.FECHA = CDate(dr.Item("FECHA"))
                    row.NUMERO_BASCULA = CShort(dr.Item("NUMERO_BASCULA"))
                    row.NUMERO_TIQUE = CShort(dr.Item("NUMERO_TIQUE"))
                    row.CODIGO_MATERIA_PRIMA = dr.Item("CODIGO_MATERIA_PRIMA").ToString
                    row.DESCRIPCION_MATERIA_PRIMA = dr.Item("DESCRIPCION_MATERIA_PRIMA").ToString
                    row.UNIDAD_MEDIDA = dr.Item("UNIDAD_MEDIDA_MATERIA_PRIMA").ToString
                    row.PESO_NETO2 = CDec(dr.Item("PESO_NETO2"))
                    ' If there is no price, the price, date and amount columns stay null. The row
                    ' is still listed, but Aceptar rejects it when checked. IMPORTE is the total
                    ' less the amount paid to the cuadrillero, e.g. 1000 - 150 = 850.
                    If dr.Item("PRECIO_MATERIA_PRIMA") IsNot DBNull.Value Then
                        row.PRECIO_MATERIA_PRIMA = CDec(dr.Item("PRECIO_MATERIA_PRIMA"))
                        row.FECHA_PRECIO_MATERIA_PRIMA = CDate(dr.Item("FECHA_PRECIO_MATERIA_PRIMA"))
                        row.IMPORTE_TOTAL = CDec(dr.Item("IMPORTE_TOTAL"))
                        row.IMPORTE = CDec(dr.Item("IMPORTE_TOTAL")) - CDec(dr.Item("IMPORTE_PAGADO_CUADRILLERO"))
                    End If
                    row.OBSERVACIONES = dr.Item("OBSERVACIONES").ToString
                    dtREGISTROS.Rows.Add(row)
                Loop
                ' Removal by REGISTRO runs after the load; REGISTRO values that were not loaded
                ' are skipped.
                For Each drRemove As DataRow In PARAMETRO_DTREMOVES.Rows
                    Dim row As DataRow = dtREGISTROS.Rows.Find(CInt(drRemove.Item("REGISTRO")))
                    If row IsNot Nothing Then
                        dtREGISTROS.Rows.Remove(row)
                    End If
                Next
            End Using
        End Using

        ' Only the columns defined on the grid are shown. The BindingSource sort by date,
        ' weighbridge and ticket number replaces the SQL order by REGISTRO.
        dg.AutoGenerateColumns = False
        bsRegistros.DataSource = dtREGISTROS
        bsRegistros.Sort = "FECHA, NUMERO_BASCULA, NUMERO_TIQUE"
        dg.DataSource = bsRegistros

    End Sub

    ''' <summary>
    ''' Clears CHECKED on every row in the table, not only the visible ones.
    ''' </summary>
    Private Sub SeleccionarNingunoToolStripButton_Click(sender As Object, e As EventArgs) Handles SeleccionarNingunoToolStripButton.Click

        For Each row As DataSetMovimientos_compras_liquidacion_compra.DATAGRID_TIQUES_BASCULARow In dtREGISTROS.Rows
            row.CHECKED = False
        Next

    End Sub

    ''' <summary>
    ''' Sums weight times price over all rows, checked or not, e.g. 100×2.5 + 40×3 shows "370.00".
    ''' </summary>
    Private Sub TOTALIZA()

        Dim CANTIDAD As Decimal = 0
        Dim IMPORTE As Decimal = 0

        For Each row As DataSetMovimientos_compras_liquidacion_compra.DATAGRID_TIQUES_BASCULARow In dtREGISTROS.Rows
            CANTIDAD += row.PESO_NETO2
            IMPORTE += row.PESO_NETO2 * row.PRECIO_MATERIA_PRIMA
        Next

        TotalImporteToolStripStatusLabel.Text = Format(IMPORTE, "###,###,##0.00")

    End Sub

    Private Sub txtCodigo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCodigo.KeyPress

        KeyPressed(e, KeyPressedENUM.PermitirCualquierCaracter)

    End Sub

    ''' <summary>
    ''' Trims the typed code and shows its description, or clears the description when the code does
    ''' not exist.
    ''' </summary>
    Private Sub txtCodigo_LostFocus(sender As Object, e As EventArgs) Handles txtCodigo.LostFocus

        txtCodigo.Text = txtCodigo.Text.Trim

        If Not oTABLA_ITEMS_VENTA.EXISTE(txtCodigo.Text) Then
            txtDescripcion.Text = ""
            Exit Sub
        End If

        txtDescripcion.Text = oTABLA_ITEMS_VENTA.SELECT_DESCRIPCION(txtCodigo.Text, Nothing)

    End Sub

    ''' <summary>
    ''' Writes the picked date as dd/MM/yyyy; the refresh parses it later with TryParse.
    ''' </summary>
    Private Sub dtpHasta_CloseUp(sender As Object, e As EventArgs) Handles dtpHasta.CloseUp

        txtFecha_hasta.Text = Format(dtpHasta.Value, "dd/MM/yyyy")

    End Sub

    Private Sub dtpDesde_CloseUp(sender As Object, e As EventArgs) Handles dtpDesde.CloseUp

        txtFecha_desde.Text = Format(dtpDesde.Value, "dd/MM/yyyy")

    End Sub

    ''' <summary>
    ''' Only digits can be typed into the date boxes.
    ''' </summary>
    Private Sub txtFecha_desde_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtFecha_desde.KeyPress

        KeyPressed(e, KeyPressedENUM.SoloNumeros)

    End Sub

    Private Sub txtFecha_hasta_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtFecha_hasta.KeyPress

        KeyPressed(e, KeyPressedENUM.SoloNumeros)

    End Sub

    Private Sub cmdBuscarCodigo_Click(sender As Object, e As EventArgs) Handles cmdBuscarCodigo.Click

        ' An empty result means no item was chosen, so focus goes back to the code box and the
        ' fields stay as they were.
        Dim CODIGO As String = oBuscar_items_venta_sin_precio.Facil(True, True, True, True, True, False, True, True, True, Nothing)

        If CODIGO = "" Then
            txtCodigo.Focus()
            Exit Sub
        Else
            txtCodigo.Text = CODIGO
            txtDescripcion.Text = Fenix_Datos_GT.oTABLA_ITEMS_VENTA.SELECT_DESCRIPCION(CODIGO, Nothing)
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Checks every row, including rows with no price, which makes Aceptar fail until those rows
    ''' are unchecked.
    ''' </summary>
    Private Sub MarcarTodosToolStripButton_Click(sender As Object, e As EventArgs) Handles MarcarTodosToolStripButton.Click

        For Each row As DataSetMovimientos_compras_liquidacion_compra.DATAGRID_TIQUES_BASCULARow In dtREGISTROS.Rows
            row.CHECKED = True
        Next

    End Sub

    Private Sub cmdAceptar_Click(sender As Object, e As EventArgs) Handles cmdAceptar.Click

        ' Commits a checkbox edit still pending in the current grid row; without this the last
        ' click may not reach CHECKED before validation.
        If dg.IsCurrentRowDirty Then
            dg.EndEdit()
        End If

        ' Stops on the first checked row that has no price, so nothing is returned until every
        ' checked ticket has been valued.
        For Each row As DataSetMovimientos_compras_liquidacion_compra.DATAGRID_TIQUES_BASCULARow In dtREGISTROS.Rows
            If row.CHECKED AndAlso row.IsPRECIO_MATERIA_PRIMANull Then
                oMessageBox.MostrarError("Uno o más registros seleccionados no están valorizados.", NOMBRE_MODULO & " > Aceptar.", "Ingrese por Tiques de báscula y establezca los importes necesarios.", Nothing)
                Exit Sub
            End If
        Next

        CANCELADO = False
        ' Hide rather than Close keeps the form and dtREGISTROS available after the dialog ends.
        Me.Hide()

    End Sub

    ''' <summary>
    ''' Leaves dtREGISTROS as it is; only CANCELADO tells the two exits apart.
    ''' </summary>
    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        CANCELADO = True
        Me.Hide()
    End Sub
End Class
