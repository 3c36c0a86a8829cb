' Lets the user create or edit a stock transaction: a header (date, voucher name, two optional
' voucher numbers, the counterparty and its document) plus a grid of item lines kept in an
' in-memory RENGLONES table. The constructor fills the two combo boxes and binds the grid. Load
' then fills both header and lines from the database, but only when the caller has set registro to
' a nonzero value before the form is first shown. The toolbar buttons add, edit and remove lines
' through a search and an item dialog, using the RENGLON counter as the line key. Saving validates
' the header, copies the lines into a DataSetASIENTOS_STOCK and calls INSERT or UPDATE on one SQL
' transaction. It then clears cancelado and hides the form, so the caller can read registro and
' cancelado afterwards.
Option Explicit On
Option Strict On

Imports Fenix_Datos_GT

Public Class frmMovimientos_stock_transacciones_grabar

    ''' <summary>
    ''' Starts True, and only a successful save sets it to False, so closing or cancelling the form
    ''' in any other way reads as cancelled to the caller.
    ''' </summary>
    Public cancelado As Boolean = True
    ''' <summary>
    ''' Zero means a new transaction, and any other value is the stored transaction to load and
    ''' update. After a save that inserts a new transaction, it holds the number returned by INSERT.
    ''' </summary>
    Public registro As Integer
    Private dtRenglones As DataSetMovimientos_stock_transacciones.RENGLONESDataTable
    Private bsRenglones As BindingSource
    ''' <summary>
    ''' Highest line key handed out so far. It only ever grows, including after loading and after
    ''' removing lines, so a new line never reuses a key still present in dtRenglones.
    ''' </summary>
    Private RENGLON As Integer = 0

    Public Sub New()

        InitializeComponent()

        ' Voucher names are the distinct names already used in TRANSACCIONES_STOCK, offered in
        ' alphabetical order. Because the user can also type in the box, the save checks the Text
        ' property rather than the selection.
        Using da As New SqlClient.SqlDataAdapter("SELECT NOMBRE_COMPROBANTE FROM TRANSACCIONES_STOCK GROUP BY NOMBRE_COMPROBANTE", mDB.CADENA_CONEXION_SQLSERVER)
            Dim dt As New DataTable
            da.Fill(dt)
            Dim bs As New BindingSource
            bs.DataSource = dt
            bs.Sort = "NOMBRE_COMPROBANTE"
            txtNombre_comprobante.DataSource = bs
            txtNombre_comprobante.ValueMember = "NOMBRE_COMPROBANTE"
            txtNombre_comprobante.DisplayMember = "NOMBRE_COMPROBANTE"
            ' Leaves the box empty so that a new transaction does not silently take the first
            ' voucher name in the list.
            txtNombre_comprobante.SelectedIndex = -1
        End Using

        ' Document types show DESCRIPCION but carry TIPO as SelectedValue, which the save converts
        ' with CShort and compares with TiposDocumentoENUM.
        Using da As New SqlClient.SqlDataAdapter("SELECT TIPO, DESCRIPCION FROM TIPOS_DOCUMENTO ORDER BY TIPO", mDB.CADENA_CONEXION_SQLSERVER)
            Dim dt As New DataTable
            da.Fill(dt)
            Dim bs As New BindingSource
            bs.DataSource = dt

            txtTipo_documento.DataSource = bs
            txtTipo_documento.ValueMember = "TIPO"
            txtTipo_documento.DisplayMember = "DESCRIPCION"
            bs.Sort = "TIPO"
            ' No document type is preselected, so SelectedValue stays Nothing until the user, Load
            ' or a client or supplier lookup sets it.
            txtTipo_documento.SelectedIndex = -1
        End Using


        dtRenglones = New DataSetMovimientos_stock_transacciones.RENGLONESDataTable
        bsRenglones = New BindingSource
        bsRenglones.DataSource = dtRenglones
        ' The grid shows only the columns defined on the form. dgcRenglon must remain one of them,
        ' because editing and removing a line read the line key from that cell.
        dg.AutoGenerateColumns = False
        dg.DataSource = bsRenglones

    End Sub
