' Prepares the payment order form for either a new order or an existing one. The load handler
' binds three grids to tables of dsMovimientos_ordenes_pago, fills the document type and province
' combos, and sets defaults for the date, the imputed on-account amount and the imputation
' account. When PARAMETRO_REGISTRO is set, it opens one SQL Server connection and reads the saved
' order: the header goes into the controls and form fields, and the invoices, other concepts and
' on-account imputations go through dsORDENES_PAGO into the grid dataset. The same branch fills
' dsASIENTOS_TESORERIA and the global withholding variables from the order's treasury entry. The
' handler then shows the point of sale and cash box and calls TOTALIZA, which the add-invoice
' button also calls after importing the rows checked in the invoice selection dialog.
#Region "Imports"

Imports GALBERIX.DataSetMovimientos_tesoreria_ordenes_pago
Imports Fenix_Datos_GT.mDB
Imports Fenix_Datos_GT.mTiposGeneral
Imports Fenix_Datos_GT.DataSetORDENES_PAGO
Imports System.Data.SqlClient
Imports Fenix_Datos_GT
Imports ZenlaNix.oREGISTRO_EDICION
Imports Fenix_Mensajes_Pantalla

#End Region

Partial Public Class frmMovimientos_ordenes_pago_grabar
    Inherits Form

