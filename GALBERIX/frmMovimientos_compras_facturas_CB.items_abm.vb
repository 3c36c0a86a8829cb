' Manages the item grid and some header fields of a purchase voucher form. Sale items and expense
' concepts are added, changed and removed through modal dialogs, and number, date and amount boxes
' get input filtering and formatting. Each item dialog is opened as the form's default instance
' and given the supplier number, which is 0 when no registered supplier is chosen. Its text boxes
' are parsed into a row of the ITEMS table of dsMovimientos_compras_facturas_CB only when the
' dialog returns with CANCELADO false. The shared RENGLON counter gives each new row its key;
' modify and remove use that key to find the row behind the grid's current line, and TOTALIZA is
' called after every change to the items.
Option Explicit On
Imports System.Data.SqlClient
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.oBAS_MODA
Imports Fenix_Datos_GT.oCOMPROBANTES
Imports Fenix_Datos_GT.mCOMPROBANTES_TIPOS
Imports Fenix_Datos_GT.mVariablesGlobales
Imports Fenix_Datos_GT.mVariables
Imports Fenix_Datos_GT.oTIPOS_CONCEPTO_COMPRA
Imports Fenix_Datos_GT.oTIPOS_RRHH
Imports Fenix_Datos_GT.oASIENTOS_COSTOS_DESTINOS
Imports Fenix_Datos_GT.oCHEQUES
Imports Fenix_Datos_GT.mDB
Imports Fenix_Mensajes_Pantalla