#Region "Formulario"
    ''' <summary>
    ''' F12 saves and Escape cancels. The sender and key arguments are passed through only to fit
    ''' the click handler signatures, and neither handler reads them.
    ''' </summary>
    Private Sub frmMovimientos_stock_transacciones_editar_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        If e.KeyCode = Keys.F12 Then
            cmdGrabar_Click(sender, e)
        ElseIf e.KeyCode = Keys.Escape Then
            cmdCancelar_Click(sender, e)
        End If
    End Sub

    Private Sub frmMovimientosTesoreria_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Runs only in edit mode. It reads the transaction header, then the stock entry lines
        ' found for it, and appends those lines to dtRenglones.
        If registro <> 0 Then
            Dim registroASIENTO_STOCK As Integer
            Using cnError As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER)
                cnError.Open()

                Using cm As New SqlClient.SqlCommand("SELECT * FROM TRANSACCIONES_STOCK WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO = @REGISTRO", cnError)
                    cm.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                    cm.Parameters.AddWithValue("@REGISTRO", registro)
                    Dim dr As SqlClient.SqlDataReader = cm.ExecuteReader()
                    dr.Read()
                    ' Numbers are shown zero-padded in the same way as the LostFocus handlers pad
                    ' them. For example, 12 becomes 00012 in the first box, and 345 becomes
                    ' 00000345 in the second.
                    txtFecha.Text = Format(dr("FECHA"), "dd/MM/yyyy")
                    txtNombre_comprobante.Text = dr("NOMBRE_COMPROBANTE").ToString
                    If dr("COMPROBANTE_NUMERO1") IsNot DBNull.Value Then
                        txtNumero1.Text = Format(dr("COMPROBANTE_NUMERO1"), "00000")
                    Else
                        txtNumero1.Text = ""
                    End If
                    If dr("COMPROBANTE_NUMERO2") IsNot DBNull.Value Then
                        txtNumero2.Text = Format(dr("COMPROBANTE_NUMERO2"), "00000000")
                    Else
                        txtNumero2.Text = ""
                    End If
                    If Not IsDBNull(dr("NUMERO_CLIENTE")) Then
                        ' Checking a radio button fires its CheckedChanged handler, which clears
                        ' the number, name and document fields. For that reason the field values
                        ' are assigned only after Checked is set.
                        opClienteRegistrado.Checked = True
                        txtNumero_cliente_proveedor.Text = dr("NUMERO_CLIENTE").ToString
                    ElseIf Not IsDBNull(dr("NUMERO_PROVEEDOR")) Then
                        opProveedorRegistrado.Checked = True
                        txtNumero_cliente_proveedor.Text = dr("NUMERO_PROVEEDOR").ToString
                    Else
                        opEventual.Checked = True
                    End If
                    txtNumero_documento.Text = dr("NUMERO_DOCUMENTO").ToString
                    ' The stored type is converted to Short so that it matches the TIPO values of
                    ' the combo's table, and the combo then selects the matching description.
                    txtTipo_documento.SelectedValue = CShort(dr("TIPO_DOCUMENTO"))
                    txtNombre.Text = dr("NOMBRE").ToString
                    txtDescripcion.Text = dr("DESCRIPCION").ToString
                    dr.Close()
                End Using

                ' Asks the helper for the stock entry register belonging to this transaction
                ' number and the current local. The item query below uses that register, not the
                ' transaction number itself.
                registroASIENTO_STOCK = oASIENTOS_STOCK.SELECT_REGISTRO(mTiposGeneral.TiposMovimientosStockENUM.STOCK_INICIAL, mDB.P_NUMERO_LOCAL, registro)

                Using cm As New SqlClient.SqlCommand("SELECT ASIENTOS_STOCK_ITEMS.CODIGO, ASIENTOS_STOCK_ITEMS.DESCRIPCION, ASIENTOS_STOCK_ITEMS.UNIDAD_MEDIDA, " _
                                                 & "ASIENTOS_STOCK_ITEMS.NUMERO_ALMACEN, ASIENTOS_STOCK_ITEMS.TIPO_ITEM_STOCK, " _
                                                 & "ASIENTOS_STOCK_ITEMS.NUMERO_LOTE, ASIENTOS_STOCK_ITEMS.NUMERO_PROVEEDOR, " _
                                                 & "ASIENTOS_STOCK_ITEMS.CANTIDAD_INGRESO, ASIENTOS_STOCK_ITEMS.CANTIDAD_EGRESO, ASIENTOS_STOCK_ITEMS.PRECIO_COMPRA, " _
                                                 & "ASIENTOS_STOCK_ITEMS.FECHA_PRECIO_COMPRA, ASIENTOS_STOCK_ITEMS.OBSERVACIONES FROM ASIENTOS_STOCK_ITEMS WHERE ASIENTOS_STOCK_ITEMS.REGISTRO_CUIT = @REGISTRO_CUIT AND ASIENTOS_STOCK_ITEMS.NUMERO_LOCAL = @NUMERO_LOCAL AND ASIENTOS_STOCK_ITEMS.REGISTRO = @REGISTRO", cnError)
                    cm.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                    cm.Parameters.AddWithValue("@NUMERO_LOCAL", mDB.P_NUMERO_LOCAL)
                    cm.Parameters.AddWithValue("@REGISTRO", registroASIENTO_STOCK)
                    Dim dr As SqlClient.SqlDataReader = cm.ExecuteReader()
                    While dr.Read
                        RENGLON += 1
                        Dim rowRenglon As DataSetMovimientos_stock_transacciones.RENGLONESRow
                        rowRenglon = dtRenglones.NewRENGLONESRow
                        rowRenglon.RENGLON = RENGLON
                        rowRenglon.CODIGO = dr("CODIGO").ToString
                        rowRenglon.DESCRIPCION = dr("DESCRIPCION").ToString
                        rowRenglon.UNIDAD_MEDIDA = dr("UNIDAD_MEDIDA").ToString
                        rowRenglon.NUMERO_ALMACEN = CShort(dr("NUMERO_ALMACEN"))
                        rowRenglon.TIPO_ITEM_STOCK = dr("TIPO_ITEM_STOCK").ToString
                        rowRenglon.NUMERO_LOTE = dr("NUMERO_LOTE").ToString
                        If dr("NUMERO_PROVEEDOR") IsNot DBNull.Value Then
                            rowRenglon.NUMERO_PROVEEDOR = dr("NUMERO_PROVEEDOR").ToString
                            ' The supplier name is not stored on the line, so it is looked up by
                            ' number only for display. Lines without a supplier get an empty
                            ' number and no name.
                            rowRenglon.NOMBRE_PROVEEDOR = oTABLA_PROVEEDORES.SELECT_NOMBRE(CInt(dr("NUMERO_PROVEEDOR")))
                        Else
                            rowRenglon.NUMERO_PROVEEDOR = ""
                        End If
                        rowRenglon.CANTIDAD_INGRESO = CDec(dr("CANTIDAD_INGRESO"))
                        rowRenglon.CANTIDAD_EGRESO = CDec(dr("CANTIDAD_EGRESO"))
                        rowRenglon.PRECIO_COMPRA = CDec(dr("PRECIO_COMPRA"))
                        If dr("FECHA_PRECIO_COMPRA") IsNot DBNull.Value Then
                            rowRenglon.FECHA_PRECIO_COMPRA = Convert.ToDateTime(dr("FECHA_PRECIO_COMPRA"))
                        Else
                            rowRenglon.FECHA_PRECIO_COMPRA = Nothing
                        End If
                        rowRenglon.OBSERVACIONES = dr("OBSERVACIONES").ToString
                        dtRenglones.Rows.Add(rowRenglon)
                    End While
                    dr.Close()
                End Using

            End Using

        End If
    End Sub