#Region "frmMovimientos_ordenes_pago_grabar_Load"

    ''' <summary>
    ''' The order of steps matters here. The grids are bound first, so rows added later by the edit
    ''' branch appear without rebinding. The combos are filled before the edit branch assigns
    ''' SelectedValue, which can only select an item that is already in the bound list. Defaults are
    ''' set before the branch so that a loaded record overwrites them.
    ''' </summary>
    Private Sub frmMovimientos_ordenes_pago_grabar_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' The grids show the order's tables, as the crews' payment order screen binds its own.
        bsCOMPRAS_FACTURAS.DataSource = dsMovimientos_ordenes_pago.COMPRAS_FACTURAS
        ' Turning off AutoGenerateColumns before binding keeps only the grid's designed columns.
        ' Otherwise every column of the bound table would be added as a column when DataSource is
        ' set.
        dgCOMPRAS_FACTURAS.AutoGenerateColumns = False
        dgCOMPRAS_FACTURAS.DataSource = bsCOMPRAS_FACTURAS
        ' The other-concepts grid is bound the same way. Its rows come from the loop below that
        ' renumbers RENGLON.
        bsORDENES_PAGO_OTROS_CONCEPTOS.DataSource = dsMovimientos_ordenes_pago.ORDENES_PAGO_OTROS_CONCEPTOS
        dgORDENES_PAGO_OTROS_CONCEPTOS.AutoGenerateColumns = False
        dgORDENES_PAGO_OTROS_CONCEPTOS.DataSource = bsORDENES_PAGO_OTROS_CONCEPTOS
        ' The on-account imputation grid is bound to the table filled in step 4 of the edit
        ' branch.
        bsORDENES_PAGO_IMPUTACION_PAGOS_A_CUENTA.DataSource = dsMovimientos_ordenes_pago.ORDENES_PAGO_IMPUTACION_PAGOS_A_CUENTA
        dgORDENES_PAGO_IMPUTACION_PAGOS_A_CUENTA.AutoGenerateColumns = False
        dgORDENES_PAGO_IMPUTACION_PAGOS_A_CUENTA.DataSource = bsORDENES_PAGO_IMPUTACION_PAGOS_A_CUENTA

        ' combo tipo documento
        Using da As New SqlDataAdapter("SELECT TIPO, DESCRIPCION FROM TIPOS_DOCUMENTO ORDER BY TIPO", CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            ' The adapter is given a connection string, not a connection, so Fill opens and closes
            ' its own connection around this one query.
            Dim dt As New DataTable
            da.Fill(dt)
            txtTipo_documento.DataSource = dt
            txtTipo_documento.ValueMember = "TIPO"
            txtTipo_documento.DisplayMember = "DESCRIPCION"
            ' Index -1 leaves no document type chosen for a new order, instead of defaulting to
            ' the first TIPO.
            txtTipo_documento.SelectedIndex = -1
        End Using

        ' combo provincia, with a blank row so that the province can be left unset
        Using da As New SqlDataAdapter("SELECT CODIGO, NOMBRE FROM TIPOS_PROVINCIA ORDER BY NOMBRE", CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            Dim dt As New DataTable
            da.Fill(dt)
            ' NewRow comes from dt, so it has the same CODIGO and NOMBRE columns, both DBNull.
            ' InsertAt 0 places it before the rows sorted by NOMBRE.
            dt.Rows.InsertAt(dt.NewRow(), 0)
            txtCodigo_provincia.DataSource = dt
            txtCodigo_provincia.ValueMember = "CODIGO"
            txtCodigo_provincia.DisplayMember = "NOMBRE"
            ' Index 0 selects the blank row, so a new order starts with no province.
            txtCodigo_provincia.SelectedIndex = 0
        End Using

        FECHA = Date.Today
        IMPORTE_PAGO_A_CUENTA_IMPUTADO = 0

        txtCodigo_imputacion.Text =
            oTABLA_IMPUTACIONES_CONTABLES_ORDENES_PAGO.SELECT_CODIGO(
                TiposImputacionContableOrdenesPagoENUM.PAGO_A_CUENTA)

        txtDescripcion_imputacion.Text =
            oTABLA_CUENTAS_CONTABLES.SELECT_DESCRIPCION(txtCodigo_imputacion.Text)

        '#### COMPRUEBO SI HAY QUE CARGAR UN REGISTRO ####

        If PARAMETRO_REGISTRO Then

            ' All reads for an existing order share this one connection. End Using closes it even
            ' if one of the queries throws.
            Using ConexionSQL As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))

                ' The connection must be open before ExecuteReader. The data adapters below find
                ' it already open and leave it open after each Fill.
                ConexionSQL.Open()

                '1) ESTRUCTURA MAESTRA

                Using ComandoSQL As New SqlClient.SqlCommand(
                "SELECT * FROM ORDENES_PAGO " &
                "WHERE REGISTRO_CUIT = @REGISTRO_CUIT " &
                "AND REGISTRO = @REGISTRO", ConexionSQL)

                    ' Every query in this branch filters on REGISTRO_CUIT together with the record
                    ' number, so only rows carrying the same REGISTRO_CUIT are read.
                    ComandoSQL.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                    ComandoSQL.Parameters.AddWithValue("@REGISTRO", PARAMETRO_REGISTRO)

                    Dim dtrORDENES_PAGO As SqlDataReader = ComandoSQL.ExecuteReader

                    ' If no header row matches, the controls keep their defaults, yet the detail
                    ' queries below still run with the same record number.
                    If dtrORDENES_PAGO.Read() Then

                    ' FECHA, NUMERO1, NUMERO2, TIPO_DOCUMENTO, importe_pago_a_cuenta_imputado,
                    ' IMPORTE_PAGO_A_CUENTA and NUMERO_CAJA are assigned straight from the reader.
                    ' These columns must therefore hold values; only fields read through ToString
                    ' or tested for DBNull tolerate nulls.
                    FECHA = dtrORDENES_PAGO.Item("FECHA")

                    PARAMETRO_PUNTO_VENTA = dtrORDENES_PAGO.Item("NUMERO1")

                    NUMERO2 = dtrORDENES_PAGO.Item("NUMERO2")

                    '' PROVEEDOR ''

                    If Not IsDBNull(dtrORDENES_PAGO.Item("NUMERO_PROVEEDOR")) Then

                        ' A stored supplier number marks the order as made to a registered
                        ' supplier. AgregarFacturaToolStripButton_Click checks this option before
                        ' it allows invoices to be added.
                        txtNumero_proveedor.Text = dtrORDENES_PAGO.Item("NUMERO_PROVEEDOR").ToString

                        opProveedor.Checked = True

                    Else

                        ' A null NUMERO_PROVEEDOR means an occasional payee. The invoice button
                        ' then refuses to add invoices.
                        opEventual.Checked = True

                    End If

                    txtTipo_documento.SelectedValue = dtrORDENES_PAGO.Item("TIPO_DOCUMENTO")

                    ' ToString turns a DBNull column into an empty string, so the text boxes below
                    ' tolerate missing address parts.
                    txtNumero_documento.Text = dtrORDENES_PAGO.Item("numero_documento").ToString

                    txtNombre.Text = dtrORDENES_PAGO.Item("NOMBRE").ToString
                    txtCalle.Text = dtrORDENES_PAGO.Item("calle").ToString
                    txtNumero_casa.Text = dtrORDENES_PAGO.Item("numero_casa").ToString
                    txtPiso.Text = dtrORDENES_PAGO.Item("piso").ToString
                    txtDpto.Text = dtrORDENES_PAGO.Item("dpto").ToString
                    txtLocalidad.Text = dtrORDENES_PAGO.Item("localidad").ToString
                    txtCP.Text = dtrORDENES_PAGO.Item("cp").ToString
                    txtCodigo_provincia.SelectedValue = dtrORDENES_PAGO.Item("codigo_provincia")

                    txtDescripcion.Text = dtrORDENES_PAGO.Item("descripcion").ToString

                    IMPORTE_PAGO_A_CUENTA_IMPUTADO = dtrORDENES_PAGO.Item("importe_pago_a_cuenta_imputado")

                    txtCodigo_imputacion.Text = dtrORDENES_PAGO.Item("CODIGO_IMPUTACION").ToString

                    ' The description is not stored on the order. It is looked up again from the
                    ' accounts table using the stored code.
                    txtDescripcion_imputacion.Text =
                            oTABLA_CUENTAS_CONTABLES.SELECT_DESCRIPCION(
                                dtrORDENES_PAGO.Item("CODIGO_IMPUTACION").ToString)

                    ' The format gives two decimals with digit grouping, so 1234567.5 shows as
                    ' 1,234,567.50 under a culture that uses a comma for grouping and a dot for
                    ' decimals. The marks follow the current culture.
                    txtImporte_adelanto_ctacte.Text = Format(dtrORDENES_PAGO.Item("IMPORTE_PAGO_A_CUENTA"), "###,###,##0.00")

                    PARAMETRO_NUMERO_CAJA = dtrORDENES_PAGO.Item("NUMERO_CAJA")

                    ' The code text box is filled even when the column is null, which gives an
                    ' empty string. The description lookup below runs only for a non-null code.
                    txtCodigo_regimen_retencion_ganancias.Text = dtrORDENES_PAGO.Item("CODIGO_REGIMEN_RETENCION_GANANCIAS").ToString

                    If dtrORDENES_PAGO.Item("CODIGO_REGIMEN_RETENCION_GANANCIAS") IsNot DBNull.Value Then

                        ' This is a two-step lookup: SELECT_CODIGO resolves the stored regime
                        ' code, and SELECT_CONCEPTO_RETENCION returns the concept text for that
                        ' result.
                        Me.txtDescripcion_regimen_retencion_ganancias.Text =
                            oTABLA_MEDIOS_PAGO_RETENCION_GANANCIAS.SELECT_CONCEPTO_RETENCION(
                            oTABLA_MEDIOS_PAGO_RETENCION_GANANCIAS.SELECT_CODIGO(dtrORDENES_PAGO.Item("CODIGO_REGIMEN_RETENCION_GANANCIAS")))

                    End If

                    End If

                    dtrORDENES_PAGO.Close()

                End Using

                '2) FACTURAS

                Using SDA_ORDENES_PAGO_FACTURAS As New SqlDataAdapter(
               "SELECT * FROM ORDENES_PAGO_FACTURAS" &
                " WHERE REGISTRO_CUIT = @REGISTRO_CUIT" &
               " AND REGISTRO = @REGISTRO", ConexionSQL)

                    SDA_ORDENES_PAGO_FACTURAS.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                    SDA_ORDENES_PAGO_FACTURAS.SelectCommand.Parameters.AddWithValue("@REGISTRO", PARAMETRO_REGISTRO)

                    ' The saved invoice links are loaded into dsORDENES_PAGO first. The loop below
                    ' then builds the grid rows of dsMovimientos_ordenes_pago from them.
                    SDA_ORDENES_PAGO_FACTURAS.Fill(Me.dsORDENES_PAGO.ORDENES_PAGO_FACTURAS)

                    '3) PASO AL OTRO DATASET

                    For Each rowORDENES_PAGO_FACTURAS As DataSetORDENES_PAGO.ORDENES_PAGO_FACTURASRow In Me.dsORDENES_PAGO.ORDENES_PAGO_FACTURAS.Rows

                        ' Each saved link holds only the invoice record and the amount paid. Every
                        ' other grid field is fetched per invoice from oCOMPRAS_FACTURAS.
                        Dim iREGISTRO_FACTURA As Integer = rowORDENES_PAGO_FACTURAS.REGISTRO_FACTURA

                        Dim iTIPO_COMPROBANTE = oCOMPRAS_FACTURAS.SELECT_TIPO_COMPROBANTE(iREGISTRO_FACTURA)

                        Dim rowCOMPRAS_FACTURAS As DataSetMovimientos_tesoreria_ordenes_pago.COMPRAS_FACTURASRow

                        rowCOMPRAS_FACTURAS = Me.dsMovimientos_ordenes_pago.COMPRAS_FACTURAS.NewCOMPRAS_FACTURASRow

                        rowCOMPRAS_FACTURAS.REGISTRO = iREGISTRO_FACTURA
                        rowCOMPRAS_FACTURAS.TIPO_COMPROBANTE = oCOMPRAS_FACTURAS.SELECT_TIPO_COMPROBANTE(iREGISTRO_FACTURA)
                        rowCOMPRAS_FACTURAS.DESCRIPCION_CORTA_TIPO_COMPROBANTE = oTIPOS_COMPROBANTE.SELECT_DESCRIPCION_CORTA(iTIPO_COMPROBANTE)
                        rowCOMPRAS_FACTURAS.NUMERO1 = oCOMPRAS_FACTURAS.SELECT_NUMERO1(iREGISTRO_FACTURA)
                        rowCOMPRAS_FACTURAS.NUMERO2 = oCOMPRAS_FACTURAS.SELECT_NUMERO2(iREGISTRO_FACTURA)
                        ' FECHA and DESCRIPCION come from the purchase invoice, not from the
                        ' payment order.
                        rowCOMPRAS_FACTURAS.FECHA = oCOMPRAS_FACTURAS.SELECT_FECHA(iREGISTRO_FACTURA)
                        rowCOMPRAS_FACTURAS.IMPORTE = rowORDENES_PAGO_FACTURAS.IMPORTE
                        rowCOMPRAS_FACTURAS.DESCRIPCION = oCOMPRAS_FACTURAS.SELECT_DESCRIPCION(iREGISTRO_FACTURA)

                        ' Adding back this order's amount gives the balance the invoice had before
                        ' this order. For example, total 1000 and paid 600, of which 400 is this
                        ' order, yields 1000 - 600 + 400 = 800.
                        rowCOMPRAS_FACTURAS.SALDO_FACTURA =
                                    oCOMPRAS_FACTURAS.SELECT_IMPORTE_TOTAL(iREGISTRO_FACTURA) -
                                    oCOMPRAS_FACTURAS.SELECT_IMPORTE_PAGADO(iREGISTRO_FACTURA) +
                                    rowORDENES_PAGO_FACTURAS.IMPORTE
                        ' Loaded invoices start checked. CHECKED is the same flag the add-invoice
                        ' handler uses to pick rows from the dialog.
                        rowCOMPRAS_FACTURAS.CHECKED = True

                        ' The row is added as new to the grid's table, so it shows in
                        ' dgCOMPRAS_FACTURAS through bsCOMPRAS_FACTURAS.
                        Me.dsMovimientos_ordenes_pago.COMPRAS_FACTURAS.Rows.Add(rowCOMPRAS_FACTURAS)

                    Next

                End Using

                '3) OTROS CONCEPTOS

                Using SDA_ORDENES_PAGO_OTROS_CONCEPTOS As New SqlDataAdapter(
                "SELECT * FROM ORDENES_PAGO_OTROS_CONCEPTOS" &
                " WHERE REGISTRO_CUIT = @REGISTRO_CUIT" &
                " AND REGISTRO = @REGISTRO", ConexionSQL)

                    SDA_ORDENES_PAGO_OTROS_CONCEPTOS.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                    SDA_ORDENES_PAGO_OTROS_CONCEPTOS.SelectCommand.Parameters.AddWithValue("@REGISTRO", PARAMETRO_REGISTRO)

                    ' The concepts are copied into the grid's dataset after the adapter is
                    ' disposed, because only dsORDENES_PAGO is needed for the copy.
                    SDA_ORDENES_PAGO_OTROS_CONCEPTOS.Fill(Me.dsORDENES_PAGO.ORDENES_PAGO_OTROS_CONCEPTOS)

                End Using

                ' The stored line numbers are not copied. RENGLON is renumbered 1, 2, 3 and so on,
                ' in the order the rows come back. The SELECT has no ORDER BY, so that order is
                ' the server's.
                Dim iCONTADOR As Integer = 0

                For Each rowORDENES_PAGO_OTROS_CONCEPTOS As DataSetORDENES_PAGO.ORDENES_PAGO_OTROS_CONCEPTOSRow In Me.dsORDENES_PAGO.ORDENES_PAGO_OTROS_CONCEPTOS.Rows

                    iCONTADOR += 1

                    Dim rowNUEVO_OTROS_CONCEPTOS As DataSetMovimientos_tesoreria_ordenes_pago.ORDENES_PAGO_OTROS_CONCEPTOSRow

                    rowNUEVO_OTROS_CONCEPTOS = Me.dsMovimientos_ordenes_pago.ORDENES_PAGO_OTROS_CONCEPTOS.NewORDENES_PAGO_OTROS_CONCEPTOSRow

                    rowNUEVO_OTROS_CONCEPTOS.RENGLON = iCONTADOR
                    ' Only DETALLE and IMPORTE are taken from the saved concept, along with the
                    ' new RENGLON.
                    rowNUEVO_OTROS_CONCEPTOS.DETALLE = rowORDENES_PAGO_OTROS_CONCEPTOS.DETALLE
                    rowNUEVO_OTROS_CONCEPTOS.IMPORTE = rowORDENES_PAGO_OTROS_CONCEPTOS.IMPORTE

                    Me.dsMovimientos_ordenes_pago.ORDENES_PAGO_OTROS_CONCEPTOS.AddORDENES_PAGO_OTROS_CONCEPTOSRow(rowNUEVO_OTROS_CONCEPTOS)

                Next

                '4) PAGOS A CUENTA

                Using SDA_ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA As New SqlDataAdapter(
                "SELECT * FROM ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA" &
                " WHERE REGISTRO_CUIT = @REGISTRO_CUIT" &
                " AND REGISTRO = @REGISTRO", ConexionSQL)

                    SDA_ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                    SDA_ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA.SelectCommand.Parameters.AddWithValue("@REGISTRO", PARAMETRO_REGISTRO)

                    ' The on-account imputations go into dsORDENES_PAGO first. They are copied to
                    ' the grid table in the loop below.
                    SDA_ORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA.Fill(Me.dsORDENES_PAGO.ORDENES_PAGO_IMPUTACION_PAGOS_A_CUENTA)

                End Using

                iCONTADOR = 0

                For Each rowORDENES_PAGO_IMPUTACION_PAGOS_A_CUENTA As DataSetORDENES_PAGO.ORDENES_PAGO_IMPUTACION_PAGOS_A_CUENTARow In Me.dsORDENES_PAGO.ORDENES_PAGO_IMPUTACION_PAGOS_A_CUENTA.Rows

                    iCONTADOR += 1

                    Dim rowORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA As DataSetMovimientos_tesoreria_ordenes_pago.ORDENES_PAGO_IMPUTACION_PAGOS_A_CUENTARow

                    rowORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA = Me.dsMovimientos_ordenes_pago.ORDENES_PAGO_IMPUTACION_PAGOS_A_CUENTA.NewORDENES_PAGO_IMPUTACION_PAGOS_A_CUENTARow

                    ' REGISTRO_ORDEN_PAGO points to another payment order. Its NUMERO1, NUMERO2
                    ' and DESCRIPCION are looked up through oORDENES_PAGO, keyed by that record.
                    rowORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA.REGISTRO_ORDEN_PAGO = rowORDENES_PAGO_IMPUTACION_PAGOS_A_CUENTA.REGISTRO_ORDEN_PAGO
                    rowORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA.NUMERO1 = oORDENES_PAGO.SELECT_NUMERO1(rowORDENES_PAGO_IMPUTACION_PAGOS_A_CUENTA.REGISTRO_ORDEN_PAGO)
                    rowORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA.NUMERO2 = oORDENES_PAGO.SELECT_NUMERO2(rowORDENES_PAGO_IMPUTACION_PAGOS_A_CUENTA.REGISTRO_ORDEN_PAGO)
                    rowORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA.DESCRIPCION = oORDENES_PAGO.SELECT_DESCRIPCION(rowORDENES_PAGO_IMPUTACION_PAGOS_A_CUENTA.REGISTRO_ORDEN_PAGO)
                    ' The imputed amount is copied as stored.
                    rowORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA.IMPORTE = rowORDENES_PAGO_IMPUTACION_PAGOS_A_CUENTA.IMPORTE

                    ' Rows.Add makes the row appear in dgORDENES_PAGO_IMPUTACION_PAGOS_A_CUENTA.
                    Me.dsMovimientos_ordenes_pago.ORDENES_PAGO_IMPUTACION_PAGOS_A_CUENTA.Rows.Add(rowORDENES_PAGO_IMPUTACIONES_PAGOS_A_CUENTA)

                Next

                '5) DATASETS DE ASIENTOS

                Dim iREGISTRO_ASIENTO_TESORERIA As Integer =
                    oASIENTOS_TESORERIA.SELECT_REGISTRO(TiposMovimientosTesoreriaENUM.ORDENES_PAGO, P_NUMERO_LOCAL, PARAMETRO_REGISTRO)

                '1) IMPUTACIONES

                Using SQLDAASIENTOS_TESORERIA_IMPUTACIONES As New SqlDataAdapter(
                "SELECT * FROM ASIENTOS_TESORERIA_IMPUTACIONES" &
                " WHERE REGISTRO_CUIT = @REGISTRO_CUIT" &
                " AND NUMERO_LOCAL = @NUMERO_LOCAL" &
                " AND REGISTRO = @REGISTRO", ConexionSQL)

                    ' The treasury entry has its own record number, found from the movement type
                    ' ORDENES_PAGO, P_NUMERO_LOCAL and the order record. Every entry query below
                    ' filters on NUMERO_LOCAL and that entry record, not on PARAMETRO_REGISTRO.
                    SQLDAASIENTOS_TESORERIA_IMPUTACIONES.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                    SQLDAASIENTOS_TESORERIA_IMPUTACIONES.SelectCommand.Parameters.AddWithValue("@NUMERO_LOCAL", P_NUMERO_LOCAL)
                    SQLDAASIENTOS_TESORERIA_IMPUTACIONES.SelectCommand.Parameters.AddWithValue("@REGISTRO", iREGISTRO_ASIENTO_TESORERIA)

                    ' Unlike the order details, the entry tables are filled straight into
                    ' dsASIENTOS_TESORERIA, with no copy step.
                    SQLDAASIENTOS_TESORERIA_IMPUTACIONES.Fill(Me.dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES)

                End Using


                '3) DETALLE CH TERCEROS

                Using SDAASIENTOS_TESORERIA_CHEQUES_TERCEROS As New SqlDataAdapter(
                "SELECT * FROM ASIENTOS_TESORERIA_CHEQUES_TERCEROS" &
                " WHERE REGISTRO_CUIT = @REGISTRO_CUIT" &
                " AND NUMERO_LOCAL = @NUMERO_LOCAL" &
                " AND REGISTRO = @REGISTRO", ConexionSQL)

                    SDAASIENTOS_TESORERIA_CHEQUES_TERCEROS.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                    SDAASIENTOS_TESORERIA_CHEQUES_TERCEROS.SelectCommand.Parameters.AddWithValue("@NUMERO_LOCAL", P_NUMERO_LOCAL)
                    SDAASIENTOS_TESORERIA_CHEQUES_TERCEROS.SelectCommand.Parameters.AddWithValue("@REGISTRO", iREGISTRO_ASIENTO_TESORERIA)

                    ' The third-party cheques of the entry are loaded into their own table of
                    ' dsASIENTOS_TESORERIA.
                    SDAASIENTOS_TESORERIA_CHEQUES_TERCEROS.Fill(Me.dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_CHEQUES_TERCEROS)

                End Using

                '4) DETALLE CH PASADOS

                Using SDAASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOS As New SqlDataAdapter(
                "SELECT * FROM ASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOS" &
                " WHERE REGISTRO_CUIT = @REGISTRO_CUIT" &
                " AND NUMERO_LOCAL = @NUMERO_LOCAL" &
                " AND REGISTRO = @REGISTRO", ConexionSQL)

                    SDAASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOS.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                    SDAASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOS.SelectCommand.Parameters.AddWithValue("@NUMERO_LOCAL", P_NUMERO_LOCAL)
                    SDAASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOS.SelectCommand.Parameters.AddWithValue("@REGISTRO", iREGISTRO_ASIENTO_TESORERIA)

                    ' The passed third-party cheques use the same three filters as the other entry
                    ' tables.
                    SDAASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOS.Fill(Me.dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOS)

                End Using

                '4) CH PROPIOS

                Using SDAASIENTOS_TESORERIA_CHEQUES_PROPIOS As New SqlDataAdapter(
                "SELECT * FROM ASIENTOS_TESORERIA_CHEQUES_PROPIOS" &
                " WHERE REGISTRO_CUIT = @REGISTRO_CUIT" &
                " AND NUMERO_LOCAL = @NUMERO_LOCAL" &
                " AND REGISTRO = @REGISTRO", ConexionSQL)

                    SDAASIENTOS_TESORERIA_CHEQUES_PROPIOS.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                    SDAASIENTOS_TESORERIA_CHEQUES_PROPIOS.SelectCommand.Parameters.AddWithValue("@NUMERO_LOCAL", P_NUMERO_LOCAL)
                    SDAASIENTOS_TESORERIA_CHEQUES_PROPIOS.SelectCommand.Parameters.AddWithValue("@REGISTRO", iREGISTRO_ASIENTO_TESORERIA)

                    ' The entry's own cheques are loaded with the same keys.
                    SDAASIENTOS_TESORERIA_CHEQUES_PROPIOS.Fill(Me.dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_CHEQUES_PROPIOS)

                End Using

                '6) DETALLE TRANSF__EGRESOS

                Using SDAASIENTOS_TESORERIA_TRANSFERENCIAS_EGRESOS As New SqlDataAdapter(
                "SELECT * FROM ASIENTOS_TESORERIA_TRANSFERENCIAS_EGRESOS" &
                " WHERE REGISTRO_CUIT = @REGISTRO_CUIT" &
                " AND NUMERO_LOCAL = @NUMERO_LOCAL" &
                " AND REGISTRO = @REGISTRO", ConexionSQL)

                    SDAASIENTOS_TESORERIA_TRANSFERENCIAS_EGRESOS.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                    SDAASIENTOS_TESORERIA_TRANSFERENCIAS_EGRESOS.SelectCommand.Parameters.AddWithValue("@NUMERO_LOCAL", P_NUMERO_LOCAL)
                    SDAASIENTOS_TESORERIA_TRANSFERENCIAS_EGRESOS.SelectCommand.Parameters.AddWithValue("@REGISTRO", iREGISTRO_ASIENTO_TESORERIA)

                    ' The outgoing transfers of the entry go into
                    ' ASIENTOS_TESORERIA_TRANSFERENCIAS_EGRESOS.
                    SDAASIENTOS_TESORERIA_TRANSFERENCIAS_EGRESOS.Fill(Me.dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_TRANSFERENCIAS_EGRESOS)

                End Using

                '7) DETALLE DEPOSITOS EGRESOS

                Using SDAASIENTOS_TESORERIA_DEPOSITOS_EGRESOS As New SqlDataAdapter(
                "SELECT * FROM ASIENTOS_TESORERIA_DEPOSITOS_EGRESOS" &
                " WHERE REGISTRO_CUIT = @REGISTRO_CUIT" &
                " AND NUMERO_LOCAL = @NUMERO_LOCAL" &
                " AND REGISTRO = @REGISTRO", ConexionSQL)

                    SDAASIENTOS_TESORERIA_DEPOSITOS_EGRESOS.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                    SDAASIENTOS_TESORERIA_DEPOSITOS_EGRESOS.SelectCommand.Parameters.AddWithValue("@NUMERO_LOCAL", P_NUMERO_LOCAL)
                    SDAASIENTOS_TESORERIA_DEPOSITOS_EGRESOS.SelectCommand.Parameters.AddWithValue("@REGISTRO", iREGISTRO_ASIENTO_TESORERIA)

                    ' The outgoing deposits of the entry go into
                    ' ASIENTOS_TESORERIA_DEPOSITOS_EGRESOS.
                    SDAASIENTOS_TESORERIA_DEPOSITOS_EGRESOS.Fill(Me.dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_DEPOSITOS_EGRESOS)

                End Using

                '8) DETALLE DE RETENCIONES

                '---- GANANCIAS ------

                Using ComandoSQL As New SqlClient.SqlCommand(
                "SELECT * FROM ASIENTOS_TESORERIA_RETENCION_PRACTICADA_GANANCIAS " &
                "WHERE REGISTRO_CUIT = @REGISTRO_CUIT" &
                " AND NUMERO_LOCAL = @NUMERO_LOCAL" &
                " AND REGISTRO = @REGISTRO", ConexionSQL)

                    ComandoSQL.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                    ComandoSQL.Parameters.AddWithValue("@NUMERO_LOCAL", P_NUMERO_LOCAL)
                    ComandoSQL.Parameters.AddWithValue("@REGISTRO", iREGISTRO_ASIENTO_TESORERIA)

                    ' Income-tax withholding is read with a reader rather than an adapter, because
                    ' only one row is copied into the global RetencionPracticadaGanancias.
                    Using dtrASIENTOS_TESORERIA_RETENCION_PRACTICADA_GANANCIAS As SqlDataReader = ComandoSQL.ExecuteReader

                        ' Only the first row is used. If there is no row, the global keeps
                        ' whatever values it held before this form loaded.
                        If dtrASIENTOS_TESORERIA_RETENCION_PRACTICADA_GANANCIAS.Read Then

                            'MODULE1.CARGO LA VARIABLE GLOBAL RetencionPracticadaGanancias'

                            RetencionPracticadaGanancias.fecha = dtrASIENTOS_TESORERIA_RETENCION_PRACTICADA_GANANCIAS.Item("FECHA")
                            ' Some column names differ from the field names:
                            ' IMPORTE_RETENCIONES_MES feeds importe_retencion_acumulada_mes, and
                            ' IMPORTE_NETO feeds importe_neto_orden_pago. Every column except
                            ' CONCEPTO_RETENCION must be non-null here.
                            RetencionPracticadaGanancias.importe_no_imponible = dtrASIENTOS_TESORERIA_RETENCION_PRACTICADA_GANANCIAS.Item("IMPORTE_NO_IMPONIBLE")
                            RetencionPracticadaGanancias.importe_pagos_mes = dtrASIENTOS_TESORERIA_RETENCION_PRACTICADA_GANANCIAS.Item("IMPORTE_PAGOS_MES")
                            RetencionPracticadaGanancias.importe_retencion_acumulada_mes = dtrASIENTOS_TESORERIA_RETENCION_PRACTICADA_GANANCIAS.Item("IMPORTE_RETENCIONES_MES")
                            RetencionPracticadaGanancias.importe_neto_orden_pago = dtrASIENTOS_TESORERIA_RETENCION_PRACTICADA_GANANCIAS.Item("IMPORTE_NETO")
                            RetencionPracticadaGanancias.porcentaje = dtrASIENTOS_TESORERIA_RETENCION_PRACTICADA_GANANCIAS.Item("PORCENTAJE")
                            RetencionPracticadaGanancias.importe_retencion = dtrASIENTOS_TESORERIA_RETENCION_PRACTICADA_GANANCIAS.Item("IMPORTE_RETENCION")
                            RetencionPracticadaGanancias.importe_retenido = dtrASIENTOS_TESORERIA_RETENCION_PRACTICADA_GANANCIAS.Item("IMPORTE_RETENIDO")
                            RetencionPracticadaGanancias.numero_certificado = dtrASIENTOS_TESORERIA_RETENCION_PRACTICADA_GANANCIAS.Item("NUMERO_CERTIFICADO")
                            RetencionPracticadaGanancias.codigo_regimen = dtrASIENTOS_TESORERIA_RETENCION_PRACTICADA_GANANCIAS.Item("CODIGO_REGIMEN")
                            RetencionPracticadaGanancias.concepto_retencion = dtrASIENTOS_TESORERIA_RETENCION_PRACTICADA_GANANCIAS.Item("CONCEPTO_RETENCION").ToString

                        End If

                        dtrASIENTOS_TESORERIA_RETENCION_PRACTICADA_GANANCIAS.Close()

                    End Using

                End Using

                '------ IIBB --------

                Using SDAASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBB As New SqlDataAdapter(
                "SELECT * FROM ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBB" &
                " WHERE REGISTRO_CUIT = @REGISTRO_CUIT" &
                " AND NUMERO_LOCAL = @NUMERO_LOCAL" &
                " AND REGISTRO = @REGISTRO", ConexionSQL)

                    SDAASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBB.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                    SDAASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBB.SelectCommand.Parameters.AddWithValue("@NUMERO_LOCAL", P_NUMERO_LOCAL)
                    SDAASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBB.SelectCommand.Parameters.AddWithValue("@REGISTRO", iREGISTRO_ASIENTO_TESORERIA)

                    ' The IIBB withholdings are filled into a table, so any number of rows for the
                    ' entry are kept, unlike the single-row globals.
                    SDAASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBB.Fill(Me.dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBB)

                End Using

                '----- OTRAS --------

                Using SDAASIENTOS_TESORERIA_RETENCION_PRACTICADA_OTROS As New SqlDataAdapter(
                "SELECT * FROM ASIENTOS_TESORERIA_RETENCION_PRACTICADA_OTROS" &
                " WHERE REGISTRO_CUIT = @REGISTRO_CUIT" &
                " AND NUMERO_LOCAL = @NUMERO_LOCAL" &
                " AND REGISTRO = @REGISTRO", ConexionSQL)

                    SDAASIENTOS_TESORERIA_RETENCION_PRACTICADA_OTROS.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                    SDAASIENTOS_TESORERIA_RETENCION_PRACTICADA_OTROS.SelectCommand.Parameters.AddWithValue("@NUMERO_LOCAL", P_NUMERO_LOCAL)
                    SDAASIENTOS_TESORERIA_RETENCION_PRACTICADA_OTROS.SelectCommand.Parameters.AddWithValue("@REGISTRO", iREGISTRO_ASIENTO_TESORERIA)

                    ' The other withholdings are filled the same way, possibly with several rows.
                    SDAASIENTOS_TESORERIA_RETENCION_PRACTICADA_OTROS.Fill(Me.dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_RETENCION_PRACTICADA_OTROS)

                End Using

                '---- IVA -------

                Using ComandoSQL As New SqlClient.SqlCommand(
                 "SELECT * FROM ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IVA " &
                 "WHERE REGISTRO_CUIT = @REGISTRO_CUIT" &
                 " AND NUMERO_LOCAL = @NUMERO_LOCAL" &
                 " AND REGISTRO = @REGISTRO", ConexionSQL)

                    ComandoSQL.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                    ComandoSQL.Parameters.AddWithValue("@NUMERO_LOCAL", P_NUMERO_LOCAL)
                    ComandoSQL.Parameters.AddWithValue("@REGISTRO", iREGISTRO_ASIENTO_TESORERIA)

                    Using dtrASIENTOS_TESORERIA_RETENCION_PRACTICADA_IVA As SqlDataReader = ComandoSQL.ExecuteReader

                        If dtrASIENTOS_TESORERIA_RETENCION_PRACTICADA_IVA.Read Then

                            'MODULE1.CARGO LA VARIABLE GLOBAL RetencionPracticadaIVA'

                            RetencionPracticadaIVA.codigo_regimen = dtrASIENTOS_TESORERIA_RETENCION_PRACTICADA_IVA.Item("CODIGO_REGIMEN")
                            ' Only the description and the certificate number go through ToString.
                            ' The remaining IVA columns must hold values.
                            RetencionPracticadaIVA.descripcion_regimen = dtrASIENTOS_TESORERIA_RETENCION_PRACTICADA_IVA.Item("DESCRIPCION_REGIMEN").ToString

                            RetencionPracticadaIVA.importe_operacion = dtrASIENTOS_TESORERIA_RETENCION_PRACTICADA_IVA.Item("IMPORTE_OPERACION")
                            RetencionPracticadaIVA.importe_neto = dtrASIENTOS_TESORERIA_RETENCION_PRACTICADA_IVA.Item("IMPORTE_NETO")
                            ' The stored IMPORTE column is the amount withheld.
                            RetencionPracticadaIVA.importe_retenido = dtrASIENTOS_TESORERIA_RETENCION_PRACTICADA_IVA.Item("IMPORTE")

                            ' The five rate fields are read one per column: 21, 27, 105, 05 and
                            ' 025, each copied as stored.
                            RetencionPracticadaIVA.porcentaje_retenido_21 = dtrASIENTOS_TESORERIA_RETENCION_PRACTICADA_IVA.Item("PORCENTAJE_RETENIDO_21")
                            RetencionPracticadaIVA.porcentaje_retenido_27 = dtrASIENTOS_TESORERIA_RETENCION_PRACTICADA_IVA.Item("PORCENTAJE_RETENIDO_27")
                            RetencionPracticadaIVA.porcentaje_retenido_105 = dtrASIENTOS_TESORERIA_RETENCION_PRACTICADA_IVA.Item("PORCENTAJE_RETENIDO_105")
                            RetencionPracticadaIVA.porcentaje_retenido_05 = dtrASIENTOS_TESORERIA_RETENCION_PRACTICADA_IVA.Item("PORCENTAJE_RETENIDO_05")
                            RetencionPracticadaIVA.porcentaje_retenido_025 = dtrASIENTOS_TESORERIA_RETENCION_PRACTICADA_IVA.Item("PORCENTAJE_RETENIDO_025")
                            RetencionPracticadaIVA.numero_certificado = dtrASIENTOS_TESORERIA_RETENCION_PRACTICADA_IVA.Item("NUMERO_CERTIFICADO").ToString

                            ' RENGLON_IMPUTACION is copied into the global together with the rest
                            ' of the IVA withholding.
                            RetencionPracticadaIVA.renglon_imputacion = dtrASIENTOS_TESORERIA_RETENCION_PRACTICADA_IVA.Item("RENGLON_IMPUTACION")

                        End If

                        dtrASIENTOS_TESORERIA_RETENCION_PRACTICADA_IVA.Close()

                    End Using

                End Using

                ''---- SUSS -------

                Using ComandoSQL As New SqlClient.SqlCommand(
                "SELECT * FROM ASIENTOS_TESORERIA_RETENCION_PRACTICADA_SUSS " &
                "WHERE REGISTRO_CUIT = @REGISTRO_CUIT" &
                " AND NUMERO_LOCAL = @NUMERO_LOCAL" &
                " AND REGISTRO = @REGISTRO", ConexionSQL)

                    ComandoSQL.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                    ComandoSQL.Parameters.AddWithValue("@NUMERO_LOCAL", P_NUMERO_LOCAL)
                    ComandoSQL.Parameters.AddWithValue("@REGISTRO", iREGISTRO_ASIENTO_TESORERIA)

                    Using dtrASIENTOS_TESORERIA_RETENCION_PRACTICADA_SUSS As SqlClient.SqlDataReader = ComandoSQL.ExecuteReader

                        ' SUSS follows the same single-row pattern. Without a row,
                        ' RetencionPracticadaSUSS keeps its earlier values.
                        If dtrASIENTOS_TESORERIA_RETENCION_PRACTICADA_SUSS.Read Then

                            'MODULE1.CARGO LA VARIABLE GLOBAL RetencionPracticadaSUSS'

                            RetencionPracticadaSUSS.codigo_regimen = dtrASIENTOS_TESORERIA_RETENCION_PRACTICADA_SUSS.Item("CODIGO_REGIMEN")
                            RetencionPracticadaSUSS.descripcion_regimen = dtrASIENTOS_TESORERIA_RETENCION_PRACTICADA_SUSS.Item("DESCRIPCION_REGIMEN").ToString

                            RetencionPracticadaSUSS.importe_operacion = dtrASIENTOS_TESORERIA_RETENCION_PRACTICADA_SUSS.Item("IMPORTE_OPERACION")
                            RetencionPracticadaSUSS.importe_neto = dtrASIENTOS_TESORERIA_RETENCION_PRACTICADA_SUSS.Item("IMPORTE_NETO")
                            ' For SUSS the column is named IMPORTE_RETENIDO, while IVA uses
                            ' IMPORTE.
                            RetencionPracticadaSUSS.importe_retenido = dtrASIENTOS_TESORERIA_RETENCION_PRACTICADA_SUSS.Item("IMPORTE_RETENIDO")

                            RetencionPracticadaSUSS.renglon_imputacion = dtrASIENTOS_TESORERIA_RETENCION_PRACTICADA_SUSS.Item("RENGLON_IMPUTACION")

                        End If

                        dtrASIENTOS_TESORERIA_RETENCION_PRACTICADA_SUSS.Close()

                    End Using

                End Using


            End Using

        End If

        ' The point of sale is zero-padded to five digits, so 3 shows as 00003. This runs for both
        ' new and loaded orders.
        PuntoVentaToolStripStatusLabel2.Text = Format(PARAMETRO_PUNTO_VENTA, "00000")

        ' The cash box number is padded to four digits, so 12 shows as 0012.
        NumeroCajaToolStripStatusLabel7.Text = Format(PARAMETRO_NUMERO_CAJA, "0000")

        ' TOTALIZA runs last, so any totals it computes include every row loaded above.
        TOTALIZA()

    End Sub