Partial Public Class frmMovimientos_compras_facturas_CB
    Inherits System.Windows.Forms.Form



    ''' <summary>
    ''' Selects the whole text on entry, so typing replaces the old number instead of adding to it.
    ''' </summary>
    Private Sub txtNumero1_GotFocus(sender As System.Object, e As System.EventArgs) Handles txtNumero1.GotFocus
        txtNumero1.SelectAll()
    End Sub

    Private Sub txtNumero1_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumero1.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.Numero_entero_positivos)
    End Sub

    ''' <summary>
    ''' Pads the first voucher number part to five digits, so "12" becomes "00012". The value is
    ''' parsed as Int16, so text that does not parse or exceeds 32767 is left exactly as typed.
    ''' </summary>
    Private Sub txtNumero1_LostFocus(sender As Object, e As System.EventArgs) Handles txtNumero1.LostFocus
        Dim NUMERO As Int16

        If Int16.TryParse(txtNumero1.Text, NUMERO) Then
            txtNumero1.Text = Format(NUMERO, "00000")
        End If

    End Sub
    Private Sub txtNumero2_GotFocus(sender As System.Object, e As System.EventArgs) Handles txtNumero2.GotFocus
        txtNumero2.SelectAll()
    End Sub
    Private Sub txtNumero2_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumero2.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.Numero_entero_positivos)
    End Sub
    ''' <summary>
    ''' Pads the second voucher number part to eight digits, so "123" becomes "00000123". Text that
    ''' does not parse as Long is left unchanged.
    ''' </summary>
    Private Sub txtNumero2_LostFocus(sender As Object, e As System.EventArgs) Handles txtNumero2.LostFocus
        Dim NUMERO As Long

        If Long.TryParse(txtNumero2.Text, NUMERO) Then
            txtNumero2.Text = Format(NUMERO, "00000000")
        End If

    End Sub


    Private Sub txtFecha_GotFocus(sender As System.Object, e As System.EventArgs) Handles txtFecha.GotFocus
        txtFecha.SelectAll()
    End Sub

    Private Sub txtFecha_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtFecha.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.Numero_entero_positivos)
    End Sub


    ''' <summary>
    ''' Closes the form only when the user does not answer No. CANCELADO is set first, so whoever
    ''' opened the form can tell that the voucher was abandoned.
    ''' </summary>
    Private Sub cmdCancelar_Click(sender As System.Object, e As System.EventArgs) Handles cmdCancelar.Click
        If MessageBox.Show("Está seguro que desea cancelar el comprobante?", "ATENCION", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.No Then
            CANCELADO = True
            Me.Close()
        End If

    End Sub


    ''' <summary>
    ''' Copies the picked date into the text box as dd/MM/yyyy. It then returns focus to the box and
    ''' sends a Tab, so focus moves on as if the user had typed the date and pressed Tab.
    ''' </summary>
    Private Sub dtpFecha_CloseUp(sender As Object, e As System.EventArgs) Handles dtpFecha.CloseUp
        txtFecha.Text = Format(dtpFecha.Value, "dd/MM/yyyy")
        txtFecha.Focus()
        SendKeys.Send("{TAB}")
    End Sub

#Region "MENÚ LATERAL"


    ''' <summary>
    ''' The side-menu entries only forward to the matching toolbar button handlers, so the add,
    ''' modify and remove logic lives in one place.
    ''' </summary>
    Private Sub AgregarToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles AgregarItemVentaToolStripMenuItem.Click
        AgregarItemVentaToolStripButton_Click(sender, e)
    End Sub

    Private Sub ModificarImporteToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ModificarImporteToolStripMenuItem.Click
        ModificarToolStripButton_Click(sender, e)
    End Sub

    Private Sub BorrarToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles QuitarToolStripMenuItem.Click
        QuitarToolStripButton_Click(sender, e)
    End Sub

#End Region

    ''' <summary>
    ''' Switches between a registered supplier and a free-typed one. Either way the supplier number
    ''' box's LostFocus handler is called directly, so it runs at once with the current text. When
    ''' the option is cleared, the number is emptied before that call, so the handler sees an empty
    ''' number.
    ''' </summary>
    Private Sub opClienteRegistrado_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles opProveedor_registrado.CheckedChanged
        If opProveedor_registrado.Checked Then
            Me.txtNumero_proveedor.Enabled = True
            Me.cmdBuscarProveedor.Enabled = True
            txtNumero_proveedor_LostFocus(sender, e)
            txtNumero_proveedor.Focus()
        Else
            Me.txtNumero_proveedor.Enabled = False
            Me.cmdBuscarProveedor.Enabled = False

            txtNumero_proveedor.Text = ""
            txtNumero_proveedor_LostFocus(sender, e)
            txtNombre.Focus()
        End If
    End Sub

#Region "OPERACIONES ABM"

    ''' <summary>
    ''' Adds a sale item. The supplier is validated first, the item dialog is shown, and on accept a
    ''' new ITEMS row is filled from the dialog's boxes. The row is selected in the grid and the
    ''' totals are recomputed.
    ''' </summary>
    Private Sub AgregarItemVentaToolStripButton_Click(sender As System.Object, e As System.EventArgs) Handles AgregarItemVentaToolStripButton.Click

        Dim numero_proveedor As Integer

        Dim f As frmMovimientos_compras_facturas_CB_item_venta


        ' Sale items cannot be entered by hand when delivery control is by purchase receipt. In
        ' that mode every item must come from a receipt imputation.
        If PARAMETRO_TIPO_CONTROL_ENTREGA = mTiposGeneral.TiposControlEntregaFacturaCompraENUM.RECEPCION Then
            oMessageBox.MostrarError("No puede ingresar Items de venta porque el tipo de control de entrega es por Recepción de compra.", "MOVIMIENTOS > COMPRAS > Comprobantes de compra", "Ingrese todos los Items por Imputación de recepción.", Nothing)
            Exit Sub
        End If

        ' A registered supplier must parse as an Integer and exist in the supplier table.
        ' Otherwise the dialog gets 0 as the supplier number.
        If opProveedor_registrado.Checked Then
            If Not Integer.TryParse(txtNumero_proveedor.Text, numero_proveedor) Then
                Call oMessageBox.MostrarError("Número de proveedor inválido.", "MOVIMIENTOS > COMPRAS > COMPROBANTES B/C > Agregar Item de venta", "Ingrese un número de proveedor válido.", Nothing)
                Exit Sub
            End If

            If Not oTABLA_PROVEEDORES.EXISTE(numero_proveedor) Then
                oMessageBox.MostrarError("Número de proveedor inexistente.", "MOVIMIENTOS > COMPRAS > COMPROBANTES A/C > Agregar Item de venta", "", Nothing)
                txtNumero_proveedor.Focus()
                Exit Sub
            End If

        Else
            numero_proveedor = 0
        End If

        ' The dialog is the form's default instance. Its parameter must be set before ShowDialog,
        ' and Dispose at the end makes the next access create a fresh instance with empty boxes.
        f = frmMovimientos_compras_facturas_CB_item_venta
        f.PARAMETRO_NUMERO_PROVEEDOR = numero_proveedor
        f.ShowDialog()
        If Not f.CANCELADO Then

            Dim fila_ITEM As DataSetMovimientos_compras_facturas_CB.ITEMSRow

            fila_ITEM = dsMovimientos_compras_facturas_CB.ITEMS.NewITEMSRow

            ' RENGLON is the row key later used by FindByRENGLON. Nothing in this form decrements
            ' it, so after rows 1, 2 and 3 are added and row 2 is removed, the next row added is 4
            ' and numbers are never reused.
            RENGLON += 1S

            fila_ITEM.RENGLON = RENGLON


            'DATOS COMUNES DE FACTURAS
            fila_ITEM.TIPO_IMPUTACION = 1
            ' TIPO_IMPUTACION 1 marks a row entered directly, and TIPO_CONCEPTO 1 marks a sale
            ' item. Only the first character of the concept type's description is stored for
            ' display.
            fila_ITEM.TIPO_CONCEPTO = 1
            fila_ITEM.DESCRIPCION_TIPO_CONCEPTO = oTIPOS_CONCEPTO_COMPRA.SELECT_DESCRIPCION(fila_ITEM.TIPO_CONCEPTO).Substring(0, 1)

            fila_ITEM.CODIGO = f.txtCodigo.Text
            fila_ITEM.DESCRIPCION = f.txtDescripcion.Text

            fila_ITEM.UNIDAD_MEDIDA = f.txtUnidad_medida.Text
            fila_ITEM.UNIDAD_MEDIDA_COMPRA = f.txtUnidad_medida_compra.Text
            ' These parses take the dialog's formatted text, thousands separators included, in the
            ' current culture. Text that is not a valid number throws a FormatException.
            fila_ITEM.COEFICIENTE_UNIDAD_MEDIDA = Decimal.Parse(f.txtCoeficiente_unidad_medida.Text)

            fila_ITEM.CODIGO_ITEM_PROVEEDOR = f.txtCodigo_item_proveedor.Text

            fila_ITEM.CANTIDAD = Decimal.Parse(f.txtCantidad.Text)

            fila_ITEM.PRECIO = Decimal.Parse(f.txtPrecio.Text)
            fila_ITEM.IMPORTE_BONIFICACION = Decimal.Parse(f.txtImporte_bonificacion.Text)

            fila_ITEM.IMPORTE_TOTAL = Decimal.Parse(f.txtImporte_total.Text)

            ' A newly added item has nothing cancelled or delivered yet, so both quantities start
            ' at zero.
            fila_ITEM.CANTIDAD_ANULADO = 0
            fila_ITEM.CANTIDAD_REMITIDO = 0

            fila_ITEM.TIPO_ITEM_STOCK = f.TIPO_ITEM_STOCK

            dsMovimientos_compras_facturas_CB.ITEMS.AddITEMSRow(fila_ITEM)

            ' Moves the binding position to the new row, so the grid highlights what was just
            ' added.
            bsDataGrid.Position = bsDataGrid.Find("RENGLON", fila_ITEM.RENGLON)

            Call TOTALIZA()

        End If

        f.Dispose()
        f = Nothing

    End Sub

    ''' <summary>
    ''' Edits the selected row through the dialog that matches its TIPO_CONCEPTO. Rows tied to
    ''' orders, or to manual cost-center movements, are rejected before any dialog opens.
    ''' </summary>
    Private Sub ModificarToolStripButton_Click(sender As System.Object, e As System.EventArgs) Handles ModificarToolStripButton.Click
        Dim FILA_ITEM As DataSetMovimientos_compras_facturas_CB.ITEMSRow
        Dim renglon_actual As Int16

        If dg.CurrentRow Is Nothing Then
            MessageBox.Show("Seleccione un renglón.", "ATENCINO", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        Dim numero_proveedor As Integer

        If opProveedor_registrado.Checked Then
            If Not Integer.TryParse(txtNumero_proveedor.Text, numero_proveedor) Then
                MessageBox.Show("Número de cliente inválido.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            If Not oTABLA_PROVEEDORES.EXISTE(numero_proveedor) Then
                MessageBox.Show("Número de cliente inexistente.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

        Else
            numero_proveedor = 0
        End If


        ' The row is found by the key stored in the grid's renglon column, not by the grid index,
        ' so sorting the grid does not pick the wrong item.
        renglon_actual = CShort(dg.CurrentRow.Cells(dgcRenglon.Name).Value)

        FILA_ITEM = dsMovimientos_compras_facturas_CB.ITEMS.FindByRENGLON(renglon_actual)

        ' Rows with TIPO_IMPUTACION 2 come from orders and cannot be edited here.
        If FILA_ITEM.TIPO_IMPUTACION = 2 Then
            oMessageBox.MostrarError("No se admite la modificación directa de un concepto de gasto de órdenes de pedido.", "MOVIMIENTOS > COMPROBANTES DE COMPRA > Modificar ítem de gasto.", "", Nothing)
            Exit Sub
        End If

        ' The cost-center check runs only when the row has a cost-entry record. If that record has
        ' a manual movement for this local, the row stays locked until those entries are removed.
        If (Not FILA_ITEM.IsREGISTRO_ASIENTOS_COSTOS_CONCEPTOSNull) AndAlso _
        (EXISTE_TIPO_MOVIMIENTO_MANUAL(P_NUMERO_LOCAL, FILA_ITEM.REGISTRO_ASIENTOS_COSTOS_CONCEPTOS)) Then
            oMessageBox.MostrarError("Se hallaron imputaciones por centros de costo.", "MOVIMIENTOS > COMPROBANTES DE COMPRA > Modificar concepto de gasto", "Si aún desea realizar esta operación antes deberá eliminar los asientos de costo vinculados existentes.", Nothing)
            Exit Sub
        End If


        ' Concept type 1 opens the sale item dialog and type 2 opens the expense dialog. Any other
        ' value opens nothing and leaves the row unchanged.
        Select Case FILA_ITEM.TIPO_CONCEPTO
            Case 1

                Dim f As frmMovimientos_compras_facturas_CB_item_venta
                f = frmMovimientos_compras_facturas_CB_item_venta

                f.txtCodigo.Text = FILA_ITEM.CODIGO
                f.txtDescripcion.Text = FILA_ITEM.DESCRIPCION
                ' The stock unit is read again from the sale items table by code, not taken from
                ' the row.
                f.txtUnidad_medida.Text = oTABLA_ITEMS_VENTA.SELECT_UNIDAD_MEDIDA(FILA_ITEM.CODIGO, Nothing)
                f.txtUnidad_medida_compra.Text = FILA_ITEM.UNIDAD_MEDIDA_COMPRA
                f.txtCoeficiente_unidad_medida.Text = CStr(FILA_ITEM.COEFICIENTE_UNIDAD_MEDIDA)
                f.txtCodigo_item_proveedor.Text = FILA_ITEM.CODIGO_ITEM_PROVEEDOR
                ' Stock quantity is the purchase quantity times the unit coefficient, so 10
                ' purchase units with a coefficient of 12 show 120.
                f.txtCantidad_ingresada_stock.Text = CStr(FILA_ITEM.CANTIDAD * FILA_ITEM.COEFICIENTE_UNIDAD_MEDIDA)
                f.txtCantidad.Text = Format(FILA_ITEM.CANTIDAD, FORMATO_CANTIDAD())
                f.txtPrecio.Text = Format(FILA_ITEM.PRECIO, "#,###,###,##0.00####")
                f.txtImporte_bonificacion.Text = Format(FILA_ITEM.IMPORTE_BONIFICACION, "###,###,##0.00")
                ' The discount percentage is derived from the stored amount as bonus / price *
                ' 100, so a price of 200 with a bonus of 10 shows 5.00. A zero price shows 0 to
                ' avoid dividing by zero.
                f.txtPorcentaje_bonificacion.Text = Format(If(FILA_ITEM.PRECIO = 0D, 0D, FILA_ITEM.IMPORTE_BONIFICACION / FILA_ITEM.PRECIO * 100), "###,###,##0.00")
                f.txtImporte_total.Text = Format(FILA_ITEM.IMPORTE_TOTAL, "###,###,##0.00")

                ' With no registered supplier the dialog receives Integer.MinValue here, while
                ' adding an item passes 0.
                If opProveedor_registrado.Checked Then
                    f.PARAMETRO_NUMERO_PROVEEDOR = Integer.Parse(txtNumero_proveedor.Text)
                Else
                    'INDICA QUE PROVIENE DE UN PRESUPUESTO
                    f.PARAMETRO_NUMERO_PROVEEDOR = Integer.MinValue
                End If

                Call f.ShowDialog()
                ' On accept the edited values are written into the same row, which keeps its
                ' RENGLON key and grid position.
                If Not f.CANCELADO Then
                    FILA_ITEM.CODIGO = f.txtCodigo.Text
                    FILA_ITEM.DESCRIPCION = f.txtDescripcion.Text
                    FILA_ITEM.UNIDAD_MEDIDA = f.txtUnidad_medida.Text
                    FILA_ITEM.UNIDAD_MEDIDA_COMPRA = f.txtUnidad_medida_compra.Text
                    FILA_ITEM.COEFICIENTE_UNIDAD_MEDIDA = Decimal.Parse(f.txtCoeficiente_unidad_medida.Text)
                    FILA_ITEM.CANTIDAD = Decimal.Parse(f.txtCantidad.Text)
                    FILA_ITEM.PRECIO = Decimal.Parse(f.txtPrecio.Text)
                    FILA_ITEM.IMPORTE_BONIFICACION = Decimal.Parse(f.txtImporte_bonificacion.Text)
                    FILA_ITEM.IMPORTE_TOTAL = Decimal.Parse(f.txtImporte_total.Text)

                    FILA_ITEM.TIPO_ITEM_STOCK = f.TIPO_ITEM_STOCK

                    Call TOTALIZA()
                End If

                f.Dispose()
                f = Nothing

            ' The expense dialog shows the purchase unit as its single unit field.
            Case 2

                Dim f As frmMovimientos_compras_facturas_CB_item_gasto

                f = frmMovimientos_compras_facturas_CB_item_gasto

                f.PARAMETRO_PROVEEDOR = numero_proveedor
                f.txtCodigo.Text = FILA_ITEM.CODIGO
                f.txtDescripcion.Text = FILA_ITEM.DESCRIPCION
                f.txtCantidad.Text = Format(FILA_ITEM.CANTIDAD, FORMATO_CANTIDAD())
                f.txtUnidad_medida.Text = FILA_ITEM.UNIDAD_MEDIDA_COMPRA
                f.txtPrecio.Text = Format(FILA_ITEM.PRECIO, "#,###,###,##0.00####")
                f.txtImporte_total.Text = Format(FILA_ITEM.IMPORTE_TOTAL, "###,###,##0.00")

                Call f.ShowDialog()
                If Not f.CANCELADO Then

                    ' Expense concepts have no unit conversion, discount or stock type. Both units
                    ' take the dialog's unit, the coefficient is 1, the bonus 0 and the stock type
                    ' empty, whatever the row held before.
                    FILA_ITEM.TIPO_CONCEPTO = 2
                    FILA_ITEM.DESCRIPCION_TIPO_CONCEPTO = oTIPOS_CONCEPTO_COMPRA.SELECT_DESCRIPCION(FILA_ITEM.TIPO_CONCEPTO).Substring(0, 1)
                    FILA_ITEM.CODIGO = f.txtCodigo.Text
                    FILA_ITEM.DESCRIPCION = f.txtDescripcion.Text
                    FILA_ITEM.UNIDAD_MEDIDA = f.txtUnidad_medida.Text
                    FILA_ITEM.UNIDAD_MEDIDA_COMPRA = f.txtUnidad_medida.Text
                    FILA_ITEM.COEFICIENTE_UNIDAD_MEDIDA = 1
                    FILA_ITEM.PRECIO = Decimal.Parse(f.txtPrecio.Text)
                    FILA_ITEM.IMPORTE_BONIFICACION = 0


                    FILA_ITEM.CANTIDAD = Decimal.Parse(f.txtCantidad.Text)
                    FILA_ITEM.IMPORTE_TOTAL = Decimal.Parse(f.txtImporte_total.Text)

                    FILA_ITEM.TIPO_ITEM_STOCK = ""

                    Call TOTALIZA()

                End If

                f.Dispose()
                f = Nothing

        End Select


    End Sub


    ''' <summary>
    ''' Removes the selected line, with the same order and cost-center locks as editing. When no
    ''' line is selected nothing happens and no message is shown.
    ''' </summary>
    Private Sub QuitarToolStripButton_Click(sender As System.Object, e As System.EventArgs) Handles QuitarToolStripButton.Click
        Dim renglon_actual As Int16


        If Not dg.CurrentRow Is Nothing Then

            renglon_actual = CShort(dg.CurrentRow.Cells(dgcRenglon.Name).Value)

            Dim FILA_ITEM As DataSetMovimientos_compras_facturas_CB.ITEMSRow
            FILA_ITEM = dsMovimientos_compras_facturas_CB.ITEMS.FindByRENGLON(renglon_actual)

            If FILA_ITEM.TIPO_IMPUTACION = 2 Then
                oMessageBox.MostrarError("No se puede hacer una eliminación directa de un item de órden de compra.", "MOVIMIENTOS > COMPROBANTES DE COMPRA > Quitar", "Si desea eliminar el renglón se sugiere hacerlo cliqueando en Ordenes de compra.", Nothing)
                Exit Sub
            End If

            If (Not FILA_ITEM.IsREGISTRO_ASIENTOS_COSTOS_CONCEPTOSNull) AndAlso _
        (EXISTE_TIPO_MOVIMIENTO_MANUAL(P_NUMERO_LOCAL, FILA_ITEM.REGISTRO_ASIENTOS_COSTOS_CONCEPTOS)) Then
                oMessageBox.MostrarError("Se hallaron imputaciones por centro de costos.", "MOVIMIENTOS > COMPROBANTES DE COMPRA > Quitar concepto de gasto", "Si aún desea realizar esta operación antes deberá eliminar los asientos de costo vinculados existentes.", Nothing)
                Exit Sub
            End If

            ' The row is removed through the grid's current line. RENGLON is left as it is, so the
            ' next added row still gets a new number.
            dg.Rows.Remove(dg.CurrentRow)

            Call TOTALIZA()

        End If
    End Sub
#End Region

    Private Sub txtTipo_comprobante_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs)
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.Numero_entero)
    End Sub


    Private Sub txtCondicion_venta_KeyPress1(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtCondicion_venta.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.Numero_entero)
    End Sub

    ''' <summary>
    ''' Adds an expense concept. The supplier is checked the same way as for sale items, but there
    ''' is no delivery control restriction here.
    ''' </summary>
    Private Sub AgregarConceptoGastoToolStripButton1_Click(sender As System.Object, e As System.EventArgs) Handles AgregarConceptoGastoToolStripButton1.Click

        Dim numero_proveedor As Integer

        If opProveedor_registrado.Checked Then
            If Not Integer.TryParse(txtNumero_proveedor.Text, numero_proveedor) Then
                Call oMessageBox.MostrarError("Número de proveedor inválido.", "MOVIMIENTOS > COMPRAS > COMPROBANTES B > Agregar concepto de gasto", "Ingrese un número de proveedor válido.", Nothing)
                Exit Sub
            End If

            If Not oTABLA_PROVEEDORES.EXISTE(numero_proveedor) Then
                Call oMessageBox.MostrarError("Número de proveedor inexistente.", "MOVIMIENTOS > COMPRAS > COMPROBANTES B > Agregar concepto de gasto", "", Nothing)
                txtNumero_proveedor.Focus()
                Exit Sub
            End If

        Else
            numero_proveedor = 0
        End If

        ' Same default instance pattern as the sale item dialog: set the parameter, show it
        ' modally, read its boxes only if it was not cancelled, then dispose it.
        Dim f As frmMovimientos_compras_facturas_CB_item_gasto
        f = frmMovimientos_compras_facturas_CB_item_gasto
        f.PARAMETRO_PROVEEDOR = numero_proveedor
        Call f.ShowDialog()
        If Not f.CANCELADO Then

            Dim fila_ITEM As DataSetMovimientos_compras_facturas_CB.ITEMSRow

            fila_ITEM = dsMovimientos_compras_facturas_CB.ITEMS.NewITEMSRow()

            RENGLON += 1S

            fila_ITEM.RENGLON = RENGLON

            'NO REQUIERE FECHA PAGO

            'DATOS COMUNES DE FACTURAS
            fila_ITEM.TIPO_CONCEPTO = 2
            fila_ITEM.DESCRIPCION_TIPO_CONCEPTO = oTIPOS_CONCEPTO_COMPRA.SELECT_DESCRIPCION(fila_ITEM.TIPO_CONCEPTO).Substring(0, 1)
            fila_ITEM.CODIGO = f.txtCodigo.Text
            fila_ITEM.DESCRIPCION = f.txtDescripcion.Text
            fila_ITEM.UNIDAD_MEDIDA = f.txtUnidad_medida.Text
            fila_ITEM.UNIDAD_MEDIDA_COMPRA = f.txtUnidad_medida.Text
            ' An expense row always has a coefficient of 1, matching units, a zero bonus and an
            ' empty stock type, the same values the modify path writes for type 2.
            fila_ITEM.COEFICIENTE_UNIDAD_MEDIDA = 1
            fila_ITEM.CANTIDAD = Decimal.Parse(f.txtCantidad.Text)
            fila_ITEM.PRECIO = Decimal.Parse(f.txtPrecio.Text)
            fila_ITEM.IMPORTE_BONIFICACION = 0
            fila_ITEM.IMPORTE_TOTAL = Decimal.Parse(f.txtImporte_total.Text)

            ' Marked as entered directly, so it can later be edited or removed from this form.
            fila_ITEM.TIPO_IMPUTACION = 1
            fila_ITEM.CANTIDAD_ANULADO = 0
            fila_ITEM.CANTIDAD_REMITIDO = 0
            fila_ITEM.TIPO_ITEM_STOCK = ""

            dsMovimientos_compras_facturas_CB.ITEMS.AddITEMSRow(fila_ITEM)

            bsDataGrid.Position = bsDataGrid.Find("RENGLON", fila_ITEM.RENGLON)

            Call TOTALIZA()

        End If

        f.Dispose()
        f = Nothing
    End Sub

    Private Sub AgregarConceptoGastoToolStripMenuItem1_Click(sender As System.Object, e As System.EventArgs) Handles AgregarConceptoGastoToolStripMenuItem1.Click
        AgregarConceptoGastoToolStripButton1_Click(sender, e)
    End Sub


    Private Sub txtImporte_no_gravado_GotFocus(sender As System.Object, e As System.EventArgs) Handles txtImporte_otros_tributos.GotFocus
        txtImporte_otros_tributos.SelectAll()
    End Sub
    Private Sub txtImporte_no_gravado_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtImporte_otros_tributos.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.Numero_decimal_positivo)
    End Sub
    ''' <summary>
    ''' Reformats the other taxes amount with two decimals and group separators, so 1234.5 becomes
    ''' 1,234.50 under a culture using comma grouping. Totals are recomputed only when the text
    ''' parses, so invalid input leaves both the text and the totals unchanged.
    ''' </summary>
    Private Sub txtImporte_no_gravado_LostFocus(sender As Object, e As System.EventArgs) Handles txtImporte_otros_tributos.LostFocus
        Dim NUMERO As Decimal

        If Decimal.TryParse(txtImporte_otros_tributos.Text, NUMERO) Then
            txtImporte_otros_tributos.Text = Format(NUMERO, "###,###,##0.00")


            Call TOTALIZA()

        End If
    End Sub

    Private Sub txtFecha_contable_GotFocus(sender As System.Object, e As System.EventArgs) Handles txtFecha_contable.GotFocus
        txtFecha_contable.SelectAll()
    End Sub

    Private Sub txtFecha_contable_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtFecha_contable.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.Numero_entero_positivos)
    End Sub

    Private Sub txtTipo_aduana_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtTipo_aduana.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.Numero_entero)
    End Sub

    Private Sub txtNumero_despacho_GotFocus(sender As System.Object, e As System.EventArgs) Handles txtNumero_despacho.GotFocus
        txtNumero_despacho.SelectAll()
    End Sub

    Private Sub txtNumero_despacho_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumero_despacho.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.Numero_entero_positivos_1)
    End Sub


    Private Sub txtProvincia_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigo_jurisdiccion.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.Numero_entero)
    End Sub

    Private Sub txtCodigo_destinacion_GotFocus(sender As System.Object, e As System.EventArgs) Handles txtCodigo_destinacion.GotFocus
        txtCodigo_destinacion.SelectAll()
    End Sub

    Private Sub txtCodigo_destinacion_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigo_destinacion.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.Numero_entero_positivos_1)
    End Sub

    Private Sub txtNumero_insciibb_GotFocus(sender As System.Object, e As System.EventArgs) Handles txtNumero_insciibb.GotFocus
        txtNumero_insciibb.SelectAll()
    End Sub

    Private Sub txtNumero_insciibb_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumero_insciibb.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.Numero_entero_positivos_1)
    End Sub

    ''' <summary>
    ''' Same pattern as the voucher date picker: write the date as text, refocus the box and send a
    ''' Tab to move on.
    ''' </summary>
    Private Sub dtpFecha_contable_CloseUp(sender As Object, e As System.EventArgs) Handles dtpFecha_contable.CloseUp
        txtFecha_contable.Text = Format(dtpFecha_contable.Value, "dd/MM/yyyy")
        txtFecha_contable.Focus()
        SendKeys.Send("{TAB}")
    End Sub

    ''' <summary>
    ''' Opens the new supplier dialog and, on accept, switches to a registered supplier with the new
    ''' number. Checking the option can fire its change handler while the old number is still in the
    ''' box. The number is set afterwards, and the Tab sent after focusing the box makes its
    ''' LostFocus run again with the new number.
    ''' </summary>
    Private Sub cmdNuevo_proveedor_Click(sender As System.Object, e As System.EventArgs) Handles cmdNuevo_proveedor.Click
        Dim f As frmArchivos_proveedores_grabar
        f = frmArchivos_proveedores_grabar
        f.ShowDialog()
        If Not f.CANCELADO Then

            opProveedor_registrado.Checked = True
            txtNumero_proveedor.Text = f.txtNumero.Text
            txtNumero_proveedor.Focus()

            SendKeys.Send("{TAB}")
        End If
        f.Dispose()
        f = Nothing

    End Sub


    Private Sub txtTipo_documento_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtTipo_documento.KeyPress
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.Numero_entero)
    End Sub


End Class
