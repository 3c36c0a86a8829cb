' Issues type B sales invoices from a Windows form. One part checks line prices before
' fiscal-printer use, and another opens the treasury collections or payments dialog depending on
' the voucher's sign. Customer fields switch between registered and walk-in customers. Invoice
' lines are edited or removed in dsMovimientos_ventas_factura.ITEMS, which the grid dg shows
' through bsITEMS; lines that carry remito imputations in dsVENTAS_FACTURAS are blocked, and
' TOTALIZA recomputes totals after each accepted change. Printing validates, saves the invoice
' with the number of detail lines the chosen printer page fits, then prints it on the pre-printed
' layout and hides the form.
Imports Fenix_Datos_GT.mTiposGeneral
Imports Fenix_Datos_GT.mVariablesGlobales
Imports Fenix_Datos_GT.Module2

Imports Fenix_Datos_GT

Imports Fenix_Seguridad_SQLServer_GT

Imports Fenix_Impuestos_Directos.mTipos_Impuestos_Directos
Imports Fenix_Impuestos_Sobre_Consumos_Especificos.mTiposImpuestosSobreConsumosEspecificos
Imports Fenix_Hardware_Finger_Print.mPerifericosEnum
Imports ValleVo.mImpresionPreimpresoEnum

Imports Fenix_Mensajes_Pantalla
Imports ZenlaNix
Imports Microsoft.VisualBasic.PowerPacks.Printing.Compatibility

Imports System.Math
Imports System.Object
Imports System.DBNull
Imports System.Convert
Partial Public Class frmMovimientos_ventas_facturas_B
   Inherits System.Windows.Forms.Form