#End Region


    ''' <summary>
    ''' Selects the whole text on entry so that typing replaces the current value instead of
    ''' appending to it.
    ''' </summary>
    Private Sub txtFecha_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txtFecha.GotFocus
        txtFecha.SelectAll()
    End Sub

    Private Sub txtFecha_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFecha.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.ENTERO_CON_GUIONES)
    End Sub
#Region "Concepto"
    Private Sub txtNombre_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txtNombre.GotFocus
        txtNombre.SelectAll()
    End Sub
    Private Sub txtNombre_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNombre.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.NOTAS)
    End Sub
    Private Sub txtNombre_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNombre.LostFocus
        ' Trimming on leave keeps leading and trailing spaces out of the name. This matters
        ' because the save only rejects a name that is exactly empty.
        txtNombre.Text = txtNombre.Text.Trim
    End Sub

#End Region
#Region "Descripcion"
    Private Sub txtDescripcion_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDescripcion.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.NOTAS)
    End Sub

    Private Sub txtDescripcion_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txtDescripcion.LostFocus
        txtDescripcion.Text = txtDescripcion.Text.Trim
    End Sub
#End Region
    Private Sub cmdCancelar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdCancelar.Click
        cancelado = True
        ' Hides the form instead of closing it, so the caller can still read cancelado from the
        ' same instance.
        Me.Hide()
    End Sub

    Private Sub dtpFecha_CloseUp(ByVal sender As Object, ByVal e As EventArgs) Handles dtpFecha.CloseUp
        ' Copies the picked date in the same dd/MM/yyyy layout that Load uses. It then returns
        ' focus to the text box and sends TAB to move the cursor on to the next control.
        txtFecha.Text = Format(dtpFecha.Value, "dd/MM/yyyy")
        txtFecha.Focus()
        SendKeys.Send("{TAB}")
    End Sub
#Region "Cliente/Proveedor"

    Private Sub txtNumero_cliente_proveedor_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txtNumero_cliente_proveedor.GotFocus
        txtNumero_cliente_proveedor.SelectAll()
    End Sub
    Private Sub txtNumero_cliente_proveedor_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNumero_cliente_proveedor.KeyDown
        ' F3 in the number box opens the same search that the search button opens.
        If e.KeyCode = Keys.F3 Then
            cmdBuscarClienteProveedor_Click(sender, e)
        End If
    End Sub
    Private Sub txtNumero_cliente_proveedor_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumero_cliente_proveedor.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.ENTERO_CON_GUIONES)
    End Sub

    ''' <summary>
    ''' In the two registered modes, a numeric entry fills the name, document type and document
    ''' number from the client or supplier table. Text that is not a number, or a number with no
    ''' matching row, leaves those fields unchanged, and nothing happens in occasional mode.
    ''' </summary>
    Private Sub txtNumero_cliente_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNumero_cliente_proveedor.LostFocus

        If opClienteRegistrado.Checked Then
            txtNumero_cliente_proveedor.Text = txtNumero_cliente_proveedor.Text.Trim
            Dim numero As Integer
            If Integer.TryParse(txtNumero_cliente_proveedor.Text, numero) Then
                Using cn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER)
                    cn.Open()


                    Using cm As New SqlClient.SqlCommand("SELECT * FROM TABLA_CLIENTES WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO = @NUMERO", cn)
                        cm.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                        cm.Parameters.AddWithValue("@NUMERO", numero)
                        Dim dr As SqlClient.SqlDataReader = cm.ExecuteReader
                        ' Only the first matching row is used. The reader is closed before the
                        ' connection is disposed at the end of the Using block.
                        If dr.Read Then
                            txtNombre.Text = dr("NOMBRE").ToString
                            ' Clients and suppliers are shown with their stored document type.
                            txtTipo_documento.SelectedValue = dr("TIPO_DOCUMENTO")
                            txtNumero_documento.Text = dr("numero_documento").ToString
                        End If
                        dr.Close()
                    End Using
                End Using
            End If
        ElseIf opProveedorRegistrado.Checked Then
            txtNumero_cliente_proveedor.Text = txtNumero_cliente_proveedor.Text.Trim
            Dim numero As Integer
            If Integer.TryParse(txtNumero_cliente_proveedor.Text, numero) Then
                Using cn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER)
                    cn.Open()


                    Using cm As New SqlClient.SqlCommand("SELECT * FROM TABLA_PROVEEDORES WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO = @NUMERO", cn)
                        cm.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                        cm.Parameters.AddWithValue("@NUMERO", numero)
                        Dim dr As SqlClient.SqlDataReader = cm.ExecuteReader
                        If dr.Read Then
                            txtNombre.Text = dr("NOMBRE").ToString
                            txtTipo_documento.SelectedValue = dr("TIPO_DOCUMENTO")
                            txtNumero_documento.Text = dr("numero_documento").ToString
                        End If
                        dr.Close()
                    End Using
                End Using
            End If
        End If
    End Sub
    ''' <summary>
    ''' The search returns 0 when nothing was chosen, and then nothing changes. The button is
    ''' enabled only in the registered modes, so the Else branch serves the supplier mode.
    ''' </summary>
    Private Sub cmdBuscarClienteProveedor_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdBuscarClienteProveero.Click
        If opClienteRegistrado.Checked Then
            Dim numero As Integer = oBuscar_cliente.Buscar
            If numero <> 0 Then
                txtNumero_cliente_proveedor.Text = numero.ToString
                ' Calls the LostFocus handler directly so that the name and document fields are
                ' filled straight away, before focus is moved on with TAB.
                txtNumero_cliente_LostFocus(sender, e)
                txtNumero_cliente_proveedor.Focus()
                SendKeys.Send("{TAB}")
            End If
        Else
            Dim numero As Integer = oBuscar_proveedor.Buscar
            If numero <> 0 Then
                txtNumero_cliente_proveedor.Text = numero.ToString
                txtNumero_cliente_LostFocus(sender, e)
                txtNumero_cliente_proveedor.Focus()
                SendKeys.Send("{TAB}")
            End If
        End If
    End Sub

    ''' <summary>
    ''' The three radio handlers share the same logic and read the state of all the buttons.
    ''' Switching modes fires the handler of the button being cleared and of the button being
    ''' checked, and both reach the same result. The handlers differ only in which control receives
    ''' focus in occasional mode.
    ''' </summary>
    Private Sub opClienteRegistrado_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles opClienteRegistrado.CheckedChanged
        ' Registered modes lock the name and document fields, because those are filled from the
        ' stored client or supplier. Occasional mode unlocks them for manual entry and disables
        ' the number box and the search button.
        If opClienteRegistrado.Checked Or opProveedorRegistrado.Checked Then
            txtTipo_documento.Enabled = False
            txtNumero_documento.Enabled = False
            txtNombre.Enabled = False
            txtNumero_cliente_proveedor.Enabled = True
            cmdBuscarClienteProveero.Enabled = True
            txtNumero_cliente_proveedor.Focus()
        Else
            txtTipo_documento.Enabled = True
            txtNumero_documento.Enabled = True
            txtNombre.Enabled = True
            txtNumero_cliente_proveedor.Enabled = False
            cmdBuscarClienteProveero.Enabled = False
            txtNumero_cliente_proveedor.Text = ""
            txtNombre.Focus()
        End If
        ' Every mode change clears the counterparty fields, so data found under one mode cannot be
        ' saved under another.
        txtNumero_cliente_proveedor.Text = ""
        txtTipo_documento.SelectedIndex = -1
        txtNumero_documento.Text = ""
        txtNombre.Text = ""
    End Sub


#End Region
#Region "Numero de documento"
    Private Sub txtNumero_documento_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txtNumero_documento.GotFocus
        txtNumero_documento.SelectAll()
    End Sub
    Private Sub txtNumero_documento_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumero_documento.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.ENTERO_CON_GUIONES)
    End Sub
    Private Sub txtNumero_documento_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNumero_documento.LostFocus
        txtNumero_documento.Text = txtNumero_documento.Text.Trim

    End Sub
#Region "Tipo de documento"
    Private Sub txtTipo_documento_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTipo_documento.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.SIN_KEY_PRESS)
    End Sub
    ''' <summary>
    ''' Leaving the type box also trims the document number, reusing the same handler.
    ''' </summary>
    Private Sub txtTipo_documento_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTipo_documento.LostFocus
        txtNumero_documento_LostFocus(sender, e)
    End Sub
