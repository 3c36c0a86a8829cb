Imports Fenix_Datos_GT.mVariablesGlobales
Imports Fenix_Datos_GT.mTiposGeneral
Imports Fenix_Datos_GT
Imports Fenix_Mensajes_Pantalla

''' <summary>
''' Modal dialog for one line of a sales delivery note (remito): item, lot and quantity. The caller
''' fills txtCodigo (and, to modify a line, the other fields) and reads CANCELADO, CANTIDAD,
''' TIPO_ITEM_STOCK and the controls after the form hides itself.
''' </summary>
Public Class frmMovimientos_ventas_remitos_grabar_items
    ''' <summary>
    ''' Starts True and is set False only at the end of a fully validated Aceptar.
    ''' </summary>
    Public CANCELADO As Boolean = True
    Public CANTIDAD As Decimal
    Public TIPO_ITEM_STOCK As String = String.Empty
    ''' <summary>Warehouse the goods leave from; its stock of the lot is checked.</summary>
    Public PARAMETRO_NUMERO_ALMACEN_PROVEEDOR As Short
    ''' <summary>Quantity of the line already invoiced; the line may not drop below it plus the rejected.</summary>
    Public PARAMETRO_CANTIDAD_FACTURADO As Decimal
    Public PARAMETRO_CANTIDAD_RECHAZADO As Decimal

    Private Sub frmMovimientos_ventas_remitos_grabar_items_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If txtCodigo.Text <> "" Then CargarItem(txtDescripcion.Text = "")
        If txtCodigo.Text <> "" Then txtCantidad.Select() Else txtCodigo.Select()
    End Sub

    ''' <summary>
    ''' Loads unit, unit type and lots of the item in txtCodigo; the description only when asked, so
    ''' a description edited on the line is kept when the line is modified.
    ''' </summary>
    Private Sub CargarItem(ByVal con_descripcion As Boolean)
        If Not oTABLA_ITEMS_VENTA.EXISTE(txtCodigo.Text) Then
            txtDescripcion.Text = ""
            txtUnidad_medida.Text = ""
            txtTipo_unidad_medida.Text = ""
            Exit Sub
        End If
        If con_descripcion Then txtDescripcion.Text = oTABLA_ITEMS_VENTA.SELECT_DESCRIPCION(txtCodigo.Text)
        txtUnidad_medida.Text = oTABLA_ITEMS_VENTA.SELECT_UNIDAD_MEDIDA(txtCodigo.Text)
        txtTipo_unidad_medida.Text = oTABLA_ITEMS_VENTA.SELECT_TIPO_UNIDAD_MEDIDA(txtCodigo.Text).ToString
        Dim numero_lote As String = txtNumero_lote.Text
        If oTABLA_ITEMS_VENTA.SELECT_STOCK_POR_LOTE(txtCodigo.Text) Then
            txtNumero_lote.Enabled = True
            Dim bs As New BindingSource
            bs.DataSource = oASIENTOS_STOCK_ITEMS.SELECT_LOTES(txtCodigo.Text)
            bs.Sort = "NUMERO_LOTE DESC"
            txtNumero_lote.DataSource = bs
            txtNumero_lote.DisplayMember = "NUMERO_LOTE"
            txtNumero_lote.ValueMember = "NUMERO_LOTE"
            txtNumero_lote.Text = numero_lote
        Else
            txtNumero_lote.DataSource = Nothing
            txtNumero_lote.Text = ""
            txtNumero_lote.Enabled = False
        End If
    End Sub

    Private Sub txtCodigo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCodigo.KeyDown
        If e.KeyCode = Keys.F3 Then
            Dim codigo As String = oBuscar_items_venta_sin_precio.Facil(True, True, True, True, True, True, True, True, True, Nothing)
            If codigo <> "" Then
                txtCodigo.Text = codigo
                CargarItem(True)
            End If
        End If
    End Sub

    Private Sub txtCodigo_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodigo.Validated
        CargarItem(True)
    End Sub

    Private Sub txtCantidad_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCantidad.GotFocus
        txtCantidad.SelectAll()
    End Sub

    Private Sub txtCantidad_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCantidad.KeyPress
        Call KeyPressed(e, KeyPressedENUM.Decimal)
    End Sub

    Private Sub cmdAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAceptar.Click
        If Not oTABLA_ITEMS_VENTA.EXISTE(txtCodigo.Text) Then
            oMessageBox.MostrarError("Item de venta inexistente.", "MOVIMIENTOS > REMITOS > Items > Aceptar")
            txtCodigo.Focus()
            Exit Sub
        End If
        If txtUnidad_medida.Text = "" Then CargarItem(txtDescripcion.Text = "")

        txtDescripcion.Text = txtDescripcion.Text.Trim
        If txtDescripcion.Text = "" Then
            oMessageBox.MostrarError("Ingrese la descripción.", "MOVIMIENTOS > REMITOS > Items > Aceptar")
            txtDescripcion.Focus()
            Exit Sub
        End If

        Dim cantidad_ingresada As Decimal
        If Not Decimal.TryParse(txtCantidad.Text, cantidad_ingresada) OrElse cantidad_ingresada <= 0 Then
            oMessageBox.MostrarError("Cantidad inválida.", "MOVIMIENTOS > REMITOS > Items > Aceptar")
            txtCantidad.Focus()
            Exit Sub
        End If

        ' A line already invoiced or rejected in part cannot drop below those quantities.
        If cantidad_ingresada < PARAMETRO_CANTIDAD_FACTURADO + PARAMETRO_CANTIDAD_RECHAZADO Then
            oMessageBox.MostrarError("La cantidad no puede ser menor a la facturada más la rechazada (" & Format(PARAMETRO_CANTIDAD_FACTURADO + PARAMETRO_CANTIDAD_RECHAZADO, FORMATO_CANTIDAD) & ").", "MOVIMIENTOS > REMITOS > Items > Aceptar")
            txtCantidad.Focus()
            Exit Sub
        End If

        If txtNumero_lote.Enabled Then
            If txtNumero_lote.Text.Trim = "" Then
                oMessageBox.MostrarError("Indique el número de lote.", "MOVIMIENTOS > REMITOS > Items > Aceptar", "El control de stock se realiza por lotes pero no ha indicado el número de lote.")
                txtNumero_lote.Focus()
                Exit Sub
            End If
            ' Missing stock in the lot is only a warning; No (the default) keeps the dialog open.
            If oASIENTOS_STOCK_ITEMS.CALCULAR_STOCK(txtCodigo.Text, PARAMETRO_NUMERO_ALMACEN_PROVEEDOR, txtNumero_lote.Text, 0) - cantidad_ingresada < 0 Then
                If MessageBox.Show("No hay stock suficiente en el lote." & vbCrLf & vbCrLf & "Ignorar y continuar?", "ATENCION", MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.No Then
                    Exit Sub
                End If
            End If
        End If

        ' When the item has stock types, one must be chosen; an empty choice leaves the dialog open.
        If oTABLA_ITEMS_VENTA_TIPOS_ITEM_STOCK.EXISTE(txtCodigo.Text) Then
            oBuscarTiposItemStock.Buscar(txtCodigo.Text)
            If oBuscarTiposItemStock.TIPO = String.Empty Then Exit Sub
            TIPO_ITEM_STOCK = oBuscarTiposItemStock.TIPO
        Else
            TIPO_ITEM_STOCK = String.Empty
        End If

        CANTIDAD = cantidad_ingresada
        txtCantidad.Text = Format(cantidad_ingresada, FORMATO_CANTIDAD)
        CANCELADO = False
        ' Hidden, not closed, so the caller can still read the controls.
        Me.Hide()
    End Sub

    Private Sub cmdCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click
        CANCELADO = True
        Me.Hide()
    End Sub

    Private Sub frmMovimientos_ventas_remitos_grabar_items_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F12 Then
            e.Handled = True
            cmdAceptar_Click(sender, e)
        ElseIf e.KeyCode = Keys.Escape Then
            cmdCancelar_Click(sender, e)
        End If
    End Sub
End Class