#Region "Metodos"
   ''' <summary>
   ''' Stops at the first line whose final price is zero or negative, returning False after pointing
   ''' the grid at that line; it returns True when every line passes, including when ITEMS is empty.
   ''' </summary>
   Public Function ValidaDatosImpresoraFiscal() As Boolean
      For Each r As DataSetMovimientos_ventas_facturas.ITEMSRow In dsMovimientos_ventas_factura.ITEMS.Rows
         If CDec(r.PRECIO_FINAL) <= 0 Then
            ' Find locates the binding-source index for this RENGLON, and setting Position makes
            ' dg.CurrentRow the offending line, which the next statement depends on to focus its
            ' final-price cell.
            bsITEMS.Position = bsITEMS.Find("RENGLON", r.RENGLON)
            dg.CurrentCell = dg.CurrentRow.Cells(dgcPrecio_final.Name)
            oMessageBox.MostrarError(
               mensaje:="Los precios en cero no se admiten en Controladores fiscales.",
               titulo:="MOVIMIENTOS > FACTURACION > Nuevo > factura B",
               sugerencia:="Corregir el precio.",
               parent:=Nothing
               )
            Return (False)
         End If
      Next
      Return True
   End Function


   ''' <summary>
   ''' Picks the dialog by voucher sign: positive types open the collections form and any other sign
   ''' opens the payments form. Only an accepted dialog copies its treasury entries dataset back
   ''' into dsASIENTOS_TESORERIA, and in the collections branch the IVA retention too; a cancel
   ''' leaves both fields as they were and returns False.
   ''' </summary>
   Private Function MostrarDialogoPago() As Boolean

      ' Starts as False so that any path that does not end in an accepted dialog reports failure.
      Dim _PAGO_EXITOSO As Boolean = False

      If (oTIPOS_COMPROBANTE.SELECT_SIGNO(PARAMETRO_TIPO_COMPROBANTE) = Fenix_Datos_GT.mTiposGeneral.TiposSignoComprobanteENUM.POSITIVO) Then

         With frmMovimientos_tesoreria_cobros
            .PARAMETRO_NOMBRE = txtNombre.Text
            .PARAMETRO_NUMERO_CAJA = PARAMETRO_NUMERO_CAJA
            .PARAMETRO_TIPO_MOVIMIENTO = Fenix_Datos_GT.mTiposGeneral.TiposMovimientosTesoreriaENUM.MOVIMIENTO_FACTURA_VENTAS
            .PARAMETRO_NUMERO_LOCAL_MOVIMIENTO = Fenix_Datos_GT.mDB.P_NUMERO_LOCAL
            .PARAMETRO_REGISTRO_MOVIMIENTO = 0
            ' Decimal.Parse throws if txtImporte_total does not hold a number valid in the current
            ' culture; nothing here guards it.
            .PARAMETRO_TOTAL_COMPROBANTE = Decimal.Parse(txtImporte_total.Text)
            .PARAMETRO_ADMITE_RETENCIONES = False
            ' The current entries are handed in and read back afterwards, so a second call shows
            ' the entries accepted in the previous one.
            .PARAMETRO_ASIENTOS_TESORERIA = dsASIENTOS_TESORERIA
            .PARAMETRO_RETENCION_SUFRIDA_IVA = RetencionIVA
            .PARAMETRO_FECHA = FECHA

            ' ShowDialog is modal, so the CANCELADO test below only runs after the user closes the
            ' form.
            .ShowDialog()

            If (Not .CANCELADO) Then
               dsASIENTOS_TESORERIA = .PARAMETRO_ASIENTOS_TESORERIA
               RetencionIVA = .PARAMETRO_RETENCION_SUFRIDA_IVA
               _PAGO_EXITOSO = True
            Else
               _PAGO_EXITOSO = False
            End If
            ' Disposing the default instance means the next reference to
            ' frmMovimientos_tesoreria_cobros gets a new form, so no state leaks between calls.
            .Dispose()
         End With

      Else

         With frmMovimientos_tesoreria_pagos
            ' Integer.MinValue is the same value this file compares PARAMETRO_REGISTRO_FACTURA_NC
            ' against.
            .PARAMETRO_NUMERO_PROVEEDOR = Integer.MinValue
            .PARAMETRO_NUMERO_CAJA = PARAMETRO_NUMERO_CAJA
            .PARAMETRO_TIPO_MOVIMIENTO = Fenix_Datos_GT.mTiposGeneral.TiposMovimientosTesoreriaENUM.MOVIMIENTO_FACTURA_VENTAS
            .PARAMETRO_NUMERO_LOCAL_MOVIMIENTO = Fenix_Datos_GT.mDB.P_NUMERO_LOCAL
            .PARAMETRO_REGISTRO_MOVIMIENTO = 0
            .PARAMETRO_ADMITE_RETENCIONES = False
            .PARAMETRO_TOTAL_COMPROBANTE = Decimal.Parse(txtImporte_total.Text)
            ' The payments form takes the same dataset under a different property name, and this
            ' branch passes and returns no IVA retention.
            .PARAMETRO_DATASET_ASIENTOS_TESORERIA = dsASIENTOS_TESORERIA
            .PARAMETRO_FECHA = FECHA
            .ShowDialog()
            If (Not .CANCELADO) Then
               dsASIENTOS_TESORERIA = .PARAMETRO_DATASET_ASIENTOS_TESORERIA
               _PAGO_EXITOSO = True
            Else
               _PAGO_EXITOSO = False
            End If
            .Dispose()
         End With

      End If

      Return _PAGO_EXITOSO

   End Function