#End Region
#Region "Comprobante"
    Private Sub txtComprobante_numero1_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txtNumero1.GotFocus
        txtNumero1.SelectAll()
    End Sub
    Private Sub txtComprobante_numero2_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txtNumero2.GotFocus
        txtNumero2.SelectAll()
    End Sub

    Private Sub txtComprobante_numero2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumero2.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.ENTERO_CON_GUIONES)
    End Sub

    Private Sub txtComprobante_numero1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumero1.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.ENTERO_CON_GUIONES)
    End Sub

    ''' <summary>
    ''' Pads a numeric entry to five digits, so 7 becomes 00007. Text that is not a number is left
    ''' as typed, and the save then rejects it.
    ''' </summary>
    Private Sub txtComprobante_numero1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNumero1.LostFocus
        txtNumero1.Text = txtNumero1.Text.Trim
        Dim numero As Integer

        If Integer.TryParse(txtNumero1.Text, numero) Then
            txtNumero1.Text = Format(numero, "00000")
        End If
    End Sub

    ''' <summary>
    ''' Pads a numeric entry to eight digits, so 42 becomes 00000042. Text that is not a number is
    ''' left for the save to reject.
    ''' </summary>
    Private Sub txtComprobante_numero2_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNumero2.LostFocus
        txtNumero2.Text = txtNumero2.Text.Trim
        Dim numero As Integer
        If Integer.TryParse(txtNumero2.Text, numero) Then
            txtNumero2.Text = Format(numero, "00000000")
        End If
    End Sub
    Private Sub txtComprobante_letra_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.NOTAS)
    End Sub