#End Region

#Region "txtNombre_GotFocus"
    Private Sub txtNombre_GotFocus(sender As Object, e As EventArgs) Handles txtNombre.GotFocus
        ' Selecting all the text on focus lets typing replace the existing name.
        txtNombre.SelectAll()
    End Sub
#End Region

#Region "txtNombre_KeyPress"
    Private Sub txtNombre_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtNombre.KeyPress
        ' The key event goes to the shared KeyPressed helper in ENTER_POR_TAB mode.
        KeyPressed(e, KeyPressedENUM.ENTER_POR_TAB)
    End Sub
#End Region

#Region "txtDescripcion_KeyPress"
    Private Sub txtDescripcion_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtDescripcion.KeyPress
        ' The description box uses the same ENTER_POR_TAB handling as the name box.
        KeyPressed(e, KeyPressedENUM.ENTER_POR_TAB)
    End Sub
#End Region

#Region "Agregar factura toolstripbutton click ##################################################"
    ''' <summary>
    ''' The handler checks, in order, the payee option, that the supplier number is numeric and
    ''' nonzero, and that the supplier exists. It then opens the invoice dialog once and imports the
    ''' checked rows it returns. Each failed check shows an error and exits without opening the
    ''' dialog.
    ''' </summary>
    Private Sub AgregarFacturaToolStripButton_Click(sender As Object, e As EventArgs) Handles AgregarFacturaToolStripButton.Click

        '1) CONTROLO QUE EL FLAG DE PROVEEDOR TENGA LOS RIGTHOS VALORES

        If Not opProveedor.Checked Then

            oMessageBox.MostrarError(
                "No puede imputar facturas porque indicó proveedor eventual.",
                "MOVIMIENTOS > ORDENES DE PAGO > Agregar factura",
                "",
                Nothing)

            Exit Sub

        End If

        '2) CONTROLO QUE EL NUMERO DE PROVEEDOR SEA MAYOR QUE 0

        Dim iNUMERO_PROVEEDOR As Integer

        ' TryParse fails on empty or non-numeric text, such as an empty box or "12a".
        If Integer.TryParse(Me.txtNumero_proveedor.Text, iNUMERO_PROVEEDOR) = False Then

            oMessageBox.MostrarError(
                "Número de proveedor inválido.",
                "MOVIMIENTOS > ORDENES DE PAGO > Agregar factura.",
                "",
                Nothing)

            Exit Sub

        ElseIf iNUMERO_PROVEEDOR = 0 Then

            ' Zero is rejected here, while a negative number passes on to the existence check.
            oMessageBox.MostrarError(
               "Número de proveedor inválido.",
               "MOVIMIENTOS > ORDENES DE PAGO > Agregar factura",
               "",
               Nothing)

            Exit Sub

        End If

        '3) CONTROLO QUE EXISTA EL PROVEEDOR

        If oTABLA_PROVEEDORES.EXISTE(iNUMERO_PROVEEDOR) = False Then

            ' The number must exist in the suppliers table before the dialog opens.
            oMessageBox.MostrarError(
                "Número de proveedor inexistente.",
                "MOVIMIENTOS > ORDENES DE PAGO > Agregar factura",
                "",
                Nothing)

            Exit Sub

        End If

        '4) ABRO EL FORMULARIO POR UNA ÚNICA VEZ PARA INDICAR LA FACTURA

        'Abro el form con las facturas de compras del proveedor seleccionado'

        With frmMovimientos_ordenes_pago_compras_facturas

            '1) ENVIO EL PARAMETRO DEL PROVEEDOR

            .PARAMETRO_REGISTRO_ORDEN_PAGO = PARAMETRO_REGISTRO

            ' The dialog receives the grid's own COMPRAS_FACTURAS table by reference, so it sees
            ' the invoices already on the order.
            .PARAMETRO_NUMERO_PROVEEDOR = iNUMERO_PROVEEDOR
            .PARAMETRO_DATATABLE_REMOVES = Me.dsMovimientos_ordenes_pago.COMPRAS_FACTURAS

            '2) ABRO EL FORMULARIO PARA CARGAR LAS FACTURAS IMPUTADAS AL PROVEEDOR '

            .ShowDialog()

            '3) VERIFICO EL DATASET DEVUELTO

            If Not .CANCELADO Then

                ' The dialog's rows are read only when it was not cancelled. Each checked row is
                ' imported into the grid's table.
                For Each RowCOMPRAS_FACTURAS As DataSetMovimientos_tesoreria_ordenes_pago.COMPRAS_FACTURASRow In .dtCOMPRAS_FACTURAS

                    If RowCOMPRAS_FACTURAS.CHECKED = True Then

                        ' ImportRow copies the row's values and row state into this table, and the
                        ' grid shows the copy through bsCOMPRAS_FACTURAS.
                        Me.dsMovimientos_ordenes_pago.COMPRAS_FACTURAS.ImportRow(RowCOMPRAS_FACTURAS)

                    End If

                Next

                ' The totals are recomputed only when rows may have been added. A cancelled dialog
                ' leaves them unchanged.
                TOTALIZA()

            End If

            ' The default form instance is disposed after each use. The next access through the
            ' form's name creates a fresh instance with new parameters.
            .Dispose()

        End With

    End Sub
#End Region

End Class
