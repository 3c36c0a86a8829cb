' Edits and saves a type "B" purchase liquidation to a supplier. On load it either copies an
' existing COMPRAS_FACTURAS record, its item lines and its weighbridge tickets into the local
' dataset, or proposes today's date and the next number for the configured point of sale. Grid
' lines in DATAGRID_B and ticket allocations in TIQUES_IMPUTADOS are linked by RENGLON. The
' toolbar handlers add, edit or remove expense lines, or rebuild raw-material lines from the
' tickets picked in another dialog, and each change ends with TOTALIZA. Grabar validates the
' header, asks for the due date, renumbers the lines into a DataSetCOMPRAS_FACTURAS and calls
' INSERT or UPDATE inside a transaction, leaving CANCELADO False for the caller.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mTiposGeneral
Imports Fenix_Datos_GT.mDB
Imports Fenix_Datos_GT.mVariablesGlobales
Imports ZenlaNix
Imports ZenlaNix.oConfiguracionLocalEmpresa
Imports Fenix_Mensajes_Pantalla
Imports Fenix_Datos_GT.Module2
Imports Fenix_Datos_GT.Module3
Imports Fenix_Datos_GT.DataSetCOMPRAS_FACTURAS
Imports Fenix_Datos_GT.DataSetCOMPRAS_FACTURAS.COMPRAS_FACTURAS_TIQUES_BASCULADataTable