#End Region


    ''' <summary>
    ''' Same logic as opClienteRegistrado_CheckedChanged. In occasional mode it focuses the document
    ''' number instead of the name.
    ''' </summary>
    Private Sub opProveedorRegistrado_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles opProveedorRegistrado.CheckedChanged
        If opClienteRegistrado.Checked Or opProveedorRegistrado.Checked Then
            txtTipo_documento.Enabled = False
            txtNumero_documento.Enabled = False
            txtNombre.Enabled = False
            txtNumero_cliente_proveedor.Enabled = True
            cmdBuscarClienteProveero.Enabled = True
            txtNumero_cliente_proveedor.Focus()
        Else
            txtTipo_documento.Enabled = True
            txtNumero_documento.Enabled = True
            txtNombre.Enabled = True
            txtNumero_cliente_proveedor.Enabled = False
            cmdBuscarClienteProveero.Enabled = False
            txtNumero_cliente_proveedor.Text = ""
            txtNumero_documento.Focus()
        End If
        txtNumero_cliente_proveedor.Text = ""
        txtTipo_documento.SelectedIndex = -1
        txtNumero_documento.Text = ""
        txtNombre.Text = ""
    End Sub
    ''' <summary>
    ''' Same logic as the other two radio handlers, and it runs when the occasional option is
    ''' checked or cleared.
    ''' </summary>
    Private Sub opOtros_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles opEventual.CheckedChanged
        If opClienteRegistrado.Checked Or opProveedorRegistrado.Checked Then
            txtTipo_documento.Enabled = False
            txtNumero_documento.Enabled = False
            txtNombre.Enabled = False
            txtNumero_cliente_proveedor.Enabled = True
            cmdBuscarClienteProveero.Enabled = True
            txtNumero_cliente_proveedor.Focus()
        Else
            txtTipo_documento.Enabled = True
            txtNumero_documento.Enabled = True
            txtNombre.Enabled = True
            txtNumero_cliente_proveedor.Enabled = False
            cmdBuscarClienteProveero.Enabled = False
            txtNumero_cliente_proveedor.Text = ""
            txtNombre.Focus()
        End If
        txtNumero_cliente_proveedor.Text = ""
        txtTipo_documento.SelectedIndex = -1
        txtNumero_documento.Text = ""
        txtNombre.Text = ""
    End Sub
