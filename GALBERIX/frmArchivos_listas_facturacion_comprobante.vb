' Edits one billing-list voucher: its customer, voucher type, validity periods, notes and a grid
' of items. On load it reads the voucher header and its items for the current CUIT, list and
' voucher registry. The items live in an in-memory typed table, bound to the grid through a
' BindingSource, and get consecutive line numbers that serve as its primary key. The new, modify
' and delete buttons change only that table through the item dialog; nothing reaches the database
' until save, which validates the fields and then inserts or updates header and items in one
' transaction. Callers set registro_lista and registro_comprobante before showing the form and
' read cancelado after it hides itself.
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mTiposGeneral
Imports Fenix_Mensajes_Pantalla

Public Class frmArchivos_listas_facturacion_comprobante
    ''' <summary>
    ''' Starts True and becomes False only after a committed save; the exit path sets it back to
    ''' True, so the caller sees False only when data was written.
    ''' </summary>
    Public cancelado As Boolean = True
    Public registro_lista As Integer
    ''' <summary>
    ''' Zero means a new voucher: load finds no header or items for it, and save calls INSERT
    ''' instead of UPDATE.
    ''' </summary>
    Public registro_comprobante As Integer = 0

    ''' <summary>
    ''' Base query; load appends the CUIT, list and voucher filter to it.
    ''' </summary>
    Dim SQL_TABLA_LISTAS_FACTURACION_COMPROBANTES_ITEMS As String = "SELECT * FROM TABLA_LISTAS_FACTURACION_COMPROBANTES_ITEMS"
    ''' <summary>
    ''' Holds every item while the form is open; the whole table is handed to INSERT or UPDATE on
    ''' save.
    ''' </summary>
    Dim dtITEMS As New DataSetTABLA_LISTAS_FACTURACION.ITEMSDataTable
    Dim bs As New BindingSource
    ''' <summary>
    ''' Last line number handed out. Load sets it to the item count and each new item adds one;
    ''' deleting never lowers it, so numbers stay unique but can leave gaps (load 3 items as 1,2,3,
    ''' delete 2, the next new item gets 4).
    ''' </summary>
    Dim renglon As Integer = 0

    Public Sub New()
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Using ad As New SqlClient.SqlDataAdapter("SELECT TIPO, DESCRIPCION AS DESCRIPCION FROM TIPOS_COMPROBANTE", mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            Dim dt As New DataTable
            ad.Fill(dt)
            ' This local BindingSource shadows the field of the same name; the field is reserved
            ' for the items grid.
            Dim bs As New BindingSource
            bs.DataSource = dt
            bs.Sort = "DESCRIPCION"

            txtTipo_comprobante.ValueMember = "TIPO"
            txtTipo_comprobante.DisplayMember = "DESCRIPCION"
            txtTipo_comprobante.DataSource = bs
            txtTipo_comprobante.SelectedIndex = 0
        End Using

        dgcPrecio.DefaultCellStyle.Format = mVariablesGlobales.FORMATO_PRECIO
        dgcCantidad.DefaultCellStyle.Format = mVariablesGlobales.FORMATO_CANTIDAD
    End Sub

    Private Sub frmArchivosListasFacturacion_conceptos_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Dim SQL As String = SQL_TABLA_LISTAS_FACTURACION_COMPROBANTES_ITEMS & " WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO_LISTA = @REGISTRO_LISTA AND REGISTRO_COMPROBANTE = @REGISTRO_COMPROBANTE"
        Using cn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()
            ' Header read; when no row matches, as for a new voucher, the controls keep their
            ' defaults.
            Using cm As New SqlClient.SqlCommand("SELECT * FROM TABLA_LISTAS_FACTURACION_COMPROBANTES WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO_LISTA = @REGISTRO_LISTA AND REGISTRO_COMPROBANTE = @REGISTRO_COMPROBANTE", cn)
                cm.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                cm.Parameters.AddWithValue("@REGISTRO_LISTA", registro_lista)
                cm.Parameters.AddWithValue("@REGISTRO_COMPROBANTE", registro_comprobante)
                Dim dr As SqlClient.SqlDataReader = cm.ExecuteReader
                If dr.Read Then
                    txtNumero_cliente.Text = dr("NUMERO_CLIENTE").ToString
                    txtNombre.Text = oTABLA_CLIENTES.SELECT_NOMBRE(CInt(dr("NUMERO_CLIENTE")))

                    ' The stored type is cast to the enum so it matches the combo's TIPO value
                    ' member.
                    txtTipo_comprobante.SelectedValue = CType(dr("TIPO_COMPROBANTE"), TiposComprobanteENUM)
                    txtObservaciones.Text = dr("OBSERVACIONES").ToString
                    txtVigencia_desde.Text = dr("VIGENCIA_DESDE").ToString
                    txtVigencia_hasta.Text = dr("VIGENCIA_HASTA").ToString
                End If
                ' The reader must be closed before the adapter below runs a second command on the
                ' same open connection.
                dr.Close()
            End Using

            SQL = SQL_TABLA_LISTAS_FACTURACION_COMPROBANTES_ITEMS & " WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO_LISTA = @REGISTRO_LISTA AND REGISTRO_COMPROBANTE = @REGISTRO_COMPROBANTE"
            Using ad As New SqlClient.SqlDataAdapter(SQL, cn)
                ad.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                ad.SelectCommand.Parameters.AddWithValue("@REGISTRO_LISTA", registro_lista)
                ad.SelectCommand.Parameters.AddWithValue("@REGISTRO_COMPROBANTE", registro_comprobante)
                ad.Fill(dtITEMS)
                renglon = 0
                ' Overwrites whatever RENGLON the loaded rows carry with 1..n in the order the
                ' query returned them.
                For Each dr As DataSetTABLA_LISTAS_FACTURACION.ITEMSRow In dtITEMS.Rows
                    renglon += 1
                    dr.RENGLON = renglon
                Next
                ' Keying on the line number lets modify and delete locate a row with Rows.Find
                ' using the value in the grid's line column.
                dtITEMS.PrimaryKey = {dtITEMS.Columns("renglon")}
                bs.DataSource = dtITEMS
                ' The grid shows items in line order, so new items appear at the end.
                bs.Sort = "RENGLON"
                ' Columns come from the designer; without this, the grid would add a column for
                ' every table field.
                dg.AutoGenerateColumns = False
                dg.DataSource = bs
            End Using

        End Using
    End Sub

    Private Sub NuevoToolStripButton_Click(sender As System.Object, e As System.EventArgs) Handles NuevoToolStripButton.Click
        ' Uses the item dialog's default instance; disposing it afterwards means the next use
        ' starts from a fresh, empty dialog.
        With frmArchivos_listas_facturacion_comprobante_item
            .ShowDialog()
            If Not .CANCELADO Then
                ' Incremented before the row is built so the new item takes the next unused
                ' number.
                renglon += 1
                Dim dr As DataSetTABLA_LISTAS_FACTURACION.ITEMSRow = dtITEMS.NewITEMSRow
                dr.CODIGO = .txtCodigo.Text
                dr.DESCRIPCION = .txtDescripcion.Text
                dr.CANTIDAD = Decimal.Parse(.txtCantidad.Text)
                dr.PRECIO = Decimal.Parse(.txtPrecio.Text)
                dr.PORCENTAJE_BONIFICACION = Decimal.Parse(.txtPorcentaje_bonificacion.Text)
                dr.TIPO_ITEM_STOCK = .TIPO_ITEM_STOCK
                dr.RENGLON = renglon
                dtITEMS.Rows.Add(dr)

                ' Moves the grid's current row to the item just added by finding its position in
                ' the sorted view.
                bs.Position = bs.Find("RENGLON", dr.RENGLON)
            End If
            .Dispose()
        End With
    End Sub

    Private Sub ModificarToolStripButton_Click(sender As System.Object, e As System.EventArgs) Handles ModificarToolStripButton.Click
        If dg.CurrentRow Is Nothing Then
            MessageBox.Show("Seleccione un registro.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If


        With frmArchivos_listas_facturacion_comprobante_item
            ' Finds the edited row by the line number shown in the grid's current row; changes go
            ' into that same DataRow, so the grid reflects them without a reload.
            Dim dr As DataSetTABLA_LISTAS_FACTURACION.ITEMSRow = dtITEMS.Rows.Find(CInt(dg.CurrentRow.Cells(dgcRenglon.Name).Value))
            .txtCodigo.Text = dr.CODIGO
            .txtDescripcion.Text = dr.DESCRIPCION
            ' Prefills the dialog with formatted values; the bonus percentage is always shown with
            ' two decimals.
            .txtCantidad.Text = Format(dr.CANTIDAD, mVariablesGlobales.FORMATO_CANTIDAD)
            .txtPrecio.Text = Format(dr.PRECIO, mVariablesGlobales.FORMATO_PRECIO)
            .txtPorcentaje_bonificacion.Text = Format(dr.PORCENTAJE_BONIFICACION, "0.00")


            .ShowDialog()
            ' On cancel the row is left untouched.
            If Not .CANCELADO Then
                dr.CODIGO = .txtCodigo.Text
                dr.DESCRIPCION = .txtDescripcion.Text
                dr.CANTIDAD = Decimal.Parse(.txtCantidad.Text)
                dr.PRECIO = Decimal.Parse(.txtPrecio.Text)
                dr.PORCENTAJE_BONIFICACION = Decimal.Parse(.txtPorcentaje_bonificacion.Text)
                dr.TIPO_ITEM_STOCK = .TIPO_ITEM_STOCK
            End If
            .Dispose()
        End With
    End Sub

    Private Sub BorrarToolStripButton3_Click(sender As System.Object, e As System.EventArgs) Handles BorrarToolStripButton.Click
        If IsNothing(dg.CurrentRow) Then
            MessageBox.Show("Seleccionó un registro.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        ' Deletes on any answer other than No; No is the default button, so pressing Enter keeps
        ' the item.
        If Not MessageBox.Show("Ha seleccionado Borrar el registro. Está seguro?", "ATENCION", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.No Then
            ' Rows.Remove drops the row from the table rather than leaving it in Deleted state, so
            ' the table passed on save no longer contains it.
            dtITEMS.Rows.Remove(dtITEMS.Rows.Find(dg.CurrentRow.Cells(dgcRenglon.Name).Value))
        End If
    End Sub

    ''' <summary>
    ''' Has no Handles clause and is reached only through the toolbar exit button. Hiding, not
    ''' closing, keeps the form's fields readable by the caller.
    ''' </summary>
    Private Sub cmdSalir_Click(sender As System.Object, e As System.EventArgs)
        cancelado = True
        Me.Hide()
    End Sub

    Private Sub SalirToolStripButton4_Click(sender As System.Object, e As System.EventArgs) Handles SalirToolStripButton4.Click
        Call cmdSalir_Click(sender, e)
    End Sub

    Private Sub cmdBuscarCliente_Click(sender As System.Object, e As System.EventArgs) Handles cmdBuscarCliente.Click
        ' A zero result is treated as no customer chosen and leaves the fields as they were.
        Dim NUMERO_CLIENTE As Integer = oBuscar_cliente.Buscar
        If NUMERO_CLIENTE <> 0 Then
            txtNumero_cliente.Text = NUMERO_CLIENTE.ToString
            txtNombre.Text = oTABLA_CLIENTES.SELECT_NOMBRE(NUMERO_CLIENTE)
            txtNumero_cliente.Focus()
            ' Focus and then TAB move on past the customer box, which also fires its LostFocus
            ' name lookup.
            SendKeys.Send("{TAB}")
        End If
    End Sub

    Private Sub txtNumero_cliente_GotFocus(sender As Object, e As System.EventArgs) Handles txtNumero_cliente.GotFocus
        txtNumero_cliente.SelectAll()
    End Sub

    Private Sub txtNumero_cliente_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtNumero_cliente.KeyDown
        If e.KeyCode = Keys.F3 Then Call cmdBuscarCliente_Click(sender, e)
    End Sub

    Private Sub txtNumero_cliente_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumero_cliente.KeyPress
        KeyPressed(e, KeyPressedENUM.Numerico)
    End Sub

    ''' <summary>
    ''' Trims the typed number and refreshes the name; text that is not a number leaves the name as
    ''' it was.
    ''' </summary>
    Private Sub txtNumero_cliente_LostFocus(sender As Object, e As System.EventArgs) Handles txtNumero_cliente.LostFocus
        txtNumero_cliente.Text = txtNumero_cliente.Text.Trim
        Dim NUMERO_CLIENTE As Integer
        If Integer.TryParse(txtNumero_cliente.Text, NUMERO_CLIENTE) Then
            txtNombre.Text = oTABLA_CLIENTES.SELECT_NOMBRE(NUMERO_CLIENTE)
        End If
    End Sub

    Private Sub cmdGrabar_Click(sender As System.Object, e As System.EventArgs) Handles cmdGrabar.Click
        ' Counts the grid rows, so a voucher with no items is never written.
        If dg.Rows.Count = 0 Then
            MessageBox.Show("No ìncluyó items.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        Dim NUMERO_CLIENTE As Integer
        If Not Integer.TryParse(txtNumero_cliente.Text, NUMERO_CLIENTE) Then
            MessageBox.Show("Nº de cliente incorrecto.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        If Not oTABLA_CLIENTES.EXISTE(NUMERO_CLIENTE) Then
            MessageBox.Show("Nº de cliente inexistente.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        If txtTipo_comprobante.SelectedValue Is Nothing Then
            MessageBox.Show("Tipo de comprobante inválido.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtTipo_comprobante.Focus()
            Exit Sub
        End If

        Dim te As TiposComprobanteENUM = txtTipo_comprobante.SelectedValue
        ' Only these five voucher types are accepted for list billing; any other selection stops
        ' the save.
        If te <> TiposComprobanteENUM.FacturaA AndAlso te <> TiposComprobanteENUM.FacturaB AndAlso te <> TiposComprobanteENUM.NotaCreditoA AndAlso te <> TiposComprobanteENUM.NotaCreditoB AndAlso te <> TiposComprobanteENUM.ComprobanteX Then
            oMessageBox.MostrarError("Tipo de comprobante no admitido en facturación por listas.", "ARCHIVOS > LISTAS DE FACTURACION > Grabar", "", Nothing)
            txtTipo_comprobante.Focus()
            Exit Sub
        End If

        ' A period box whose text is exactly "__/" counts as not filled in; any other text goes on
        ' to PeriodoOk.
        If txtVigencia_desde.Text = "__/" Then
            oMessageBox.MostrarError("Indique el período desde.", "ARCHIVOS > LISTAS DE FACTURACION > Grabar", "", Nothing)
            txtVigencia_desde.Focus()
            Exit Sub
        End If

        If Not PeriodoOk(txtVigencia_desde.Text) Then
            oMessageBox.MostrarError("Período desde inválido.", "ARCHIVOS > LISTAS DE FACTURACION > Grabar", "", Nothing)
            txtVigencia_desde.Focus()
            Exit Sub
        End If

        If txtVigencia_hasta.Text = "__/" Then
            oMessageBox.MostrarError("Indique el período hasta.", "ARCHIVOS > LISTAS DE FACTURACION > Grabar", "", Nothing)
            txtVigencia_hasta.Focus()
            Exit Sub
        End If

        If Not PeriodoOk(txtVigencia_hasta.Text) Then
            oMessageBox.MostrarError("Período hasta inválido.", "ARCHIVOS > LISTAS DE FACTURACION > Grabar", "", Nothing)
            txtVigencia_hasta.Focus()
            Exit Sub
        End If

        Using cn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()
            ' INSERT or UPDATE runs inside this transaction and is committed only if it returns
            ' without error. If it throws, the connection is disposed without a commit, so nothing
            ' is kept.
            Dim tr As SqlClient.SqlTransaction = cn.BeginTransaction
            If registro_comprobante = 0 Then
                ' Keeping the returned registry means a later save on the same form updates this
                ' voucher instead of inserting it again.
                registro_comprobante = oTABLA_LISTAS_FACTURACION_COMPROBANTES.INSERT(tr, registro_lista, NUMERO_CLIENTE, txtTipo_comprobante.SelectedValue, txtVigencia_desde.Text, txtVigencia_hasta.Text, txtObservaciones.Text, dtITEMS, Nothing)
            Else
                oTABLA_LISTAS_FACTURACION_COMPROBANTES.UPDATE(tr, registro_lista, registro_comprobante, NUMERO_CLIENTE, txtTipo_comprobante.SelectedValue, txtVigencia_desde.Text, txtVigencia_hasta.Text, txtObservaciones.Text, dtITEMS)
            End If
            tr.Commit()
        End Using

        ' Reached only after the commit, so a failed save leaves cancelado True and the form open.
        cancelado = False
        Me.Hide()
    End Sub

    Private Sub txtTipo_comprobante_afip_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtTipo_comprobante_afip.KeyPress
        KeyPressed(e, KeyPressedENUM.Numerico)
    End Sub

    ''' <summary>
    ''' An AFIP code that is not a number clears the type selection. A known code selects its mapped
    ''' type. An unknown number or an empty box leaves the selection unchanged.
    ''' </summary>
    Private Sub txtTipo_comprobante_afip_LostFocus(sender As Object, e As System.EventArgs) Handles txtTipo_comprobante_afip.LostFocus
        txtTipo_comprobante_afip.Text = txtTipo_comprobante_afip.Text.Trim
        If txtTipo_comprobante_afip.Text <> "" Then
            Dim TIPO_COMPROBANTE_AFIP As Int16
            If Not Int16.TryParse(txtTipo_comprobante_afip.Text, TIPO_COMPROBANTE_AFIP) Then
                txtTipo_comprobante.SelectedIndex = -1
            ElseIf oTIPOS_COMPROBANTE.EXISTE_TIPO_AFIP(TIPO_COMPROBANTE_AFIP) Then
                txtTipo_comprobante.SelectedValue = oTIPOS_COMPROBANTE.SELECT_TIPO(TIPO_COMPROBANTE_AFIP)
            End If
        End If
    End Sub

    Private Sub cmdBuscarTipoComprobante_Click(sender As Object, e As System.EventArgs) Handles cmdBuscarTipoComprobante.Click
        ' The combo is set only when the search returns a choice.
        If oBuscarTiposComprobante.Buscar Then
            txtTipo_comprobante.SelectedValue = oBuscarTiposComprobante.TIPO
            txtTipo_comprobante.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Selecting the whole text on focus lets typing replace the previous period.
    ''' </summary>
    Private Sub txtVigencia_GotFocus(sender As Object, e As System.EventArgs) Handles txtVigencia_desde.GotFocus
        txtVigencia_desde.SelectAll()
    End Sub

    Private Sub txtVigencia_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtVigencia_desde.KeyPress
        KeyPressed(e, KeyPressedENUM.Numerico)
    End Sub

    ''' <summary>
    ''' Notes accept alphanumeric keys, while the number and period boxes accept only numeric ones.
    ''' </summary>
    Private Sub txtObservaciones_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtObservaciones.KeyPress
        KeyPressed(e, KeyPressedENUM.AlfaNumerico)
    End Sub

    Private Sub txtVigencia_hasta_GotFocus(sender As Object, e As EventArgs) Handles txtVigencia_hasta.GotFocus
        txtVigencia_hasta.SelectAll()
    End Sub

    Private Sub txtVigencia_hasta_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtVigencia_hasta.KeyPress
        KeyPressed(e, KeyPressedENUM.Numerico)
    End Sub
End Class
