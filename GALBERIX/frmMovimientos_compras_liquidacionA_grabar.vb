' Captures, edits and saves a type A purchase liquidation whose lines are either expense concepts
' or raw materials built from imputed weighbridge tickets. The lines live in DATAGRID_A and the
' ticket imputations in TIQUES_IMPUTADOS of one dataset, linked by RENGLON, and the form-level
' renglon counter hands out new RENGLON values. Every change to the lines ends in TOTALIZA, which
' recomputes each line's amounts and the header totals shown in the text boxes. On save the form
' validates the header and asks for a due date and, for some AFIP types, broker data. It then
' copies lines and tickets into a DataSetCOMPRAS_FACTURAS with renumbered lines and inserts or
' updates the record inside one transaction. The caller sets PARAMETRO_REGISTRO before showing the
' form (0 means a new record) and reads CANCELADO afterwards.
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.DataSetCOMPRAS_FACTURAS
Imports Fenix_Datos_GT.mVariablesGlobales
Imports ZenlaNix
Imports Fenix_Mensajes_Pantalla

Public Class frmMovimientos_compras_liquidacionA_grabar
    ''' <summary>
    ''' Used as the title of the error messages raised through oMessageBox.
    ''' </summary>
    Public NOMBRE_MODULO As String = "LIQUIDACION DE COMPRA TIPO A"
    ''' <summary>
    ''' Stays True unless a save completes; the save then sets it to False and hides the form, so
    ''' the caller can tell a saved record from a cancelled one.
    ''' </summary>
    Public CANCELADO As Boolean = True
    ''' <summary>
    ''' Zero means a new liquidation; a non-zero value makes Load read that record and the save
    ''' update it. An insert stores the new record number here, so a repeated save updates instead
    ''' of inserting again.
    ''' </summary>
    Public PARAMETRO_REGISTRO As Integer

    ''' <summary>
    ''' Holds the working lines (DATAGRID_A) and the ticket imputations (TIQUES_IMPUTADOS); each
    ''' ticket row points to its line through RENGLON.
    ''' </summary>
    Private dsLIQUIDACION_COMPRA As New DataSetMovimientos_compras_liquidacion_compra
    Private bsDATAGRID As New BindingSource
    ''' <summary>
    ''' Highest RENGLON handed out so far; new lines take renglon + 1, and Load raises it to the
    ''' largest stored RENGLON so new values don't collide with loaded ones.
    ''' </summary>
    Private renglon As Integer
    ''' <summary>
    ''' Header totals: TOTALIZA fills them for display, and the save recomputes them from the lines
    ''' before passing them on.
    ''' </summary>
    Dim IMPORTE_GRAVADO As Decimal
    Dim IMPORTE_EXENTO As Decimal
    Dim IMPORTE_NO_GRAVADO As Decimal
    Dim IMPORTE_IVA As Decimal
    Dim IMPORTE_TOTAL As Decimal
    ''' <summary>
    ''' Nothing stands for no due date; it is filled from the stored record on edit and from the
    ''' due-date dialog on save.
    ''' </summary>
    Dim FECHA_VENCE As Date
    ''' <summary>
    ''' Broker data, loaded on edit and offered in the broker dialog during the save; empty until
    ''' either of those sets it.
    ''' </summary>
    Dim DENOMINACION_CORREDOR As String = ""
    Dim CUIT_CORREDOR As String = ""
    Dim IMPORTE_IVA_COMISION As Decimal = 0

    Public Sub New()

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        renglon = 0
        ' The grid is bound through a BindingSource sorted by RENGLON, so lines display in RENGLON
        ' order whatever order they were added to the table.
        bsDATAGRID.DataSource = dsLIQUIDACION_COMPRA.DATAGRID_A
        bsDATAGRID.Sort = "RENGLON"
        ' Columns come from the designer, including dgcRenglon, which the remove and modify
        ' handlers read to find the selected line.
        dg.AutoGenerateColumns = False
        dg.DataSource = bsDATAGRID
        FECHA_VENCE = Nothing
    End Sub

    ''' <summary>
    ''' Proposes today's date and the next number, zeroes the totals and, in edit mode, replaces
    ''' everything with the stored record.
    ''' </summary>
    Private Sub frmMovimientos_compras_liquidacionA_grabar_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        txtFecha.Text = Format(Date.Today, "dd/MM/yyyy")
        ' Number proposal: the point of sale comes from the local configuration, and the number is
        ' one past the last type A liquidation for that point of sale; if the last is 41,
        ' txtNumero2 shows 00000042.
        txtNumero1.Text = Format(oConfiguracionLocalEmpresa.PUNTO_VENTA_LIQUIDACION_COMPRA, "00000")
        txtNumero2.Text = Format(oCOMPRAS_FACTURAS.SELECT_ULTIMA_LIQUIDACION_COMPRA(Integer.Parse(txtNumero1.Text), "A") + 1, "00000000")

        txtImporte_gravado.Text = Format(0, "###,###,##0.00")
        txtImporte_exento.Text = Format(0, "###,###,##0.00")
        txtImporte_no_gravado.Text = Format(0, "###,###,##0.00")
        txtImporte_iva.Text = Format(0, "###,###,##0.00")
        txtImporte_total.Text = Format(0, "###,###,##0.00")

        ' Edit mode: header, lines and tickets of the stored record replace the proposed values.
        If PARAMETRO_REGISTRO <> 0 Then
            'CARGA DE DATOS EN LAS VARIABLES DE LA AUTOFACTURA

            Dim PROVECODOR_CONDICION_IVApos As Integer

            Using cn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                cn.Open()

                Using cm As New SqlClient.SqlCommand("SELECT * FROM COMPRAS_FACTURAS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO = @REGISTRO", cn)
                    cm.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                    cm.Parameters.AddWithValue("@REGISTRO", PARAMETRO_REGISTRO)
                    Dim dr As SqlClient.SqlDataReader = cm.ExecuteReader
                    ' Read is called once and its result isn't checked, so a record for
                    ' REGISTRO_CUIT and PARAMETRO_REGISTRO is expected to exist.
                    dr.Read()
                    txtFecha.Text = Format(dr("FECHA"), "dd/MM/yyyy")
                    txtNumero1.Text = Format(dr("NUMERO1"), "00000")
                    txtNumero2.Text = Format(dr("NUMERO2"), "00000000")
                    txtNumero_proveedor.Text = dr("numero_proveedor").ToString
                    txtNombre.Text = dr("NOMBRE").ToString
                    txtDescripcion.Text = dr("descripcion").ToString
                    DENOMINACION_CORREDOR = dr("DENOMINACION_CORREDOR").ToString
                    CUIT_CORREDOR = dr("CUIT_CORREDOR").ToString
                    IMPORTE_IVA_COMISION = dr("IMPORTE_IVA_COMISION")

                    ' With this factor at 1, the quantities and amounts copied below keep their
                    ' stored values.
                    PROVECODOR_CONDICION_IVApos = 1
                    ' A NULL due date becomes Nothing, which the save treats as no due date.
                    If dr("FECHA_VENCE") IsNot DBNull.Value Then
                        FECHA_VENCE = dr("FECHA_VENCE")
                    Else
                        FECHA_VENCE = Nothing
                    End If
                    dr.Close()
                End Using
            End Using

            Using da As New SqlClient.SqlDataAdapter("SELECT * FROM COMPRAS_FACTURAS_ITEMS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO = @REGISTRO ORDER BY RENGLON", mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                da.SelectCommand.Parameters.AddWithValue("@REGISTRO", PARAMETRO_REGISTRO)
                Dim dt As New DataSetCOMPRAS_FACTURAS.COMPRAS_FACTURAS_ITEMSDataTable
                da.Fill(dt)
                For i As Integer = 0 To dt.Rows.Count - 1
                    Dim dr0 As COMPRAS_FACTURAS_ITEMSRow = dt.Rows(i)
                    Dim row As DataSetMovimientos_compras_liquidacion_compra.DATAGRID_ARow = dsLIQUIDACION_COMPRA.DATAGRID_A.NewDATAGRID_ARow
                    ' Stored RENGLON values are kept, so the imputed tickets loaded below still
                    ' match their lines.
                    row.RENGLON = dr0.RENGLON
                    row.TIPO_CONCEPTO = dr0.TIPO_CONCEPTO
                    row.CODIGO = dr0.CODIGO
                    row.DESCRIPCION = dr0.DESCRIPCION
                    row.UNIDAD_MEDIDA = dr0.UNIDAD_MEDIDA_COMPRA
                    row.CANTIDAD = dr0.CANTIDAD * PROVECODOR_CONDICION_IVApos
                    row.PRECIO = dr0.PRECIO
                    row.TIPO_PORCENTAJE_IVA = dr0.TIPO_PORCENTAJE_IVA
                    row.PORCENTAJE_IVA = dr0.PORCENTAJE_IVA
                    row.IMPORTE_GRAVADO = dr0.IMPORTE_GRAVADO * PROVECODOR_CONDICION_IVApos
                    row.IMPORTE_NO_GRAVADO = dr0.IMPORTE_NO_GRAVADO * PROVECODOR_CONDICION_IVApos
                    row.IMPORTE_EXENTO = dr0.IMPORTE_EXENTO * PROVECODOR_CONDICION_IVApos
                    row.IMPORTE_IVA = dr0.IMPORTE_IVA * PROVECODOR_CONDICION_IVApos
                    row.IMPORTE_TOTAL = dr0.IMPORTE_TOTAL * PROVECODOR_CONDICION_IVApos
                    dsLIQUIDACION_COMPRA.DATAGRID_A.Rows.Add(row)
                    If dr0.RENGLON > renglon Then
                        renglon = dr0.RENGLON
                    End If
                Next
            End Using

            Using da As New SqlClient.SqlDataAdapter("SELECT * FROM COMPRAS_FACTURAS_TIQUES_BASCULA WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO = @REGISTRO ORDER BY RENGLON", mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                da.SelectCommand.Parameters.AddWithValue("@REGISTRO", PARAMETRO_REGISTRO)
                ' Fill writes straight into TIQUES_IMPUTADOS, so their RENGLON values link each
                ' ticket to the lines just loaded.
                da.Fill(dsLIQUIDACION_COMPRA.TIQUES_IMPUTADOS)
            End Using

            ' Recomputes the loaded lines from PRECIO and CANTIDAD and shows the totals.
            TOTALIZA()
        End If
        ' With DialogResult None the cancel button doesn't end the dialog by itself; its Click
        ' handler closes the form and CANCELADO stays True.
        cmdCancelar.DialogResult = DialogResult.None
    End Sub

    Private Sub txtNumero_proveedor_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtNumero_proveedor.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.Enteros)
    End Sub

    ''' <summary>
    ''' Clears the name first so an invalid or unknown number leaves it blank, then shows the
    ''' provider's name when the number exists.
    ''' </summary>
    Private Sub txtNumero_proveedor_LostFocus(sender As Object, e As EventArgs) Handles txtNumero_proveedor.LostFocus
        txtNombre.Text = ""
        Dim NUMERO_PROVEEDOR As Integer
        If Integer.TryParse(txtNumero_proveedor.Text, NUMERO_PROVEEDOR) Then
            If oTABLA_PROVEEDORES.EXISTE(NUMERO_PROVEEDOR) Then
                txtNombre.Text = oTABLA_PROVEEDORES.SELECT_NOMBRE(NUMERO_PROVEEDOR)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds one expense line from the item dialog; the provider must parse and exist before the
    ''' dialog opens, since the dialog receives its number.
    ''' </summary>
    Private Sub AgregarConceptoGastosToolStripButton_Click(sender As Object, e As EventArgs) Handles AgregarConceptoToolStripButton.Click
        Dim NUMERO_PROVEEDOR As Integer
        If Not Integer.TryParse(txtNumero_proveedor.Text, NUMERO_PROVEEDOR) Then
            MessageBox.Show("Número de proveedor inválido.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        If Not oTABLA_PROVEEDORES.EXISTE(NUMERO_PROVEEDOR) Then
            MessageBox.Show("Número de proveedor inexistente.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        ' Uses the dialog's default form instance; Dispose at the end discards it, so the next
        ' access creates a fresh instance with empty fields.
        With frmMovimientos_compras_facturas_A_item_gasto
            .PARAMETRO_NUMERO_PROVEEDOR = NUMERO_PROVEEDOR
            .ShowDialog()
            If Not .CANCELADO Then
                Dim row As DataSetMovimientos_compras_liquidacion_compra.DATAGRID_ARow = dsLIQUIDACION_COMPRA.DATAGRID_A.NewDATAGRID_ARow
                ' The new line takes the next free RENGLON and TIPO_CONCEPTO 2, the value
                ' ModificarConcepto requires for editable expense lines.
                renglon += 1
                row.RENGLON = renglon
                row.TIPO_CONCEPTO = 2
                row.CODIGO = .txtCodigo.Text
                row.DESCRIPCION = .txtDescripcion.Text
                row.UNIDAD_MEDIDA = .txtUnidad_medida.Text
                row.CANTIDAD = .CANTIDAD
                row.PRECIO = .PRECIO
                row.TIPO_PORCENTAJE_IVA = .txtTipo_porcentaje_iva.SelectedValue
                row.PORCENTAJE_IVA = .PORCENTAJE_IVA
                row.IMPORTE_GRAVADO = .IMPORTE_GRAVADO
                row.IMPORTE_EXENTO = .IMPORTE_EXENTO
                row.IMPORTE_NO_GRAVADO = .IMPORTE_NO_GRAVADO
                row.IMPORTE_IVA = .IMPORTE_IVA
                ' The line total comes from the dialog's IMPORTE_SUBTOTAL; TOTALIZA then
                ' recomputes the line amounts from PRECIO and CANTIDAD.
                row.IMPORTE_TOTAL = .IMPORTE_SUBTOTAL
                dsLIQUIDACION_COMPRA.DATAGRID_A.Rows.Add(row)
                TOTALIZA()
            End If
            .Dispose()
        End With
    End Sub

    Private Sub QuitarToolStripButton_Click(sender As Object, e As EventArgs) Handles QuitarToolStripButton.Click
        If dg.CurrentRow Is Nothing Then
            oMessageBox.MostrarError("Seleccione un producto.", NOMBRE_MODULO, "", Nothing)
            Exit Sub
        End If

        ' RENGLON is read before the row is removed, because it is needed afterwards to drop the
        ' tickets imputed to that line.
        Dim RENGLON_QUITAR As Short = dg.CurrentRow.Cells(dgcRenglon.Name).Value

        If MessageBox.Show("Está seguro que desea quitar el registro?", "ATENCION", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub

        ' Removing the grid row removes it from the bound DATAGRID_A; AcceptChanges then drops any
        ' row left in Deleted state, so later loops over Rows don't read a deleted row.
        dg.Rows.Remove(dg.CurrentRow)
        dsLIQUIDACION_COMPRA.DATAGRID_A.AcceptChanges()

        'ELIMINA LOS TIQUES IMPUTADOS
        Dim row() As DataSetMovimientos_compras_liquidacion_compra.TIQUES_IMPUTADOSRow = dsLIQUIDACION_COMPRA.TIQUES_IMPUTADOS.Select("RENGLON = " & RENGLON_QUITAR)
        For Each ro As DataSetMovimientos_compras_liquidacion_compra.TIQUES_IMPUTADOSRow In row
            dsLIQUIDACION_COMPRA.TIQUES_IMPUTADOS.Rows.Remove(ro)
        Next
        TOTALIZA()
    End Sub

    ''' <summary>
    ''' Opens the ticket imputation dialog with the current record, the provider and the existing
    ''' imputations, and on accept rebuilds the lines from the selected tickets.
    ''' </summary>
    Private Sub TiquesToolStripButton1_Click(sender As Object, e As EventArgs) Handles TiquesToolStripButton1.Click
        Dim NUMERO_PROVEDOR As Integer
        If Not Integer.TryParse(txtNumero_proveedor.Text, NUMERO_PROVEDOR) Then
            oMessageBox.MostrarError("Número de proveedor inválido.", NOMBRE_MODULO, "", Nothing)
            Exit Sub
        End If
        If Not oTABLA_PROVEEDORES.EXISTE(NUMERO_PROVEDOR) Then
            oMessageBox.MostrarError("Número de proveedor inexistente.", NOMBRE_MODULO, "", Nothing)
            Exit Sub
        End If
        With frmMovimientos_compras_liquidacion_imputar_tiques1
            .PARAMETRO_REGISTRO_COMPRAS_FACTURAS = PARAMETRO_REGISTRO
            .PARAMETRO_NUMERO_PROVEEDOR = NUMERO_PROVEDOR
            .PARAMETRO_TIQUES_IMPUTADOS = dsLIQUIDACION_COMPRA.TIQUES_IMPUTADOS
            .ShowDialog()
            If Not .CANCELADO Then
                ' Both tables are emptied, expense lines included, and rebuilt from the dialog's
                ' dtREGISTROS; renglon isn't reset, so rebuilt lines continue from the last value
                ' handed out.
                dsLIQUIDACION_COMPRA.DATAGRID_A.Rows.Clear()
                dsLIQUIDACION_COMPRA.TIQUES_IMPUTADOS.Rows.Clear()
                For Each dr As DataSetMovimientos_compras_liquidacion_compra.DATAGRID_TIQUES_BASCULARow In .dtREGISTROS.Rows
                    Dim ROW As DataSetMovimientos_compras_liquidacion_compra.DATAGRID_ARow = dsLIQUIDACION_COMPRA.DATAGRID_A.FindByRENGLON(renglon)
                    ' Tickets are grouped into one line per raw-material code and price; Str
                    ' writes the price with a period as decimal separator, as the filter
                    ' expression needs. Two tickets for the same code at price 250 with net
                    ' weights 10000 and 12000 end in one line with CANTIDAD 22000.
                    Dim ROWS() As DataRow = dsLIQUIDACION_COMPRA.DATAGRID_A.Select("CODIGO = '" & dr("CODIGO_MATERIA_PRIMA").ToString & "' AND PRECIO = " & Str(dr("PRECIO_MATERIA_PRIMA")))
                    If ROWS.Count <> 0 Then
                        ROW = ROWS(0)
                    Else
                        ' No line exists yet for this code and price, so a raw-material line
                        ' (TIPO_CONCEPTO 1) is created with zero quantity and amounts, and its IVA
                        ' type and percentage are looked up for the code.
                        renglon += 1
                        ROW = dsLIQUIDACION_COMPRA.DATAGRID_A.NewDATAGRID_ARow
                        ROW.RENGLON = renglon
                        ROW.TIPO_CONCEPTO = 1
                        ROW.CODIGO = dr.CODIGO_MATERIA_PRIMA
                        ROW.DESCRIPCION = dr.DESCRIPCION_MATERIA_PRIMA
                        ROW.UNIDAD_MEDIDA = dr.UNIDAD_MEDIDA
                        ROW.CANTIDAD = 0
                        ROW.PRECIO = dr.PRECIO_MATERIA_PRIMA
                        ROW.IMPORTE_GRAVADO = 0
                        ROW.IMPORTE_EXENTO = 0
                        ROW.IMPORTE_NO_GRAVADO = 0
                        ROW.TIPO_PORCENTAJE_IVA = oTABLA_ITEMS_VENTA.SELECT_TIPO_PORCENTAJE_IVA(dr("CODIGO_MATERIA_PRIMA").ToString)
                        ROW.PORCENTAJE_IVA = oTIPOS_PORCENTAJE_IVA.SELECT_PORCENTAJE(ROW.TIPO_PORCENTAJE_IVA)
                        dsLIQUIDACION_COMPRA.DATAGRID_A.AddDATAGRID_ARow(ROW)
                    End If
                    ' Each ticket adds its net weight to the line quantity; TOTALIZA later turns
                    ' quantity times price into the amounts.
                    ROW.CANTIDAD += CDec(dr("PESO_NETO2"))
                    'ALMACENA EL RENGLON AL QUE FUE IMPUTADO
                    Dim row_ As DataSetMovimientos_compras_liquidacion_compra.TIQUES_IMPUTADOSRow = dsLIQUIDACION_COMPRA.TIQUES_IMPUTADOS.NewTIQUES_IMPUTADOSRow
                    ' Records which line the ticket went to, with its amount and weight, so
                    ' removing that line also drops the ticket and the save can store the link.
                    row_.RENGLON = ROW.RENGLON
                    row_.REGISTRO_TIQUE_BASCULA = dr.REGISTRO
                    row_.IMPORTE = dr.IMPORTE
                    row_.PESO = dr.PESO_NETO2
                    dsLIQUIDACION_COMPRA.TIQUES_IMPUTADOS.AddTIQUES_IMPUTADOSRow(row_)
                Next
                TOTALIZA()
            End If
            .Dispose()
        End With
    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Saves the liquidation: validates the header and provider, asks for the due date and, for
    ''' some AFIP types, broker data, then builds the item and ticket tables and inserts or updates
    ''' in one transaction. Any failed check or cancelled dialog exits without writing.
    ''' </summary>
    Private Sub cmdGrabar_Click(sender As Object, e As EventArgs) Handles cmdGrabar.Click
        Dim FECHA As Date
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
        'VERIFICA SI EL PROVEEDOR ESTA INSCRIPTO EN IVA. CASO CONTRARIO NO PODRA EMITIR UNA FACTURA A
        If oTABLA_PROVEEDORES.SELECT_CONDICION_IVA(NUMERO_PROVEEDOR) <> mTiposGeneral.TiposCondicionIvaEmpresasENUM.Inscripto Then
            oMessageBox.MostrarError("No puede emitir comprobantes tipo A a sujetos que no están inscriptos en IVA.", NOMBRE_MODULO, "", Nothing)
            Exit Sub
        End If

        'LLAMADO DE LA PANTALLA PARA LA CARGA DE LA FECHA DE VENCIMIENTO
        Dim frm As frmMovimientos_compras_facturas_fecha_vence = frmMovimientos_compras_facturas_fecha_vence
        Dim FECHA_CANCELADA As Boolean
        ' Prefills the dialog with the current due date; Nothing leaves its field as the dialog
        ' starts.
        If FECHA_VENCE <> Nothing Then
            frm.txtFecha_vence.Text = Format(FECHA_VENCE, "dd/MM/yyyy")
        End If
        frm.ShowDialog()
        If Not frm.CANCELADO Then
            ' The blank mask text means no date was entered and clears FECHA_VENCE; a date earlier
            ' than the comprobante date stops the save.
            If frm.txtFecha_vence.Text <> "  /  /" Then
                If Date.Parse(frm.txtFecha_vence.Text) < Date.Parse(txtFecha.Text) Then
                    oMessageBox.MostrarError("La fecha de vencimiento es anterior a la fecha del comprobante.", "MOVIMIENTOS > COMPROBANTES DE COMPRA > Grabar", "", Nothing)
                    Exit Sub
                Else
                    FECHA_VENCE = Date.Parse(frm.txtFecha_vence.Text)
                End If
            Else
                FECHA_VENCE = Nothing
            End If
            FECHA_CANCELADA = False
        Else
            ' Cancelling the due-date dialog skips the whole save.
            FECHA_CANCELADA = True
        End If
        frm.Dispose()
        frm = Nothing
        If Not FECHA_CANCELADA Then
            ' The AFIP type looked up for comprobante type 68, the same type passed to INSERT and
            ' UPDATE, decides whether broker data is collected.
            Dim TIPO_COMPROBANTE_AFIP As Short = oTIPOS_COMPROBANTE.SELECT_TIPO_AFIP(68)
            If TIPO_COMPROBANTE_AFIP = 33 Or TIPO_COMPROBANTE_AFIP = 58 Or TIPO_COMPROBANTE_AFIP = 59 Or TIPO_COMPROBANTE_AFIP = 60 Or TIPO_COMPROBANTE_AFIP = 63 Then
                Dim SALIR As Boolean
                With frmMovimientos_compras_comprobantes_datos_corredor
                    .txtCUIT_Corredor.Text = CUIT_CORREDOR
                    .txtDenominacion_corredor.Text = DENOMINACION_CORREDOR
                    .txtIMPORTE_IVA_Comision.Text = Format(IMPORTE_IVA_COMISION, "###,###,##0.00")
                    .ShowDialog()
                    If Not .CANCELADO Then
                        SALIR = False
                        ' Decimal.Parse throws if the commission IVA text isn't a number in the
                        ' current culture.
                        IMPORTE_IVA_COMISION = Decimal.Parse(.txtIMPORTE_IVA_Comision.Text)
                        ' Both broker fields must be filled to be kept; otherwise the name (cut to
                        ' 30 characters) and CUIT registered for the current REGISTRO_CUIT are
                        ' used.
                        If .txtCUIT_Corredor.Text <> "" And .txtDenominacion_corredor.Text <> "" Then
                            DENOMINACION_CORREDOR = .txtDenominacion_corredor.Text
                            CUIT_CORREDOR = .txtCUIT_Corredor.Text
                        Else
                            DENOMINACION_CORREDOR = Strings.Left(oTABLA_CUITS.SELECT_NOMBRE(mDB.REGISTRO_CUIT), 30)
                            CUIT_CORREDOR = oTABLA_CUITS.SELECT_CUIT(mDB.REGISTRO_CUIT)
                        End If
                    Else
                        SALIR = True
                    End If
                    .Dispose()
                    ' Cancelling the broker dialog ends the save without writing anything.
                    If SALIR Then Exit Sub
                End With
            End If
            'CREA UN TABLA TEMPORAL PARA RELACIONAR EL NUMERO DE RENGLON DEL DATAGRID CON EL NUMERO DE RENGLON
            Dim COL_RENGLONES As New Collection
            Dim RENGLON_CONCEPTO As Short = 0

            'AGREGA LOS ITEMS A LA FACTURA
            Dim dt As New Fenix_Datos_GT.DataSetCOMPRAS_FACTURAS

            ' Totals are recomputed here from the lines rather than taken from the last TOTALIZA.
            IMPORTE_GRAVADO = 0
            IMPORTE_EXENTO = 0
            IMPORTE_IVA = 0
            IMPORTE_NO_GRAVADO = 0
            IMPORTE_TOTAL = 0

            ' Rows are read in table order, not the grid's sort order, so the saved numbering
            ' follows the order lines were added to the table.
            For Each dr As DataSetMovimientos_compras_liquidacion_compra.DATAGRID_ARow In dsLIQUIDACION_COMPRA.DATAGRID_A.Rows
                RENGLON_CONCEPTO += 1
                COL_RENGLONES.Add(RENGLON_CONCEPTO, "K" & dr.RENGLON.ToString)
                Dim row As Fenix_Datos_GT.DataSetCOMPRAS_FACTURAS.COMPRAS_FACTURAS_ITEMSRow
                row = dt.COMPRAS_FACTURAS_ITEMS.NewCOMPRAS_FACTURAS_ITEMSRow
                row.RENGLON = RENGLON_CONCEPTO
                row.TIPO_CONCEPTO = dr.TIPO_CONCEPTO
                row.CODIGO = dr.CODIGO
                row.DESCRIPCION = dr.DESCRIPCION
                row.DETALLE = ""
                row.UNIDAD_MEDIDA = dr.UNIDAD_MEDIDA
                row.UNIDAD_MEDIDA_COMPRA = dr.UNIDAD_MEDIDA
                ' The purchase unit is set equal to the line's unit with coefficient 1, and the
                ' computable IVA copies the line IVA.
                row.COEFICIENTE_UNIDAD_MEDIDA = 1
                row.CODIGO_ITEM_PROVEEDOR = ""
                row.CANTIDAD = dr.CANTIDAD
                row.PRECIO = dr.PRECIO
                row.TIPO_PORCENTAJE_IVA = dr.TIPO_PORCENTAJE_IVA
                row.PORCENTAJE_IVA = dr.PORCENTAJE_IVA
                row.IMPORTE_GRAVADO = dr.IMPORTE_GRAVADO
                row.IMPORTE_EXENTO = dr.IMPORTE_EXENTO
                row.IMPORTE_NO_GRAVADO = dr.IMPORTE_NO_GRAVADO
                row.IMPORTE_IVA = dr.IMPORTE_IVA
                row.IMPORTE_IVA_COMPUTABLE = dr.IMPORTE_IVA
                row.IMPUESTOS_ITERNOS = 0
                row.IMPORTE_TOTAL = dr.IMPORTE_TOTAL
                row.TIPO_IMPUTACION = 1
                row.BULTO = False
                row.CANTIDAD_ANULADO = 0
                row.CANTIDAD_REMITIDO = 0

                dt.COMPRAS_FACTURAS_ITEMS.AddCOMPRAS_FACTURAS_ITEMSRow(row)
                IMPORTE_GRAVADO += row.IMPORTE_GRAVADO
                IMPORTE_EXENTO += row.IMPORTE_EXENTO
                IMPORTE_IVA += row.IMPORTE_IVA
                IMPORTE_NO_GRAVADO += row.IMPORTE_NO_GRAVADO
            Next
            ' The header total is the sum of the four parts; at INSERT or UPDATE the parts go
            ' through Module2.Redondeo with 2, while this total is passed as computed.
            IMPORTE_TOTAL = IMPORTE_GRAVADO + IMPORTE_EXENTO + IMPORTE_NO_GRAVADO + IMPORTE_IVA

            'AGREGA LOS TIQUES IMPUTADOS A LA FACTURA AL FACTURA
            For Each dr As DataSetMovimientos_compras_liquidacion_compra.TIQUES_IMPUTADOSRow In dsLIQUIDACION_COMPRA.TIQUES_IMPUTADOS
                Dim row As DataSetCOMPRAS_FACTURAS.COMPRAS_FACTURAS_TIQUES_BASCULARow = dt.COMPRAS_FACTURAS_TIQUES_BASCULA.NewCOMPRAS_FACTURAS_TIQUES_BASCULARow
                ' Each ticket's RENGLON is translated through COL_RENGLONES; a RENGLON with no
                ' matching line would make the Collection lookup throw.
                row.RENGLON = COL_RENGLONES("K" & dr.RENGLON.ToString)
                row.REGISTRO_TIQUE_BASCULA = dr.REGISTRO_TIQUE_BASCULA
                row.IMPORTE = dr.IMPORTE
                row.PESO = dr.PESO
                dt.COMPRAS_FACTURAS_TIQUES_BASCULA.Rows.Add(row)
            Next

            Using cn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                cn.Open()

                Dim CONDICION_IVA_PROVEEDOR As mTiposGeneral.TiposCondicionIvaEmpresasENUM
                Dim TIPO_DOCUMENTO As mTiposGeneral.TiposDocumentoENUM
                Dim NUMERO_DOCUMENTO_PROVEEDOR As String
                Dim NOMBRE_PROVEEDOR As String
                Dim CODIGO_PROVINCIA_PROVEEDOR As Short
                Dim NUMERO_INSCIIBB_PROVEEDOR As String
                ' Reads the provider's fiscal data on the same connection before the transaction
                ' starts; these values are passed to INSERT or UPDATE along with the comprobante.
                Using cm As New SqlClient.SqlCommand("SELECT * FROM TABLA_PROVEEDORES WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO = @NUMERO", cn)
                    cm.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                    cm.Parameters.AddWithValue("@NUMERO", NUMERO_PROVEEDOR)
                    Dim dr As SqlClient.SqlDataReader = cm.ExecuteReader
                    ' The provider was checked with EXISTE above, so a row is expected here.
                    dr.Read()
                    CONDICION_IVA_PROVEEDOR = CByte(dr("CONDICION_IVA"))
                    TIPO_DOCUMENTO = CShort(dr("TIPO_DOCUMENTO"))
                    NUMERO_DOCUMENTO_PROVEEDOR = dr("NUMERO_DOCUMENTO").ToString
                    NOMBRE_PROVEEDOR = dr("NOMBRE").ToString
                    CODIGO_PROVINCIA_PROVEEDOR = CShort(dr("CODIGO_PROVINCIA"))
                    NUMERO_INSCIIBB_PROVEEDOR = dr("NUMERO_INSCIIBB").ToString
                    dr.Close()
                End Using

                ' INSERT or UPDATE runs inside this transaction, which is committed only after the
                ' call returns.
                Dim tr As SqlClient.SqlTransaction = cn.BeginTransaction()
                If PARAMETRO_REGISTRO = 0 Then
                    ' A new record's number is kept in PARAMETRO_REGISTRO, so saving again from
                    ' the same form instance takes the UPDATE branch. The IVA total is passed in
                    ' two consecutive positions.
                    PARAMETRO_REGISTRO = oCOMPRAS_FACTURAS.INSERT(tr, _
                                                                  TiposFormaEmisionFacturaCompraENUM.Liquidacion_de_compras_de_granos_a_productores, _
                                                                  FECHA, FECHA, 68, _
                                                                  "A", NUMERO1, NUMERO2, NUMERO_PROVEEDOR, _
                                                                  CONDICION_IVA_PROVEEDOR, TIPO_DOCUMENTO, NUMERO_DOCUMENTO_PROVEEDOR, _
                                                                  NOMBRE_PROVEEDOR, CODIGO_PROVINCIA_PROVEEDOR, _
                                                                  NUMERO_INSCIIBB_PROVEEDOR, TiposCondicionVentaENUM.De_contado, _
                                                                  FECHA_VENCE, Module2.Redondeo(IMPORTE_GRAVADO, 2), Module2.Redondeo(IMPORTE_EXENTO, 2), Module2.Redondeo(IMPORTE_NO_GRAVADO, 2), Module2.Redondeo(IMPORTE_IVA, 2), Module2.Redondeo(IMPORTE_IVA, 2), 0, 0, 0, 0, 0, 0, 0, 0, 0, _
                                                                  IMPORTE_TOTAL, 0, Short.MinValue, txtDescripcion.Text, TiposControlEntregaFacturaCompraENUM.Liquidacion_sin_control_de_entresas_y_remitos, _
                                                                  Short.MinValue, "", Date.MinValue, Nothing, "", "", CUIT_CORREDOR, DENOMINACION_CORREDOR, IMPORTE_IVA_COMISION, _
                                                                  True, dt, Nothing)
                Else
                    oCOMPRAS_FACTURAS.UPDATE(tr, PARAMETRO_REGISTRO, TiposFormaEmisionFacturaCompraENUM.Liquidacion_de_compras_de_granos_a_productores, FECHA, FECHA, _
                                                     68, _
                                                     "A", NUMERO1, NUMERO2, NUMERO_PROVEEDOR, _
                                                     CONDICION_IVA_PROVEEDOR, TIPO_DOCUMENTO, NUMERO_DOCUMENTO_PROVEEDOR, _
                                                     NOMBRE_PROVEEDOR, CODIGO_PROVINCIA_PROVEEDOR, _
                                                     NUMERO_INSCIIBB_PROVEEDOR, TiposCondicionVentaENUM.De_contado, _
                                                     FECHA_VENCE, Module2.Redondeo(IMPORTE_GRAVADO, 2), Module2.Redondeo(IMPORTE_EXENTO, 2), Module2.Redondeo(IMPORTE_NO_GRAVADO, 2), Module2.Redondeo(IMPORTE_IVA, 2), Module2.Redondeo(IMPORTE_IVA, 2), 0, 0, 0, 0, 0, 0, 0, 0, 0, _
                                                     IMPORTE_TOTAL, 0, Short.MinValue, txtDescripcion.Text, TiposControlEntregaFacturaCompraENUM.Liquidacion_sin_control_de_entresas_y_remitos, _
                                                     Short.MinValue, "", Nothing, 0, "", "", CUIT_CORREDOR, DENOMINACION_CORREDOR, IMPORTE_IVA_COMISION, _
                                                     True, dt)
                End If

                tr.Commit()
            End Using

            ' Hide rather than Close keeps the form and its public fields available to the caller
            ' after the dialog returns.
            MessageBox.Show("El registro ha sido grabado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
            CANCELADO = False
            Me.Hide()

        End If

    End Sub

    Private Sub txtDescripcion_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtDescripcion.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.AlfaNumerico)
    End Sub

    ''' <summary>
    ''' The search returns 0 when nothing is chosen, leaving the provider fields unchanged.
    ''' </summary>
    Private Sub cmdBuscarProveedor_Click(sender As Object, e As EventArgs) Handles cmdBuscarProveedor.Click
        txtNumero_proveedor.Focus()
        Dim CODIGO_PROVEEDOR As Integer = oBuscar_proveedor.Buscar()
        If CODIGO_PROVEEDOR <> 0 Then
            txtNumero_proveedor.Text = CODIGO_PROVEEDOR.ToString
            txtNombre.Text = oTABLA_PROVEEDORES.SELECT_NOMBRE(CODIGO_PROVEEDOR)
            txtNumero_proveedor.Focus()
        End If
    End Sub

    Private Sub txtFecha_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtFecha.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.Enteros)
    End Sub

    Private Sub txtNumero1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtNumero1.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.Enteros)
    End Sub

    Private Sub txtNumero2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtNumero2.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.Enteros)
    End Sub

    ''' <summary>
    ''' Pads the number to eight digits on leaving the field: 42 becomes 00000042; text that doesn't
    ''' parse is left as typed.
    ''' </summary>
    Private Sub txtNumero2_LostFocus(sender As Object, e As EventArgs) Handles txtNumero2.LostFocus
        Dim VALOR As Long
        If Long.TryParse(txtNumero2.Text, VALOR) Then
            txtNumero2.Text = Format(VALOR, "00000000")
        End If
    End Sub

    ''' <summary>
    ''' Pads the point of sale to five digits: 3 becomes 00003; text that doesn't fit a Short is
    ''' left as typed.
    ''' </summary>
    Private Sub txtNumero1_LostFocus(sender As Object, e As EventArgs) Handles txtNumero1.LostFocus
        Dim VALOR As Short
        If Short.TryParse(txtNumero1.Text, VALOR) Then
            txtNumero1.Text = Format(VALOR, "00000")
        End If
    End Sub

    ''' <summary>
    ''' Recomputes every line from PRECIO and CANTIDAD according to its IVA type, sums the header
    ''' totals and writes them to the text boxes. For a line with PORCENTAJE_IVA 21, PRECIO 100.50
    ''' and CANTIDAD 3, IMPORTE_GRAVADO is 301.50, IMPORTE_IVA 63.315 and IMPORTE_TOTAL 301.50, and
    ''' the header total shows 364.82 after formatting to two decimals.
    ''' </summary>
    Private Sub TOTALIZA()
        IMPORTE_GRAVADO = 0
        IMPORTE_EXENTO = 0
        IMPORTE_NO_GRAVADO = 0
        IMPORTE_IVA = 0
        IMPORTE_TOTAL = 0
        For Each dr As DataSetMovimientos_compras_liquidacion_compra.DATAGRID_ARow In dsLIQUIDACION_COMPRA.DATAGRID_A.Rows
            ' Taxed types put price times quantity, passed through Module2.Redondeo with 2, in
            ' IMPORTE_GRAVADO and compute IVA from PORCENTAJE_IVA; exempt and non-taxed types put
            ' it in their own amount with zero IVA.
            Select Case dr.TIPO_PORCENTAJE_IVA
                Case mTiposGeneral.TiposPorcentajeIvaENUM.IVA_21, mTiposGeneral.TiposPorcentajeIvaENUM.IVA_10_5, mTiposGeneral.TiposPorcentajeIvaENUM.IVA_27, mTiposGeneral.TiposPorcentajeIvaENUM.IVA_5, mTiposGeneral.TiposPorcentajeIvaENUM.IVA_2_5
                    dr.IMPORTE_GRAVADO = Module2.Redondeo(dr.PRECIO * dr.CANTIDAD, 2)
                    ' IVA is not rounded here, so the header IVA can carry more than two decimals
                    ' until the save passes it through Module2.Redondeo.
                    dr.IMPORTE_IVA = dr.IMPORTE_GRAVADO * dr.PORCENTAJE_IVA / 100
                Case mTiposGeneral.TiposPorcentajeIvaENUM.Excento
                    dr.IMPORTE_EXENTO = Module2.Redondeo(dr.PRECIO * dr.CANTIDAD, 2)
                    dr.IMPORTE_IVA = 0
                Case mTiposGeneral.TiposPorcentajeIvaENUM.No_gravado
                    dr.IMPORTE_NO_GRAVADO = Module2.Redondeo(dr.PRECIO * dr.CANTIDAD, 2)
                    dr.IMPORTE_IVA = 0
            End Select
            ' The line total is price times quantity without IVA, whatever the IVA type; IVA
            ' enters only the header total below.
            dr.IMPORTE_TOTAL = Module2.Redondeo(dr.CANTIDAD * dr.PRECIO, 2)
            IMPORTE_GRAVADO += dr.IMPORTE_GRAVADO
            IMPORTE_EXENTO += dr.IMPORTE_EXENTO
            IMPORTE_NO_GRAVADO += dr.IMPORTE_NO_GRAVADO
            IMPORTE_IVA += dr.IMPORTE_IVA
        Next

        IMPORTE_TOTAL = IMPORTE_GRAVADO + IMPORTE_EXENTO + IMPORTE_NO_GRAVADO + IMPORTE_IVA

        txtImporte_gravado.Text = Format(IMPORTE_GRAVADO, "###,###,##0.00")
        txtImporte_exento.Text = Format(IMPORTE_EXENTO, "###,###,##0.00")
        txtImporte_no_gravado.Text = Format(IMPORTE_NO_GRAVADO, "###,###,##0.00")
        txtImporte_iva.Text = Format(IMPORTE_IVA, "###,###,##0.00")
        txtImporte_total.Text = Format(IMPORTE_GRAVADO + IMPORTE_EXENTO + IMPORTE_NO_GRAVADO + IMPORTE_IVA, "###,###,##0.00")
    End Sub

    ''' <summary>
    ''' Edits an expense line through the same item dialog used to add it; lines of any other
    ''' TIPO_CONCEPTO, such as those built from tickets, are refused.
    ''' </summary>
    Private Sub ModificarConceptoToolStripButton_Click(sender As Object, e As EventArgs) Handles ModificarConceptoToolStripButton.Click
        If dg.CurrentRow Is Nothing Then
            MessageBox.Show("Seleccione un renglón.", "ATENCINO", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        Dim RENGLON_ACTUAL As Integer = dg.CurrentRow.Cells(dgcRenglon.Name).Value
        'VERIFICA QUE SE TRATE DE UN GASTO O DE UNA MATERIA PRIMA
        Dim row As DataSetMovimientos_compras_liquidacion_compra.DATAGRID_ARow = dsLIQUIDACION_COMPRA.DATAGRID_A.FindByRENGLON(RENGLON_ACTUAL)
        If row.TIPO_CONCEPTO <> 2 Then
            oMessageBox.MostrarError("El renglón no corresponde a un concepto de gasto.", "LIQUIDACION DE COMPRA TIPO A > Modificar concepto de gasto.", "", Nothing)
            Exit Sub
        End If
        ' Only lines with a code open the dialog; with an empty code nothing happens.
        If row.CODIGO <> "" Then 'ES UN GASTO
            With frmMovimientos_compras_facturas_A_item_gasto
                .txtCodigo.Text = row.CODIGO
                .txtDescripcion.Text = row.DESCRIPCION
                .txtUnidad_medida.Text = row.UNIDAD_MEDIDA
                .txtCantidad.Text = Format(row.CANTIDAD, FORMATO_CANTIDAD())
                .txtPrecio.Text = Format(row.PRECIO, FORMATO_PRECIO())
                .txtTipo_porcentaje_iva.SelectedValue = row.TIPO_PORCENTAJE_IVA
                .txtImporte_iva.Text = Format(row.IMPORTE_IVA, "###,###,##0.00")
                .txtImporte_neto.Text = Format(row.IMPORTE_TOTAL, "###,###,##0.00")
                .ShowDialog()
                If Not .CANCELADO Then
                    ' The row is changed in place, so the grid updates through the binding and
                    ' TOTALIZA recomputes the totals.
                    row.TIPO_CONCEPTO = 2
                    row.CODIGO = .txtCodigo.Text
                    row.DESCRIPCION = .txtDescripcion.Text
                    row.UNIDAD_MEDIDA = .txtUnidad_medida.Text
                    row.CANTIDAD = .CANTIDAD
                    row.PRECIO = .PRECIO
                    row.TIPO_PORCENTAJE_IVA = .txtTipo_porcentaje_iva.SelectedValue
                    row.PORCENTAJE_IVA = .PORCENTAJE_IVA
                    row.IMPORTE_GRAVADO = .IMPORTE_GRAVADO
                    row.IMPORTE_EXENTO = .IMPORTE_EXENTO
                    row.IMPORTE_NO_GRAVADO = .IMPORTE_NO_GRAVADO
                    row.IMPORTE_IVA = .IMPORTE_IVA
                    row.IMPORTE_TOTAL = .IMPORTE_SUBTOTAL
                    TOTALIZA()
                End If
                .Dispose()
            End With
        End If
    End Sub

    ''' <summary>
    ''' A border marks the grid as focused and is removed when focus leaves.
    ''' </summary>
    Private Sub dg_GotFocus(sender As Object, e As EventArgs) Handles dg.GotFocus
        dg.BorderStyle = BorderStyle.FixedSingle
    End Sub

    Private Sub dg_LostFocus(sender As Object, e As EventArgs) Handles dg.LostFocus
        dg.BorderStyle = BorderStyle.None
    End Sub

    ''' <summary>
    ''' The Insert key in the grid adds an expense concept, the same as the toolbar button; Handled
    ''' keeps the grid from processing the key itself.
    ''' </summary>
    Private Sub dg_KeyDown(sender As Object, e As KeyEventArgs) Handles dg.KeyDown
        If e.KeyCode = Keys.Insert Then
            e.Handled = True
            AgregarConceptoGastosToolStripButton_Click(sender, e)
        End If
    End Sub
End Class
