''' <summary>
''' Captures, edits and saves a purchase reception: header fields for type, dates, letter, a
''' two-part number and supplier, a grid of item lines, and a list of purchase-order imputations
''' linked to lines through RENGLON. When PARAMETRO_REGISTRO is nonzero, Load reads the stored
''' reception, its items and its imputations into the local typed dataset; when it is zero, the form
''' starts empty with today as the reception date. Lines come from the item dialogs, the item
''' search, the barcode scanner panel, or from importing purchase-order imputations, and every path
''' numbers new lines from the shared RENGLON counter. Saving validates the header, copies the local
''' rows into a Fenix_Datos_GT dataset, calls INSERT or UPDATE inside one transaction, then clears
''' CANCELADO and hides the form so the caller can still read its public fields.
''' </summary>
Public Class frmMovimientos_compras_recepcion_grabar
    ''' <summary>
    ''' Set by the caller before the form loads. Zero means a new reception; any other value is the
    ''' key of the reception to edit. The same test chooses between INSERT and UPDATE and decides
    ''' whether the warehouse and billing-control prompts run on save.
    ''' </summary>
    Public PARAMETRO_REGISTRO As Integer
    ''' <summary>
    ''' Warehouse number written with the reception. Load overwrites it from the stored row, and for
    ''' existing receptions ValidaDatos replaces it with the value chosen in oBuscar_numero_almacen.
    ''' </summary>
    Public PARAMETRO_NUMERO_ALMACEN As Short
    ''' <summary>
    ''' Passed unchanged to INSERT for new receptions, so the caller's value is used. For existing
    ''' receptions it is loaded from the stored row and reconfirmed through
    ''' oBuscar_tipo_control_facturacion_remito before UPDATE.
    ''' </summary>
    Public PARAMETRO_TIPO_CONTROL_FACTURACION As Fenix_Datos_GT.mTiposGeneral.TiposControlFacturacionRemitoENUM
    ''' <summary>
    ''' Starts True, so every way out other than a successful save reports cancellation to the
    ''' caller. Only cmdGrabar_click sets it to False.
    ''' </summary>
    Public CANCELADO As Boolean = True
    ''' <summary>
    ''' Receives the key returned by INSERT for a new reception. It stays 0 when an existing
    ''' reception is updated.
    ''' </summary>
    Public registro_recepcion_compra As Integer = 0
    Dim fecha_comprobante As Date

    Dim flag_new As Boolean = True

    ''' <summary>
    ''' Holds ITEMS, the lines shown in the grid, and COMPRAS_RECEPCION_ORDENES_COMPRA, the
    ''' imputations whose RENGLON points at an ITEMS line. Nothing reaches the database until
    ''' cmdGrabar_click copies both tables.
    ''' </summary>
    Dim dsMovimientos_compras_recepcion As New DataSetMovimientos_compras_recepcion_compra
    ''' <summary>
    ''' Binds ITEMS to the grid. After a line is added, its Position is moved to that line through
    ''' Find on RENGLON.
    ''' </summary>
    Dim bsItems As New BindingSource
    Dim RENGLON As Short = 0


    ''' <summary>
    ''' Fills the receipt-type combo, sets the grid styles and binding, and shows or hides the
    ''' scanner panel according to the local company configuration.
    ''' </summary>
    Public Sub New()
        InitializeComponent()

        dgcCantidad.DefaultCellStyle.Format = Fenix_Datos_GT.mVariablesGlobales.FORMATO_CANTIDAD

        ' The adapter opens and closes its own connection during Fill, so no explicit connection
        ' is needed here.
        Using sqlagp As New SqlClient.SqlDataAdapter("SELECT * FROM TIPOS_COMPROBANTE_RECEPCION", Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER)
            Dim dt As New DataTable
            sqlagp.Fill(dt)
            Dim bsDatos As New BindingSource
            bsDatos.DataSource = dt
            ' ValueMember TIPO is what Load assigns through SelectedValue and what INSERT and
            ' UPDATE receive; DESCRIPCION is what the user sees.
            txtTipo_comprobante.DataSource = bsDatos
            txtTipo_comprobante.ValueMember = "TIPO"
            txtTipo_comprobante.DisplayMember = "DESCRIPCION"
            bsDatos.Sort = "TIPO"
            ' Clears the selection so a new reception starts without a type. ValidaDatos refuses
            ' to save while SelectedValue is Nothing, which forces the user to choose one.
            txtTipo_comprobante.SelectedIndex = -1
        End Using

        flag_new = False

        ' Replaces the quantity column's default style with a right-aligned one that uses the
        ' global quantity format.
        Dim DataGridViewCellStyle As New DataGridViewCellStyle
        DataGridViewCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle.Format = Fenix_Datos_GT.mVariablesGlobales.FORMATO_CANTIDAD
        dgcCantidad.DefaultCellStyle = DataGridViewCellStyle

        Dim DataGridViewCellStyle1 As New DataGridViewCellStyle
        DataGridViewCellStyle1.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle1.Format = Fenix_Datos_GT.mVariablesGlobales.FORMATO_PRECIO


        bsItems.DataSource = dsMovimientos_compras_recepcion.ITEMS

        ' With automatic columns off, the grid shows only the columns defined on the form, bound
        ' to ITEMS fields such as the one read through dgcRenglon.
        dg.AutoGenerateColumns = False

        dg.DataSource = bsItems

        ' With the scanner disabled, the panel and both quantity labels are hidden, so the scanner
        ' paths are only reachable when the configuration enables them.
        If ZenlaNix.oConfiguracionLocalEmpresa.VENDER_CON_ESCANER = False Then
            PanelEscaner.Visible = False
            CantidadEscaner2ToolStripStatusLabel.Visible = False
            CantidadEscaner1ToolStripStatusLabel.Visible = False
        Else
            PanelEscaner.Visible = True
            CantidadEscaner2ToolStripStatusLabel.Visible = True
            CantidadEscaner1ToolStripStatusLabel.Visible = True
            ' The second label holds the quantity applied to the next scanned item. It starts at
            ' 1; a "*" entry changes it, and ParseEscanerCodigoNormal resets it to 1 after each
            ' line.
            CantidadEscaner2ToolStripStatusLabel.Text = Format(1, Fenix_Datos_GT.mVariablesGlobales.FORMATO_CANTIDAD)
            txtEscaner.Focus()
        End If

    End Sub

    ''' <summary>
    ''' F12 saves and Escape asks to cancel, through the same handlers as the buttons, so both keys
    ''' go through the same validation and confirmation.
    ''' </summary>
    Private Sub frmMovimientos_compras_recepcion_editar_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F12 Then
            cmdGrabar_click(sender, e)
        End If

        If e.KeyCode = Keys.Escape Then
            cmdCancelar_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' For a new reception, only the reception date is filled in. For an existing one, a single
    ''' connection reads the header, then the item lines, then the imputations, so the local tables
    ''' mirror what was stored.
    ''' </summary>
    Private Sub frmMovimientos_compras_recepcion_nuevo_Load(sender As Object, e As EventArgs) Handles Me.Load
        If Me.PARAMETRO_REGISTRO = 0 Then
            txtFecha_recepcion.Text = Format(Date.Today, "dd/MM/yyyy")
            Exit Sub
        End If
        Using sqlcnx As New SqlClient.SqlConnection(Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER)
            sqlcnx.Open()

            ' Both queries filter on REGISTRO_CUIT as well as REGISTRO, so only rows of the
            ' current company are read.
            Using sqlcmd As New SqlClient.SqlCommand("SELECT * FROM COMPRAS_RECEPCION WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO = @REGISTRO", sqlcnx)
                sqlcmd.Parameters.AddWithValue("@REGISTRO_CUIT", Fenix_Datos_GT.mDB.REGISTRO_CUIT)
                sqlcmd.Parameters.AddWithValue("@REGISTRO", PARAMETRO_REGISTRO)
                Dim reader As SqlClient.SqlDataReader = sqlcmd.ExecuteReader
                ' The header row is read without testing the result of Read, and the columns below
                ' are read from it directly.
                reader.Read()

                Me.PARAMETRO_NUMERO_ALMACEN = reader("NUMERO_ALMACEN")
                ' Matched against the combo's TIPO value, which selects the stored type in the
                ' list.
                txtTipo_comprobante.SelectedValue = reader("tipo_comprobante")

                ' Uses the same layouts as the LostFocus handlers: dd/MM/yyyy dates, NUMERO1
                ' padded to 5 digits and NUMERO2 to 8. For example, 3 shows as 00003 and 1234 as
                ' 00001234.
                txtFecha.Text = Format(reader("FECHA"), "dd/MM/yyyy")
                txtLetra.Text = reader("letra").ToString
                txtNumero1.Text = Format(reader("NUMERO1"), "00000")
                txtNumero2.Text = Format(reader("NUMERO2"), "00000000")

                ' A missing supplier number becomes empty text rather than the text of DBNull.
                ' ValidaDatos then rejects saving until a number is entered.
                If reader("numero_proveedor") IsNot System.DBNull.Value Then
                    txtNumero_proveedor.Text = reader("numero_proveedor").ToString
                Else
                    txtNumero_proveedor.Text = ""
                End If
                ' The stored name is shown as is, not looked up again. It changes only if the
                ' supplier box loses focus.
                txtNombre.Text = reader("NOMBRE").ToString

                txtFecha_recepcion.Text = Format(reader("fecha_recepcion"), "dd/MM/yyyy")

                ' Restores the stored billing-control type so that the prompt in cmdGrabar_click
                ' starts from it.
                Me.PARAMETRO_TIPO_CONTROL_FACTURACION = reader("TIPO_CONTROL_FACTURACION")

                Me.PARAMETRO_NUMERO_ALMACEN = reader("NUMERO_ALMACEN")

                reader.Close()
            End Using

            ' Reads the lines in RENGLON order and copies each one into the local ITEMS table,
            ' field by field, because the two typed datasets have different row classes.
            Using sqlagr As New SqlClient.SqlDataAdapter("SELECT * FROM COMPRAS_RECEPCION_ITEMS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO = @REGISTRO ORDER BY RENGLON", sqlcnx)
                sqlagr.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", Fenix_Datos_GT.mDB.REGISTRO_CUIT)
                sqlagr.SelectCommand.Parameters.AddWithValue("@REGISTRO", PARAMETRO_REGISTRO)
                Dim dt As New Fenix_Datos_GT.DataSetCOMPRAS_RECEPCION.COMPRAS_RECEPCION_ITEMSDataTable
                sqlagr.Fill(dt)
                For i As Integer = 0 To dt.Rows.Count - 1
                    Dim drRow As Fenix_Datos_GT.DataSetCOMPRAS_RECEPCION.COMPRAS_RECEPCION_ITEMSRow = dt.Rows(i)
                    Dim ITEMS As DataSetMovimientos_compras_recepcion_compra.ITEMSRow = dsMovimientos_compras_recepcion.ITEMS.NewITEMSRow
                    ITEMS.RENGLON = drRow.RENGLON
                    ITEMS.TIPO_CONCEPTO = drRow.TIPO_CONCEPTO
                    ' Only the first character of the concept description is kept for the grid.
                    ITEMS.DESCRIPCION_TIPO_CONCEPTO = Fenix_Datos_GT.oTIPOS_CONCEPTO_COMPRA.SELECT_DESCRIPCION(drRow.TIPO_CONCEPTO).Substring(0, 1)
                    ITEMS.CODIGO = drRow.CODIGO
                    ITEMS.DESCRIPCION = drRow.DESCRIPCION
                    ITEMS.CODIGO_BARRAS = drRow.CODIGO_BARRAS
                    ITEMS.UNIDAD_MEDIDA = drRow.UNIDAD_MEDIDA
                    ITEMS.UNIDAD_MEDIDA_COMPRA = drRow.UNIDAD_MEDIDA_COMPRA
                    ITEMS.COEFICIENTE_UNIDAD_MEDIDA = drRow.COEFICIENTE_UNIDAD_MEDIDA
                    ITEMS.CANTIDAD_ACEPTADO = drRow.CANTIDAD_ACEPTADO
                    ITEMS.CANTIDAD_RECHAZADO = drRow.CANTIDAD_RECHAZADO

                    ' In the local table CANTIDAD_FACTURADO is text formatted with the quantity
                    ' format. cmdGrabar_click converts it back with Decimal.Parse under the
                    ' current culture, so the format must stay parseable.
                    ITEMS.CANTIDAD_FACTURADO = Format(drRow.CANTIDAD_FACTURADO, Fenix_Datos_GT.mVariablesGlobales.FORMATO_CANTIDAD)

                    ITEMS.LETRA_FACTURA = drRow.LETRA_FACTURA
                    ' A null invoice number is stored locally as Short.MinValue, and a null second
                    ' number as Integer.MinValue. New lines use the same markers, and
                    ' cmdGrabar_click copies them back as they are.
                    If drRow.IsNUMERO1_FACTURANull = False Then
                        ITEMS.NUMERO1_FACTURA = drRow.NUMERO1_FACTURA
                    Else
                        ITEMS.NUMERO1_FACTURA = Short.MinValue
                    End If

                    If drRow.IsNUMERO2_FACTURANull = False Then
                        ITEMS.NUMERO2_FACTURA = drRow.NUMERO2_FACTURA
                    Else
                        ITEMS.NUMERO2_FACTURA = Integer.MinValue
                    End If

                    ITEMS.OBSERVACIONES = drRow.OBSERVACIONES

                    dsMovimientos_compras_recepcion.ITEMS.AddITEMSRow(ITEMS)
                    ' Keeps RENGLON at the largest stored line number, so lines added afterwards
                    ' do not collide with loaded ones.
                    If RENGLON < drRow.RENGLON Then
                        RENGLON = drRow.RENGLON
                    End If

                Next
            End Using

            ' The stored imputations are loaded with their RENGLON, which links each one to a
            ' loaded ITEMS line. Modificar and Quitar check this table before touching a line.
            Using sqlagr As New SqlClient.SqlDataAdapter("SELECT * FROM COMPRAS_RECEPCION_ORDENES_COMPRA WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO = @REGISTRO ORDER BY RENGLON", sqlcnx)
                sqlagr.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", Fenix_Datos_GT.mDB.REGISTRO_CUIT)
                sqlagr.SelectCommand.Parameters.AddWithValue("@REGISTRO", PARAMETRO_REGISTRO)
                Dim dt As New Fenix_Datos_GT.DataSetCOMPRAS_RECEPCION.COMPRAS_RECEPCION_ORDENES_COMPRADataTable
                sqlagr.Fill(dt)
                For i As Integer = 0 To dt.Rows.Count - 1
                    Dim drRow As Fenix_Datos_GT.DataSetCOMPRAS_RECEPCION.COMPRAS_RECEPCION_ORDENES_COMPRARow = dt.Rows(i)
                    Dim drGrabar As DataSetMovimientos_compras_recepcion_compra.COMPRAS_RECEPCION_ORDENES_COMPRARow = dsMovimientos_compras_recepcion.COMPRAS_RECEPCION_ORDENES_COMPRA.NewCOMPRAS_RECEPCION_ORDENES_COMPRARow
                    drGrabar.RENGLON = drRow.RENGLON
                    drGrabar.REGISTRO_ORDEN_COMPRA = drRow.REGISTRO_ORDEN_COMPRA
                    drGrabar.RENGLON_ORDEN_COMPRA = drRow.RENGLON_ORDEN_COMPRA
                    drGrabar.CANTIDAD = drRow.CANTIDAD
                    dsMovimientos_compras_recepcion.COMPRAS_RECEPCION_ORDENES_COMPRA.AddCOMPRAS_RECEPCION_ORDENES_COMPRARow(drGrabar)
                Next
            End Using
        End Using

    End Sub

    ''' <summary>
    ''' Asks for confirmation with No as the default button. Answering No keeps the form open;
    ''' answering Yes closes it without writing anything and with CANCELADO True.
    ''' </summary>
    Private Sub cmdCancelar_Click(sender As Object, e As System.EventArgs) Handles cmdCancelar.Click

        If MessageBox.Show("Está seguro que desea cancelar el comprobante?",
                   "ATENCION", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If


        CANCELADO = True
        Me.Close()

    End Sub

    ''' <summary>
    ''' Selects the whole content on focus so a new number overwrites the old one.
    ''' </summary>
    Private Sub txtNumero_proveedor_GotFocus(sender As Object, e As EventArgs) Handles txtNumero_proveedor.GotFocus
        txtNumero_proveedor.SelectAll()
    End Sub

    ''' <summary>
    ''' F3 opens the same supplier search as the button.
    ''' </summary>
    Private Sub txtNumero_proveedor_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtNumero_proveedor.KeyDown
        If e.KeyCode = Keys.F3 Then
            cmdBuscarProveedor_Click(sender, e)
        End If
    End Sub

    Private Sub txtNumero_proveedor_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumero_proveedor.KeyPress
        ' Filters keystrokes through KeyPressed in its Fecha mode, the same mode used for the date
        ' boxes and for txtNumero1 and txtNumero2.
        KeyPressed(e, Fenix_Datos_GT.mTiposGeneral.KeyPressedENUM.Fecha)
    End Sub

    ''' <summary>
    ''' Clears the name first, so a non-numeric or unknown number leaves the name empty. A found
    ''' supplier fills NOMBRE, and txtNombre is the name later passed to INSERT or UPDATE.
    ''' </summary>
    Private Sub txtNumero_proveedor_LostFocus(sender As Object, e As EventArgs) Handles txtNumero_proveedor.LostFocus
        Me.txtNombre.Text = ""
        Dim numero_proveedor As Integer
        If Integer.TryParse(txtNumero_proveedor.Text, numero_proveedor) = False Then
            Exit Sub
        End If
        Using sqlcnx As New SqlClient.SqlConnection(Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER)
            sqlcnx.Open()
            Using sqlcmd As New SqlClient.SqlCommand("SELECT * FROM TABLA_PROVEEDORES WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO = @NUMERO", sqlcnx)
                sqlcmd.Parameters.AddWithValue("@REGISTRO_CUIT", Fenix_Datos_GT.mDB.REGISTRO_CUIT)
                sqlcmd.Parameters.AddWithValue("@NUMERO", numero_proveedor)
                Dim reader As SqlClient.SqlDataReader = sqlcmd.ExecuteReader
                ' Only the first matching row is used. No match leaves the name that was cleared
                ' above.
                If reader.Read Then
                    txtNombre.Text = reader("NOMBRE").ToString
                End If
                reader.Close()
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' Integer.MinValue from the search means nothing was chosen, and the box is left untouched.
    ''' </summary>
    Private Sub cmdBuscarProveedor_Click(sender As Object, e As EventArgs) Handles cmdBuscarProveedor.Click
        Dim numero As Integer = oBuscar_proveedor.Buscar
        If numero = Integer.MinValue Then
            Exit Sub
        End If
        txtNumero_proveedor.Text = numero.ToString
        ' Setting Text does not raise LostFocus, so the handler is called directly to load the
        ' name. Focus and TAB then move the caret on to the next field.
        txtNumero_proveedor_LostFocus(sender, e)
        txtNumero_proveedor.Focus()
        SendKeys.Send("{TAB}")
    End Sub

    ''' <summary>
    ''' Validates, asks for the billing-control type when editing, copies the local tables into a
    ''' DataSetCOMPRAS_RECEPCION and writes everything through one transaction. Any early exit
    ''' leaves the form open with CANCELADO unchanged.
    ''' </summary>
    Private Sub cmdGrabar_click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdGrabar.Click

        If ValidaDatos() = False Then Exit Sub

        ' Existing receptions reconfirm the billing-control type, starting from the current value.
        ' Choosing CANCELADO in that dialog aborts the save with nothing written.
        If PARAMETRO_REGISTRO <> 0 Then
            oBuscar_tipo_control_facturacion_remito.Buscar(PARAMETRO_TIPO_CONTROL_FACTURACION, True)
            If oBuscar_tipo_control_facturacion_remito.tipo = Fenix_Datos_GT.mTiposGeneral.TiposControlFacturacionRemitoENUM.CANCELADO Then
                Exit Sub
            End If
            PARAMETRO_TIPO_CONTROL_FACTURACION = oBuscar_tipo_control_facturacion_remito.tipo
        End If

        ' Parsed only after ValidaDatos has accepted the text. ValidaDatos checks NUMERO2 with
        ' Long, while it is parsed here as Integer.
        Dim NUMERO1 As Integer = Integer.Parse(txtNumero1.Text)
        Dim NUMERO2 As Integer = Integer.Parse(txtNumero2.Text)

        ' The data-layer dataset is built in memory and handed to INSERT or UPDATE together with
        ' the header values.
        Dim dsCOMPRAS_RECEPCION As New Fenix_Datos_GT.DataSetCOMPRAS_RECEPCION

        ' Every row in ITEMS is copied, which is why Quitar calls AcceptChanges after a removal.
        For i As Integer = 0 To Me.dsMovimientos_compras_recepcion.ITEMS.Count - 1
            Dim drITEM As DataSetMovimientos_compras_recepcion_compra.ITEMSRow = Me.dsMovimientos_compras_recepcion.ITEMS(i)

            Dim ITEM_grabar As Fenix_Datos_GT.DataSetCOMPRAS_RECEPCION.COMPRAS_RECEPCION_ITEMSRow = dsCOMPRAS_RECEPCION.COMPRAS_RECEPCION_ITEMS.NewCOMPRAS_RECEPCION_ITEMSRow

            ITEM_grabar.RENGLON = drITEM.RENGLON
            ITEM_grabar.TIPO_CONCEPTO = drITEM.TIPO_CONCEPTO
            ITEM_grabar.CODIGO = drITEM.CODIGO
            ITEM_grabar.DESCRIPCION = drITEM.DESCRIPCION
            ITEM_grabar.CODIGO_BARRAS = drITEM.CODIGO_BARRAS
            ITEM_grabar.UNIDAD_MEDIDA = drITEM.UNIDAD_MEDIDA
            ITEM_grabar.UNIDAD_MEDIDA_COMPRA = drITEM.UNIDAD_MEDIDA_COMPRA
            ITEM_grabar.COEFICIENTE_UNIDAD_MEDIDA = drITEM.COEFICIENTE_UNIDAD_MEDIDA

            ITEM_grabar.CANTIDAD_ACEPTADO = drITEM.CANTIDAD_ACEPTADO
            ITEM_grabar.CANTIDAD_RECHAZADO = drITEM.CANTIDAD_RECHAZADO
            ' Turns the formatted text kept in the local table back into a Decimal under the
            ' current culture.
            ITEM_grabar.CANTIDAD_FACTURADO = Decimal.Parse(drITEM.CANTIDAD_FACTURADO)
            ITEM_grabar.LETRA_FACTURA = drITEM.LETRA_FACTURA
            ' The MinValue markers for an unknown invoice number are passed through unchanged.
            ITEM_grabar.NUMERO1_FACTURA = drITEM.NUMERO1_FACTURA
            ITEM_grabar.NUMERO2_FACTURA = drITEM.NUMERO2_FACTURA
            ITEM_grabar.OBSERVACIONES = drITEM.OBSERVACIONES

            ' BULTO is looked up in the sales-items table only for lines with a code. Lines added
            ' as items without a code have an empty CODIGO and get False.
            If drITEM.CODIGO <> "" Then
                ITEM_grabar.BULTO = Fenix_Datos_GT.oTABLA_ITEMS_VENTA.SELECT_BULTO(drITEM.CODIGO)

            Else
                ITEM_grabar.BULTO = False
            End If

            dsCOMPRAS_RECEPCION.COMPRAS_RECEPCION_ITEMS.AddCOMPRAS_RECEPCION_ITEMSRow(ITEM_grabar)
        Next

        ' Imputations keep their RENGLON, so each one still refers to the same line number as the
        ' copied items.
        For i As Integer = 0 To Me.dsMovimientos_compras_recepcion.COMPRAS_RECEPCION_ORDENES_COMPRA.Count - 1
            Dim drOrdencompra As DataSetMovimientos_compras_recepcion_compra.COMPRAS_RECEPCION_ORDENES_COMPRARow = Me.dsMovimientos_compras_recepcion.COMPRAS_RECEPCION_ORDENES_COMPRA(i)

            Dim drOrdencomra_grabar As Fenix_Datos_GT.DataSetCOMPRAS_RECEPCION.COMPRAS_RECEPCION_ORDENES_COMPRARow = dsCOMPRAS_RECEPCION.COMPRAS_RECEPCION_ORDENES_COMPRA.NewCOMPRAS_RECEPCION_ORDENES_COMPRARow

            drOrdencomra_grabar.RENGLON = drOrdencompra.RENGLON
            drOrdencomra_grabar.REGISTRO_ORDEN_COMPRA = drOrdencompra.REGISTRO_ORDEN_COMPRA
            drOrdencomra_grabar.RENGLON_ORDEN_COMPRA = drOrdencompra.RENGLON_ORDEN_COMPRA
            drOrdencomra_grabar.CANTIDAD = drOrdencompra.CANTIDAD

            dsCOMPRAS_RECEPCION.COMPRAS_RECEPCION_ORDENES_COMPRA.AddCOMPRAS_RECEPCION_ORDENES_COMPRARow(drOrdencomra_grabar)
        Next

        ' Validated by ValidaDatos as an existing supplier number.
        Dim codigo_proveedor As Integer = Integer.Parse(txtNumero_proveedor.Text)

        Using sqlcnx As New SqlClient.SqlConnection(Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER)
            sqlcnx.Open()
            ' The transaction is passed to INSERT or UPDATE. Commit is reached only if that call
            ' returns normally; if an exception escapes, disposing the connection rolls back the
            ' uncommitted transaction.
            Dim sqltrx As SqlClient.SqlTransaction = sqlcnx.BeginTransaction
            If PARAMETRO_REGISTRO = 0 Then
                ' The supplier's IVA condition, document, address, postal code and province are
                ' read from TABLA_PROVEEDORES at save time. The name comes from txtNombre, and the
                ' user's name comes from SEGURIDAD_USUARIOS for mDB.USUARIO.
                Me.registro_recepcion_compra = Fenix_Datos_GT.oCOMPRAS_RECEPCION.INSERT(sqltrx,
                                                                                         Me.PARAMETRO_NUMERO_ALMACEN,
                                                                                         txtTipo_comprobante.SelectedValue,
                                                                                         Date.Parse(txtFecha_recepcion.Text),
                                                                                         Date.Parse(txtFecha.Text),
                                                                                         txtLetra.Text,
                                                                                         NUMERO1,
                                                                                         NUMERO2,
                                                                                         codigo_proveedor,
                                                                                         Fenix_Datos_GT.oTABLA_PROVEEDORES.SELECT_CONDICION_IVA(codigo_proveedor),
                                                                                         Fenix_Datos_GT.oTABLA_PROVEEDORES.SELECT_TIPO_DOCUMENTO(codigo_proveedor),
                                                                                         Fenix_Datos_GT.oTABLA_PROVEEDORES.SELECT_NUMERO_DOCUMENTO(codigo_proveedor),
                                                                                         txtNombre.Text,
                                                                                         Fenix_Datos_GT.oTABLA_PROVEEDORES.SELECT_CALLE(codigo_proveedor),
                                                                                         Fenix_Datos_GT.oTABLA_PROVEEDORES.SELECT_NUMERO_CASA(codigo_proveedor),
                                                                                         Fenix_Datos_GT.oTABLA_PROVEEDORES.SELECT_PISO(codigo_proveedor),
                                                                                         Fenix_Datos_GT.oTABLA_PROVEEDORES.SELECT_DPTO(codigo_proveedor),
                                                                                         Fenix_Datos_GT.oTABLA_PROVEEDORES.SELECT_LOCALIDAD(codigo_proveedor),
                                                                                         Fenix_Datos_GT.oTABLA_PROVEEDORES.SELECT_CP(codigo_proveedor),
                                                                                         Fenix_Datos_GT.oTABLA_PROVEEDORES.SELECT_CODIGO_PROVINCIA(codigo_proveedor),
                                                                                         "",
                                                                                         Fenix_Datos_GT.oSEGURIDAD_USUARIOS.SELECT_SEGURIDAD_USUARIOS_NOMBRE(Fenix_Datos_GT.mDB.USUARIO),
                                                                                         Me.PARAMETRO_TIPO_CONTROL_FACTURACION,
                                                                                         dsCOMPRAS_RECEPCION)
            Else
                ' Receives the same values as INSERT plus PARAMETRO_REGISTRO as the key.
                ' registro_recepcion_compra stays 0 on this path.
                Fenix_Datos_GT.oCOMPRAS_RECEPCION.UPDATE(sqltrx,
                                                         Me.PARAMETRO_REGISTRO,
                                                         Me.PARAMETRO_NUMERO_ALMACEN,
                                                         txtTipo_comprobante.SelectedValue,
                                                         Date.Parse(txtFecha_recepcion.Text),
                                                         Date.Parse(txtFecha.Text),
                                                         txtLetra.Text,
                                                         NUMERO1,
                                                         NUMERO2,
                                                         codigo_proveedor,
                                                         Fenix_Datos_GT.oTABLA_PROVEEDORES.SELECT_CONDICION_IVA(codigo_proveedor),
                                                         Fenix_Datos_GT.oTABLA_PROVEEDORES.SELECT_TIPO_DOCUMENTO(codigo_proveedor),
                                                         Fenix_Datos_GT.oTABLA_PROVEEDORES.SELECT_NUMERO_DOCUMENTO(codigo_proveedor),
                                                         txtNombre.Text,
                                                         Fenix_Datos_GT.oTABLA_PROVEEDORES.SELECT_CALLE(codigo_proveedor),
                                                         Fenix_Datos_GT.oTABLA_PROVEEDORES.SELECT_NUMERO_CASA(codigo_proveedor),
                                                         Fenix_Datos_GT.oTABLA_PROVEEDORES.SELECT_PISO(codigo_proveedor),
                                                         Fenix_Datos_GT.oTABLA_PROVEEDORES.SELECT_DPTO(codigo_proveedor),
                                                         Fenix_Datos_GT.oTABLA_PROVEEDORES.SELECT_LOCALIDAD(codigo_proveedor),
                                                         Fenix_Datos_GT.oTABLA_PROVEEDORES.SELECT_CP(codigo_proveedor),
                                                         Fenix_Datos_GT.oTABLA_PROVEEDORES.SELECT_CODIGO_PROVINCIA(codigo_proveedor),
                                                         "",
                                                         Fenix_Datos_GT.oSEGURIDAD_USUARIOS.SELECT_SEGURIDAD_USUARIOS_NOMBRE(Fenix_Datos_GT.mDB.USUARIO),
                                                         Me.PARAMETRO_TIPO_CONTROL_FACTURACION,
                                                         dsCOMPRAS_RECEPCION)
            End If

            sqltrx.Commit()
        End Using

        MessageBox.Show("El registro ha sido grabado.",
                        "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)


        ' The form is hidden rather than closed, which ends ShowDialog while keeping the instance
        ' alive, so the caller can read CANCELADO and registro_recepcion_compra.
        CANCELADO = False
        Me.Hide()
    End Sub

    ''' <summary>
    ''' Checks, in order, the document date, NUMERO1, NUMERO2, the receipt type, the supplier number
    ''' and its existence, the reception date, and for existing receptions the warehouse. The first
    ''' failure shows a message, focuses the offending control and returns False.
    ''' </summary>
    Private Function ValidaDatos() As Boolean
        Dim fecha As Date
        ' Date.TryParse uses the current culture, while the boxes are filled in dd/MM/yyyy.
        If Date.TryParse(txtFecha.Text, fecha) = False Then
            MessageBox.Show("Fecha inválida.",
                            "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtFecha.Focus()
            Return False
        End If

        Dim NUMERO1 As Integer
        If Integer.TryParse(txtNumero1.Text, NUMERO1) = False Then
            MessageBox.Show("Número de comprobante inválido.",
                            "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtNumero1.Focus()
            Return False
        End If

        Dim NUMERO2 As Long
        If Long.TryParse(txtNumero2.Text, NUMERO2) = False Then
            MessageBox.Show("Número de comprobante inválido.",
                            "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtNumero2.Focus()
            Return False
        End If

        ' Nothing here means no type was chosen, because the constructor leaves the combo with
        ' SelectedIndex -1.
        If txtTipo_comprobante.SelectedValue Is Nothing Then
            Fenix_Mensajes_Pantalla.oMessageBox.MostrarError("Indique el tipo de comprobante.",
                                                                "Grabar informe de recepción de compra.")
            txtTipo_comprobante.Focus()
            Return False
        End If

        Dim numero_proveedor As Integer
        If Integer.TryParse(txtNumero_proveedor.Text, numero_proveedor) = False Then
            MessageBox.Show("Número de proveedor incorrecto.",
                            "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtNumero_proveedor.Focus()
            Return False
        End If

        ' A number that parses but is not in TABLA_PROVEEDORES is rejected before any supplier
        ' lookup happens on save.
        If Fenix_Datos_GT.oTABLA_PROVEEDORES.EXISTE(numero_proveedor) = False Then
            MessageBox.Show("Número de proveedor inexistente.",
                            "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtNumero_proveedor.Focus()
            Return False
        End If

        Dim fechaRecepcion As Date
        If Date.TryParse(Me.txtFecha_recepcion.Text, fechaRecepcion) = False Then
            MessageBox.Show("Fecha inválida.",
                            "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtFecha_recepcion.Focus()
            Return False
        End If

        ' When editing, the user confirms the warehouse, starting from the current one. A returned
        ' NUMERO of 0 stops the save silently; any other value replaces PARAMETRO_NUMERO_ALMACEN.
        If PARAMETRO_REGISTRO <> 0 Then
            oBuscar_numero_almacen.Buscar(PARAMETRO_NUMERO_ALMACEN)
            If oBuscar_numero_almacen.NUMERO = 0 Then
                Return False
            End If
            PARAMETRO_NUMERO_ALMACEN = oBuscar_numero_almacen.NUMERO
        End If

        Return True

    End Function

    ''' <summary>
    ''' Adds a catalogued item typed into the item dialog. The supplier must be valid and existing
    ''' first, the same check done by search, add-without-code and modify.
    ''' </summary>
    Private Sub AgregarToolStripButton_Click(sender As Object, e As EventArgs) Handles AgregarItemVentaToolStripButton.Click

        Dim numero_proveedor As Integer
        If Integer.TryParse(txtNumero_proveedor.Text, numero_proveedor) = False Then
            MessageBox.Show("Número de proveedor inválido.",
                            "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        If Fenix_Datos_GT.oTABLA_PROVEEDORES.EXISTE(numero_proveedor) = False Then
            MessageBox.Show("Número de proveedor inexistente.",
                            "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        ' Uses the My.Forms default instance. Disposing it on every path makes the next access
        ' create a fresh dialog with empty fields.
        With My.Forms.frmMovimientos_compras_recepcion_grabar_item
            .ShowDialog()

            If .CANCELADO = True Then
                .Dispose()
                Exit Sub
            End If

            ' The counter advances only after the dialog is confirmed, so cancelled dialogs do not
            ' use up line numbers.
            RENGLON += 1

            Dim ITEMS As DataSetMovimientos_compras_recepcion_compra.ITEMSRow = dsMovimientos_compras_recepcion.ITEMS.NewITEMSRow

            ITEMS.RENGLON = RENGLON
            ' Lines entered with a code get concept type 1, the same value ADD_ITEM and the search
            ' path use.
            ITEMS.TIPO_CONCEPTO = 1
            ITEMS.DESCRIPCION_TIPO_CONCEPTO = Fenix_Datos_GT.oTIPOS_CONCEPTO_COMPRA.SELECT_DESCRIPCION(1).Substring(0, 1)
            ITEMS.CODIGO = .txtCodigo.Text
            ITEMS.DESCRIPCION = .txtDescripcion.Text
            ' The barcode is read from the sales-items table for the code, not from the dialog.
            ITEMS.CODIGO_BARRAS = Fenix_Datos_GT.oTABLA_ITEMS_VENTA.SELECT_CODIGO_BARRAS(.txtCodigo.Text)
            ITEMS.UNIDAD_MEDIDA = .txtUnidad_medida.Text
            ITEMS.UNIDAD_MEDIDA_COMPRA = .txtUnidad_medida_compra.Text
            ITEMS.COEFICIENTE_UNIDAD_MEDIDA = Decimal.Parse(.txtCoeficiente_unidad_medida.Text)
            ITEMS.CANTIDAD_ACEPTADO = Decimal.Parse(.txtCantidad_aceptado.Text)
            ITEMS.CANTIDAD_RECHAZADO = Decimal.Parse(.txtCantidad_rechazado.Text)

            ' A new line has nothing invoiced yet: quantity 0 in the quantity format, an empty
            ' letter, the MinValue markers and empty observations.
            ITEMS.CANTIDAD_FACTURADO = Format(0, Fenix_Datos_GT.mVariablesGlobales.FORMATO_CANTIDAD)
            ITEMS.LETRA_FACTURA = ""
            ITEMS.NUMERO1_FACTURA = Short.MinValue
            ITEMS.NUMERO2_FACTURA = Integer.MinValue
            ITEMS.OBSERVACIONES = ""

            dsMovimientos_compras_recepcion.ITEMS.AddITEMSRow(ITEMS)

            ' Find returns the index of the line with the new RENGLON, which moves the grid
            ' selection onto it.
            bsItems.Position = bsItems.Find("RENGLON", RENGLON)

            .Dispose()
        End With


    End Sub

    ''' <summary>
    ''' Edits the selected line in place through its bound row, so the grid reflects the change
    ''' without reloading.
    ''' </summary>
    Private Sub ModificarToolStripButton_Click(sender As Object, e As EventArgs) Handles ModificarToolStripButton.Click
        If dg.CurrentRow Is Nothing Then
            MessageBox.Show("Seleccione un renglón.",
           "ATENCINO", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub

        End If

        Dim numero_proveedor As Integer
        If Integer.TryParse(txtNumero_proveedor.Text, numero_proveedor) = False Then
            MessageBox.Show("Número de proveedor inválido.",
                            "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        If Fenix_Datos_GT.oTABLA_PROVEEDORES.EXISTE(numero_proveedor) = False Then
            MessageBox.Show("Número de proveedor inexistente.",
                            "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        ' The key is read from the grid's RENGLON cell, and FindByRENGLON locates the matching
        ' ITEMS row.
        Dim ITEMS As DataSetMovimientos_compras_recepcion_compra.ITEMSRow =
           Me.dsMovimientos_compras_recepcion.ITEMS.FindByRENGLON(dg.CurrentRow.Cells(dgcRenglon.Name).Value)

        ' Lines with imputations cannot be edited here. ProcesarImputacionesOrdenesCompra
        ' subtracts imputed quantities from CANTIDAD_ACEPTADO, and a hand edit would break that
        ' balance.
        If dsMovimientos_compras_recepcion.COMPRAS_RECEPCION_ORDENES_COMPRA.Select("RENGLON = " & ITEMS.RENGLON).Count > 0 Then
            Fenix_Mensajes_Pantalla.oMessageBox.MostrarError("El renglón contiene imputaciones a órdenes de compra.",
                                                                    "Modificar renglón en recepción de compras.",
                                                                    "Haga click en imputacion de órdenes de compra y modifique el renglón imputado.")
            Exit Sub
        End If

        ' Lines with a code open the item dialog with the code locked. Lines without a code open
        ' the dialog for items without a code, which edits only description, barcode, unit and
        ' quantities.
        If ITEMS.CODIGO <> "" Then
            With My.Forms.frmMovimientos_compras_recepcion_grabar_item
                .txtCodigo.Text = ITEMS.CODIGO
                .txtDescripcion.Text = ITEMS.DESCRIPCION
                ' The unit of measure is reloaded from the sales-items table rather than taken
                ' from the stored line.
                .txtUnidad_medida.Text = Fenix_Datos_GT.oTABLA_ITEMS_VENTA.SELECT_UNIDAD_MEDIDA(ITEMS.CODIGO)
                .txtUnidad_medida_compra.Text = ITEMS.UNIDAD_MEDIDA_COMPRA
                .txtCoeficiente_unidad_medida.Text = ITEMS.COEFICIENTE_UNIDAD_MEDIDA.ToString
                .txtCantidad_aceptado.Text = ITEMS.CANTIDAD_ACEPTADO.ToString
                .txtCantidad_rechazado.Text = ITEMS.CANTIDAD_RECHAZADO.ToString
                .txtCodigo.Enabled = False

                .ShowDialog()

                ' Values are copied back only on confirmation. Disposing afterwards lets the next
                ' use start from a fresh dialog.
                If .CANCELADO = False Then

                    ITEMS.CODIGO = .txtCodigo.Text
                    ITEMS.DESCRIPCION = .txtDescripcion.Text
                    ITEMS.UNIDAD_MEDIDA = .txtUnidad_medida.Text
                    ITEMS.UNIDAD_MEDIDA_COMPRA = .txtUnidad_medida_compra.Text
                    ITEMS.COEFICIENTE_UNIDAD_MEDIDA = Decimal.Parse(.txtCoeficiente_unidad_medida.Text)
                    ITEMS.CANTIDAD_ACEPTADO = Decimal.Parse(.txtCantidad_aceptado.Text)
                    ITEMS.CANTIDAD_RECHAZADO = Decimal.Parse(.txtCantidad_rechazado.Text)
                End If
                .Dispose()
            End With
        Else
            With My.Forms.frmMovimientos_compras_recepcion_grabar_item_inexistente
                .txtDescripcion.Text = ITEMS.DESCRIPCION
                .txtCodigo_barras.Text = ITEMS.CODIGO_BARRAS
                .txtUnidad_medida.Text = ITEMS.UNIDAD_MEDIDA
                .txtCantidad_aceptado.Text = ITEMS.CANTIDAD_ACEPTADO.ToString
                .txtCantidad_rechazado.Text = ITEMS.CANTIDAD_RECHAZADO.ToString

                .ShowDialog()

                If .CANCELADO = False Then
                    ITEMS.DESCRIPCION = .txtDescripcion.Text
                    ITEMS.CODIGO_BARRAS = .txtCodigo_barras.Text
                    ITEMS.UNIDAD_MEDIDA = .txtUnidad_medida.Text
                    ITEMS.CANTIDAD_ACEPTADO = Decimal.Parse(.txtCantidad_aceptado.Text)
                    ITEMS.CANTIDAD_RECHAZADO = Decimal.Parse(.txtCantidad_rechazado.Text)
                End If
                .Dispose()
            End With
        End If

    End Sub

    ''' <summary>
    ''' Removes the selected line unless it has purchase-order imputations. Without a current row it
    ''' does nothing.
    ''' </summary>
    Private Sub QuitarToolStripButton_Click(sender As Object, e As EventArgs) Handles QuitarToolStripButton.Click

        If dg.CurrentRow Is Nothing Then
            Exit Sub
        End If

        Dim renglon_seleccionado As Short = dg.CurrentRow.Cells(dgcRenglon.Name).Value
        Dim drArray As DataSetMovimientos_compras_recepcion_compra.ITEMSRow = dsMovimientos_compras_recepcion.ITEMS.Select("RENGLON = '" & renglon_seleccionado & "'")(0)


        ' The same guard as in Modificar: imputed lines can be removed only by changing the
        ' imputations.
        If dsMovimientos_compras_recepcion.COMPRAS_RECEPCION_ORDENES_COMPRA.Select("RENGLON = " & renglon_seleccionado).Count > 0 Then
            Fenix_Mensajes_Pantalla.oMessageBox.MostrarError("El renglón contiene imputaciones a órdenes de compra.",
                                                                    "Quitar renglón en recepción de compras.",
                                                                    "Haga click en imputacion de órdenes de compra y elimine el renglón quitando las imputaciones.")
            Exit Sub
        End If

        ' Removing the grid row removes the bound ITEMS row through the binding source.
        ' AcceptChanges then drops any row left in Deleted state, which the save loop would
        ' otherwise still index when it walks ITEMS.
        dg.Rows.Remove(dg.CurrentRow)
        dsMovimientos_compras_recepcion.ITEMS.AcceptChanges()

    End Sub

    ''' <summary>
    ''' The context menu entries reuse the toolbar handlers, so the checks stay in one place.
    ''' </summary>
    Private Sub AgregarToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AgregarToolStripMenuItem.Click
        Call AgregarToolStripButton_Click(sender, e)
    End Sub

    Private Sub ModificarImporteToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ModificarImporteToolStripMenuItem.Click
        Call ModificarToolStripButton_Click(sender, e)
    End Sub

    Private Sub BorrarToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BorrarToolStripMenuItem.Click
        Call QuitarToolStripButton_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Enables or disables the supplier search, cancel and save buttons together.
    ''' </summary>
    Private Sub HabilitacionControles(ByVal habilitar As Boolean)
        cmdBuscarProveedor.Enabled = habilitar
        cmdCancelar.Enabled = habilitar
        cmdGrabar.Enabled = habilitar
    End Sub

    Private Sub txtNumero_Transportista_KeyPress(sender As Object, e As KeyPressEventArgs)
        KeyPressed(e, Fenix_Datos_GT.mTiposGeneral.KeyPressedENUM.Numeros)
    End Sub

    ''' <summary>
    ''' Selecting on focus lets a typed date replace the old one.
    ''' </summary>
    Private Sub txtFecha_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFecha.GotFocus
        txtFecha.SelectAll()
    End Sub

    Private Sub txtFecha_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtFecha.KeyPress
        KeyPressed(e, Fenix_Datos_GT.mTiposGeneral.KeyPressedENUM.Fecha)
    End Sub


    ''' <summary>
    ''' Copies the picked date in the same dd/MM/yyyy layout used elsewhere. Focus and TAB then move
    ''' on to the next field.
    ''' </summary>
    Private Sub dtpFecha_CloseUp(sender As Object, e As EventArgs) Handles dtpFecha.CloseUp
        txtFecha.Text = Format(dtpFecha.Value, "dd/MM/yyyy")
        txtFecha.Focus()
        SendKeys.Send("{TAB}")

    End Sub

    Private Sub txtNumero1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNumero1.GotFocus
        txtNumero1.SelectAll()
    End Sub

    Private Sub txtNumero1_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumero1.KeyPress
        KeyPressed(e, Fenix_Datos_GT.mTiposGeneral.KeyPressedENUM.Fecha)
    End Sub

    ''' <summary>
    ''' Pads a valid number to 5 digits, so "12" becomes "00012". Text that is not a valid Short,
    ''' including values above 32767, is left as typed.
    ''' </summary>
    Private Sub txtNumero1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNumero1.LostFocus
        Dim numero As Short

        If Short.TryParse(txtNumero1.Text, numero) = True Then
            txtNumero1.Text = Format(numero, "00000")
        End If
    End Sub

    Private Sub txtNumero2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNumero2.GotFocus
        txtNumero2.SelectAll()
    End Sub

    Private Sub txtNumero2_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumero2.KeyPress
        KeyPressed(e, Fenix_Datos_GT.mTiposGeneral.KeyPressedENUM.Fecha)
    End Sub

    ''' <summary>
    ''' Pads to 8 digits using Long, so "345" becomes "00000345". Unparseable text is left for
    ''' ValidaDatos to reject.
    ''' </summary>
    Private Sub txtNumero2_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNumero2.LostFocus
        Dim numero As Long

        If Long.TryParse(txtNumero2.Text, numero) = True Then
            txtNumero2.Text = Format(numero, "00000000")
        End If
    End Sub

    ''' <summary>
    ''' Creates a supplier in its own dialog and copies the new number. Moving focus away with TAB
    ''' raises LostFocus, which loads the supplier name.
    ''' </summary>
    Private Sub cmdNuevo_proveedor_Click(sender As Object, e As EventArgs) Handles cmdNuevo_proveedor.Click
        With My.Forms.frmArchivos_proveedores_grabar
            .ShowDialog()
            If .CANCELADO Then
                .Dispose()
                Exit Sub
            End If
            txtNumero_proveedor.Text = .txtNumero.Text
            txtNumero_proveedor.Focus()
            SendKeys.Send("{TAB}")
            .Dispose()
        End With

    End Sub

    Private Sub txtTipo_documento_KeyPress(sender As Object, e As KeyPressEventArgs)
        KeyPressed(e, Fenix_Datos_GT.mTiposGeneral.KeyPressedENUM.Numeros)
    End Sub

    ''' <summary>
    ''' Keystrokes in the receipt-type combo go through the Numeros filter.
    ''' </summary>
    Private Sub txtTipo_comprobante_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtTipo_comprobante.KeyPress
        KeyPressed(e, Fenix_Datos_GT.mTiposGeneral.KeyPressedENUM.Numeros)
    End Sub

    Private Sub txtLetra_GotFocus(sender As Object, e As EventArgs) Handles txtLetra.GotFocus
        txtLetra.SelectAll()
    End Sub

    ''' <summary>
    ''' The letter box uses the Letra filter of KeyPressed.
    ''' </summary>
    Private Sub txtLetra_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtLetra.KeyPress
        KeyPressed(e, Fenix_Datos_GT.mTiposGeneral.KeyPressedENUM.Letra)
    End Sub

    Private Sub txtFecha_recepcion_GotFocus(sender As Object, e As EventArgs) Handles txtFecha_recepcion.GotFocus
        txtFecha_recepcion.SelectAll()
    End Sub

    Private Sub txtFecha_recepcion_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtFecha_recepcion.KeyPress
        KeyPressed(e, Fenix_Datos_GT.mTiposGeneral.KeyPressedENUM.Fecha)
    End Sub

    ''' <summary>
    ''' Same behaviour as the document-date picker, applied to the reception date.
    ''' </summary>
    Private Sub dtpFecha_recepcion_CloseUp(sender As Object, e As EventArgs) Handles dtpFecha_recepcion.CloseUp
        txtFecha_recepcion.Text = Format(dtpFecha_recepcion.Value, "dd/MM/yyyy")
        txtFecha_recepcion.Focus()
        SendKeys.Send("{TAB}")
    End Sub

    Private Sub txtTipo_control_facturacion_KeyPress(sender As Object, e As KeyPressEventArgs)
        KeyPressed(e, Fenix_Datos_GT.mTiposGeneral.KeyPressedENUM.Numeros)
    End Sub

    ''' <summary>
    ''' Enter parses the scanned text, F3 opens the item search and returns focus to the scanner
    ''' box, F10 saves, Escape asks to cancel, and Tab is marked handled.
    ''' </summary>
    Private Sub txtEscaner_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtEscaner.KeyDown
        If e.KeyCode = Keys.Return Then
            ParseEscaner(txtEscaner.Text)
        ElseIf e.KeyCode = Keys.F3 Then
            BuscarItemVentaToolStripButton1_Click(sender, e)
            txtEscaner.Focus()
        ElseIf e.KeyCode = Keys.F10 Then
            e.Handled = True
            ' Refuses F10 while the grid is empty. The save button and F12 do not run this check.
            If dg.Rows.Count = 0 Then
                MessageBox.Show("No puede grabar. Ingrese los productos y reintente.",
                                "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            cmdGrabar_click(sender, e)
        ElseIf e.KeyCode = Keys.Escape Then
            e.Handled = True
            cmdCancelar_Click(sender, e)
        ElseIf e.KeyCode = Keys.Tab Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Upper-cases each typed character, so scanned or typed codes reach the lookups in upper case.
    ''' </summary>
    Private Sub txtEscaner_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtEscaner.KeyPress

        e.KeyChar = UCase(e.KeyChar)

    End Sub

    ''' <summary>
    ''' Reads the scanner box in one of three ways. Text starting with "*" sets the quantity for the
    ''' next item, text starting with an apostrophe is taken as an item code, and anything else is
    ''' treated as a barcode.
    ''' </summary>
    Private Sub ParseEscaner(ByVal codigo_escaner As String)

        If txtEscaner.Text.Length = 0 Then Exit Sub

        ' "*2.5" sets the quantity label to 2.5, rounded to DECIMALES_CANTIDAD and shown in the
        ' quantity format. The text after "*" passes through
        ' ReemplazoPuntoDecimalConSeparadorDecimalWindows before Decimal.TryParse, and a value
        ' that does not parse leaves the label unchanged.
        If txtEscaner.Text.Substring(0, 1) = "*" Then
            Dim cantidad As Decimal
            If Decimal.TryParse(ReemplazoPuntoDecimalConSeparadorDecimalWindows(txtEscaner.Text.Substring(1, txtEscaner.Text.Length - 1)), cantidad) Then
                CantidadEscaner2ToolStripStatusLabel.Text = Format(Redondeo(cantidad, Fenix_Datos_GT.mVariablesGlobales.DECIMALES_CANTIDAD), Fenix_Datos_GT.mVariablesGlobales.FORMATO_CANTIDAD)
            End If
            txtEscaner.Text = ""
            Exit Sub
        End If

        ' A lone apostrophe is ignored and left in the box. Otherwise the rest of the text goes to
        ' ParseEscanerCodigoNormal, which treats a 13-character remainder as a barcode.
        If codigo_escaner.Substring(0, 1) = "'" Then
            If codigo_escaner.Length = 1 Then Exit Sub
            Dim codigo_ingresado As String = codigo_escaner.Substring(1, codigo_escaner.Length - 1)
            ParseEscanerCodigoNormal(codigo_ingresado)
            txtEscaner.Text = ""
            Exit Sub
        End If

        ' Text made only of spaces does nothing and is left in the box.
        If txtEscaner.Text.Trim.Length = 0 Then
        Else

            Dim ES_CODIGO_BARRA_PESABLES As Boolean
            ' A code counts as weighable only when it has exactly 13 characters and
            ' PREFIJO_CODIGO_BARRA_PESABLES is not empty and matches its start. A 12-character
            ' code, for example, always takes the normal path.
            If codigo_escaner.Length = 13 Then
                If Not String.IsNullOrEmpty(PREFIJO_CODIGO_BARRA_PESABLES) AndAlso txtEscaner.Text.Substring(0, PREFIJO_CODIGO_BARRA_PESABLES.Length) = PREFIJO_CODIGO_BARRA_PESABLES Then
                    ES_CODIGO_BARRA_PESABLES = True
                Else
                    ES_CODIGO_BARRA_PESABLES = False
                End If
            Else
                ES_CODIGO_BARRA_PESABLES = False
            End If

            If ES_CODIGO_BARRA_PESABLES = False Then
                ' Normal barcodes must exist as the Normal barcode type. An unknown one shows an
                ' error and clears the box.
                If Fenix_Datos_GT.oTABLA_ITEMS_VENTA.EXISTE_CODIGO_BARRAS(Fenix_Datos_GT.mTiposGeneral.TiposCodigoBarraENUM.Normal, codigo_escaner) = False Then
                    MessageBox.Show("Código de barras inexistente.",
                                    "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    txtEscaner.Text = ""
                    Exit Sub
                End If

                ' The barcode is turned into the item code here, then added through the same path
                ' as codes typed after an apostrophe.
                Dim CODIGO_NORMAL As String = Fenix_Datos_GT.oTABLA_ITEMS_VENTA.SELECT_CODIGO_POR_CODIGO_BARRAS(codigo_escaner)
                ParseEscanerCodigoNormal(CODIGO_NORMAL)
            Else
                ParseEscanerCodigoPesables(codigo_escaner)
            End If

            txtEscaner.Text = ""
        End If

    End Sub


    ''' <summary>
    ''' Resolves the argument to an item code, adds a line with the quantity shown in the scanner
    ''' label, then resets the label to 1. It returns False after showing an error, and its callers
    ''' ignore the result.
    ''' </summary>
    Private Function ParseEscanerCodigoNormal(ByVal escaner As String) As Boolean

        Dim CODIGO As String

        ' A 13-character argument is looked up as a Normal barcode. Any other length is used
        ' directly as the item code.
        If escaner.Length = 13 Then
            CODIGO = Fenix_Datos_GT.oTABLA_ITEMS_VENTA.SELECT_CODIGO_POR_CODIGO_BARRAS(Fenix_Datos_GT.mTiposGeneral.TiposCodigoBarraENUM.Normal, escaner)
        Else
            CODIGO = escaner
        End If

        ' An empty code, from a barcode that resolved to nothing, stops before the existence
        ' check.
        If CODIGO = "" Then
            MessageBox.Show("Código de barra inexistente.",
                            "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End If

        If Fenix_Datos_GT.oTABLA_ITEMS_VENTA.EXISTE(CODIGO) = False Then
            Fenix_Mensajes_Pantalla.oMessageBox.MostrarError("Código inexistente.",
                                                                    "MOVIMIENTOS > FACTURAS")

            Return False
        End If

        Dim dt As New DataTable
        ' Reads the item's row for this company. The row exists, because EXISTE was checked just
        ' above.
        Using sqlagp As New SqlClient.SqlDataAdapter("SELECT * FROM TABLA_ITEMS_VENTA WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CODIGO", Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER)
            sqlagp.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", Fenix_Datos_GT.mDB.REGISTRO_CUIT)
            sqlagp.SelectCommand.Parameters.AddWithValue("@CODIGO", CODIGO)
            sqlagp.Fill(dt)
        End Using

        Dim DESCRIPCION As String = dt.Rows(0)("DESCRIPCION").ToString

        ' The label text was written by Format with the quantity format, so it parses back under
        ' the same culture.
        Dim cantidad As Decimal = Decimal.Parse(CantidadEscaner2ToolStripStatusLabel.Text)


        Call ADD_ITEM(CODIGO, cantidad)

        CantidadEscaner2ToolStripStatusLabel.Text = Format(1, Fenix_Datos_GT.mVariablesGlobales.FORMATO_CANTIDAD)

        Return True

    End Function

    ''' <summary>
    ''' Extracts the PLU from a weighable barcode, resolves it to an item code and adds a line with
    ''' the quantity in the scanner label.
    ''' </summary>
    Private Function ParseEscanerCodigoPesables(ByVal codigo_escanner As String) As Boolean

        Dim PLU_pesable As String = ""
        Dim CODIGO_grabar As String = ""

        ' Codes shorter than 12 characters are rejected. ParseEscaner only sends 13-character
        ' codes here.
        If codigo_escanner.Length < 12 Then
            MessageBox.Show("Código de pesables incorrecto.",
                            "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End If

        ' Takes LONGITUD_PLU_BARRAS_PESABLES characters right after the prefix and passes them
        ' through Integer.Parse and back to text, which drops leading zeros; for example "00123"
        ' becomes "123". Non-numeric characters in that range make Integer.Parse throw.
        PLU_pesable = Integer.Parse(codigo_escanner.Substring(PREFIJO_CODIGO_BARRA_PESABLES.Length, LONGITUD_PLU_BARRAS_PESABLES)).ToString.Trim

        If Fenix_Datos_GT.oTABLA_ITEMS_VENTA.EXISTE_CODIGO_BARRAS(Fenix_Datos_GT.mTiposGeneral.TiposCodigoBarraENUM.PLU_Pesables, PLU_pesable) = False Then
            MessageBox.Show("Código de PLU incorrecto.",
                            "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        Else
            CODIGO_grabar = Fenix_Datos_GT.oTABLA_ITEMS_VENTA.SELECT_CODIGO_POR_CODIGO_BARRAS(Fenix_Datos_GT.mTiposGeneral.TiposCodigoBarraENUM.PLU_Pesables, PLU_pesable)
        End If

        Dim dw As DataRow
        ' The item code is taken again from the row returned by SELECT_DATATABLE before it is used
        ' for the line.
        dw = Fenix_Datos_GT.oTABLA_ITEMS_VENTA.SELECT_DATATABLE(CODIGO_grabar).Rows(0)

        Dim DESCRIPCION As String = dw("DESCRIPCION").ToString
        CODIGO_grabar = dw("CODIGO").ToString

        Dim cantidad As Decimal
        ' The label quantity is rounded and written back. Unlike ParseEscanerCodigoNormal, the
        ' label keeps this value after the line is added.
        cantidad = Redondeo(Decimal.Parse(CantidadEscaner2ToolStripStatusLabel.Text), Fenix_Datos_GT.mVariablesGlobales.DECIMALES_CANTIDAD)
        CantidadEscaner2ToolStripStatusLabel.Text = Format(cantidad, Fenix_Datos_GT.mVariablesGlobales.FORMATO_CANTIDAD)


        ADD_ITEM(CODIGO_grabar, cantidad)

        Return True

    End Function

    ''' <summary>
    ''' Builds a line for a catalogued item from the sales-items table, taking description, barcode,
    ''' units and coefficient from the code. The given quantity is accepted, nothing is rejected,
    ''' and nothing is invoiced yet.
    ''' </summary>
    Private Sub ADD_ITEM(ByVal codigo As String, ByVal cantidad As Decimal)

        ' Shares the RENGLON counter with every other add path, so scanned lines get unique
        ' numbers too.
        RENGLON += 1

        Dim ITEMS As DataSetMovimientos_compras_recepcion_compra.ITEMSRow = dsMovimientos_compras_recepcion.ITEMS.NewITEMSRow

        ITEMS.RENGLON = RENGLON
        ITEMS.CODIGO = codigo
        ITEMS.TIPO_CONCEPTO = 1
        ITEMS.DESCRIPCION_TIPO_CONCEPTO = Fenix_Datos_GT.oTIPOS_CONCEPTO_COMPRA.SELECT_DESCRIPCION(1).Substring(0, 1)
        ITEMS.DESCRIPCION = Fenix_Datos_GT.oTABLA_ITEMS_VENTA.SELECT_DESCRIPCION(codigo)
        ITEMS.CODIGO_BARRAS = Fenix_Datos_GT.oTABLA_ITEMS_VENTA.SELECT_CODIGO_BARRAS(codigo)
        ITEMS.UNIDAD_MEDIDA = Fenix_Datos_GT.oTABLA_ITEMS_VENTA.SELECT_UNIDAD_MEDIDA(codigo)
        ITEMS.UNIDAD_MEDIDA_COMPRA = Fenix_Datos_GT.oTABLA_ITEMS_VENTA.SELECT_UNIDAD_MEDIDA_COMPRA(codigo)
        ITEMS.COEFICIENTE_UNIDAD_MEDIDA = Fenix_Datos_GT.oTABLA_ITEMS_VENTA.SELECT_COEFICIENTE_UNIDAD_MEDIDA(codigo)
        ITEMS.CANTIDAD_ACEPTADO = cantidad
        ITEMS.CANTIDAD_RECHAZADO = 0
        ITEMS.CANTIDAD_FACTURADO = Format(0, Fenix_Datos_GT.mVariablesGlobales.FORMATO_CANTIDAD)
        ITEMS.LETRA_FACTURA = ""
        ITEMS.NUMERO1_FACTURA = Short.MinValue
        ITEMS.NUMERO2_FACTURA = Integer.MinValue
        ITEMS.OBSERVACIONES = ""

        dsMovimientos_compras_recepcion.ITEMS.AddITEMSRow(ITEMS)

        ' Moves the grid selection onto the line just scanned.
        bsItems.Position = bsItems.Find("RENGLON", RENGLON)


    End Sub

    ''' <summary>
    ''' Lets the user pick an item from the search, then confirm it in the item dialog with the code
    ''' preset. After that it builds the line the same way as the add button.
    ''' </summary>
    Private Sub BuscarItemVentaToolStripButton1_Click(sender As Object, e As EventArgs) Handles BuscarItemVentaToolStripButton1.Click

        Dim numero_proveedor As Integer
        If Integer.TryParse(txtNumero_proveedor.Text, numero_proveedor) = False Then
            MessageBox.Show("Número de proveedor inválido.",
                            "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        If Fenix_Datos_GT.oTABLA_PROVEEDORES.EXISTE(numero_proveedor) = False Then
            MessageBox.Show("Número de proveedor inexistente.",
                            "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        oBuscar_items_venta_sin_precio.Facil(True, True, True, True, True, True, True, True, False)

        ' An empty CODIGO means the search ended without a choice.
        If oBuscar_items_venta_sin_precio.CODIGO = "" Then
            Exit Sub
        End If

        With My.Forms.frmMovimientos_compras_recepcion_grabar_item

            .txtCodigo.Text = oBuscar_items_venta_sin_precio.CODIGO
            .ShowDialog()

            If .CANCELADO = True Then
                .Dispose()
                Exit Sub
            End If
            RENGLON += 1

            Dim ITEMS As DataSetMovimientos_compras_recepcion_compra.ITEMSRow = dsMovimientos_compras_recepcion.ITEMS.NewITEMSRow

            ITEMS.RENGLON = RENGLON
            ITEMS.TIPO_CONCEPTO = 1
            ITEMS.DESCRIPCION_TIPO_CONCEPTO = Fenix_Datos_GT.oTIPOS_CONCEPTO_COMPRA.SELECT_DESCRIPCION(1).Substring(0, 1)
            ITEMS.CODIGO = .txtCodigo.Text
            ITEMS.DESCRIPCION = .txtDescripcion.Text
            ITEMS.CODIGO_BARRAS = Fenix_Datos_GT.oTABLA_ITEMS_VENTA.SELECT_CODIGO_BARRAS(.txtCodigo.Text)
            ITEMS.UNIDAD_MEDIDA = .txtUnidad_medida.Text
            ITEMS.UNIDAD_MEDIDA_COMPRA = .txtUnidad_medida_compra.Text
            ITEMS.COEFICIENTE_UNIDAD_MEDIDA = Decimal.Parse(.txtCoeficiente_unidad_medida.Text)
            ITEMS.CANTIDAD_ACEPTADO = Decimal.Parse(.txtCantidad_aceptado.Text)
            ITEMS.CANTIDAD_RECHAZADO = Decimal.Parse(.txtCantidad_rechazado.Text)

            ITEMS.CANTIDAD_FACTURADO = Format(0, Fenix_Datos_GT.mVariablesGlobales.FORMATO_CANTIDAD)
            ITEMS.LETRA_FACTURA = ""
            ITEMS.NUMERO1_FACTURA = Short.MinValue
            ITEMS.NUMERO2_FACTURA = Integer.MinValue
            ITEMS.OBSERVACIONES = ""

            dsMovimientos_compras_recepcion.ITEMS.AddITEMSRow(ITEMS)

            bsItems.Position = bsItems.Find("RENGLON", RENGLON)

            .Dispose()
        End With

    End Sub

    ''' <summary>
    ''' Adds a line for an item that has no catalogue code. Description, barcode, unit and
    ''' quantities come from the dialog for items without a code.
    ''' </summary>
    Private Sub AgregarInexistenteToolStripButton1_Click(sender As Object, e As EventArgs) Handles AgregarInexistenteToolStripButton1.Click

        Dim numero_proveedor As Integer
        If Integer.TryParse(txtNumero_proveedor.Text, numero_proveedor) = False Then
            MessageBox.Show("Número de proveedor inválido.",
                            "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        If Fenix_Datos_GT.oTABLA_PROVEEDORES.EXISTE(numero_proveedor) = False Then
            MessageBox.Show("Número de proveedor inexistente.",
                            "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        With My.Forms.frmMovimientos_compras_recepcion_grabar_item_inexistente
            .ShowDialog()

            If .CANCELADO = True Then
                .Dispose()
                Exit Sub
            End If

            RENGLON += 1

            Dim ITEMS As DataSetMovimientos_compras_recepcion_compra.ITEMSRow = dsMovimientos_compras_recepcion.ITEMS.NewITEMSRow

            ITEMS.RENGLON = RENGLON
            ' Lines without a code get concept type 99 and an empty CODIGO. The empty code sends
            ' Modificar to this same dialog and makes the save write BULTO as False.
            ITEMS.TIPO_CONCEPTO = 99
            ITEMS.DESCRIPCION_TIPO_CONCEPTO = Fenix_Datos_GT.oTIPOS_CONCEPTO_COMPRA.SELECT_DESCRIPCION(99).Substring(0, 1)
            ITEMS.CODIGO = ""
            ITEMS.DESCRIPCION = .txtDescripcion.Text
            ITEMS.CODIGO_BARRAS = .txtCodigo_barras.Text
            ITEMS.UNIDAD_MEDIDA = .txtUnidad_medida.Text
            ' With no purchase unit, the coefficient is fixed at 1.
            ITEMS.UNIDAD_MEDIDA_COMPRA = ""
            ITEMS.COEFICIENTE_UNIDAD_MEDIDA = 1
            ITEMS.CANTIDAD_ACEPTADO = Decimal.Parse(.txtCantidad_aceptado.Text)
            ITEMS.CANTIDAD_RECHAZADO = Decimal.Parse(.txtCantidad_rechazado.Text)

            ITEMS.CANTIDAD_FACTURADO = Format(0, Fenix_Datos_GT.mVariablesGlobales.FORMATO_CANTIDAD)
            ITEMS.LETRA_FACTURA = ""
            ITEMS.NUMERO1_FACTURA = Short.MinValue
            ITEMS.NUMERO2_FACTURA = Integer.MinValue
            ITEMS.OBSERVACIONES = ""


            dsMovimientos_compras_recepcion.ITEMS.AddITEMSRow(ITEMS)

            bsItems.Position = bsItems.Find("RENGLON", RENGLON)

            .Dispose()
        End With

    End Sub

    ''' <summary>
    ''' Opens the imputation dialog for the chosen supplier and applies the imputations it returns
    ''' to the lines. The same valid and existing supplier check is done first, although the
    ''' messages say cliente.
    ''' </summary>
    Private Sub ImputarOrdenesCompraToolStripButton1_Click(sender As Object, e As EventArgs) Handles ImputarOrdenesCompraToolStripButton1.Click
        Dim codigo_proveedor As Integer
        If Integer.TryParse(txtNumero_proveedor.Text, codigo_proveedor) = False Then
            MessageBox.Show("Número de cliente inválido.",
                            "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtNumero_proveedor.Focus()
            Exit Sub
        End If

        If Fenix_Datos_GT.oTABLA_PROVEEDORES.EXISTE(codigo_proveedor) = False Then
            MessageBox.Show("Número de cliente inexistente.",
                            "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtNumero_proveedor.Focus()
            Exit Sub
        End If

        With My.Forms.frmMovimientos_compras_recepcion_compras_imputar_ordenes_compra
            ' Passes the current imputation table and the reception key, so the dialog can start
            ' from what is already imputed.
            .PARAMETRO_DATATABLE_RECEPCION_COMPRA_ORDENES_COMPRA = Me.dsMovimientos_compras_recepcion.COMPRAS_RECEPCION_ORDENES_COMPRA
            .PARAMETRO_NUMERO_PROVEEDOR = codigo_proveedor
            .PARAMETRO_REGISTRO = Me.PARAMETRO_REGISTRO
            .ShowDialog()

            ' A cancelled dialog leaves lines and imputations as they were.
            If .cancelado = True Then
                .Dispose()
                Exit Sub
            End If

            Me.ProcesarImputacionesOrdenesCompra(.IMPUTACIONES_ORDENES_COMPRA)

            .Dispose()
        End With
    End Sub

    ''' <summary>
    ''' Replaces all imputations in three passes. It first subtracts the old imputed quantities,
    ''' then removes lines left at zero, then applies the new imputations by item code, adding
    ''' quantities to matching lines or creating new ones. The first pass requires every imputation
    ''' to point at an existing line, which Modificar and Quitar preserve by refusing to touch
    ''' imputed lines.
    ''' </summary>
    Private Sub ProcesarImputacionesOrdenesCompra(ByVal dtIMPUTACIONES_ORDENES_COMPRA As DataSetCompras_recepcion_compras_imputar_ordenes_compra.IMPUTACIONES_ORDENES_COMPRADataTable)

        '''Descuento la cantidad importada en la recepción
        For Each drIMPUTACION_ORDEN_COMPRA As DataSetMovimientos_compras_recepcion_compra.COMPRAS_RECEPCION_ORDENES_COMPRARow In Me.dsMovimientos_compras_recepcion.COMPRAS_RECEPCION_ORDENES_COMPRA
            Dim drItem As DataSetMovimientos_compras_recepcion_compra.ITEMSRow
            drItem = Me.dsMovimientos_compras_recepcion.ITEMS.Select("RENGLON = " & drIMPUTACION_ORDEN_COMPRA.RENGLON.ToString)(0)
            drItem.CANTIDAD_ACEPTADO = Decimal.Subtract(drItem.CANTIDAD_ACEPTADO, drIMPUTACION_ORDEN_COMPRA.CANTIDAD)
        Next

        ''Elimino los ítems de la recepción que estén en 0
        For Each drIMPUTACION_ORDEN_COMPRA As DataSetMovimientos_compras_recepcion_compra.COMPRAS_RECEPCION_ORDENES_COMPRARow In Me.dsMovimientos_compras_recepcion.COMPRAS_RECEPCION_ORDENES_COMPRA
            ' A line that existed only because of imputations ends at 0 here and is removed. For
            ' example, 4 accepted with 4 imputed leaves 0.
            Dim drItemArray() As DataRow
            drItemArray = Me.dsMovimientos_compras_recepcion.ITEMS.Select("RENGLON = '" & drIMPUTACION_ORDEN_COMPRA.RENGLON.ToString & "'")
            If drItemArray.Length > 0 Then
                Dim drItem As DataRow = drItemArray(0)
                If Decimal.Parse(drItem("CANTIDAD_ACEPTADO").ToString) = 0 Then
                    Me.dsMovimientos_compras_recepcion.ITEMS.Rows.Remove(drItem)
                End If
            End If
        Next


        '''Luego importo las órdenes de compra
        Me.dsMovimientos_compras_recepcion.COMPRAS_RECEPCION_ORDENES_COMPRA.Clear()
        For Each dr As DataSetCompras_recepcion_compras_imputar_ordenes_compra.IMPUTACIONES_ORDENES_COMPRARow In dtIMPUTACIONES_ORDENES_COMPRA

            Dim drItem As DataSetMovimientos_compras_recepcion_compra.ITEMSRow = Nothing
            Dim drItemArray() As DataRow
            ' Only the first line with the code is used. Lines without a code have an empty CODIGO
            ' and match only an imputation with an empty code.
            drItemArray = Me.dsMovimientos_compras_recepcion.ITEMS.Select("CODIGO = '" & dr.CODIGO & "'")
            'buscar el renglon por codigo del articulo
            If drItemArray.Length > 0 Then
                drItem = drItemArray(0)
                ' drItem.RENGLON carries the line number used to link the imputation row created
                ' below.
            Else
                ' New lines take the next RENGLON, like every other add path.
                RENGLON += 1
                drItem = Me.dsMovimientos_compras_recepcion.ITEMS.NewITEMSRow
                drItem.RENGLON = RENGLON
                drItem.TIPO_CONCEPTO = dr.TIPO_CONCEPTO
                drItem.DESCRIPCION_TIPO_CONCEPTO = Fenix_Datos_GT.oTIPOS_CONCEPTO_COMPRA.SELECT_DESCRIPCION(dr.TIPO_CONCEPTO).Substring(0, 1)
                drItem.CODIGO = dr.CODIGO
                drItem.DESCRIPCION = dr.DESCRIPCION
                ' Concept type 1 takes its units and coefficient from the sales-items table. Other
                ' types take a single unit from TABLA_CONCEPTOS_GASTOS, used for both unit fields,
                ' with coefficient 1.
                If drItem.TIPO_CONCEPTO = 1 Then
                    drItem.UNIDAD_MEDIDA = Fenix_Datos_GT.oTABLA_ITEMS_VENTA.SELECT_UNIDAD_MEDIDA(dr.CODIGO)
                    drItem.UNIDAD_MEDIDA_COMPRA = Fenix_Datos_GT.oTABLA_ITEMS_VENTA.SELECT_UNIDAD_MEDIDA_COMPRA(dr.CODIGO)
                    drItem.COEFICIENTE_UNIDAD_MEDIDA = Fenix_Datos_GT.oTABLA_ITEMS_VENTA.SELECT_COEFICIENTE_UNIDAD_MEDIDA(dr.CODIGO)
                Else
                    drItem.UNIDAD_MEDIDA = Fenix_Datos_GT.oTABLA_CONCEPTOS_GASTOS.SELECT_UNIDAD_MEDIDA(dr.CODIGO)
                    drItem.UNIDAD_MEDIDA_COMPRA = Fenix_Datos_GT.oTABLA_CONCEPTOS_GASTOS.SELECT_UNIDAD_MEDIDA(dr.CODIGO)
                    drItem.COEFICIENTE_UNIDAD_MEDIDA = 1
                End If

                If dr.TIPO_CONCEPTO = 1 Then
                    drItem.CODIGO_BARRAS = Fenix_Datos_GT.oTABLA_ITEMS_VENTA.SELECT_CODIGO_BARRAS(dr.CODIGO)
                Else
                    drItem.CODIGO_BARRAS = ""
                End If
                drItem.CANTIDAD_ACEPTADO = 0
                drItem.CANTIDAD_RECHAZADO = 0
                ' Uses the literal "###,###,##0.00" instead of the global quantity format. The
                ' value is 0 either way and is parsed back on save.
                drItem.CANTIDAD_FACTURADO = Format(0, "###,###,##0.00")
                drItem.LETRA_FACTURA = ""
                drItem.NUMERO1_FACTURA = Short.MinValue
                drItem.NUMERO2_FACTURA = Integer.MinValue
                drItem.OBSERVACIONES = ""
                Me.dsMovimientos_compras_recepcion.ITEMS.AddITEMSRow(drItem)
            End If
            ' The imputed quantity is added to the line's accepted quantity, whether the line was
            ' found or just created.
            drItem.CANTIDAD_ACEPTADO = Decimal.Add(drItem.CANTIDAD_ACEPTADO, dr.CANTIDAD)
            Dim drOrdenesCompra As DataSetMovimientos_compras_recepcion_compra.COMPRAS_RECEPCION_ORDENES_COMPRARow = Me.dsMovimientos_compras_recepcion.COMPRAS_RECEPCION_ORDENES_COMPRA.NewCOMPRAS_RECEPCION_ORDENES_COMPRARow
            drOrdenesCompra.RENGLON = drItem.RENGLON
            drOrdenesCompra.REGISTRO_ORDEN_COMPRA = dr.REGISTRO_ORDEN_COMPRA
            drOrdenesCompra.RENGLON_ORDEN_COMPRA = dr.RENGLON_ORDEN_COMPRA
            drOrdenesCompra.CANTIDAD = dr.CANTIDAD
            Me.dsMovimientos_compras_recepcion.COMPRAS_RECEPCION_ORDENES_COMPRA.AddCOMPRAS_RECEPCION_ORDENES_COMPRARow(drOrdenesCompra)
        Next
        MessageBox.Show("Se han incluído todos los ítems de los remitos seleccionados." & vbCrLf & vbCrLf &
                        "Al grabar este registro, todas las órdenes de compra serán marcados como recibidos.",
                        "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
        ' TAB moves focus on after the message closes.
        SendKeys.Send("{TAB}")

    End Sub

    ''' <summary>
    ''' A visible border marks the grid while it has focus and is removed when focus leaves.
    ''' </summary>
    Private Sub dg_GotFocus(sender As Object, e As EventArgs) Handles dg.GotFocus
        dg.BorderStyle = BorderStyle.FixedSingle
    End Sub

    Private Sub dg_LostFocus(sender As Object, e As EventArgs) Handles dg.LostFocus
        dg.BorderStyle = BorderStyle.None
    End Sub

    ''' <summary>
    ''' Insert in the grid adds a line through the same handler as the toolbar button, and the key
    ''' is marked handled.
    ''' </summary>
    Private Sub dg_KeyDown(sender As Object, e As KeyEventArgs) Handles dg.KeyDown
        If e.KeyCode = Keys.Insert Then
            e.Handled = True
            Call AgregarToolStripButton_Click(sender, e)
        End If

    End Sub


End Class