#End Region

   ''' <summary>
   ''' Acts only when the registered-customer option becomes checked; when it is unchecked, none of
   ''' these lines run.
   ''' </summary>
   Private Sub opClienteRegistrado_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles opCliente_registrado.CheckedChanged


      If (opCliente_registrado.Checked) Then


         ' Document type, number, name and IVA condition are locked, while customer number, sale
         ' condition, the address fields and the search and new-customer buttons are enabled.
         txtTipo_documento.Enabled = False
         txtNumero_documento.Enabled = False
         txtNombre.Enabled = False
         txtTipo_condicion_iva.Enabled = False


         txtNumero_cliente.Enabled = True
         txtTipo_condicion_venta.Enabled = True
         txtCalle.Enabled = True
         txtNumero_casa.Enabled = True
         txtPiso.Enabled = True
         txtDpto.Enabled = True
         txtLocalidad.Enabled = True
         txtCP.Enabled = True
         txtCodigo_provincia.Enabled = True
         cmdBuscarCliente.Enabled = True
         cmdNuevo_cliente.Enabled = True

         ' Calls the customer number's LostFocus handler directly, so whatever number is already
         ' typed is processed as if the user had left that field.
         txtNumero_cliente_LostFocus(sender, e)

         txtNumero_cliente.Focus()
      End If

   End Sub

   ''' <summary>
   ''' For walk-in customers, the document number stays editable unless the chosen document type is
   ''' the unidentified final consumer.
   ''' </summary>
   Private Sub txtTipo_documento_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTipo_documento.SelectedIndexChanged

      If (Not opCliente_registrado.Checked) Then

         ' The type test skips any SelectedValue that is not Int16, including Nothing, so the cast
         ' below cannot fail.
         If (TypeOf txtTipo_documento.SelectedValue Is Int16) Then

            If (CType(txtTipo_documento.SelectedValue, Int16) <> mTiposGeneral.TiposDocumentosCliente.FACTURA_CONSUMIDOR_FINAL_SIN_IDENTIFICAR) Then
               txtNumero_documento.Enabled = True
            Else
               txtNumero_documento.Enabled = False
            End If
         End If

      End If

   End Sub

   ''' <summary>
   ''' Runs a chain of guards, each showing a message and returning without touching the data. Then
   ''' it opens one of two item dialogs with the current line's values and writes the results back
   ''' into that ITEMS row.
   ''' </summary>
   Private Sub ModificarToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ModificarToolStripButton.Click
      ' A value other than Integer.MinValue marks a credit note that annuls an invoice, and its
      ' lines cannot be changed.
      If (PARAMETRO_REGISTRO_FACTURA_NC <> Integer.MinValue) Then
         oMessageBox.MostrarError(
            mensaje:="No puede cambiar notas de crédito que anulan factura.",
            titulo:="Quitar renglón en comprobantes NC.",
            sugerencia:="Si desea emitir notas de crédito por devoluciónes parciales u otros no lo ingrese como nota de crédito de factura.",
            parent:=Nothing
            )

         Return
      End If

      ' SelectedIndex -1 means no price list is chosen; the list code is needed both by the dialog
      ' and by the price lookup after it.
      If (txtCodigo_lista_precios.SelectedIndex = -1) Then
            MessageBox.Show("Indique el código de lista de precios.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
         Return
      End If

      If (dg.CurrentRow Is Nothing) Then
         oMessageBox.MostrarError(
            mensaje:="Seleccione un renglón.",
            titulo:="Modificar renglón en Comprobantes tipo A.",
            sugerencia:="",
            parent:=Nothing
            )
         Return
      End If

      ' A row the user is still editing has no committed ITEMS data yet, so modifying it is
      ' refused.
      If (dg.IsCurrentRowDirty) Then
         oMessageBox.MostrarError(
            "Operación no admitida cuando el renglón no tiene datos o está sin confirmar.",
            "Modificar renglón de factura en emisión de Comprobantes B.",
            "Confirme el renglón antes de usar el botón modificar. Para confirmar debe rellenar el código y pulsar Enter o bien avanzar un rengón hacia abajo.",
            Nothing)

         Return
      End If

      If (dsMovimientos_ventas_factura.ITEMS.Rows.Count = 0) Then
         Return
      End If

      ' DataTable.Select with the line number as a numeric filter; any imputed remito for this
      ' line blocks the edit, because those lines are changed through the remito imputation
      ' button.
      If (Enumerable.Count(dsVENTAS_FACTURAS.VENTAS_FACTURAS_REMITOS.Select("RENGLON = " & dg.CurrentRow.Cells(dgcRenglon.Name).Value.ToString)) > 0) Then
         oMessageBox.MostrarError(
            mensaje:="No puede modificar un Item que imputa remitos. Modifique a traves del botón Imputar remitos.",
            titulo:="MOVIMIENTOS > FACTURAS > Modificar item",
            sugerencia:="",
            parent:=Nothing
            )

         Return
      End If

#Region "CLIENTE"
      ' A registered customer's number must parse and exist in the customer table, while a walk-in
      ' sale passes 0 to the item dialog.
      Dim NUMERO_CLIENTE As Integer

      If (opCliente_registrado.Checked) Then
         If (Not Integer.TryParse(txtNumero_cliente.Text, NUMERO_CLIENTE)) Then
            MessageBox.Show("Número de cliente inválido.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)

            Return
         End If
         If (Not oTABLA_CLIENTES.EXISTE(NUMERO_CLIENTE)) Then

            MessageBox.Show("Número de cliente inexistente.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)

            Return
         End If
      Else
         NUMERO_CLIENTE = 0
      End If
#End Region

      Dim _RENGLON As Int16 = CType(dg.CurrentRow.Cells(dgcRenglon.Name).Value, Int16)

      ' Line number 0 means the row has not been confirmed yet.
      If (_RENGLON = 0) Then
         oMessageBox.MostrarError(
            "No puede modificar un renglón que aún no está confirmado.",
            "Modificar ítem de factura en Comprobantes B.",
            "Confirme el renglón moviendo el foco hacia abajo.",
            Nothing)

         Return
      End If

      ' FindByRENGLON looks up the typed row by its primary key, and that row is edited in place.
      Dim oITEMS As DataSetMovimientos_ventas_facturas.ITEMSRow = dsMovimientos_ventas_factura.ITEMS.FindByRENGLON(_RENGLON)

      ' Configuration picks the dialog. With SIN_IVA manual prices, the net-price dialog edits
      ' PRECIO_NETO and the net discount directly. Otherwise the final-price dialog edits the
      ' final price, and the net price and net discount are read back from values the dialog
      ' computes.
      If (ZenlaNix.oConfiguracionLocalEmpresa.TIPO_PRECIO_VENTA_MANUAL_FACTURA_B = Fenix_Datos_GT.mTiposGeneral.TiposPrecioManualVentaENUM.SIN_IVA) Then


         With frmMovimientos_ventas_facturas_items_base
            .PARAMETRO_NUEVO = False

            .PARAMETRO_CANTIDAD_REMITIDO = oITEMS.CANTIDAD_REMITIDO
            .PARAMETRO_TIPO_FORMA_EMISION = PARAMETRO_TIPO_FORMA_EMISION
            .PARAMETRO_NUMERO_CLIENTE = NUMERO_CLIENTE
            .PARAMETRO_CODIGO_LISTA_PRECIOS = txtCodigo_lista_precios.SelectedValue

            .PARAMETRO_REGISTRO_PERFIL_VENTA = PARAMETRO_REGISTRO_PERFIL_VENTAS

            .PARAMETRO_TIPO_CONDICION_IVA = CType(txtTipo_condicion_iva.SelectedValue, TiposCondicionIVAClientesENUM)
            ' Both branches pass NO_CORRESPONDE for this benefit.
            .PARAMETRO_TIPO_BENEFICIO_DCTO_567_2019 = Fenix_Datos_GT.Module2.TiposBeneficioInscriptosIVADto5672019.NO_CORRESPONDE

            .txtCodigo.Text = oITEMS.CODIGO
            .txtDescripcion.Text = oITEMS.DESCRIPCION
            .txtTipo_unidad_medida.Text = oITEMS.TIPO_UNIDAD_MEDIDA.ToString
            .txtTipo_porcentaje_iva.Text = oITEMS.TIPO_PORCENTAJE_IVA.ToString
            .txtDescripcion_tipo_porcentaje_iva.Text = oTIPOS_PORCENTAJE_IVA.SELECT_DESCRIPCION(oITEMS.TIPO_PORCENTAJE_IVA)
            .txtPorcentaje_iva.Text = oITEMS.PORCENTAJE_IVA.ToString
            .txtCantidad.Text = oITEMS.CANTIDAD
            .txtPrecio_neto.Text = oITEMS.PRECIO_NETO
            .txtPorcentaje_bonificacion.Text = oITEMS.PORCENTAJE_BONIFICACION
            .txtImporte_bonificacion.Text = oITEMS.IMPORTE_BONIFICACION_NETO


            .txtImpuesto_interno_fijo.Text = oITEMS.IMPUESTO_INTERNO_FIJO.ToString
            .txtImpuesto_iclygn.Text = oITEMS.IMPUESTO_ICLYGN.ToString
            .txtImpuesto_th.Text = oITEMS.IMPUESTO_TH.ToString
            .txtPorcentaje_impuesto_interno.Text = oITEMS.PORCENTAJE_IMPUESTO_INTERNO.ToString

            .txtNumero_lote.Text = oITEMS.NUMERO_LOTE

            .TIPO_ITEM_STOCK = oITEMS.TIPO_ITEM_STOCK

            .ShowDialog()
            If (Not .CANCELADO) Then
               ' Repeats the outer test, so it is always true when reached.
               If (.CANCELADO = False) Then

                  oITEMS.CODIGO = .txtCodigo.Text
                  oITEMS.DESCRIPCION = .txtDescripcion.Text
                  oITEMS.TIPO_UNIDAD_MEDIDA = Int16.Parse(.txtTipo_unidad_medida.Text)
                  oITEMS.UNIDAD_MEDIDA = .txtUnidad_medida.Text


                  ' The internal taxes are reloaded from the item table for the returned code, not
                  ' taken from the dialog's tax text boxes, so a changed code brings its own
                  ' taxes.
                  oITEMS.PORCENTAJE_IMPUESTO_INTERNO = oTABLA_ITEMS_VENTA.SELECT_PORCENTAJE_IMPUESTO_INTERNO(.txtCodigo.Text)
                  oITEMS.IMPUESTO_INTERNO_FIJO = oTABLA_ITEMS_VENTA.SELECT_IMPUESTO_INTERNO_FIJO(.txtCodigo.Text)
                  oITEMS.IMPUESTO_ICLYGN = oTABLA_ITEMS_VENTA.SELECT_IMPUESTO_ICLYGN(.txtCodigo.Text)
                  oITEMS.IMPUESTO_TH = oTABLA_ITEMS_VENTA.SELECT_IMPUESTO_TH(.txtCodigo.Text)

                  ' The quantity is parsed and re-formatted with the pattern
                  ' mDB.FORMATO_NUMERICO_SIMPLE builds for DECIMALES_CANTIDAD before it is stored.
                  oITEMS.CANTIDAD = Format(Decimal.Parse(.txtCantidad.Text), mDB.FORMATO_NUMERICO_SIMPLE(DECIMALES_CANTIDAD))
                  oITEMS.PRECIO_NETO = .txtPrecio_neto.Text
                  oITEMS.PORCENTAJE_BONIFICACION = .txtPorcentaje_bonificacion.Text
                  oITEMS.IMPORTE_BONIFICACION_NETO = .IMPORTE_BONIFICACION_NETO.ToString()


                  oITEMS.TIPO_PORCENTAJE_IVA = Byte.Parse(.txtTipo_porcentaje_iva.Text)
                  oITEMS.PORCENTAJE_IVA = .PORCENTAJE_IVA()

                  oITEMS.PRECIO_TABLA_ITEMS = Decimal.Parse(.txtPrecio_tabla_items.Text)

                  oITEMS.NUMERO_LOTE = .txtNumero_lote.Text
                  oITEMS.TIPO_ITEM_STOCK = .TIPO_ITEM_STOCK

                  oITEMS.CODIGO_LISTA_PRECIOS = txtCodigo_lista_precios.SelectedValue
                  ' This lookup by item code and current price list replaces the
                  ' PRECIO_TABLA_ITEMS value read from the dialog a few lines above.
                  oITEMS.PRECIO_TABLA_ITEMS = oTABLA_ITEMS_VENTA_PRECIOS.SELECT_PRECIO(.txtCodigo.Text, txtCodigo_lista_precios.SelectedValue)

                  ' Recomputes the invoice totals from the changed line.
                  TOTALIZA()

               End If

            End If
            .Dispose()
         End With

      Else


         ' Final-price dialog: it is filled with PRECIO_FINAL and the final discount instead of
         ' the net values.
         With frmMovimientos_ventas_facturas_items_final
            .PARAMETRO_NUEVO = False
            .PARAMETRO_CANTIDAD_REMITIDO = oITEMS.CANTIDAD_REMITIDO
            .PARAMETRO_TIPO_FORMA_EMISION = PARAMETRO_TIPO_FORMA_EMISION
            .PARAMETRO_NUMERO_CLIENTE = NUMERO_CLIENTE
            .PARAMETRO_CODIGO_LISTA_PRECIOS = txtCodigo_lista_precios.SelectedValue


            .PARAMETRO_REGISTRO_PERFIL_VENTA = PARAMETRO_REGISTRO_PERFIL_VENTAS

            .PARAMETRO_TIPO_CONDICION_IVA = CType(txtTipo_condicion_iva.SelectedValue, TiposCondicionIVAClientesENUM)
            .PARAMETRO_TIPO_BENEFICIO_DCTO_567_2019 = Fenix_Datos_GT.Module2.TiposBeneficioInscriptosIVADto5672019.NO_CORRESPONDE

            .txtCodigo.Text = oITEMS.CODIGO

            .txtDescripcion.Text = oITEMS.DESCRIPCION

            .txtTipo_unidad_medida.Text = oITEMS.TIPO_UNIDAD_MEDIDA.ToString

            .txtTipo_porcentaje_iva.Text = oITEMS.TIPO_PORCENTAJE_IVA.ToString
            .txtDescripcion_tipo_porcentaje_iva.Text = oTIPOS_PORCENTAJE_IVA.SELECT_DESCRIPCION(oITEMS.TIPO_PORCENTAJE_IVA)
            .txtPorcentaje_iva.Text = oITEMS.PORCENTAJE_IVA.ToString
            .txtCantidad.Text = oITEMS.CANTIDAD
            .txtPrecio_final.Text = oITEMS.PRECIO_FINAL

            .txtPorcentaje_bonificacion.Text = oITEMS.PORCENTAJE_BONIFICACION
            .txtImporte_bonificacion.Text = oITEMS.IMPORTE_BONIFICACION_FINAL

            .txtImpuesto_interno_fijo.Text = oITEMS.IMPUESTO_INTERNO_FIJO.ToString
            .txtImpuesto_iclygn.Text = oITEMS.IMPUESTO_ICLYGN.ToString
            .txtImpuesto_th.Text = oITEMS.IMPUESTO_TH.ToString
            .txtPorcentaje_impuesto_interno.Text = oITEMS.PORCENTAJE_IMPUESTO_INTERNO.ToString

            .txtNumero_lote.Text = oITEMS.NUMERO_LOTE

            .TIPO_ITEM_STOCK = oITEMS.TIPO_ITEM_STOCK

            .ShowDialog()
            If (Not .CANCELADO) Then
               oITEMS.CODIGO = .txtCodigo.Text

               oITEMS.DESCRIPCION = .txtDescripcion.Text
               oITEMS.TIPO_UNIDAD_MEDIDA = Int16.Parse(.txtTipo_unidad_medida.Text)
               oITEMS.UNIDAD_MEDIDA = .txtUnidad_medida.Text

               oITEMS.TIPO_PORCENTAJE_IVA = Byte.Parse(.txtTipo_porcentaje_iva.Text)
               ' Here the IVA percentage is parsed from the dialog's text box, whereas the other
               ' branch calls the dialog's PORCENTAJE_IVA method.
               oITEMS.PORCENTAJE_IVA = Decimal.Parse(.txtPorcentaje_iva.Text)

               oITEMS.PORCENTAJE_IMPUESTO_INTERNO = oTABLA_ITEMS_VENTA.SELECT_PORCENTAJE_IMPUESTO_INTERNO(.txtCodigo.Text)
               oITEMS.IMPUESTO_INTERNO_FIJO = oTABLA_ITEMS_VENTA.SELECT_IMPUESTO_INTERNO_FIJO(.txtCodigo.Text)
               oITEMS.IMPUESTO_ICLYGN = oTABLA_ITEMS_VENTA.SELECT_IMPUESTO_ICLYGN(.txtCodigo.Text)
               oITEMS.IMPUESTO_TH = oTABLA_ITEMS_VENTA.SELECT_IMPUESTO_TH(.txtCodigo.Text)


               oITEMS.CANTIDAD = Format(Decimal.Parse(.txtCantidad.Text), mDB.FORMATO_NUMERICO_SIMPLE(DECIMALES_CANTIDAD))
               ' The row receives the net price and net discount that the dialog derives from the
               ' final price entered.
               oITEMS.PRECIO_NETO = .PRECIO_NETO().ToString
               oITEMS.PORCENTAJE_BONIFICACION = .txtPorcentaje_bonificacion.Text
               oITEMS.IMPORTE_BONIFICACION_NETO = .IMPORTE_BONIFICACION_NETO().ToString

               oITEMS.NUMERO_LOTE = .txtNumero_lote.Text
               oITEMS.TIPO_ITEM_STOCK = .TIPO_ITEM_STOCK

               oITEMS.CODIGO_LISTA_PRECIOS = txtCodigo_lista_precios.SelectedValue
               oITEMS.PRECIO_TABLA_ITEMS = oTABLA_ITEMS_VENTA_PRECIOS.SELECT_PRECIO(.txtCodigo.Text, txtCodigo_lista_precios.SelectedValue)

               TOTALIZA()

            End If
            .Dispose()
         End With

      End If

   End Sub

   ''' <summary>
   ''' Runs the guards in order: credit note, no current row, unconfirmed row, then remito
   ''' imputations on a confirmed row. An edited row only has its edit cancelled, and only a clean,
   ''' existing row is removed. Afterwards ITEMS is committed and totals are recomputed.
   ''' </summary>
   Private Sub QuitarToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles QuitarToolStripButton.Click

      If (PARAMETRO_REGISTRO_FACTURA_NC <> Integer.MinValue) Then
         oMessageBox.MostrarError(
            mensaje:="No puede cambiar notas de crédito que anulan factura.",
            titulo:="Quitar renglón en comprobantes NC.",
            sugerencia:="Si desea emitir notas de crédito por devoluciónes parciales u otros no lo ingrese como nota de crédito de factura.",
            parent:=Nothing
            )

         Return
      End If

      If (dg.CurrentRow Is Nothing) Then
         Return
      End If

      ' A line number of 0 means the row was never confirmed, so discarding the pending edit is
      ' all that is needed.
      If (CInt(dg.CurrentRow.Cells(dgcRenglon.Name).Value) = 0) Then
         dg.CancelEdit()
         Return
      End If

      If (Not dg.CurrentRow.IsNewRow) Then

         If (dg.CurrentRow.Cells(dgcRenglon.Name).Value IsNot DBNull.Value) Then

            Dim RENGLON As Int16 = dg.CurrentRow.Cells(dgcRenglon.Name).Value

            Dim r As DataSetMovimientos_ventas_facturas.ITEMSRow

            r = dsMovimientos_ventas_factura.ITEMS.Select("RENGLON = '" & RENGLON.ToString & "'")(0)
            ' A line with imputed remitos must have those imputations removed first through the
            ' remito imputation screen.
            If (Enumerable.Count(dsVENTAS_FACTURAS.VENTAS_FACTURAS_REMITOS.Select("RENGLON = " & RENGLON)) > 0) Then
               oMessageBox.MostrarError(
                  mensaje:="El renglón contiene imputaciones a Remitos.",
                  titulo:="Quitar renglón en Factura automática B.",
                  sugerencia:="Haga click en imputacion de remitos y elimine el renglón quitando las imputaciones.",
                  parent:=Nothing
                  )
               Return
            End If
         End If

      End If

      ' The first two branches both just cancel the edit. Only the else branch removes the grid
      ' row, and because the grid is bound, removing it deletes the underlying ITEMS row.
      If (dg.IsCurrentRowDirty And CInt(dg.CurrentRow.Cells(dgcRenglon.Name).Value) = 0) Then
         dg.CancelEdit()

      ElseIf (dg.IsCurrentRowDirty) Then
         dg.CancelEdit()

      Else

         If (Not dg.CurrentRow.IsNewRow) Then
            dg.Rows.Remove(dg.CurrentRow)
         End If

      End If


      ' Rows.Count still counts rows in the Deleted state, so AcceptChanges is needed for the
      ' count below to reflect the lines that remain.
      dsMovimientos_ventas_factura.ITEMS.AcceptChanges()

      ' When the last line is gone and the sale is to a walk-in customer, the IVA condition
      ' becomes editable again.
      If (dsMovimientos_ventas_factura.ITEMS.Rows.Count = 0) Then
         If (opCliente_eventual.Checked) Then
            txtTipo_condicion_iva.Enabled = True
         End If
      End If
      TOTALIZA()


   End Sub

   ''' <summary>
   ''' Selecting the whole text on focus lets the next keystroke replace the old value.
   ''' </summary>
   Private Sub txtNumero_casa_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNumero_casa.GotFocus

      txtNumero_casa.SelectAll()
   End Sub

   ''' <summary>
   ''' KeyPressed filters the typed key against the given input type; house number, floor and
   ''' apartment use integer-only input.
   ''' </summary>
   Private Sub txtNumero_casa_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumero_casa.KeyPress
      Call KeyPressed(e, mTiposGeneral.KeyPressedENUM.TIPO_NUMERICO_ENTERO)
   End Sub

   Private Sub txtPiso_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPiso.GotFocus

      txtPiso.SelectAll()

   End Sub

   Private Sub txtPiso_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPiso.KeyPress
      Call KeyPressed(e, mTiposGeneral.KeyPressedENUM.TIPO_NUMERICO_ENTERO)
   End Sub

   Private Sub txtDpto_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDpto.GotFocus

      txtDpto.SelectAll()
   End Sub

   Private Sub txtDpto_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDpto.KeyPress
      Call KeyPressed(e, mTiposGeneral.KeyPressedENUM.TIPO_NUMERICO_ENTERO)
   End Sub

   ''' <summary>
   ''' The province code accepts alphanumeric input instead.
   ''' </summary>
   Private Sub txtCodigo_provincia_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigo_provincia.KeyPress
      Call KeyPressed(e, mTiposGeneral.KeyPressedENUM.TIPO_ALFANUMERICO)
   End Sub

   ''' <summary>
   ''' Validates first, then loads the B-voucher XML layout for the current CUIT and asks for a
   ''' Windows printer. It saves the invoice with the detail-line count that fits that printer's
   ''' page, then prints it on the pre-printed form and shows the generated number.
   ''' </summary>
   Private Sub cmdImprimirImpresoraWindows_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdImprimirImpresoraWindows.Click

      If (VALIDA_DATOS()) Then

         Dim oClassFormatoComprobanteXML As New ClassFormatoComprobanteXML

         oClassFormatoComprobanteXML.CadenaXML = oTABLA_CUITS.SELECT_FORMATO_COMPROBANTES_B(mDB.REGISTRO_CUIT)

         Dim impresora_windows As String

         impresora_windows = oMovimientosVentasFacturacion.ShowDialogoPrinterName(oConfiguracionLocalEmpresa.IMPRESORA_FACTURAS_ELECTRONICAS)

         ' With an empty printer name, nothing is saved or printed and the form stays open.
         If (impresora_windows <> "") Then

            Dim _PRINTER As VB6.Printer = Nothing

            ' Each printer whose DeviceName matches is assigned, so the last match wins.
            For Each _impresora_windows As VB6.Printer In VB6.Printers
               If _impresora_windows.DeviceName = impresora_windows Then
                  ' ScaleMode is set before ScaleHeight is read, so the height used below is in
                  ' that scale.
                  _impresora_windows.ScaleMode = 7
                  _PRINTER = _impresora_windows

               End If
            Next

            ' Detail lines are the page height left after the header and totals, divided by the
            ' line spacing and truncated by Fix; for example, (27.9 - 9 - 5) / 0.5 = 27.8 gives 27
            ' lines.
            Dim LINEAS_DETALLE As Integer = Fix((_PRINTER.ScaleHeight - oClassFormatoComprobanteXML.altura_encabezado - oClassFormatoComprobanteXML.totales_altura) / oClassFormatoComprobanteXML.interlineado_detalle)


            ' Saving comes before printing because the print call and the number dialog use
            ' REGISTRO_VENTAS_FACTURAS_GRABADO, NUMERO1 and NUMERO2, which this method does not
            ' set itself.
            Call GrabarFacturaPreimpresa(LINEAS_DETALLE)

            Try
               Call Imprimir_factura_formulario_preimpreso(impresora_windows, mDB.P_NUMERO_LOCAL, REGISTRO_VENTAS_FACTURAS_GRABADO, oClassFormatoComprobanteXML)

               With frmMovimientos_ventas_facturas_mostrar_numero_factura_generado
                  .txtTipo.Text = oTIPOS_COMPROBANTE.SELECT_DESCRIPCION(PARAMETRO_TIPO_COMPROBANTE)
                  ' Pads the point of sale to five digits and the number to eight, so 3 shows as
                  ' 00003 and 125 as 00000125.
                  .txtNumero_punto_venta.Text = Format(NUMERO1, "00000")
                  .txtNumero_comprobante.Text = Format(NUMERO2, "00000000")
                  .ShowDialog()
                  .Dispose()
               End With
            Catch ex As Exception
               ' A print failure only shows a message, because the invoice is already saved at
               ' this point.
               oMessageBox.MostrarError(
                  mensaje:=ex.Message,
                  titulo:="Imprimir comprobante preimpreso en comprobantes tipo A.",
                  sugerencia:="Aparentemente es un problema con las impresoras instaladas." & vbCrLf &
                              "Como el comprobante ya fue grabado se sugiere resolver el problema, imprimir el comprobante antes de generar comprobantes nuevos.",
                  parent:=Nothing
                  )
            End Try

            ' Reached whether or not printing failed, so once the invoice is saved the form
            ' reports that it was not cancelled and hides itself.
            CANCELADO = False

            Me.Hide()
         End If

      End If


   End Sub

End Class