Public Class frmMovimientos_compras_liquidacionB_grabar

    ''' <summary>
    ''' Used as the caption of most error messages shown by this form.
    ''' </summary>
    Public NOMBRE_MODULO As String = "LIQUIDACION DE COMPRA TIPO A"
    ''' <summary>
    ''' Starts True and is set False when the due-date dialog is accepted and again after a
    ''' successful save, so the caller can read it once the form hides to decide whether to refresh
    ''' its grid.
    ''' </summary>
    Public CANCELADO As Boolean = True
    ''' <summary>
    ''' Zero means a new document and any other value loads that record on Load. After an INSERT it
    ''' receives the new record number, so a second save on the same instance goes through UPDATE.
    ''' </summary>
    Public PARAMETRO_REGISTRO As Integer

    ''' <summary>
    ''' Local dataset holding the editable lines (DATAGRID_B) and the tickets allocated to them
    ''' (TIQUES_IMPUTADOS), both keyed by the grid's RENGLON.
    ''' </summary>
    Dim dsLIQUIDACION_COMPRA As New DataSetMovimientos_compras_liquidacion_compra
    Dim bsDATAGRID As New BindingSource
    Dim renglon As Integer
    ''' <summary>
    ''' Running total of the document, recomputed by TOTALIZA for display and again in Grabar from
    ''' the rows being saved.
    ''' </summary>
    Dim IMPORTE_TOTAL As Decimal
    ''' <summary>
    ''' A Date variable set to Nothing holds Date.MinValue, and that value is what this form treats
    ''' as "no due date".
    ''' </summary>
    Dim FECHA_VENCE As Date

    Public Sub New()

        InitializeComponent()

        renglon = 0

        ' The grid shows the table through a BindingSource sorted by RENGLON, so lines appear in
        ' number order whatever order they were added to the table.
        bsDATAGRID.DataSource = dsLIQUIDACION_COMPRA.DATAGRID_B

        bsDATAGRID.Sort = "RENGLON"
        ' Columns are defined at design time, and dgcRenglon is read back by the remove and modify
        ' handlers.
        dg.AutoGenerateColumns = False
        dg.DataSource = bsDATAGRID

        FECHA_VENCE = Nothing

    End Sub

    ''' <summary>
    ''' Runs once when the form is shown and fills either an existing document or defaults for a new
    ''' one, depending on PARAMETRO_REGISTRO.
    ''' </summary>
    Private Sub frmMovimientos_compras_liquidacionA_grabar_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If PARAMETRO_REGISTRO <> 0 Then

            Dim FACTOR As Integer

            Using SQL_connection As New SqlConnection(CADENA_CONEXION_SQLSERVER)

                SQL_connection.Open()

                ' The record is looked up by company (mDB.REGISTRO_CUIT) plus record number.
                ' Read's result is not checked, so the record must exist for the Item calls below
                ' to succeed.
                Using command As New SqlCommand("SELECT * FROM COMPRAS_FACTURAS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO = @REGISTRO", SQL_connection)
                    command.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                    command.Parameters.AddWithValue("@REGISTRO", PARAMETRO_REGISTRO)

                    Dim sqlReader As SqlDataReader = command.ExecuteReader()
                    sqlReader.Read()
                    ' Numbers are zero-padded to fixed widths. For example, NUMERO1 3 shows as
                    ' "00003" and NUMERO2 45 shows as "00000045".
                    txtFecha.Text = Format(sqlReader.Item("FECHA"), "dd/MM/yyyy")
                    txtNumero1.Text = Format(sqlReader.Item("NUMERO1"), "00000")
                    txtNumero2.Text = Format(sqlReader.Item("NUMERO2"), "00000000")
                    txtNumero_proveedor.Text = sqlReader.Item("numero_proveedor").ToString
                    txtNombre.Text = sqlReader.Item("NOMBRE").ToString
                    txtDescripcion.Text = sqlReader.Item("descripcion").ToString
                    ' Fixed at 1, so stored quantities and amounts are copied unchanged into the
                    ' grid.
                    FACTOR = 1
                    ' A NULL due date maps to Nothing (Date.MinValue), which Grabar later treats
                    ' as no due date.
                    If sqlReader.Item("FECHA_VENCE") IsNot DBNull.Value Then
                        FECHA_VENCE = CDate(sqlReader.Item("FECHA_VENCE"))
                    Else
                        FECHA_VENCE = Nothing
                    End If
                    sqlReader.Close()

                End Using

            End Using

            ' Saved items are copied into grid rows keeping their stored RENGLON, so the ticket
            ' rows loaded below, which refer to those numbers, still match their lines.
            Using oDataAdapter As New SqlDataAdapter("SELECT * FROM COMPRAS_FACTURAS_ITEMS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO = @REGISTRO ORDER BY RENGLON", CADENA_CONEXION_SQLSERVER)
                oDataAdapter.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                oDataAdapter.SelectCommand.Parameters.AddWithValue("@REGISTRO", PARAMETRO_REGISTRO)

                Dim oDatos As New DataSetCOMPRAS_FACTURAS.COMPRAS_FACTURAS_ITEMSDataTable

                oDataAdapter.Fill(oDatos)

                Dim rEXISTENCIA_DESTINO As DataSetCOMPRAS_FACTURAS.COMPRAS_FACTURAS_ITEMSRow
                For I As Integer = 0 To oDatos.Rows.Count - 1
                    rEXISTENCIA_DESTINO = oDatos.Rows(I)
                    Dim rDATAGRID As DataSetMovimientos_compras_liquidacion_compra.DATAGRID_BRow = dsLIQUIDACION_COMPRA.DATAGRID_B.NewDATAGRID_BRow
                    With rDATAGRID
                        .RENGLON = rEXISTENCIA_DESTINO.RENGLON
                        .TIPO_CONCEPTO = rEXISTENCIA_DESTINO.TIPO_CONCEPTO
                        .CODIGO = rEXISTENCIA_DESTINO.CODIGO
                        .DESCRIPCION = rEXISTENCIA_DESTINO.DESCRIPCION
                        ' The grid's single unit column is filled from the purchase unit of the
                        ' stored item.
                        .UNIDAD_MEDIDA = rEXISTENCIA_DESTINO.UNIDAD_MEDIDA_COMPRA
                        .CANTIDAD = rEXISTENCIA_DESTINO.CANTIDAD * FACTOR
                        .PRECIO = rEXISTENCIA_DESTINO.PRECIO
                        .IMPORTE_TOTAL = rEXISTENCIA_DESTINO.IMPORTE_TOTAL * FACTOR
                        dsLIQUIDACION_COMPRA.DATAGRID_B.Rows.Add(rDATAGRID)
                        ' Keeps renglon at the maximum loaded line number so later additions
                        ' cannot collide with an existing key.
                        If rEXISTENCIA_DESTINO.RENGLON > renglon Then
                            renglon = rEXISTENCIA_DESTINO.RENGLON
                        End If
                    End With
                Next

            End Using

            'coloca en el dataset los tiques de balanza 

            Using oDataAdapter2 As New SqlDataAdapter("SELECT * FROM COMPRAS_FACTURAS_TIQUES_BASCULA WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO = @REGISTRO ORDER BY RENGLON", CADENA_CONEXION_SQLSERVER)
                ' Tickets are filled directly into TIQUES_IMPUTADOS with their stored RENGLON,
                ' which pairs them with the grid lines loaded above.
                oDataAdapter2.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                oDataAdapter2.SelectCommand.Parameters.AddWithValue("@REGISTRO", PARAMETRO_REGISTRO)

                oDataAdapter2.Fill(dsLIQUIDACION_COMPRA.TIQUES_IMPUTADOS)

            End Using

            ' Recomputes each line amount as rounded quantity times price, so the displayed total
            ' comes from the grid and not from the stored header.
            TOTALIZA()
        Else
            txtFecha.Text = Format(Date.Today, "dd/MM/yyyy")
            ' New documents use the locally configured point of sale. The number is the last "B"
            ' liquidation for that point plus one; a last number of 41, for example, proposes
            ' "00000042".
            txtNumero1.Text = Format(oConfiguracionLocalEmpresa.PUNTO_VENTA_LIQUIDACION_COMPRA, "00000")
            txtNumero2.Text = Format(oCOMPRAS_FACTURAS.SELECT_ULTIMA_LIQUIDACION_COMPRA(Integer.Parse(txtNumero1.Text), "B") + 1, "00000000")

            txtImporte_total.Text = Format(0, "###,###,##0.00")

        End If

        ' With DialogResult None the Cancel button does not close the dialog by itself;
        ' cmdCancelar_Click closes it explicitly.
        cmdCancelar.DialogResult = Windows.Forms.DialogResult.None

    End Sub

    Private Sub txtNumero_proveedor_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumero_proveedor.KeyPress
        KeyPressed(e, KeyPressedENUM.NumericoEntero)
    End Sub

    ''' <summary>
    ''' The name is cleared first, so a non-numeric entry leaves it empty without a message, and an
    ''' unknown supplier leaves it empty after the error.
    ''' </summary>
    Private Sub txtNumero_proveedor_LostFocus(sender As Object, e As System.EventArgs) Handles txtNumero_proveedor.LostFocus

        txtNombre.Text = ""

        Dim NUMERO_PROVEEDOR As Integer

        If Integer.TryParse(txtNumero_proveedor.Text, NUMERO_PROVEEDOR) Then
            If Not oTABLA_PROVEEDORES.EXISTE(NUMERO_PROVEEDOR) Then
                oMessageBox.MostrarError("Número de proveedor inexistente.", NOMBRE_MODULO, "", Nothing)
                Exit Sub
            End If
            txtNombre.Text = oTABLA_PROVEEDORES.SELECT_NOMBRE(NUMERO_PROVEEDOR)
        End If
    End Sub

    ''' <summary>
    ''' Adds one expense line. A valid, existing supplier is required because it is passed to the
    ''' item dialog.
    ''' </summary>
    Private Sub AgregarConceptoGastosToolStripButton_Click(sender As System.Object, e As System.EventArgs) Handles AgregarConceptoToolStripButton.Click

        Dim NUMERO_PROVEEDOR As Integer
        If Not Integer.TryParse(txtNumero_proveedor.Text, NUMERO_PROVEEDOR) Then
            MessageBox.Show("Número de proveedor inválido.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        If Not oTABLA_PROVEEDORES.EXISTE(NUMERO_PROVEEDOR) Then
            MessageBox.Show("Número de proveedor inexistente.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        With frmMovimientos_compras_facturas_CB_item_gasto
            .PARAMETRO_PROVEEDOR = NUMERO_PROVEEDOR
            .ShowDialog()
            ' Values are read from the dialog's text boxes before it is disposed below.
            ' Decimal.Parse uses the current culture and throws on text it cannot read.
            If Not .CANCELADO Then
                Dim rDATAGRID As DataSetMovimientos_compras_liquidacion_compra.DATAGRID_BRow = dsLIQUIDACION_COMPRA.DATAGRID_B.NewDATAGRID_BRow
                With rDATAGRID
                    ' The counter is incremented before assignment, so the new line gets the next
                    ' unused number.
                    renglon += 1
                    .RENGLON = renglon
                    .TIPO_CONCEPTO = TiposConceptoENUM.CONCEPTO_GASTO
                    .CODIGO = frmMovimientos_compras_facturas_CB_item_gasto.txtCodigo.Text
                    .DESCRIPCION = frmMovimientos_compras_facturas_CB_item_gasto.txtDescripcion.Text
                    .UNIDAD_MEDIDA = frmMovimientos_compras_facturas_CB_item_gasto.txtUnidad_medida.Text
                    .CANTIDAD = Decimal.Parse(frmMovimientos_compras_facturas_CB_item_gasto.txtCantidad.Text)
                    .PRECIO = Decimal.Parse(frmMovimientos_compras_facturas_CB_item_gasto.txtPrecio.Text)
                    ' The amount typed in the dialog is stored, but TOTALIZA on the next line
                    ' replaces it with rounded quantity times price.
                    .IMPORTE_TOTAL = Decimal.Parse(frmMovimientos_compras_facturas_CB_item_gasto.txtImporte_total.Text)
                    dsLIQUIDACION_COMPRA.DATAGRID_B.Rows.Add(rDATAGRID)
                    TOTALIZA()

                End With
            End If
            .Dispose()
        End With

    End Sub

    ''' <summary>
    ''' Removes the selected line together with every ticket allocated to it, then recomputes the
    ''' total.
    ''' </summary>
    Private Sub QuitarToolStripButton_Click(sender As System.Object, e As System.EventArgs) Handles QuitarToolStripButton.Click

        If dg.CurrentRow Is Nothing Then
            oMessageBox.MostrarError("Seleccione un producto.", NOMBRE_MODULO, "", Nothing)
            Exit Sub
        End If

        ' The line number is captured before removal because the grid row no longer exists
        ' afterwards.
        Dim oRENGLON_BORRAR As Short = dg.CurrentRow.Cells(dgcRenglon.Name).Value

        If MessageBox.Show("Está seguro que desea quitar el registro?", "ATENCION", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub

        ' Removing a bound grid row removes or marks the underlying DataRow as deleted.
        ' AcceptChanges then drops any deleted row, so later loops over DATAGRID_B.Rows do not
        ' meet rows whose fields can no longer be read.
        dg.Rows.Remove(dg.CurrentRow)

        dsLIQUIDACION_COMPRA.DATAGRID_B.AcceptChanges()
        ' Allocations for the removed line go too, so Grabar never looks up a line number that no
        ' longer exists.
        For Each oTIQUES_IMPUTADO As DataSetMovimientos_compras_liquidacion_compra.TIQUES_IMPUTADOSRow In dsLIQUIDACION_COMPRA.TIQUES_IMPUTADOS.Select("RENGLON = " & oRENGLON_BORRAR)
            dsLIQUIDACION_COMPRA.TIQUES_IMPUTADOS.Rows.Remove(oTIQUES_IMPUTADO)
        Next
        TOTALIZA()

    End Sub

    ''' <summary>
    ''' Rebuilds the raw-material lines from the tickets the user selects in the allocation dialog
    ''' for this supplier and document.
    ''' </summary>
    Private Sub TiquesToolStripButton1_Click(sender As System.Object, e As System.EventArgs) Handles TiquesToolStripButton1.Click

        Dim NUMERO_PROVEEDOR As Integer

        If Not Integer.TryParse(txtNumero_proveedor.Text, NUMERO_PROVEEDOR) Then
            oMessageBox.MostrarError("Número de proveedor inválido.", NOMBRE_MODULO, "", Nothing)
            Exit Sub
        End If

        If Not oTABLA_PROVEEDORES.EXISTE(NUMERO_PROVEEDOR) Then
            oMessageBox.MostrarError("Número de proveedor inexistente.", NOMBRE_MODULO, "", Nothing)
            Exit Sub
        End If

        With frmMovimientos_compras_liquidacion_imputar_tiques1

            .PARAMETRO_REGISTRO_COMPRAS_FACTURAS = PARAMETRO_REGISTRO
            .PARAMETRO_NUMERO_PROVEEDOR = NUMERO_PROVEEDOR

            ' The table itself is handed over, so the dialog sees the current allocations,
            ' including unsaved ones.
            .PARAMETRO_TIQUES_IMPUTADOS = dsLIQUIDACION_COMPRA.TIQUES_IMPUTADOS

            .ShowDialog()
            If Not .CANCELADO Then
                ' Both tables are cleared, so every line, including expense lines added earlier,
                ' is replaced by lines built from the chosen tickets. renglon is not reset, so new
                ' lines continue the numbering; for example, after 3 they start at 4.
                dsLIQUIDACION_COMPRA.DATAGRID_B.Rows.Clear()
                dsLIQUIDACION_COMPRA.TIQUES_IMPUTADOS.Rows.Clear()
                For Each oTIQUE As DataSetMovimientos_compras_liquidacion_compra.DATAGRID_TIQUES_BASCULARow In .dtREGISTROS.Rows
                    Dim dRENGLON As DataSetMovimientos_compras_liquidacion_compra.DATAGRID_BRow = dsLIQUIDACION_COMPRA.DATAGRID_B.FindByRENGLON(renglon)
                    ' Tickets with the same material code and price are merged into one line. The
                    ' code has its quotes doubled for the filter expression, and Str writes the
                    ' price with a period decimal separator whatever the culture.
                    Dim DR() As DataRow = dsLIQUIDACION_COMPRA.DATAGRID_B.Select("CODIGO = '" & oTIQUE("CODIGO_MATERIA_PRIMA").ToString.Replace("'", "''") & "' AND PRECIO = " & Str(oTIQUE("PRECIO_MATERIA_PRIMA")))
                    Dim dTIQUE_IMPUTADO As DataSetMovimientos_compras_liquidacion_compra.TIQUES_IMPUTADOSRow
                    ' For example, two tickets of the same code at price 10 with net weights 1000
                    ' and 500 produce one line with quantity 1500, which TOTALIZA turns into
                    ' 15000.00.
                    If DR.Count <> 0 Then
                        dRENGLON = DR(0)
                    Else
                        renglon += 1
                        dRENGLON = dsLIQUIDACION_COMPRA.DATAGRID_B.NewDATAGRID_BRow()
                        dRENGLON.RENGLON = renglon
                        dRENGLON.TIPO_CONCEPTO = TiposConceptoENUM.MATERIA_PRIMA
                        dRENGLON.CODIGO = oTIQUE.CODIGO_MATERIA_PRIMA
                        dRENGLON.DESCRIPCION = oTIQUE.DESCRIPCION_MATERIA_PRIMA
                        dRENGLON.UNIDAD_MEDIDA = oTIQUE.UNIDAD_MEDIDA
                        ' Quantity starts at zero because the shared step below adds each ticket's
                        ' net weight, whether the line is new or already present.
                        dRENGLON.CANTIDAD = 0
                        dRENGLON.PRECIO = oTIQUE.PRECIO_MATERIA_PRIMA
                        dsLIQUIDACION_COMPRA.DATAGRID_B.Rows.Add(dRENGLON)
                    End If
                    dRENGLON.CANTIDAD += CDec(oTIQUE("PESO_NETO2"))
                    ' Each ticket gets its own allocation row pointing at the line it was added
                    ' to, carrying its record, amount and net weight for saving.
                    dTIQUE_IMPUTADO = dsLIQUIDACION_COMPRA.TIQUES_IMPUTADOS.NewTIQUES_IMPUTADOSRow
                    dTIQUE_IMPUTADO.RENGLON = dRENGLON.RENGLON
                    dTIQUE_IMPUTADO.REGISTRO_TIQUE_BASCULA = oTIQUE.REGISTRO
                    dTIQUE_IMPUTADO.IMPORTE = oTIQUE.IMPORTE
                    dTIQUE_IMPUTADO.PESO = oTIQUE.PESO_NETO2
                    dsLIQUIDACION_COMPRA.TIQUES_IMPUTADOS.Rows.Add(dTIQUE_IMPUTADO)
                Next
                TOTALIZA()
            End If
            .Dispose()
        End With

    End Sub

    ''' <summary>
    ''' Closes without saving and leaves CANCELADO as it stands.
    ''' </summary>
    Private Sub cmdCancelar_Click(sender As System.Object, e As System.EventArgs) Handles cmdCancelar.Click
        Close()
    End Sub

    ''' <summary>
    ''' Validates the header and supplier, gets the due date, builds the rows to save and writes the
    ''' document in one transaction.
    ''' </summary>
    Private Sub cmdGrabar_Click(sender As System.Object, e As System.EventArgs) Handles cmdGrabar.Click

        'valida los datos generales de la factura

        Dim FECHA As DateTime
        ' The date text is parsed with the current culture, the same way it is formatted as
        ' dd/MM/yyyy on load.
        If Not Date.TryParse(txtFecha.Text, FECHA) Then
            oMessageBox.MostrarError("Fecha inválida.", NOMBRE_MODULO, "", Nothing)
            txtFecha.Focus()
            Exit Sub
        End If

        Dim NUMERO1 As Integer
        If Not Integer.TryParse(txtNumero1.Text, NUMERO1) Then
            oMessageBox.MostrarError("Núméro inválido.", NOMBRE_MODULO, "", Nothing)
            txtNumero1.Focus()
            Exit Sub
        End If
        Dim NUMERO2 As Integer
        If Not Integer.TryParse(txtNumero2.Text, NUMERO2) Then
            oMessageBox.MostrarError("Núméro inválido.", NOMBRE_MODULO, "", Nothing)
            txtNumero2.Focus()
            Exit Sub
        End If

        Dim NUMERO_PROVEEDOR As Integer
        If Not Integer.TryParse(txtNumero_proveedor.Text, NUMERO_PROVEEDOR) Then
            oMessageBox.MostrarError("Número de proveedor inválido.", NOMBRE_MODULO, "", Nothing)
            txtNumero_proveedor.Focus()
            Exit Sub
        End If
        If Not oTABLA_PROVEEDORES.EXISTE(NUMERO_PROVEEDOR) Then
            oMessageBox.MostrarError("Número de proveedor inexistente.", NOMBRE_MODULO, "", Nothing)
            txtNumero_proveedor.Focus()
            Exit Sub
        End If
        ' Type "B" documents are refused for suppliers registered for IVA, and this check runs
        ' before any data is built.
        If oTABLA_PROVEEDORES.SELECT_CONDICION_IVA(NUMERO_PROVEEDOR) = TiposCondicionIvaEmpresasENUM.INSCRIPTO_IVA Then
            oMessageBox.MostrarError("No puede emitir comprobantes tipo B a sujetos inscriptos en IVA.", NOMBRE_MODULO, "", Nothing)
            Exit Sub
        End If

        With frmMovimientos_compras_facturas_fecha_vence

            ' The comparison is against Date.MinValue, so the due-date box is prefilled only when
            ' a real date is known.
            If FECHA_VENCE <> Nothing Then
                .txtFecha_vence.Text = Format(FECHA_VENCE, "dd/MM/yyyy")
            End If

            .ShowDialog()

            If Not .CANCELADO Then
                ' "  /  /" is the empty text of the masked date box and means no due date was
                ' entered. A date earlier than the document date stops the save.
                If .txtFecha_vence.Text <> "  /  /" Then
                    If Date.Parse(.txtFecha_vence.Text) < Date.Parse(txtFecha.Text) Then
                        oMessageBox.MostrarError("La fecha de vencimiento es anterior a la fecha del comprobante.", "MOVIMIENTOS > COMPROBANTES DE COMPRA > Grabar", "", Nothing)
                        Exit Sub
                    End If
                End If
                If .txtFecha_vence.Text <> "  /  /" Then
                    FECHA_VENCE = Date.Parse(.txtFecha_vence.Text)
                Else
                    FECHA_VENCE = Nothing
                End If
                ' Whether the due-date dialog was accepted decides whether the save below runs at
                ' all.
                CANCELADO = False
            Else
                CANCELADO = True
            End If

            .Dispose()

        End With

        If Not CANCELADO Then
            Dim oRENGLONES As New Collection
            Dim OITEM As Short = 0
            Dim oDataSetCOMPRAS_FACTURAS As New DataSetCOMPRAS_FACTURAS
            Dim rCOMPRAS_FACTURAS_ITEMS As DataSetCOMPRAS_FACTURAS.COMPRAS_FACTURAS_ITEMSRow

            IMPORTE_TOTAL = 0

            ' Rows are taken in table order, not the sorted grid order, so item numbers follow
            ' insertion order.
            For Each oFILA_DATAGRID As DataSetMovimientos_compras_liquidacion_compra.DATAGRID_BRow In dsLIQUIDACION_COMPRA.DATAGRID_B.Rows

                OITEM += 1
                oRENGLONES.Add(OITEM, "K" & oFILA_DATAGRID.RENGLON.ToString)

                rCOMPRAS_FACTURAS_ITEMS = oDataSetCOMPRAS_FACTURAS.COMPRAS_FACTURAS_ITEMS.NewCOMPRAS_FACTURAS_ITEMSRow
                'asigna propiedades del Renglón a grabar
                rCOMPRAS_FACTURAS_ITEMS.RENGLON = OITEM
                rCOMPRAS_FACTURAS_ITEMS.TIPO_CONCEPTO = oFILA_DATAGRID.TIPO_CONCEPTO
                rCOMPRAS_FACTURAS_ITEMS.CODIGO = oFILA_DATAGRID.CODIGO
                rCOMPRAS_FACTURAS_ITEMS.DESCRIPCION = oFILA_DATAGRID.DESCRIPCION
                rCOMPRAS_FACTURAS_ITEMS.DETALLE = ""
                rCOMPRAS_FACTURAS_ITEMS.UNIDAD_MEDIDA = oFILA_DATAGRID.UNIDAD_MEDIDA
                rCOMPRAS_FACTURAS_ITEMS.UNIDAD_MEDIDA_COMPRA = oFILA_DATAGRID.UNIDAD_MEDIDA
                ' Saved with no IVA breakdown: coefficient 1, no rate, and the whole line amount
                ' counted as taxed base and total.
                rCOMPRAS_FACTURAS_ITEMS.COEFICIENTE_UNIDAD_MEDIDA = 1
                rCOMPRAS_FACTURAS_ITEMS.CODIGO_ITEM_PROVEEDOR = ""
                rCOMPRAS_FACTURAS_ITEMS.CANTIDAD = oFILA_DATAGRID.CANTIDAD
                rCOMPRAS_FACTURAS_ITEMS.PRECIO = oFILA_DATAGRID.PRECIO
                rCOMPRAS_FACTURAS_ITEMS.TIPO_PORCENTAJE_IVA = 0
                rCOMPRAS_FACTURAS_ITEMS.PORCENTAJE_IVA = 0
                rCOMPRAS_FACTURAS_ITEMS.IMPORTE_GRAVADO = oFILA_DATAGRID.IMPORTE_TOTAL
                rCOMPRAS_FACTURAS_ITEMS.IMPORTE_EXENTO = 0
                rCOMPRAS_FACTURAS_ITEMS.IMPORTE_NO_GRAVADO = 0
                rCOMPRAS_FACTURAS_ITEMS.IMPORTE_IVA = 0
                rCOMPRAS_FACTURAS_ITEMS.IMPORTE_IVA_COMPUTABLE = 0
                rCOMPRAS_FACTURAS_ITEMS.IMPUESTOS_ITERNOS = 0
                rCOMPRAS_FACTURAS_ITEMS.IMPORTE_TOTAL = oFILA_DATAGRID.IMPORTE_TOTAL
                rCOMPRAS_FACTURAS_ITEMS.TIPO_IMPUTACION = 1
                rCOMPRAS_FACTURAS_ITEMS.BULTO = False
                ' The total is summed from the line amounts, which TOTALIZA has already rounded to
                ' two places.
                oDataSetCOMPRAS_FACTURAS.COMPRAS_FACTURAS_ITEMS.Rows.Add(rCOMPRAS_FACTURAS_ITEMS)
                'acumula el total de la factura
                IMPORTE_TOTAL += rCOMPRAS_FACTURAS_ITEMS.IMPORTE_TOTAL
            Next

            'graba los tiques de báscula
            Dim rTIQUES_BASCULA As COMPRAS_FACTURAS_TIQUES_BASCULARow
            ' Every allocation row becomes a saved ticket row attached to the renumbered item.
            For Each oITEMS As DataSetMovimientos_compras_liquidacion_compra.TIQUES_IMPUTADOSRow In dsLIQUIDACION_COMPRA.TIQUES_IMPUTADOS
                rTIQUES_BASCULA = oDataSetCOMPRAS_FACTURAS.COMPRAS_FACTURAS_TIQUES_BASCULA.NewCOMPRAS_FACTURAS_TIQUES_BASCULARow
                With rTIQUES_BASCULA
                    ' The Collection lookup throws if a ticket's line number has no entry, so
                    ' every ticket's RENGLON must match a line in DATAGRID_B.
                    .RENGLON = oRENGLONES("K" & oITEMS.RENGLON.ToString)
                    .REGISTRO_TIQUE_BASCULA = oITEMS.REGISTRO_TIQUE_BASCULA
                    .IMPORTE = oITEMS.IMPORTE
                    .PESO = oITEMS.PESO
                End With
                oDataSetCOMPRAS_FACTURAS.COMPRAS_FACTURAS_TIQUES_BASCULA.Rows.Add(rTIQUES_BASCULA)
            Next

            'graba la factura
            Using oSQLconnection As New SqlConnection(CADENA_CONEXION_SQLSERVER)
                oSQLconnection.Open()

                Dim CONDICION_IVA As TiposCondicionIvaEmpresasENUM
                Dim TIPO_DOCUMENTO As TiposDocumentoENUM
                Dim NUMERO_DOCUMENTO As String
                Dim NOMBRE As String
                Dim CODIGO_PROVINCIA As Short
                Dim NUMERO_INSCIIBB As String
                ' Supplier data is read again here so the document stores a copy of the supplier's
                ' current IVA condition, document, name, province and registration.
                Using oSQLcommand As New SqlCommand("SELECT * FROM TABLA_PROVEEDORES WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO = @NUMERO", oSQLconnection)
                    oSQLcommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                    oSQLcommand.Parameters.AddWithValue("@NUMERO", NUMERO_PROVEEDOR)
                    'tablas de proveedores
                    Dim oSQLdatareader As SqlDataReader
                    oSQLdatareader = oSQLcommand.ExecuteReader()
                    oSQLdatareader.Read()

                    ' These fields are converted directly, while the text fields go through
                    ' ToString, which turns a NULL into an empty string.
                    CONDICION_IVA = oSQLdatareader("CONDICION_IVA")
                    TIPO_DOCUMENTO = oSQLdatareader("TIPO_DOCUMENTO")
                    NUMERO_DOCUMENTO = oSQLdatareader("NUMERO_DOCUMENTO").ToString
                    NOMBRE = oSQLdatareader("NOMBRE").ToString
                    CODIGO_PROVINCIA = oSQLdatareader("CODIGO_PROVINCIA")
                    NUMERO_INSCIIBB = oSQLdatareader("NUMERO_INSCIIBB").ToString

                    oSQLdatareader.Close()
                End Using

                Dim oSQLTransaction As SqlTransaction
                ' The transaction is handed to INSERT or UPDATE, and is committed only after they
                ' return without throwing.
                oSQLTransaction = oSQLconnection.BeginTransaction()

                ' A new document is inserted and the returned record number is kept in
                ' PARAMETRO_REGISTRO. An existing one is updated under its current number with the
                ' same header values and the same item and ticket rows.
                If PARAMETRO_REGISTRO = 0 Then
                    PARAMETRO_REGISTRO = oCOMPRAS_FACTURAS.INSERT(oSQLTransaction, _
                                                                  TiposFormaEmisionFacturaCompraENUM.LIQUIDACION_PRODUCTOR, _
                                                                  FECHA, _
                                                                  FECHA, _
                                                                  COD_DOCUMENTO.LIQUIDACION_COMPRA_B, _
                                                                  "B", _
                                                                  NUMERO1, _
                                                                  NUMERO2, _
                                                                  NUMERO_PROVEEDOR, _
                                                                  CONDICION_IVA, _
                                                                  TIPO_DOCUMENTO, _
                                                                  NUMERO_DOCUMENTO, _
                                                                  NOMBRE, _
                                                                  CODIGO_PROVINCIA, _
                                                                  NUMERO_INSCIIBB, _
                                                                  TiposCondicionVentaENUM.CONTADO, _
                                                                  FECHA_VENCE, _
                                                                  Redondeo(IMPORTE_TOTAL, _
                                                                  2), _
                                                                  0, _
                                                                  0, _
                                                                  0, _
                                                                  0, _
                                                                  0, _
                                                                  0, _
                                                                  0, _
                                                                  0, _
                                                                  0, _
                                                                  0, _
                                                                  0, _
                                                                  0, _
                                                                  0, _
                                                                  IMPORTE_TOTAL, _
                                                                  0, _
                                                                  Short.MinValue, _
                                                                  txtDescripcion.Text, _
                                                                  TiposControlEntregaFacturaCompraENUM.ENTREGA_COMPLETA, _
                                                                  Short.MinValue, _
                                                                  "", _
                                                                  Date.MinValue, _
                                                                  Nothing, _
                                                                  "", _
                                                                  "", _
                                                                  "", _
                                                                  "", _
                                                                  0, _
                                                                  True, _
                                                                  oDataSetCOMPRAS_FACTURAS, _
                                                                  Nothing)
                Else
                    oCOMPRAS_FACTURAS.UPDATE(oSQLTransaction, _
                                             PARAMETRO_REGISTRO, _
                                             TiposFormaEmisionFacturaCompraENUM.LIQUIDACION_PRODUCTOR, _
                                             FECHA, _
                                             FECHA, _
                                             COD_DOCUMENTO.LIQUIDACION_COMPRA_B, _
                                             "B", _
                                             NUMERO1, _
                                             NUMERO2, _
                                             NUMERO_PROVEEDOR, _
                                             CONDICION_IVA, _
                                             TIPO_DOCUMENTO, _
                                             NUMERO_DOCUMENTO, _
                                             NOMBRE, _
                                             CODIGO_PROVINCIA, _
                                             NUMERO_INSCIIBB, _
                                             TiposCondicionVentaENUM.CONTADO, _
                                             FECHA_VENCE, _
                                             Redondeo(IMPORTE_TOTAL, _
                                             2), _
                                             0, _
                                             0, _
                                             0, _
                                             0, _
                                             0, _
                                             0, _
                                             0, _
                                             0, _
                                             0, _
                                             0, _
                                             0, _
                                             0, _
                                             0, _
                                             IMPORTE_TOTAL, _
                                             0, _
                                             Short.MinValue, _
                                             txtDescripcion.Text, _
                                             TiposControlEntregaFacturaCompraENUM.ENTREGA_COMPLETA, _
                                             Short.MinValue, _
                                             "", _
                                             Date.MinValue, _
                                             0, _
                                             "", _
                                             "", _
                                             "", _
                                             "", _
                                             0, _
                                             True, _
                                             oDataSetCOMPRAS_FACTURAS)
                End If

                oSQLTransaction.Commit()

            End Using

            ' Hide rather than Close keeps the instance alive, so the caller can read CANCELADO
            ' and PARAMETRO_REGISTRO afterwards.
            MessageBox.Show("El registro ha sido grabado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
            CANCELADO = False   'activa el refresco de los datos en la grilla
            Me.Hide()
        End If

    End Sub

    Private Sub txtDescripcion_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtDescripcion.KeyPress
        KeyPressed(e, KeyPressedENUM.Alfa)
    End Sub

    ''' <summary>
    ''' Opens the supplier search. A result of 0 means nothing was chosen, and the current entry is
    ''' kept.
    ''' </summary>
    Private Sub cmdBuscarProveedor_Click(sender As System.Object, e As System.EventArgs) Handles cmdBuscarProveedor.Click
        txtNumero_proveedor.Focus()
        Dim NUMERO_PROVEEDOR As Integer = oBuscar_proveedor.Buscar()
        If NUMERO_PROVEEDOR <> 0 Then
            txtNumero_proveedor.Text = NUMERO_PROVEEDOR.ToString
            txtNombre.Text = oTABLA_PROVEEDORES.SELECT_NOMBRE(NUMERO_PROVEEDOR)
            txtNumero_proveedor.Focus()
        End If
    End Sub

    Private Sub txtFecha_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtFecha.KeyPress
        KeyPressed(e, KeyPressedENUM.NumericoEntero)
    End Sub

    Private Sub txtNumero1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtNumero1.KeyPress
        KeyPressed(e, KeyPressedENUM.NumericoEntero)

    End Sub

    Private Sub txtNumero2_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumero2.KeyPress
        KeyPressed(e, KeyPressedENUM.NumericoEntero)

    End Sub

    ''' <summary>
    ''' On leaving the box a valid number is reformatted to eight digits, for example 45 to
    ''' "00000045". Other text is left as typed.
    ''' </summary>
    Private Sub txtNumero2_LostFocus(sender As Object, e As EventArgs) Handles txtNumero2.LostFocus
        Dim NUMERO2 As Long
        If Long.TryParse(txtNumero2.Text, NUMERO2) Then
            txtNumero2.Text = Format(NUMERO2, "00000000")
        End If
    End Sub

    ''' <summary>
    ''' Same padding to five digits. Values outside the Short range fail TryParse and stay as typed.
    ''' </summary>
    Private Sub txtNumero1_LostFocus(sender As Object, e As EventArgs) Handles txtNumero1.LostFocus
        Dim NUMERO1 As Short

        If Short.TryParse(txtNumero1.Text, NUMERO1) Then
            txtNumero1.Text = Format(NUMERO1, "00000")
        End If
    End Sub


    ''' <summary>
    ''' Sets every line's amount to quantity times price rounded by Redondeo to two places,
    ''' replacing any amount typed in a dialog, and shows the sum. For example, 1234.5 × 12.345 =
    ''' 15239.9025, stored as 15239.90.
    ''' </summary>
    Private Sub TOTALIZA()
        IMPORTE_TOTAL = 0
        For Each oDATAGRID As DataSetMovimientos_compras_liquidacion_compra.DATAGRID_BRow In dsLIQUIDACION_COMPRA.DATAGRID_B.Rows
            oDATAGRID.IMPORTE_TOTAL = Redondeo(oDATAGRID.CANTIDAD * oDATAGRID.PRECIO, 2)
            IMPORTE_TOTAL += oDATAGRID.IMPORTE_TOTAL
        Next
        txtImporte_total.Text = Format(IMPORTE_TOTAL, "###,###,##0.00")
    End Sub

    ''' <summary>
    ''' Edits an expense line in place, keeping its line number so its allocations stay attached.
    ''' </summary>
    Private Sub ModificarConceptoToolStripButton_Click_1(sender As Object, e As EventArgs) Handles ModificarConceptoToolStripButton.Click

        If dg.CurrentRow Is Nothing Then
            MessageBox.Show("Seleccione un renglón.", "ATENCINO", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        Dim NUMERO_RENGLON As Integer = dg.CurrentRow.Cells(dgcRenglon.Name).Value

        ' The row is found by the number shown in the grid, so it comes from the same table.
        Dim oRENGLON As DataSetMovimientos_compras_liquidacion_compra.DATAGRID_BRow = dsLIQUIDACION_COMPRA.DATAGRID_B.FindByRENGLON(NUMERO_RENGLON)
        ' Only expense lines can be edited here; raw-material lines come from tickets and are
        ' rebuilt through the ticket dialog.
        If oRENGLON.TIPO_CONCEPTO <> TiposConceptoENUM.CONCEPTO_GASTO Then
            oMessageBox.MostrarError("El renglón no corresponde a un concepto de gasto.", "LIQUIDACION DE COMPRA TIPO B > Modificar concepto de gasto.", "", Nothing)
            Exit Sub
        End If

        ' A line with an empty code is not opened in the dialog.
        If oRENGLON.CODIGO <> "" Then   'Conceptos
            With frmMovimientos_compras_facturas_CB_item_gasto
                .txtCodigo.Text = oRENGLON.CODIGO
                .txtDescripcion.Text = oRENGLON.DESCRIPCION
                .txtUnidad_medida.Text = oRENGLON.UNIDAD_MEDIDA
                ' The dialog is prefilled using the application's quantity and price formats so
                ' the values parse back with Decimal.Parse.
                .txtCantidad.Text = Format(oRENGLON.CANTIDAD, FORMATO_CANTIDAD())
                .txtPrecio.Text = Format(oRENGLON.PRECIO, FORMATO_PRECIO())
                .txtImporte_total.Text = Format(oRENGLON.IMPORTE_TOTAL, "###,###,##0.00")
                .ShowDialog()
                If Not .CANCELADO Then
                    oRENGLON.TIPO_CONCEPTO = TiposConceptoENUM.CONCEPTO_GASTO
                    oRENGLON.CODIGO = frmMovimientos_compras_facturas_CB_item_gasto.txtCodigo.Text
                    oRENGLON.DESCRIPCION = frmMovimientos_compras_facturas_CB_item_gasto.txtDescripcion.Text
                    oRENGLON.UNIDAD_MEDIDA = frmMovimientos_compras_facturas_CB_item_gasto.txtUnidad_medida.Text
                    oRENGLON.CANTIDAD = Decimal.Parse(frmMovimientos_compras_facturas_CB_item_gasto.txtCantidad.Text)
                    oRENGLON.PRECIO = Decimal.Parse(frmMovimientos_compras_facturas_CB_item_gasto.txtPrecio.Text)
                    oRENGLON.IMPORTE_TOTAL = Decimal.Parse(frmMovimientos_compras_facturas_CB_item_gasto.txtImporte_total.Text)
                    ' As when adding, the dialog's amount is overwritten by rounded quantity times
                    ' price.
                    TOTALIZA()
                End If
                .Dispose()
            End With
        End If
    End Sub
End Class
