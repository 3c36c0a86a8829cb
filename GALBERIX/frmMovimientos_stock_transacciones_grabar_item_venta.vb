' A dialog that collects one stock movement line for a sale item: the item code, an entry or exit
' operation, a quantity, a warehouse, and a lot and supplier where the item needs them. When the
' code field loses focus, the item is read from TABLA_ITEMS_VENTA. That read fills the description
' and unit, enables the lot and supplier inputs according to the item's flags, and loads the lot
' list. Accept runs its checks in a fixed order, and for an exit it also checks the lot's
' existence and remaining stock. The form hides itself instead of closing, and the caller then
' reads CANCELADO, TIPO_ITEM_STOCK and the controls.
Imports Fenix_Datos_GT.mVariablesGlobales
Imports Fenix_Datos_GT.mTiposGeneral
Imports Fenix_Datos_GT
Imports Fenix_Mensajes_Pantalla
Imports System.Data.SqlClient

Public Class frmMovimientos_stock_transacciones_grabar_item_venta
    ''' <summary>
    ''' Starts True; only the end of a fully validated cmdAceptar_Click sets it False, and
    ''' cmdCancelar_Click sets it back to True.
    ''' </summary>
    Public CANCELADO As Boolean = True
    ''' <summary>
    ''' Set on accept: the type picked from oBuscarTiposItemStock when the item has stock types,
    ''' otherwise String.Empty.
    ''' </summary>
    Public TIPO_ITEM_STOCK As String
    Public PARAMETRO_CODIGO_LISTA_PRECIOS As Integer

    Public Sub New()

        ' Llamada necesaria para el Diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().        
        txtOperacion.Items.Add("Seleccione: 1 - Ingreso o 2 - Egreso")
        ' Index 0 is a prompt, so index 1 means entry and index 2 means exit; cmdAceptar_Click
        ' depends on these positions (below 1 is rejected, exactly 2 triggers the lot and stock
        ' checks).
        txtOperacion.Items.Add("1 - Ingreso")
        txtOperacion.Items.Add("2 - Egreso")
        txtOperacion.SelectedIndex = 0

    End Sub

    Private Sub cmdBuscarItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBuscarItem.Click
        oBuscar_items_venta_sin_precio.Facil(True, True, True, True, True, True, True, True, True, Nothing)
        ' An empty CODIGO means the search closed without a choice, so the fields stay untouched.
        If oBuscar_items_venta_sin_precio.CODIGO <> "" Then
            txtCodigo.Text = oBuscar_items_venta_sin_precio.CODIGO
            ' Runs the lookup directly so the description and lot list are filled before focus
            ' moves on; the TAB then advances past the code field.
            Call txtCodigo_LostFocus(sender, e)
            txtCodigo.Focus()
            SendKeys.Send("{TAB}")
        End If
    End Sub

    Private Sub txtCodigo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodigo.GotFocus
        txtCodigo.SelectAll()
    End Sub

    Private Sub txtCodigo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCodigo.KeyDown
        If e.KeyCode = Keys.F3 Then
            cmdBuscarItem_Click(sender, e)
        End If
    End Sub

    Private Sub txtCodigo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigo.KeyPress
        ' KeyPressed with Numeros limits keystrokes to digits.
        Call KeyPressed(e, KeyPressedENUM.Numeros)
    End Sub

    Private Sub txtCodigo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodigo.LostFocus
        ' Cleared first so an unknown code leaves them blank; the lot and supplier enabled states
        ' are only changed when a row is found.
        txtDescripcion.Text = ""
        txtUnidad_medida.Text = ""

        Using cnn As New SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cnn.Open()

            Using cmd As New SqlCommand("SELECT * FROM TABLA_ITEMS_VENTA WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CODIGO", cnn)
                ' The match is restricted to the current REGISTRO_CUIT as well as the code, and
                ' both values go in as parameters.
                cmd.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                cmd.Parameters.AddWithValue("@CODIGO", txtCodigo.Text)

                Dim dr As SqlDataReader = cmd.ExecuteReader()

                If dr.Read() Then
                    ' Keeps the typed lot because rebinding the DataSource below replaces the
                    ' combo's text; it is restored after the binding.
                    Dim numero_lote As String = txtNumero_lote.Text
                    txtDescripcion.Text = dr("DESCRIPCION").ToString
                    txtUnidad_medida.Text = dr("UNIDAD_MEDIDA").ToString
                    If CBool(dr("STOCK_POR_LOTE")) Then
                        txtNumero_lote.Enabled = True
                    Else
                        txtNumero_lote.Enabled = False
                    End If
                    If CBool(dr("STOCK_POR_PROVEEDOR")) Then
                        txtNumero_proveedor.Enabled = True
                        cmdBuscarProveedor.Enabled = True
                    Else
                        txtNumero_proveedor.Enabled = False
                        cmdBuscarProveedor.Enabled = False
                    End If
                    Dim bits As New BindingSource
                    ' The lot list comes from oASIENTOS_STOCK_ITEMS.SELECT_LOTES for this code and
                    ' is shown sorted by NUMERO_LOTE descending.
                    bits.DataSource = oASIENTOS_STOCK_ITEMS.SELECT_LOTES(txtCodigo.Text)
                    bits.Sort = "NUMERO_LOTE DESC"
                    txtNumero_lote.DataSource = bits
                    txtNumero_lote.DisplayMember = "NUMERO_LOTE"
                    txtNumero_lote.ValueMember = "NUMERO_LOTE"
                    txtNumero_lote.Text = numero_lote
                End If

                dr.Close()
            End Using
        End Using
    End Sub

    Private Sub txtCantidad_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCantidad.GotFocus
        txtCantidad.SelectAll()
    End Sub

    Private Sub txtCantidad_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCantidad.KeyPress
        Call KeyPressed(e, KeyPressedENUM.Decimal)
    End Sub

    Private Sub txtCantidad_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCantidad.LostFocus
        Dim cantidad As Decimal
        If Decimal.TryParse(txtCantidad.Text, cantidad) Then
            ' Only valid numbers are reformatted with FORMATO_CANTIDAD; invalid text stays as
            ' typed so accept can reject it.
            txtCantidad.Text = Format(cantidad, FORMATO_CANTIDAD())
        End If
    End Sub

    Private Sub cmdAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAceptar.Click
        ' Every failed check shows a message, usually focuses the offending field, and exits with
        ' CANCELADO unchanged, so the form stays open.
        If Not oTABLA_ITEMS_VENTA.EXISTE(txtCodigo.Text) Then
            MessageBox.Show("Item de venta inexistente.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtCodigo.Focus()
            Exit Sub
        End If

        If txtOperacion.SelectedIndex < 1 Then
            MessageBox.Show("Indique si es un ingreso u egreso en stock.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        Dim Cantidad As Double
        If Not Double.TryParse(txtCantidad.Text, Cantidad) Then
            MessageBox.Show("Cantidad inválida.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtCantidad.Focus()
            Exit Sub
        End If

        Dim Numero_almacen As Short
        If Not Short.TryParse(txtNumero_almacen.Text, Numero_almacen) Then
            MessageBox.Show("Número inválido.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtNumero_almacen.Focus()
            Exit Sub
        End If

        If Not oTABLA_ALMACENES.EXISTE(Numero_almacen) Then
            MessageBox.Show("Número de almacén inexistente.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtNumero_almacen.Focus()
            Exit Sub
        End If

        Dim Numero_proveedor As Integer
        ' The supplier number is 0 when the field is disabled or blank; otherwise it must parse as
        ' an Integer and exist in oTABLA_PROVEEDORES.
        If txtNumero_proveedor.Enabled Then
            If txtNumero_proveedor.Text <> "" Then
                If Not Integer.TryParse(txtNumero_proveedor.Text, Numero_proveedor) Then
                    oMessageBox.MostrarError("Nº de proveedor inválido.", "MOVIMIENTOS > ASIENTOS DE STOCK > Grabar", "", Nothing)
                    txtNumero_proveedor.Focus()
                    Exit Sub
                Else
                    If Not oTABLA_PROVEEDORES.EXISTE(Numero_proveedor) Then
                        oMessageBox.MostrarError("Nº de proveedor inexistente.", "MOVIMIENTOS > ASIENTOS DE STOCK > Grabar", "", Nothing)
                        txtNumero_proveedor.Focus()
                        Exit Sub
                    End If
                End If
            Else
                Numero_proveedor = 0
            End If
        Else
            Numero_proveedor = 0
        End If

        ' Exit only. When the item is not tracked by lot, the lot is "", so the existence and
        ' stock queries are keyed by code, warehouse and supplier alone.
        If txtOperacion.SelectedIndex = 2 Then
            Dim Numero_lote As String = If(txtNumero_lote.Enabled, txtNumero_lote.Text, "")
            If Not oASIENTOS_STOCK_ITEMS.EXISTE_NUMERO_LOTE(txtCodigo.Text, Numero_almacen, Numero_lote, Numero_proveedor) Then
                ' The user can continue with a lot that has no records; answering No aborts the
                ' accept.
                If oMessageBox.MostrarPregunta("El número de lote indicado es inexistente." & vbCrLf & vbCrLf & "Ignorar y continuar ?", "MOVIMIENTOS > STOCK > TRANSACCIONES DE STOCK", MessageBoxDefaultButton.Button2, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
                    Exit Sub
                End If
            End If

            Dim stock_nro_lote As Decimal

            ' Re-parses the warehouse text, which the Short.TryParse check above has already
            ' validated.
            stock_nro_lote = oASIENTOS_STOCK_ITEMS.CALCULAR_STOCK(txtCodigo.Text, Short.Parse(txtNumero_almacen.Text), Numero_lote, Numero_proveedor)

            ' Warns when the exit would take the lot negative, for example stock 5 and quantity 8
            ' gives 5 - 8 = -3 < 0; answering Yes lets the exit go ahead anyway.
            If stock_nro_lote - Decimal.Parse(txtCantidad.Text) < 0 Then
                If MessageBox.Show("No hay stock suficiente en el lote." & vbCrLf & vbCrLf & "Ignorar y continuar?", "ATENCION", MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.No Then
                    Exit Sub
                End If
            End If
        End If

        ' A lot is required whenever lot tracking is enabled; for an exit this check runs after
        ' the lot queries above.
        If txtNumero_lote.Enabled Then
            If txtNumero_lote.Text = "" Then
                oMessageBox.MostrarError("Indique el número de lote.", "MOVIMIENTOS > ASIENTOS DE STOCK > Items > Aceptar", "El control de stock se realiza por lotes pero no ha indicado el número de lote.", Nothing)
                txtNumero_lote.Focus()
                Exit Sub
            End If
        End If

        ' Items that have stock types must have one chosen; if the picker returns an empty TIPO,
        ' accept stops without hiding the form.
        If oTABLA_ITEMS_VENTA_TIPOS_ITEM_STOCK.EXISTE(txtCodigo.Text) Then
            oBuscarTiposItemStock.Buscar(txtCodigo.Text)
            If oBuscarTiposItemStock.TIPO = String.Empty Then
                Exit Sub
            Else
                TIPO_ITEM_STOCK = oBuscarTiposItemStock.TIPO
            End If
        Else
            TIPO_ITEM_STOCK = String.Empty
        End If


        ' Clears disabled fields so the caller never reads a lot or supplier left over from a
        ' previous item.
        If Not txtNumero_lote.Enabled Then txtNumero_lote.Text = ""
        If Not txtNumero_proveedor.Enabled Then txtNumero_proveedor.Text = ""

        ' Reached only after every check has passed; hiding rather than closing keeps the controls
        ' readable by the caller.
        CANCELADO = False
        Me.Hide()
        Exit Sub

    End Sub

    Private Sub cmdCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click
        CANCELADO = True
        Me.Hide()
        Exit Sub
    End Sub

    Private Sub frmMovimientos_stock_transacciones_editar_item_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' F12 acts as a shortcut for accept; e.Handled keeps the key from being processed further.
        If e.KeyCode = Keys.F12 Then
            e.Handled = True
            cmdAceptar_Click(sender, e)
        End If
    End Sub

    Private Sub txtOperacion_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtOperacion.KeyPress
        Call KeyPressed(e, KeyPressedENUM.Numeros)
    End Sub

    Private Sub txtNumero_lote_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumero_lote.KeyPress
        Call KeyPressed(e, KeyPressedENUM.AlfaNumerico)
    End Sub

    Private Sub frmMovimientos_stock_transacciones_grabar_item_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' When the caller has preset a code, the TAB moves focus on from the first field so the
        ' code lookup runs as the form opens.
        If txtCodigo.Text <> "" Then
            SendKeys.Send("{TAB}")
        End If
    End Sub

    Private Sub cmdBuscarAlmacen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBuscarAlmacen.Click
        oBuscar_numero_almacen.Buscar(-32768)
        ' A NUMERO of 0 means no warehouse was chosen.
        If oBuscar_numero_almacen.NUMERO <> 0 Then
            txtNumero_almacen.Text = oBuscar_numero_almacen.NUMERO.ToString
            ' The description is read straight away because the focus and TAB that follow are what
            ' move the cursor on.
            txtDescripcion_almacen.Text = oTABLA_ALMACENES.SELECT_DESCRIPCION(Short.Parse(txtNumero_almacen.Text))
            txtNumero_almacen.Focus()
            SendKeys.Send("{TAB}")
        End If
    End Sub

    Private Sub txtNumero_almacen_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNumero_almacen.GotFocus
        txtNumero_almacen.SelectAll()
    End Sub

    Private Sub txtNumero_almacen_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumero_almacen.KeyPress
        Call KeyPressed(e, KeyPressedENUM.Numeros)
    End Sub

    Private Sub txtNumero_almacen_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNumero_almacen.LostFocus
        ' Non-numeric text clears the description; a valid number shows whatever
        ' SELECT_DESCRIPCION returns for it.
        Dim Numero_almacen As Short
        If Not Short.TryParse(txtNumero_almacen.Text, Numero_almacen) Then
            txtDescripcion_almacen.Text = ""
        Else
            txtDescripcion_almacen.Text = oTABLA_ALMACENES.SELECT_DESCRIPCION(Short.Parse(txtNumero_almacen.Text))
        End If
    End Sub

    Private Sub txtNumero_almacen_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNumero_almacen.KeyDown
        If e.KeyCode = Keys.F3 Then
            cmdBuscarAlmacen_Click(sender, e)
            Exit Sub
        End If
    End Sub

    Private Sub txtObservaciones_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtObservaciones.KeyPress
        Call KeyPressed(e, KeyPressedENUM.AlfaNumerico_Y_simbolos)
    End Sub

    Private Sub cmdBuscarProveedor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdBuscarProveedor.Click
        ' Focuses the supplier box first so that the TAB sent after a choice advances from it.
        txtNumero_proveedor.Focus()
        ' Buscar returns False when no supplier is chosen, which leaves the fields as they were.
        If oBuscar_proveedor.Buscar() Then
            txtNumero_proveedor.Text = oBuscar_proveedor.NUMERO.ToString
            txtNombre_proveedor.Text = oTABLA_PROVEEDORES.SELECT_NOMBRE(oBuscar_proveedor.NUMERO)
            SendKeys.Send("{TAB}")
        End If
    End Sub

    Private Sub txtNumero_proveedor_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNumero_proveedor.GotFocus
        txtNumero_proveedor.SelectAll()
    End Sub

    Private Sub txtNumero_proveedor_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumero_proveedor.KeyPress
        Call KeyPressed(e, KeyPressedENUM.Numeros)
    End Sub

    Private Sub txtNumero_proveedor_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNumero_proveedor.LostFocus
        Dim Numero_proveedor As Integer
        ' Blank or non-numeric text just clears the name with no message, because a blank supplier
        ' is allowed and accept treats it as 0.
        If Not Integer.TryParse(txtNumero_proveedor.Text, Numero_proveedor) Then
            txtNombre_proveedor.Text = ""
            Exit Sub
        Else
            ' An unknown number clears the name and shows an error, but the text stays, so accept
            ' rejects it again.
            If Not oTABLA_PROVEEDORES.EXISTE(Numero_proveedor) Then
                txtNombre_proveedor.Text = ""
                oMessageBox.MostrarError("Número de proveedor inexistente.", "ARCHIVOS > MATERIA PRIMA", "", Nothing)
                Exit Sub
            Else
                txtNombre_proveedor.Text = oTABLA_PROVEEDORES.SELECT_NOMBRE(Numero_proveedor)
            End If
        End If
    End Sub

End Class