#End Region
#Region "DETALLE"
    ''' <summary>
    ''' Edits the line under the grid cursor. It finds the row by its key and prefills the item
    ''' dialog, then writes the dialog's values back into the same row only if the dialog was not
    ''' cancelled.
    ''' </summary>
    Private Sub ModificarToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ModificarToolStripButton.Click
        If dg.CurrentRow IsNot Nothing Then

            Dim renglonActual As Integer = CInt(dg.CurrentRow.Cells(dgcRenglon.Name).Value)
            ' FindByRENGLON works because RENGLON is the table's key, and each line has a unique
            ' key from the ever-growing counter.
            Dim r As DataSetMovimientos_stock_transacciones.RENGLONESRow = dtRenglones.FindByRENGLON(renglonActual)
            With frmMovimientos_stock_transacciones_grabar_item_venta
                .txtCodigo.Text = r.CODIGO
                .txtDescripcion.Text = r.DESCRIPCION
                .txtUnidad_medida.Text = r.UNIDAD_MEDIDA
                .txtNumero_lote.Text = r.NUMERO_LOTE
                If r.NUMERO_PROVEEDOR <> "" Then
                    .txtNumero_proveedor.Text = r.NUMERO_PROVEEDOR.ToString
                    .txtNombre_proveedor.Text = r.NOMBRE_PROVEEDOR
                End If
                .txtNumero_almacen.Text = r.NUMERO_ALMACEN.ToString
                .txtDescripcion_almacen.Text = oTABLA_ALMACENES.SELECT_DESCRIPCION(r.NUMERO_ALMACEN)
                ' The operation index is taken from which quantity is filled: index 1 for stock in
                ' and index 2 for stock out. Here the operation box stays enabled, so an edit can
                ' switch the line between in and out.
                If r.CANTIDAD_INGRESO > 0 Then
                    .txtOperacion.SelectedIndex = 1
                    .txtCantidad.Text = Format(r.CANTIDAD_INGRESO, FORMATO_CANTIDAD)
                Else
                    .txtOperacion.SelectedIndex = 2
                    .txtCantidad.Text = Format(r.CANTIDAD_EGRESO, FORMATO_CANTIDAD)
                End If

                .txtObservaciones.Text = r.OBSERVACIONES
                .ShowDialog()
                If Not .CANCELADO Then
                    r.CODIGO = .txtCodigo.Text
                    r.DESCRIPCION = .txtDescripcion.Text
                    r.UNIDAD_MEDIDA = .txtUnidad_medida.Text
                    r.NUMERO_ALMACEN = Short.Parse(.txtNumero_almacen.Text)
                    r.TIPO_ITEM_STOCK = .TIPO_ITEM_STOCK
                    r.NUMERO_LOTE = .txtNumero_lote.Text
                    If .txtNumero_proveedor.Text <> "" Then
                        r.NUMERO_PROVEEDOR = .txtNumero_proveedor.Text
                        r.NOMBRE_PROVEEDOR = .txtNombre_proveedor.Text
                    Else
                        r.NUMERO_PROVEEDOR = ""
                        r.NOMBRE_PROVEEDOR = ""
                    End If

                    ' Exactly one of the two quantities holds the amount and the other is set to
                    ' zero, matching the rule used when lines are added.
                    If .txtOperacion.SelectedIndex = 1 Then
                        r.CANTIDAD_INGRESO = Decimal.Parse(.txtCantidad.Text)
                        r.CANTIDAD_EGRESO = 0D
                    Else
                        r.CANTIDAD_INGRESO = 0D
                        r.CANTIDAD_EGRESO = Decimal.Parse(.txtCantidad.Text)
                    End If
                    r.OBSERVACIONES = .txtObservaciones.Text
                    ' The cost price and its date are reread from the item table by code on every
                    ' edit, so changing the code also refreshes the cost.
                    r.PRECIO_COMPRA = oTABLA_ITEMS_VENTA.SELECT_PRECIO_COMPRA(.txtCodigo.Text)
                    r.FECHA_PRECIO_COMPRA = oTABLA_ITEMS_VENTA.SELECT_FECHA_COSTO(.txtCodigo.Text)
                    ' Moves the grid cursor back to the edited line after the change.
                    bsRenglones.Position = bsRenglones.Find("RENGLON", renglonActual)
                End If
                ' Disposing the default instance of the dialog means the next use through that
                ' name gets a fresh form, with none of the values or disabled controls left from
                ' this use.
                .Dispose()
            End With
        End If
    End Sub

    Private Sub QuitarToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles QuitarToolStripButton.Click
        If dg.CurrentRow IsNot Nothing Then
            Dim renglonActual As Integer = CInt(dg.CurrentRow.Cells(dgcRenglon.Name).Value)
            ' Removes the row by key. The counter is not lowered, so the keys can have gaps, for
            ' example 1, 3, 4. The save renumbers them in order.
            dtRenglones.Rows.Remove(dtRenglones.FindByRENGLON(renglonActual))
            ' The table lives only in memory, so removed rows are accepted at once rather than
            ' kept as pending deletions.
            dtRenglones.AcceptChanges()
        End If
    End Sub
#End Region
    ''' <summary>
    ''' Validates the input in order and stops at the first error, usually focusing the field
    ''' concerned. It then builds the lines, resolves the optional numbers and stores everything in
    ''' one SQL transaction.
    ''' </summary>
    Private Sub cmdGrabar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdGrabar.Click

        Dim fecha As Date
        ' Date.TryParse uses the current culture, so the dd/MM/yyyy text produced elsewhere on the
        ' form is read according to that culture's date order.
        If Not Date.TryParse(txtFecha.Text, fecha) Then
            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtFecha.Focus()
            Exit Sub
        End If
        If txtNombre_comprobante.Text = "" Then
            MessageBox.Show("Debe asignar un nombre al comprobante.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtNombre_comprobante.Focus()
            Exit Sub
        End If
        Dim numero1 As Integer
        ' Both voucher numbers are optional, but if present they must parse as Integer. They are
        ' parsed again below, once validation has passed.
        If txtNumero1.Text <> "" Then
            If Not Integer.TryParse(txtNumero1.Text, numero1) Then
                MessageBox.Show("Número de comprobante incorrecto.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtNumero1.Focus()
                Exit Sub
            End If
        End If
        Dim numero2 As Integer
        If txtNumero2.Text <> "" Then
            If Not Integer.TryParse(txtNumero2.Text, numero2) Then
                MessageBox.Show("Número de comprobante incorrecto.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtNumero2.Focus()
                Exit Sub
            End If
        End If
        Dim numeroCliente As Integer
        Dim numeroProveedor As Integer
        If opClienteRegistrado.Checked = True Then
            ' Integer.MinValue is passed to INSERT and UPDATE wherever the transaction has no
            ' client or supplier number.
            numeroProveedor = Integer.MinValue
            If Not Integer.TryParse(txtNumero_cliente_proveedor.Text, numeroCliente) Then
                MessageBox.Show("Número de cliente incorrecto.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtNumero_cliente_proveedor.Focus()
                Exit Sub
            End If
            If Not oTABLA_CLIENTES.EXISTE(numeroCliente) Then
                MessageBox.Show("Número de cliente inexistente.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            ' For registered counterparties, the document type and number are always taken from
            ' the stored record, replacing whatever the fields showed.
            txtTipo_documento.SelectedValue = oTABLA_CLIENTES.SELECT_TIPO_DOCUMENTO(numeroCliente)
            txtNumero_documento.Text = oTABLA_CLIENTES.SELECT_NUMERO_DOCUMENTO(numeroCliente)
        ElseIf opProveedorRegistrado.Checked = True Then
            numeroCliente = Integer.MinValue
            If Not Integer.TryParse(txtNumero_cliente_proveedor.Text, numeroProveedor) Then
                MessageBox.Show("Número de proveedor incorrecto.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtNumero_cliente_proveedor.Focus()
                Exit Sub
            End If
            If Not oTABLA_PROVEEDORES.EXISTE(numeroProveedor) Then
                MessageBox.Show("Número de proveedor inexistente.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            txtTipo_documento.SelectedValue = oTABLA_PROVEEDORES.SELECT_TIPO_DOCUMENTO(numeroProveedor)
            txtNumero_documento.Text = oTABLA_PROVEEDORES.SELECT_NUMERO_DOCUMENTO(numeroProveedor)
        ElseIf opEventual.Checked = True Then
            numeroCliente = Integer.MinValue
            numeroProveedor = Integer.MinValue
            ' An occasional counterparty with a real document type may not use a document that
            ' already belongs to a registered client or supplier. The message gives that party's
            ' number so the user can switch modes.
            If CShort(txtTipo_documento.SelectedValue) <> mTiposGeneral.TiposDocumentoENUM.SIN_IDENTIFICAR Then
                If oTABLA_CLIENTES.EXISTE_DOCUMENTO(CShort(txtTipo_documento.SelectedValue), txtNumero_documento.Text) Then
                    MessageBox.Show("El número de documento indicado corresponde al cliente registrado " _
                                    & "Número " & oTABLA_CLIENTES.SELECT_NUMERO(CShort(txtTipo_documento.SelectedValue), txtNumero_documento.Text) & ". Cambie el tipo de cliente a Registrado.", _
                                    "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If
                If oTABLA_PROVEEDORES.EXISTE_DOCUMENTO(CShort(txtTipo_documento.SelectedValue), txtNumero_documento.Text) Then
                    MessageBox.Show("El número de documento indicado corresponde al proveedor registrado " _
                                    & "Número " & oTABLA_PROVEEDORES.SELECT_NUMERO(CShort(txtTipo_documento.SelectedValue), txtNumero_documento.Text) & ". Cambie el tipo de cliente a Registrado.", _
                                    "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If
            End If
        End If
        If txtNombre.Text = "" Then
            MessageBox.Show("Falta el nombre.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtNombre.Focus()
            Exit Sub
        End If
        If IsNothing(txtTipo_documento.SelectedValue) Then
            MessageBox.Show("Seleccione el tipo de documento o bien seleccione el tipo SIN IDENTIFICAR.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtTipo_documento.Focus()
            Exit Sub
        End If
        ' The SIN_IDENTIFICAR type requires an empty document number. Any other type is saved with
        ' whatever number was entered.
        If CShort(txtTipo_documento.SelectedValue) = mTiposGeneral.TiposDocumentoENUM.SIN_IDENTIFICAR And txtNumero_documento.Text <> "" Then
            MessageBox.Show("Indicó el número de documento y al mismo tiempo estableción el tipo de documento SIN IDENTIFICAR.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        Dim ds As New DataSetASIENTOS_STOCK
        For renglon As Integer = 0 To dtRenglones.Rows.Count - 1
            Dim rowRenglon As DataSetMovimientos_stock_transacciones.RENGLONESRow = DirectCast(dtRenglones.Rows(renglon), DataSetMovimientos_stock_transacciones.RENGLONESRow)

            Dim rowAsientoItem As DataSetASIENTOS_STOCK.ASIENTOS_STOCK_ITEMSRow
            rowAsientoItem = ds.ASIENTOS_STOCK_ITEMS.NewASIENTOS_STOCK_ITEMSRow
            rowAsientoItem.RENGLON = CShort(renglon + 1)
            rowAsientoItem.CODIGO = rowRenglon.CODIGO
            rowAsientoItem.DESCRIPCION = rowRenglon.DESCRIPCION
            rowAsientoItem.UNIDAD_MEDIDA = rowRenglon.UNIDAD_MEDIDA
            rowAsientoItem.NUMERO_LOTE = rowRenglon.NUMERO_LOTE
            rowAsientoItem.TIPO_ITEM_STOCK = rowRenglon.TIPO_ITEM_STOCK
            rowAsientoItem.NUMERO_ALMACEN = rowRenglon.NUMERO_ALMACEN
            If rowRenglon.NUMERO_PROVEEDOR <> "" Then
                rowAsientoItem.NUMERO_PROVEEDOR = Integer.Parse(rowRenglon.NUMERO_PROVEEDOR)
            Else
                rowAsientoItem.NUMERO_PROVEEDOR = Integer.MinValue
            End If
            rowAsientoItem.CANTIDAD_INGRESO = CDbl(rowRenglon.CANTIDAD_INGRESO)
            rowAsientoItem.CANTIDAD_EGRESO = CDbl(rowRenglon.CANTIDAD_EGRESO)
            rowAsientoItem.PRECIO_COMPRA = rowRenglon.PRECIO_COMPRA
            rowAsientoItem.FECHA_PRECIO_COMPRA = rowRenglon.FECHA_PRECIO_COMPRA
            rowAsientoItem.OBSERVACIONES = rowRenglon.OBSERVACIONES
            ds.ASIENTOS_STOCK_ITEMS.AddASIENTOS_STOCK_ITEMSRow(rowAsientoItem)
        Next

        If CShort(txtTipo_documento.SelectedValue) = mTiposGeneral.TiposDocumentoENUM.SIN_IDENTIFICAR Then
            txtNumero_documento.Text = ""
        End If

        ' Empty voucher numbers become Integer.MinValue. Otherwise the padded text is read back as
        ' a number, so 00012 becomes 12.
        If txtNumero1.Text <> "" Then
            numero1 = Integer.Parse(txtNumero1.Text)
        Else
            numero1 = Integer.MinValue
        End If

        If txtNumero2.Text <> "" Then
            numero2 = Integer.Parse(txtNumero2.Text)
        Else
            numero2 = Integer.MinValue
        End If

        Using cnError As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER)
            cnError.Open()
            ' INSERT or UPDATE runs on this single transaction. If either throws, Commit is never
            ' reached, and disposing the connection rolls the pending work back.
            Dim trError As SqlClient.SqlTransaction = cnError.BeginTransaction
            If registro = 0 Then
                ' A new transaction's number is kept in registro, so a second save from the same
                ' instance runs UPDATE instead of inserting again.
                registro = oTRANSACCIONES_STOCK.INSERT(trError, txtNombre_comprobante.Text, fecha, "", numero1, numero2, numeroCliente, numeroProveedor, CShort(txtTipo_documento.SelectedValue), txtNumero_documento.Text, txtNombre.Text, txtDescripcion.Text, ds)
            Else
                oTRANSACCIONES_STOCK.UPDATE(trError, registro, txtNombre_comprobante.Text, fecha, "", numero1, numero2, numeroCliente, numeroProveedor, CShort(txtTipo_documento.SelectedValue), txtNumero_documento.Text, txtNombre.Text, txtDescripcion.Text, ds)
            End If
            trError.Commit()
        End Using

        MessageBox.Show("El registro ha sido grabado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
        ' Clearing cancelado here, and only here, tells the caller that the transaction was
        ' stored.
        cancelado = False
        Me.Hide()
    End Sub
#Region "COMPROBANTE"
    Private Sub txtComprobante_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNombre_comprobante.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.NOTAS)
    End Sub
#End Region

    Private Sub dg_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles dg.GotFocus
        ' The border shows which control holds the focus, since the grid has no border otherwise.
        dg.BorderStyle = BorderStyle.FixedSingle
    End Sub


    Private Sub dg_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles dg.LostFocus
        dg.BorderStyle = BorderStyle.None
    End Sub

    ''' <summary>
    ''' Adds a stock-in line. An empty CODIGO from the search means nothing was picked. Otherwise
    ''' the dialog opens with the operation fixed to index 1 and disabled.
    ''' </summary>
    Private Sub IngresoToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IngresoToolStripButton2.Click
        oBuscar_items_venta_sin_precio.Facil(True, True, True, True, True, True, True, True, False)


        If oBuscar_items_venta_sin_precio.CODIGO <> "" Then
            With frmMovimientos_stock_transacciones_grabar_item_venta
                .txtCodigo.Text = oBuscar_items_venta_sin_precio.CODIGO
                .txtOperacion.SelectedIndex = 1
                .txtOperacion.Enabled = False
                .ShowDialog()
                If Not .CANCELADO Then
                    ' The counter is raised only when the dialog is accepted, so a cancelled
                    ' dialog does not use up a key.
                    RENGLON += 1
                    Dim rowRenglon As DataSetMovimientos_stock_transacciones.RENGLONESRow = dtRenglones.NewRENGLONESRow
                    rowRenglon.RENGLON = RENGLON
                    rowRenglon.CODIGO = .txtCodigo.Text
                    rowRenglon.DESCRIPCION = .txtDescripcion.Text
                    rowRenglon.UNIDAD_MEDIDA = .txtUnidad_medida.Text
                    rowRenglon.NUMERO_ALMACEN = Short.Parse(.txtNumero_almacen.Text)
                    rowRenglon.TIPO_ITEM_STOCK = .TIPO_ITEM_STOCK
                    rowRenglon.NUMERO_LOTE = .txtNumero_lote.Text
                    ' A supplier is taken only while the dialog's supplier box is enabled.
                    ' Otherwise the line is stored without one, even if the box still holds text.
                    If .txtNumero_proveedor.Enabled = True Then
                        If .txtNumero_proveedor.Text <> "" Then
                            rowRenglon.NUMERO_PROVEEDOR = .txtNumero_proveedor.Text
                            rowRenglon.NOMBRE_PROVEEDOR = .txtNombre_proveedor.Text
                        Else
                            rowRenglon.NUMERO_PROVEEDOR = ""
                            rowRenglon.NOMBRE_PROVEEDOR = ""
                        End If
                    Else
                        rowRenglon.NUMERO_PROVEEDOR = ""
                        rowRenglon.NOMBRE_PROVEEDOR = ""
                    End If

                    rowRenglon.CANTIDAD_INGRESO = Decimal.Parse(.txtCantidad.Text)
                    rowRenglon.CANTIDAD_EGRESO = 0D
                    rowRenglon.PRECIO_COMPRA = oTABLA_ITEMS_VENTA.SELECT_PRECIO_COMPRA(.txtCodigo.Text)
                    rowRenglon.FECHA_PRECIO_COMPRA = oTABLA_ITEMS_VENTA.SELECT_FECHA_COSTO(.txtCodigo.Text)
                    rowRenglon.OBSERVACIONES = .txtObservaciones.Text
                    dtRenglones.Rows.Add(rowRenglon)
                    ' Moves the grid cursor to the newly added line.
                    bsRenglones.Position = bsRenglones.Find("RENGLON", RENGLON)

                End If
                .Dispose()
            End With
        End If

    End Sub

    ''' <summary>
    ''' Adds a stock-out line in the same way as the stock-in button, with the operation fixed to
    ''' index 2 and the amount stored in CANTIDAD_EGRESO.
    ''' </summary>
    Private Sub EgresoToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EgresoToolStripButton1.Click
        oBuscar_items_venta_sin_precio.Facil(True, True, True, True, True, True, True, True, False)


        If oBuscar_items_venta_sin_precio.CODIGO <> "" Then
            With frmMovimientos_stock_transacciones_grabar_item_venta
                .txtCodigo.Text = oBuscar_items_venta_sin_precio.CODIGO
                .txtOperacion.SelectedIndex = 2
                .txtOperacion.Enabled = False
                .ShowDialog()
                If Not .CANCELADO Then
                    ' Gives the new line the next unused key, continuing from lines that were
                    ' loaded, added or removed before.
                    RENGLON += 1
                    Dim rowRenglon As DataSetMovimientos_stock_transacciones.RENGLONESRow = dtRenglones.NewRENGLONESRow
                    rowRenglon.RENGLON = RENGLON
                    rowRenglon.CODIGO = .txtCodigo.Text
                    rowRenglon.DESCRIPCION = .txtDescripcion.Text
                    rowRenglon.UNIDAD_MEDIDA = .txtUnidad_medida.Text
                    rowRenglon.NUMERO_ALMACEN = Short.Parse(.txtNumero_almacen.Text)
                    rowRenglon.TIPO_ITEM_STOCK = .TIPO_ITEM_STOCK
                    rowRenglon.NUMERO_LOTE = .txtNumero_lote.Text
                    If .txtNumero_proveedor.Enabled = True Then
                        If .txtNumero_proveedor.Text <> "" Then
                            rowRenglon.NUMERO_PROVEEDOR = .txtNumero_proveedor.Text
                            rowRenglon.NOMBRE_PROVEEDOR = .txtNombre_proveedor.Text
                        Else
                            rowRenglon.NUMERO_PROVEEDOR = ""
                            rowRenglon.NOMBRE_PROVEEDOR = ""
                        End If
                    Else
                        rowRenglon.NUMERO_PROVEEDOR = ""
                        rowRenglon.NOMBRE_PROVEEDOR = ""
                    End If

                    rowRenglon.CANTIDAD_INGRESO = 0D
                    rowRenglon.CANTIDAD_EGRESO = Decimal.Parse(.txtCantidad.Text)
                    rowRenglon.PRECIO_COMPRA = oTABLA_ITEMS_VENTA.SELECT_PRECIO_COMPRA(.txtCodigo.Text)
                    rowRenglon.FECHA_PRECIO_COMPRA = oTABLA_ITEMS_VENTA.SELECT_FECHA_COSTO(.txtCodigo.Text)
                    rowRenglon.OBSERVACIONES = .txtObservaciones.Text
                    dtRenglones.Rows.Add(rowRenglon)
                    bsRenglones.Position = bsRenglones.Find("RENGLON", RENGLON)

                End If
                ' Disposes the default dialog instance, so the disabled operation box set here
                ' does not carry over to the next use of the dialog.
                .Dispose()
            End With
        End If

    End Sub
End Class
