' Handles a click on the payment-method list of the payments form. It reads the selected method's
' code, looks up its type and treasury account through the Fenix_Datos_GT lookup objects, and
' opens the dialog that matches that type. When a dialog is accepted, the handler adds rows to
' dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES, each with IMPORTE_DEBE 0 and the amount in
' IMPORTE_HABER. Several types also add a detail row to a sibling table, tied to the line by
' RENGLON_IMPUTACION. The non-local counter RENGLON_IMPUTACION supplies line numbers, and the
' non-local RetencionPracticadaGanancias, RetencionPracticadaIVA and RetencionPracticadaSUSS
' structures keep per-voucher retention data that also blocks a second retention. Afterwards the
' binding source is positioned, and TOTALIZA runs only if a row was written.
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mTiposGeneral
Imports Fenix_Datos_GT.DataSetASIENTOS_TESORERIA


Partial Public Class frmMovimientos_tesoreria_pagos
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs on every click on lv, including clicks that do not change the selection. Each branch
    ''' works as a modal round trip: fill a dialog, show it with ShowDialog, read its fields back
    ''' only when it was not cancelled, then dispose it.
    ''' </summary>
    Private Sub lv_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lv.Click

        ' When PARAMETRO_FLAG_MODIFICA is False the click does nothing at all: no dialog, no row,
        ' no repositioning and no TOTALIZA.
        If Me.PARAMETRO_FLAG_MODIFICA Then

            ' Requires a selected item, because SelectedItems(0) throws when the selection is
            ' empty. The code is read from the lvcCodigo column text and converted implicitly to
            ' Short, so text that is not a number, or that is outside the Short range, fails here.
            Dim codigo_medio_pago As Short = Me.lv.SelectedItems(0).SubItems(Me.lvcCodigo.Index).Text
            ' The type chooses the Select Case branch below, and it is also stored in
            ' TIPO_MEDIO_PAGO on every imputation row the branch writes.
            Dim tipo_medio_pago As TiposMedioPagoENUM = Fenix_Datos_GT.oTABLA_MEDIOS_PAGO.SELECT_TIPO_MEDIO_PAGO(codigo_medio_pago)
            ' This default account is prefilled into the dialogs that have a txtCodigo_cuenta
            ' combo. Efectivo writes it directly. The Ganancias, IIBB, other-retention and SUSS
            ' branches query it again instead of using this variable.
            Dim codigo_cuenta_tesoreria As Short = Fenix_Datos_GT.oTABLA_MEDIOS_PAGO.SELECT_CODIGO_CUENTA_TESORERIA(codigo_medio_pago)
            ' Despite its name, this flag starts True and is set to False only once a branch has
            ' written or edited an imputation row. The final check calls TOTALIZA only in that
            ' False case, so a cancelled dialog or an early Exit Sub leaves the totals untouched.
            Dim FLAG_AGREGO_IMPUTACION_TESORERIA As Boolean = True

            ' Types that no Case lists fall through without opening a dialog. The flag stays True,
            ' so only the repositioning after the Select runs.
            Select Case tipo_medio_pago

                ' Cash is the only type that edits in place. If a line for this payment method
                ' already exists, it is updated rather than duplicated, so each cash method
                ' appears at most once among the lines this handler creates.
                Case TiposMedioPagoENUM.Efectivo

                    ' The filter string is built from the numeric code, for example
                    ' "CODIGO_MEDIO_PAGO = 5". filas_existentes is kept because its Count is
                    ' checked again after the dialog to decide between adding a new row and
                    ' updating the existing one.
                    Dim filas_existentes() As DataRow = Me.dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES.Select("CODIGO_MEDIO_PAGO = " & codigo_medio_pago)
                    Dim row_imputaciones_tesoreria_existente As DataSetASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONESRow

                    ' Only the first match is used. If there were more than one, the others would
                    ' be ignored.
                    If filas_existentes.Count > 0 Then
                        row_imputaciones_tesoreria_existente = filas_existentes(0)
                    Else
                        row_imputaciones_tesoreria_existente = Nothing
                    End If

                    ' The form is reached through My.Forms, and the Dispose at the end of this
                    ' block makes the next access create a fresh instance. Each click therefore
                    ' starts from a blank dialog, except for the fields set here.
                    With My.Forms.frmMovimientos_valores_efectivo


                        ' The window caption shows the payment-type description, and txtTitulo
                        ' shows the specific method's description.
                        .Text = Fenix_Datos_GT.oTIPOS_MEDIO_PAGO.SELECT_DESCRIPCION(tipo_medio_pago)
                        .txtTitulo.Text = Fenix_Datos_GT.oTABLA_MEDIOS_PAGO.SELECT_DESCRIPCION(codigo_medio_pago)

                        ' When editing, the current amount is prefilled as formatted text. For
                        ' example, 1234.5 is shown as "1,234.50", with separators that follow the
                        ' current culture.
                        If Not row_imputaciones_tesoreria_existente Is Nothing Then
                            .txtImporte.Text = Format(row_imputaciones_tesoreria_existente.IMPORTE_HABER, "###,###,##0.00")
                        End If

                        ' ShowDialog blocks until the dialog closes. CANCELADO is read afterwards
                        ' to learn how it was closed.
                        .ShowDialog()

                        ' All row changes happen only after acceptance, so cancelling leaves the
                        ' table exactly as it was.
                        If Not .CANCELADO Then

                            ' A new line number is taken only for a genuinely new row. Re-editing
                            ' an existing cash line keeps its original RENGLON and does not
                            ' advance the counter.
                            If row_imputaciones_tesoreria_existente Is Nothing Then

                                RENGLON_IMPUTACION += 1

                                ' NewASIENTOS_TESORERIA_IMPUTACIONESRow creates a detached row
                                ' with the table's schema. It does not become part of the table
                                ' until the Add call below.
                                row_imputaciones_tesoreria_existente = Me.dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES.NewASIENTOS_TESORERIA_IMPUTACIONESRow

                            End If

                            ' Every column is rewritten even when editing an existing row. This
                            ' refreshes the descriptions, currency and exchange rate from the
                            ' current lookup data.
                            row_imputaciones_tesoreria_existente.CODIGO_CUENTA = codigo_cuenta_tesoreria
                            row_imputaciones_tesoreria_existente.DESCRIPCION_CUENTA = Fenix_Datos_GT.oTABLA_CUENTAS_TESORERIA.SELECT_DESCRIPCION(codigo_cuenta_tesoreria)
                            row_imputaciones_tesoreria_existente.TIPO_MEDIO_PAGO = tipo_medio_pago
                            row_imputaciones_tesoreria_existente.DESCRIPCION_TIPO_MEDIO_PAGO = Fenix_Datos_GT.oTIPOS_MEDIO_PAGO.SELECT_DESCRIPCION(tipo_medio_pago)
                            row_imputaciones_tesoreria_existente.CODIGO_MEDIO_PAGO = codigo_medio_pago
                            row_imputaciones_tesoreria_existente.DESCRIPCION_MEDIO_PAGO = Fenix_Datos_GT.oTABLA_MEDIOS_PAGO.SELECT_DESCRIPCION(codigo_medio_pago)
                            row_imputaciones_tesoreria_existente.DETALLE = Fenix_Datos_GT.oTABLA_MEDIOS_PAGO.SELECT_DESCRIPCION(codigo_medio_pago)
                            row_imputaciones_tesoreria_existente.IMPORTE_DEBE = 0
                            ' The dialog text is converted back with CDec using the current
                            ' culture. Text that cannot be read as a number throws here, after the
                            ' dialog has already closed.
                            row_imputaciones_tesoreria_existente.IMPORTE_HABER = CDec(.txtImporte.Text)
                            ' Cash, other values, third-party cheques and all retention types are
                            ' written with NO_INGRESADO. Own cheques, bank items, transfers and
                            ' deposits are written with NO_CONCILIADO.
                            row_imputaciones_tesoreria_existente.ESTADO_CONCILIACION = Fenix_Datos_GT.mTiposGeneral.TiposEstadoConciliacionENUM.NO_INGRESADO
                            row_imputaciones_tesoreria_existente.TIPO_MONEDA = Fenix_Datos_GT.oTABLA_MEDIOS_PAGO.SELECT_TIPO_MONEDA(codigo_medio_pago)
                            ' The exchange rate is the rate that oTIPOS_MONEDA reports for the
                            ' method's currency at the moment the line is written.
                            row_imputaciones_tesoreria_existente.TIPO_CAMBIO = Fenix_Datos_GT.oTIPOS_MONEDA.SELECT_COTIZACION(Fenix_Datos_GT.oTABLA_MEDIOS_PAGO.SELECT_TIPO_MONEDA(codigo_medio_pago))

                            ' This checks the array gathered before the dialog opened. If it was
                            ' empty, the new row gets the line number just reserved and is added.
                            ' Otherwise the row is already in the table and the assignments above
                            ' changed it in place.
                            If filas_existentes.Count = 0 Then
                                row_imputaciones_tesoreria_existente.RENGLON = Me.RENGLON_IMPUTACION
                                Me.dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES.AddASIENTOS_TESORERIA_IMPUTACIONESRow(row_imputaciones_tesoreria_existente)
                            End If

                            ' This marks that an imputation was written, which enables TOTALIZA at
                            ' the end of the handler.
                            FLAG_AGREGO_IMPUTACION_TESORERIA = False

                            ' Cash positions the binding source itself, on the row it just wrote,
                            ' because an edited row can have a RENGLON lower than the counter.
                            ' That is why the general repositioning after the Select skips
                            ' Efectivo.
                            Me.bsASIENTOS_TESORERIA_IMPUTACIONES.Position = Me.bsASIENTOS_TESORERIA_IMPUTACIONES.Find("RENGLON", row_imputaciones_tesoreria_existente.RENGLON)

                        End If

                        ' Disposing here, inside the With block, ensures the next click receives a
                        ' new dialog instance from My.Forms.
                        .Dispose()

                    End With

                ' Other values always add a new line, even if the same method was used before. The
                ' account and the detail text come from the dialog, where the user may change the
                ' prefilled values.
                Case TiposMedioPagoENUM.Otros_Valores

                    With My.Forms.frmMovimientos_valores_otros_valores

                        .txtTitulo.Text = Fenix_Datos_GT.oTABLA_MEDIOS_PAGO.SELECT_DESCRIPCION(codigo_medio_pago)
                        ' The account combo is preselected by value. The row later takes whatever
                        ' SelectedValue the user leaves in it, not necessarily this default.
                        .txtCodigo_cuenta.SelectedValue = codigo_cuenta_tesoreria

                        .txtDetalle.Text = Fenix_Datos_GT.oTABLA_MEDIOS_PAGO.SELECT_DESCRIPCION(codigo_medio_pago)

                        .ShowDialog()

                        If Not .cancelado Then

                            ' The counter is advanced before the row is built, so the new line
                            ' number is one higher than any line this handler has created so far.
                            RENGLON_IMPUTACION += 1
                            Dim row_imputaciones_tesoreria As DataSetASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONESRow = Me.dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES.NewASIENTOS_TESORERIA_IMPUTACIONESRow

                            row_imputaciones_tesoreria.CODIGO_CUENTA = .txtCodigo_cuenta.SelectedValue
                            ' The account description is looked up from the account the user
                            ' chose, so the code and the description stay consistent even when the
                            ' default is overridden.
                            row_imputaciones_tesoreria.DESCRIPCION_CUENTA = Fenix_Datos_GT.oTABLA_CUENTAS_TESORERIA.SELECT_DESCRIPCION(.txtCodigo_cuenta.SelectedValue)
                            row_imputaciones_tesoreria.TIPO_MEDIO_PAGO = tipo_medio_pago
                            row_imputaciones_tesoreria.DESCRIPCION_TIPO_MEDIO_PAGO = Fenix_Datos_GT.oTIPOS_MEDIO_PAGO.SELECT_DESCRIPCION(tipo_medio_pago)
                            row_imputaciones_tesoreria.CODIGO_MEDIO_PAGO = codigo_medio_pago
                            row_imputaciones_tesoreria.DESCRIPCION_MEDIO_PAGO = Fenix_Datos_GT.oTABLA_MEDIOS_PAGO.SELECT_DESCRIPCION(codigo_medio_pago)
                            ' DETALLE is free text from the dialog, prefilled with the method's
                            ' description.
                            row_imputaciones_tesoreria.DETALLE = .txtDetalle.Text
                            row_imputaciones_tesoreria.IMPORTE_DEBE = 0
                            row_imputaciones_tesoreria.IMPORTE_HABER = CDec(.txtImporte.Text)
                            row_imputaciones_tesoreria.ESTADO_CONCILIACION = Fenix_Datos_GT.mTiposGeneral.TiposEstadoConciliacionENUM.NO_INGRESADO
                            row_imputaciones_tesoreria.TIPO_MONEDA = Fenix_Datos_GT.oTABLA_MEDIOS_PAGO.SELECT_TIPO_MONEDA(codigo_medio_pago)
                            row_imputaciones_tesoreria.TIPO_CAMBIO = Fenix_Datos_GT.oTIPOS_MONEDA.SELECT_COTIZACION(Fenix_Datos_GT.oTABLA_MEDIOS_PAGO.SELECT_TIPO_MONEDA(codigo_medio_pago))
                            row_imputaciones_tesoreria.RENGLON = RENGLON_IMPUTACION

                            Me.dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES.AddASIENTOS_TESORERIA_IMPUTACIONESRow(row_imputaciones_tesoreria)

                            ' This marks that a new line was added, which enables TOTALIZA.
                            FLAG_AGREGO_IMPUTACION_TESORERIA = False

                        End If

                        .Dispose()

                    End With

                ' Third-party cheques are chosen in a dialog. Each cheque checked there becomes
                ' its own imputation line plus one row in
                ' ASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOS, and both share the same line
                ' number.
                Case TiposMedioPagoENUM.Cheque_Terceros

                    With My.Forms.frmMovimientos_tesoreria_pagos_cheque_tercero
                        ' The dialog receives the local number, the treasury entry register, the
                        ' voucher date and the account before it is shown, for its own use in
                        ' listing cheques.
                        .PARAMETRO_NUMERO_LOCAL = Me.PARAMETRO_NUMERO_LOCAL_MOVIMIENTO
                        ' The register is looked up from the movement type, local number and
                        ' movement register of this voucher.
                        .PARAMETRO_REGISTRO_ASIENTO_TESORERIA = Fenix_Datos_GT.oASIENTOS_TESORERIA.SELECT_REGISTRO(Me.PARAMETRO_TIPO_MOVIMIENTO, Me.PARAMETRO_NUMERO_LOCAL_MOVIMIENTO, Me.PARAMETRO_REGISTRO_MOVIMIENTO)
                        ' DataTable is a reference type, so the dialog receives the same table
                        ' object that this branch later appends to, not a copy.
                        .PARAMETRO_TABLA_CHEQUES_SELECCIONADOS = Me.dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOS
                        .PARAMETRO_FECHA_COMPROBANTE = Me.PARAMETRO_FECHA
                        .PARAMETRO_CODIGO_CUENTA_TESORERIA = Fenix_Datos_GT.oTABLA_MEDIOS_PAGO.SELECT_CODIGO_CUENTA_TESORERIA(codigo_medio_pago)
                        .ShowDialog()

                        If Not .CANCELADO Then

                            ' The loop walks CheckedItems, not SelectedItems. If nothing is
                            ' checked, an accepted dialog adds no rows, but the flag below is
                            ' still set to False and TOTALIZA still runs.
                            For Each lvi As ListViewItem In .lv.CheckedItems

                                ' Each cheque takes its own line number. For example, with the
                                ' counter at 3 and two checked cheques, the lines are numbered 4
                                ' and 5.
                                RENGLON_IMPUTACION += 1
                                Dim row_imputaciones_tesoreria As DataSetASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONESRow = Me.dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES.NewASIENTOS_TESORERIA_IMPUTACIONESRow

                                ' The account code and description are read from the list item's
                                ' columns, not from codigo_cuenta_tesoreria. The implicit text
                                ' conversion fails if the column text is not numeric.
                                row_imputaciones_tesoreria.CODIGO_CUENTA = lvi.SubItems(.lvcCodigo_cuenta.Index).Text
                                row_imputaciones_tesoreria.DESCRIPCION_CUENTA = lvi.SubItems(.lvcDescripcion_cuenta.Index).Text
                                row_imputaciones_tesoreria.TIPO_MEDIO_PAGO = tipo_medio_pago
                                row_imputaciones_tesoreria.DESCRIPCION_TIPO_MEDIO_PAGO = Fenix_Datos_GT.oTIPOS_MEDIO_PAGO.SELECT_DESCRIPCION(tipo_medio_pago)
                                row_imputaciones_tesoreria.CODIGO_MEDIO_PAGO = codigo_medio_pago
                                row_imputaciones_tesoreria.DESCRIPCION_MEDIO_PAGO = Fenix_Datos_GT.oTABLA_MEDIOS_PAGO.SELECT_DESCRIPCION(codigo_medio_pago)
                                ' The detail text is built from the bank, number and issue-date
                                ' columns, for example "CHEQUE <bank> Nº <number> DEL <date>".
                                row_imputaciones_tesoreria.DETALLE = "CHEQUE " & lvi.SubItems(.lvcBanco.Index).Text & " Nº " & lvi.SubItems(.lvcNumero_cheque.Index).Text & " DEL " & lvi.SubItems(.lvcFecha_emision.Index).Text
                                row_imputaciones_tesoreria.IMPORTE_DEBE = 0
                                ' The amount is parsed from the list text with CDec, so the text
                                ' must be numeric in the current culture.
                                row_imputaciones_tesoreria.IMPORTE_HABER = CDec(lvi.SubItems(.lvcImporte.Index).Text)
                                row_imputaciones_tesoreria.ESTADO_CONCILIACION = Fenix_Datos_GT.mTiposGeneral.TiposEstadoConciliacionENUM.NO_INGRESADO
                                ' Unlike the other branches, the currency and rate are fixed here
                                ' rather than looked up from the payment method.
                                row_imputaciones_tesoreria.TIPO_MONEDA = TiposMonedaENUM.ARGENTINA_PESOS
                                row_imputaciones_tesoreria.TIPO_CAMBIO = 1
                                row_imputaciones_tesoreria.RENGLON = RENGLON_IMPUTACION

                                Me.dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES.AddASIENTOS_TESORERIA_IMPUTACIONESRow(row_imputaciones_tesoreria)

                                ' The cheque detail row is filled from the same list item. Its
                                ' RENGLON_IMPUTACION, set below, ties it to the imputation row
                                ' just added.
                                Dim row_tesoreria_cheque_tercero As DataSetASIENTOS_TESORERIA.ASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOSRow = Me.dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOS.NewASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOSRow

                                row_tesoreria_cheque_tercero.NOMBRE = lvi.SubItems(.lvcNombre.Index).Text
                                row_tesoreria_cheque_tercero.BANCO = lvi.SubItems(.lvcBanco.Index).Text
                                row_tesoreria_cheque_tercero.CODIGO_BANCO = lvi.SubItems(.lvcCodigo_banco.Index).Text
                                row_tesoreria_cheque_tercero.CODIGO_SUCURSAL = lvi.SubItems(.lvcCodigo_sucursal.Index).Text
                                row_tesoreria_cheque_tercero.NUMERO_CUENTA = lvi.SubItems(.lvcNumero_cuenta.Index).Text
                                row_tesoreria_cheque_tercero.NUMERO_CHEQUE = lvi.SubItems(.lvcNumero_cheque.Index).Text
                                row_tesoreria_cheque_tercero.NUMERO_CHEQUE = lvi.SubItems(.lvcNumero_cheque.Index).Text
                                row_tesoreria_cheque_tercero.TIPO_CLAUSULA = lvi.SubItems(.lvcTipo_clausula.Index).Text
                                ' The issue date is assigned as text and converted implicitly to
                                ' the column type, so it must be parseable as a date.
                                row_tesoreria_cheque_tercero.FECHA_EMISION = lvi.SubItems(.lvcFecha_emision.Index).Text

                                ' An empty collection-date column means the cheque has no
                                ' collection date.
                                If lvi.SubItems(.lvcFecha_cobro.Index).Text <> "" Then
                                    row_tesoreria_cheque_tercero.FECHA_COBRO = CDate(lvi.SubItems(.lvcFecha_cobro.Index).Text)
                                Else
                                    ' The untyped indexer is used to store DBNull, because the
                                    ' typed FECHA_COBRO property only accepts a Date value.
                                    row_tesoreria_cheque_tercero("FECHA_COBRO") = DBNull.Value
                                End If

                                row_tesoreria_cheque_tercero.IMPORTE = lvi.SubItems(.lvcImporte.Index).Text
                                row_tesoreria_cheque_tercero.HABILITADO_PARA_PAGO = lvi.SubItems(.lvcHabilitado_pagos.Index).Text
                                ' The combo's SelectedIndex is stored as the delivery type. With
                                ' no selection it is -1, and CByte on the next line then throws.
                                row_tesoreria_cheque_tercero.TIPO_ENTREGA = .txtTipo_entrega_cheque.SelectedIndex

                                ' Only index 2 copies the deposit bank, branch and account that
                                ' the dialog exposes as properties. Any other index stores empty
                                ' strings in all four deposit columns.
                                If CByte(.txtTipo_entrega_cheque.SelectedIndex) = 2 Then
                                    row_tesoreria_cheque_tercero.DEPOSITO_CODIGO_BANCO = .DEPOSITO_CODIGO_BANCO
                                    row_tesoreria_cheque_tercero.DEPOSITO_CODIGO_SUCURSAL = .DEPOSITO_CODIGO_SUCURSAL
                                    ' The bank name comes from oTABLA_BANCOS using the dialog's
                                    ' deposit bank code, while the own-cheque branch takes the
                                    ' name directly from its dialog.
                                    row_tesoreria_cheque_tercero.DEPOSITO_NOMBRE_BANCO = Fenix_Datos_GT.oTABLA_BANCOS.SELECT_NOMBRE(.DEPOSITO_CODIGO_BANCO)
                                    row_tesoreria_cheque_tercero.DEPOSITO_NUMERO_CUENTA = .DEPOSITO_NUMERO_CUENTA
                                Else
                                    row_tesoreria_cheque_tercero.DEPOSITO_CODIGO_BANCO = ""
                                    row_tesoreria_cheque_tercero.DEPOSITO_CODIGO_SUCURSAL = ""
                                    row_tesoreria_cheque_tercero.DEPOSITO_NOMBRE_BANCO = ""
                                    row_tesoreria_cheque_tercero.DEPOSITO_NUMERO_CUENTA = ""
                                End If

                                ' Copying the RENGLON of the imputation row, rather than reading
                                ' the counter again, keeps each cheque linked to its own line
                                ' while the loop advances the counter.
                                row_tesoreria_cheque_tercero.RENGLON_IMPUTACION = row_imputaciones_tesoreria.RENGLON

                                ' CByte throws for values above 255 or for text that is not
                                ' numeric.
                                row_tesoreria_cheque_tercero.NUMERO_LOCAL_CHEQUE = CByte(lvi.SubItems(.lvcNumero_local_cheque.Index).Text)
                                row_tesoreria_cheque_tercero.REGISTRO_INTERNO_CHEQUE = lvi.SubItems(.lvcRegistro_interno_cheque.Index).Text
                                Me.dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOS.AddASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOSRow(row_tesoreria_cheque_tercero)

                            Next

                            FLAG_AGREGO_IMPUTACION_TESORERIA = False

                        End If

                        .Dispose()

                    End With

                ' Own cheques are entered one at a time. The cheque is rejected if the same bank
                ' text and cheque number are already present in
                ' ASIENTOS_TESORERIA_CHEQUES_PROPIOS.
                Case TiposMedioPagoENUM.Cheque_Propio

                    With My.Forms.frmMovimientos_tesoreria_pagos_cheque_propio

                        .txtTitulo.Text = Fenix_Datos_GT.oTABLA_MEDIOS_PAGO.SELECT_DESCRIPCION(codigo_medio_pago)
                        .txtCodigo_cuenta.SelectedValue = codigo_cuenta_tesoreria

                        ' The bank combo is preselected only when the payment method has a bank
                        ' code configured. That code is converted with CInt, so it must be
                        ' numeric.
                        If Fenix_Datos_GT.oTABLA_MEDIOS_PAGO_CHEQUES_PROPIOS.SELECT_CODIGO_BANCO(codigo_medio_pago) <> "" Then
                            .txtCodigo_banco.SelectedValue = CInt(Fenix_Datos_GT.oTABLA_MEDIOS_PAGO_CHEQUES_PROPIOS.SELECT_CODIGO_BANCO(codigo_medio_pago))
                        End If

                        ' The local number and treasury register are passed to the dialog before
                        ' it is shown, for its own use.
                        .PARAMETRO_NUMERO_LOCAL_ASIENTO_TESORERIA = Me.PARAMETRO_NUMERO_LOCAL_MOVIMIENTO
                        .PARAMETRO_REGISTRO_ASIENTO_TESORERIA = Fenix_Datos_GT.oASIENTOS_TESORERIA.SELECT_REGISTRO(Me.PARAMETRO_TIPO_MOVIMIENTO, Me.PARAMETRO_NUMERO_LOCAL_MOVIMIENTO, Me.PARAMETRO_REGISTRO_MOVIMIENTO)

                        .ShowDialog()

                        If Not .CANCELADO Then

                            ' This local flag is separate from FLAG_AGREGO_IMPUTACION_TESORERIA. A
                            ' duplicate cheque leaves both unchanged, so nothing is added and
                            ' TOTALIZA does not run.
                            Dim flag_agrego_cheque As Boolean = True

                            ' The duplicate check compares the stored BANCO text with the combo's
                            ' display text. That works because BANCO is filled from the same
                            ' txtCodigo_banco.Text further down. Both comparisons are plain string
                            ' equality.
                            For Each fila As DataRow In Me.dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_CHEQUES_PROPIOS.Rows
                                If fila.Item("BANCO").ToString = .txtCodigo_banco.Text And _
                                    fila.Item("NUMERO_CHEQUE").ToString = .txtNumero_cheque.Text Then
                                    ' The error is shown after the dialog has already closed, so
                                    ' the values the user typed are lost and the cheque must be
                                    ' entered again.
                                    Fenix_Mensajes_Pantalla.oMessageBox.MostrarError("Número de cheque duplicado en este mismo comprobante." & vbCrLf & vbCrLf & "No se agrego el registro.", "MOVIMIENTOS > PAGOS > CHEQUE PROPIO > Agregar", "", Nothing)
                                    flag_agrego_cheque = False
                                    Exit For
                                End If
                            Next

                            If flag_agrego_cheque Then

                                ' The line number is reserved only after the duplicate check has
                                ' passed, so a rejected cheque does not use up a number.
                                RENGLON_IMPUTACION += 1
                                Dim row_imputaciones_tesoreria As DataSetASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONESRow = Me.dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES.NewASIENTOS_TESORERIA_IMPUTACIONESRow

                                row_imputaciones_tesoreria.CODIGO_CUENTA = .txtCodigo_cuenta.SelectedValue
                                row_imputaciones_tesoreria.DESCRIPCION_CUENTA = Fenix_Datos_GT.oTABLA_CUENTAS_TESORERIA.SELECT_DESCRIPCION(.txtCodigo_cuenta.SelectedValue)
                                row_imputaciones_tesoreria.TIPO_MEDIO_PAGO = tipo_medio_pago
                                row_imputaciones_tesoreria.DESCRIPCION_TIPO_MEDIO_PAGO = Fenix_Datos_GT.oTIPOS_MEDIO_PAGO.SELECT_DESCRIPCION(tipo_medio_pago)
                                row_imputaciones_tesoreria.CODIGO_MEDIO_PAGO = codigo_medio_pago
                                row_imputaciones_tesoreria.DESCRIPCION_MEDIO_PAGO = Fenix_Datos_GT.oTABLA_MEDIOS_PAGO.SELECT_DESCRIPCION(codigo_medio_pago)
                                ' The detail text uses the combo's display text for the bank, plus
                                ' the number and issue date as typed in the dialog.
                                row_imputaciones_tesoreria.DETALLE = "CHEQUE " & .txtCodigo_banco.Text & " Nº " & .txtNumero_cheque.Text & " DEL " & .txtFecha_emision.Text
                                row_imputaciones_tesoreria.IMPORTE_DEBE = 0
                                row_imputaciones_tesoreria.IMPORTE_HABER = CDec(.txtImporte.Text)
                                row_imputaciones_tesoreria.ESTADO_CONCILIACION = Fenix_Datos_GT.mTiposGeneral.TiposEstadoConciliacionENUM.NO_CONCILIADO
                                row_imputaciones_tesoreria.TIPO_MONEDA = Fenix_Datos_GT.oTABLA_MEDIOS_PAGO.SELECT_TIPO_MONEDA(codigo_medio_pago)
                                row_imputaciones_tesoreria.TIPO_CAMBIO = Fenix_Datos_GT.oTIPOS_MONEDA.SELECT_COTIZACION(Fenix_Datos_GT.oTABLA_MEDIOS_PAGO.SELECT_TIPO_MONEDA(codigo_medio_pago))
                                row_imputaciones_tesoreria.RENGLON = RENGLON_IMPUTACION
                                Me.dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES.AddASIENTOS_TESORERIA_IMPUTACIONESRow(row_imputaciones_tesoreria)

                                ' Generic NewRow is cast to the typed row. It remains detached
                                ' until the Rows.Add call below.
                                Dim row_cheque_propio_tesoreria As DataSetASIENTOS_TESORERIA.ASIENTOS_TESORERIA_CHEQUES_PROPIOSRow = CType(Me.dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_CHEQUES_PROPIOS.NewRow, DataSetASIENTOS_TESORERIA.ASIENTOS_TESORERIA_CHEQUES_PROPIOSRow)

                                ' The bank code, branch and account number come from the payment
                                ' method's configuration, not from the dialog. Only BANCO reflects
                                ' the user's bank choice.
                                row_cheque_propio_tesoreria.CODIGO_BANCO = Fenix_Datos_GT.oTABLA_MEDIOS_PAGO_CHEQUES_PROPIOS.SELECT_CODIGO_BANCO(codigo_medio_pago)
                                row_cheque_propio_tesoreria.CODIGO_SUCURSAL = Fenix_Datos_GT.oTABLA_MEDIOS_PAGO_CHEQUES_PROPIOS.SELECT_CODIGO_SUCURSAL(codigo_medio_pago)
                                row_cheque_propio_tesoreria.NUMERO_CUENTA = Fenix_Datos_GT.oTABLA_MEDIOS_PAGO_CHEQUES_PROPIOS.SELECT_NUMERO_CUENTA(codigo_medio_pago)

                                row_cheque_propio_tesoreria.BANCO = .txtCodigo_banco.Text
                                row_cheque_propio_tesoreria.NUMERO_CHEQUE = .txtNumero_cheque.Text
                                ' The clause type is the combo's SelectedValue, converted
                                ' implicitly to the column's type.
                                row_cheque_propio_tesoreria.TIPO_CLAUSULA = .txtTipo_clausula.SelectedValue
                                row_cheque_propio_tesoreria.FECHA_EMISION = .txtFecha_emision.Text

                                ' The date box text is compared with the literal "  /  /". When it
                                ' matches, no collection date is stored. Any other text is parsed
                                ' with CDate and must be a valid date.
                                If .txtFecha_cobro.Text <> "  /  /" Then
                                    row_cheque_propio_tesoreria.FECHA_COBRO = CDate(.txtFecha_cobro.Text)
                                Else
                                    row_cheque_propio_tesoreria("FECHA_COBRO") = DBNull.Value
                                End If

                                row_cheque_propio_tesoreria.IMPORTE = CDec(.txtImporte.Text)
                                ' The delivery type follows the same rule as for third-party
                                ' cheques: index 2 copies the dialog's deposit properties, and any
                                ' other index blanks them.
                                row_cheque_propio_tesoreria.TIPO_ENTREGA = .txtTipo_entrega_cheque.SelectedIndex

                                If CByte(.txtTipo_entrega_cheque.SelectedIndex) = 2 Then
                                    row_cheque_propio_tesoreria.DEPOSITO_CODIGO_BANCO = .DEPOSITO_CODIGO_BANCO
                                    row_cheque_propio_tesoreria.DEPOSITO_CODIGO_SUCURSAL = .DEPOSITO_CODIGO_SUCURSAL
                                    row_cheque_propio_tesoreria.DEPOSITO_NOMBRE_BANCO = .DEPOSITO_NOMBRE_BANCO
                                    row_cheque_propio_tesoreria.DEPOSITO_NUMERO_CUENTA = .DEPOSITO_NUMERO_CUENTA
                                Else
                                    row_cheque_propio_tesoreria.DEPOSITO_CODIGO_BANCO = ""
                                    row_cheque_propio_tesoreria.DEPOSITO_CODIGO_SUCURSAL = ""
                                    row_cheque_propio_tesoreria.DEPOSITO_NOMBRE_BANCO = ""
                                    row_cheque_propio_tesoreria.DEPOSITO_NUMERO_CUENTA = ""
                                End If

                                ' The imputation row and the own-cheque row are linked only
                                ' through this shared line number.
                                row_cheque_propio_tesoreria.RENGLON_IMPUTACION = row_imputaciones_tesoreria.RENGLON

                                Me.dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_CHEQUES_PROPIOS.Rows.Add(row_cheque_propio_tesoreria)

                                FLAG_AGREGO_IMPUTACION_TESORERIA = False

                            End If

                        End If

                        .Dispose()

                    End With

                ' A bank item adds one line with the account and detail chosen in the dialog. It
                ' has no detail table and is written with NO_CONCILIADO.
                Case TiposMedioPagoENUM.Partida_Bancaria

                    With My.Forms.frmMovimientos_valores_partidas_bancarias

                        .txtTitulo.Text = Fenix_Datos_GT.oTABLA_MEDIOS_PAGO.SELECT_DESCRIPCION(codigo_medio_pago)
                        ' The default treasury account is preselected, but the row stores whatever
                        ' account is selected when the dialog is accepted.
                        .txtCodigo_cuenta.SelectedValue = codigo_cuenta_tesoreria
                        .txtDetalle.Text = Fenix_Datos_GT.oTABLA_MEDIOS_PAGO.SELECT_DESCRIPCION(codigo_medio_pago)
                        .ShowDialog()

                        If Not .CANCELADO Then

                            RENGLON_IMPUTACION += 1
                            Dim row_imputaciones_tesoreria As DataSetASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONESRow = Me.dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES.NewASIENTOS_TESORERIA_IMPUTACIONESRow

                            row_imputaciones_tesoreria.CODIGO_CUENTA = .txtCodigo_cuenta.SelectedValue
                            row_imputaciones_tesoreria.DESCRIPCION_CUENTA = Fenix_Datos_GT.oTABLA_CUENTAS_TESORERIA.SELECT_DESCRIPCION(.txtCodigo_cuenta.SelectedValue)
                            row_imputaciones_tesoreria.TIPO_MEDIO_PAGO = tipo_medio_pago
                            row_imputaciones_tesoreria.DESCRIPCION_TIPO_MEDIO_PAGO = Fenix_Datos_GT.oTIPOS_MEDIO_PAGO.SELECT_DESCRIPCION(tipo_medio_pago)
                            row_imputaciones_tesoreria.CODIGO_MEDIO_PAGO = codigo_medio_pago
                            row_imputaciones_tesoreria.DESCRIPCION_MEDIO_PAGO = Fenix_Datos_GT.oTABLA_MEDIOS_PAGO.SELECT_DESCRIPCION(codigo_medio_pago)
                            row_imputaciones_tesoreria.DETALLE = .txtDetalle.Text
                            row_imputaciones_tesoreria.IMPORTE_DEBE = 0
                            ' The amount comes from the dialog's txtImporte and is parsed with
                            ' CDec in the current culture.
                            row_imputaciones_tesoreria.IMPORTE_HABER = CDec(.txtImporte.Text)
                            row_imputaciones_tesoreria.ESTADO_CONCILIACION = Fenix_Datos_GT.mTiposGeneral.TiposEstadoConciliacionENUM.NO_CONCILIADO
                            row_imputaciones_tesoreria.TIPO_MONEDA = Fenix_Datos_GT.oTABLA_MEDIOS_PAGO.SELECT_TIPO_MONEDA(codigo_medio_pago)
                            row_imputaciones_tesoreria.TIPO_CAMBIO = Fenix_Datos_GT.oTIPOS_MONEDA.SELECT_COTIZACION(Fenix_Datos_GT.oTABLA_MEDIOS_PAGO.SELECT_TIPO_MONEDA(codigo_medio_pago))
                            row_imputaciones_tesoreria.RENGLON = RENGLON_IMPUTACION
                            Me.dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES.AddASIENTOS_TESORERIA_IMPUTACIONESRow(row_imputaciones_tesoreria)

                            FLAG_AGREGO_IMPUTACION_TESORERIA = False

                        End If

                        .Dispose()

                    End With

                ' A bank transfer adds one imputation line plus one row in
                ' ASIENTOS_TESORERIA_TRANSFERENCIAS_EGRESOS that holds the destination bank data.
                Case TiposMedioPagoENUM.Transferencia_Banco

                    With My.Forms.frmMovimientos_tesoreria_pagos_transferencias

                        .txtTitulo.Text = Fenix_Datos_GT.oTABLA_MEDIOS_PAGO.SELECT_DESCRIPCION(codigo_medio_pago)
                        .txtCodigo_cuenta.SelectedValue = codigo_cuenta_tesoreria
                        .ShowDialog()

                        If Not .cancelado Then

                            RENGLON_IMPUTACION += 1
                            Dim row_imputaciones_tesoreria As DataSetASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONESRow = Me.dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES.NewASIENTOS_TESORERIA_IMPUTACIONESRow

                            row_imputaciones_tesoreria.CODIGO_CUENTA = .txtCodigo_cuenta.SelectedValue
                            row_imputaciones_tesoreria.DESCRIPCION_CUENTA = Fenix_Datos_GT.oTABLA_CUENTAS_TESORERIA.SELECT_DESCRIPCION(.txtCodigo_cuenta.SelectedValue)
                            row_imputaciones_tesoreria.TIPO_MEDIO_PAGO = tipo_medio_pago
                            row_imputaciones_tesoreria.DESCRIPCION_TIPO_MEDIO_PAGO = Fenix_Datos_GT.oTIPOS_MEDIO_PAGO.SELECT_DESCRIPCION(tipo_medio_pago)
                            row_imputaciones_tesoreria.CODIGO_MEDIO_PAGO = codigo_medio_pago
                            row_imputaciones_tesoreria.DESCRIPCION_MEDIO_PAGO = Fenix_Datos_GT.oTABLA_MEDIOS_PAGO.SELECT_DESCRIPCION(codigo_medio_pago)
                            ' The detail is a fixed text here, not taken from the dialog.
                            row_imputaciones_tesoreria.DETALLE = "TRANSFERENCIA BANCARIA"
                            row_imputaciones_tesoreria.IMPORTE_DEBE = 0
                            row_imputaciones_tesoreria.IMPORTE_HABER = CDec(.txtImporte.Text)
                            row_imputaciones_tesoreria.ESTADO_CONCILIACION = Fenix_Datos_GT.mTiposGeneral.TiposEstadoConciliacionENUM.NO_CONCILIADO
                            row_imputaciones_tesoreria.TIPO_MONEDA = Fenix_Datos_GT.oTABLA_MEDIOS_PAGO.SELECT_TIPO_MONEDA(codigo_medio_pago)
                            row_imputaciones_tesoreria.TIPO_CAMBIO = Fenix_Datos_GT.oTIPOS_MONEDA.SELECT_COTIZACION(Fenix_Datos_GT.oTABLA_MEDIOS_PAGO.SELECT_TIPO_MONEDA(codigo_medio_pago))
                            row_imputaciones_tesoreria.RENGLON = RENGLON_IMPUTACION
                            Me.dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES.AddASIENTOS_TESORERIA_IMPUTACIONESRow(row_imputaciones_tesoreria)

                            ' The transfer row is created with generic NewRow and a cast. It is
                            ' linked to the imputation line through RENGLON_IMPUTACION.
                            Dim row_transferencias_tesoreria As DataSetASIENTOS_TESORERIA.ASIENTOS_TESORERIA_TRANSFERENCIAS_EGRESOSRow = CType(Me.dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_TRANSFERENCIAS_EGRESOS.NewRow, DataSetASIENTOS_TESORERIA.ASIENTOS_TESORERIA_TRANSFERENCIAS_EGRESOSRow)

                            ' The name comes from the bank combo's display text and the code from
                            ' its SelectedValue. If no bank is selected, SelectedValue is Nothing
                            ' and ToString throws.
                            row_transferencias_tesoreria.NOMBRE_BANCO = .txtCodigo_banco.Text
                            row_transferencias_tesoreria.CODIGO_BANCO = .txtCodigo_banco.SelectedValue.ToString()
                            row_transferencias_tesoreria.CODIGO_SUCURSAL = .txtCodigo_sucursal.Text
                            row_transferencias_tesoreria.NUMERO_CUENTA = .txtNumero_cuenta.Text
                            ' The transfer amount is the same dialog value as the line's
                            ' IMPORTE_HABER, so the two rows always carry equal amounts.
                            row_transferencias_tesoreria.IMPORTE = CDec(.txtImporte.Text)
                            row_transferencias_tesoreria.RENGLON_IMPUTACION = row_imputaciones_tesoreria.RENGLON
                            Me.dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_TRANSFERENCIAS_EGRESOS.AddASIENTOS_TESORERIA_TRANSFERENCIAS_EGRESOSRow(row_transferencias_tesoreria)

                            FLAG_AGREGO_IMPUTACION_TESORERIA = False

                        End If

                        .Dispose()

                    End With

                ' A cash deposit to a bank adds one imputation line plus one row in
                ' ASIENTOS_TESORERIA_DEPOSITOS_EGRESOS.
                Case TiposMedioPagoENUM.Deposito_Banco

                    With My.Forms.frmMovimientos_tesoreria_pagos_depositos_efectivo

                        .txtTitulo.Text = Fenix_Datos_GT.oTABLA_MEDIOS_PAGO.SELECT_DESCRIPCION(codigo_medio_pago)
                        .txtCodigo_cuenta.SelectedValue = codigo_cuenta_tesoreria
                        .ShowDialog()

                        If Not .cancelado Then

                            RENGLON_IMPUTACION += 1
                            Dim row_imputaciones_tesoreria As DataSetASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONESRow = Me.dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES.NewASIENTOS_TESORERIA_IMPUTACIONESRow

                            row_imputaciones_tesoreria.CODIGO_CUENTA = .txtCodigo_cuenta.SelectedValue
                            row_imputaciones_tesoreria.DESCRIPCION_CUENTA = Fenix_Datos_GT.oTABLA_CUENTAS_TESORERIA.SELECT_DESCRIPCION(.txtCodigo_cuenta.SelectedValue)
                            row_imputaciones_tesoreria.TIPO_MEDIO_PAGO = tipo_medio_pago
                            row_imputaciones_tesoreria.DESCRIPCION_TIPO_MEDIO_PAGO = Fenix_Datos_GT.oTIPOS_MEDIO_PAGO.SELECT_DESCRIPCION(tipo_medio_pago)
                            row_imputaciones_tesoreria.CODIGO_MEDIO_PAGO = codigo_medio_pago
                            row_imputaciones_tesoreria.DESCRIPCION_MEDIO_PAGO = Fenix_Datos_GT.oTABLA_MEDIOS_PAGO.SELECT_DESCRIPCION(codigo_medio_pago)
                            row_imputaciones_tesoreria.DETALLE = "DEPOSITO BANCARIO"
                            row_imputaciones_tesoreria.IMPORTE_DEBE = 0
                            row_imputaciones_tesoreria.IMPORTE_HABER = CDec(.txtImporte.Text)
                            row_imputaciones_tesoreria.ESTADO_CONCILIACION = Fenix_Datos_GT.mTiposGeneral.TiposEstadoConciliacionENUM.NO_CONCILIADO
                            row_imputaciones_tesoreria.TIPO_MONEDA = Fenix_Datos_GT.oTABLA_MEDIOS_PAGO.SELECT_TIPO_MONEDA(codigo_medio_pago)
                            row_imputaciones_tesoreria.TIPO_CAMBIO = Fenix_Datos_GT.oTIPOS_MONEDA.SELECT_COTIZACION(Fenix_Datos_GT.oTABLA_MEDIOS_PAGO.SELECT_TIPO_MONEDA(codigo_medio_pago))
                            row_imputaciones_tesoreria.RENGLON = RENGLON_IMPUTACION
                            Me.dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES.AddASIENTOS_TESORERIA_IMPUTACIONESRow(row_imputaciones_tesoreria)

                            ' The deposit row stores the bank as typed or shown in
                            ' txtCodigo_banco. It is linked to the line through
                            ' RENGLON_IMPUTACION.
                            Dim row_depositos_tesoreria As DataSetASIENTOS_TESORERIA.ASIENTOS_TESORERIA_DEPOSITOS_EGRESOSRow = CType(Me.dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_DEPOSITOS_EGRESOS.NewRow, DataSetASIENTOS_TESORERIA.ASIENTOS_TESORERIA_DEPOSITOS_EGRESOSRow)

                            row_depositos_tesoreria.NOMBRE_BANCO = .txtCodigo_banco.Text

                            ' The bank text is treated as a name. If oTABLA_BANCOS knows that
                            ' name, its code is stored. Otherwise CODIGO_BANCO is left as an empty
                            ' string, and the row is still added.
                            If Fenix_Datos_GT.oTABLA_BANCOS.EXISTE(.txtCodigo_banco.Text) Then
                                row_depositos_tesoreria.CODIGO_BANCO = Fenix_Datos_GT.oTABLA_BANCOS.SELECT_CODIGO(.txtCodigo_banco.Text).ToString()
                            Else
                                row_depositos_tesoreria.CODIGO_BANCO = ""
                            End If

                            row_depositos_tesoreria.CODIGO_SUCURSAL = .txtCodigo_sucursal.Text
                            row_depositos_tesoreria.NUMERO_CUENTA = .txtNumero_cuenta.Text
                            row_depositos_tesoreria.IMPORTE = CDec(.txtImporte.Text)
                            row_depositos_tesoreria.RENGLON_IMPUTACION = row_imputaciones_tesoreria.RENGLON
                            Me.dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_DEPOSITOS_EGRESOS.AddASIENTOS_TESORERIA_DEPOSITOS_EGRESOSRow(row_depositos_tesoreria)

                            FLAG_AGREGO_IMPUTACION_TESORERIA = False

                        End If

                        .Dispose()

                    End With

                ' Only one income-tax retention is allowed per voucher. The
                ' RetencionPracticadaGanancias structure holds its data, and no detail table row
                ' is written for it.
                Case TiposMedioPagoENUM.Retención_Practicada_Ganancias

                    ' A nonzero codigo_regimen means a retention was already accepted earlier. It
                    ' is set only on acceptance, so a cancelled dialog does not block a later
                    ' attempt.
                    If RetencionPracticadaGanancias.codigo_regimen <> 0 Then
                        MessageBox.Show("No se admite más de una retención de Ganancias por comprobante.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        ' Exit Sub skips the repositioning and TOTALIZA at the end of the handler.
                        Exit Sub
                    End If

                    With My.Forms.frmMovimientos_tesoreria_pagos_retencion_practicada_ganancias

                        .txtTitulo.Text = Fenix_Datos_GT.oTABLA_MEDIOS_PAGO.SELECT_DESCRIPCION(codigo_medio_pago)

                        ' The regime code, non-taxable amount, concept and percentage are all read
                        ' from the retention configuration of this payment method.
                        Dim codigo_regimen As Integer = Fenix_Datos_GT.oTABLA_MEDIOS_PAGO_RETENCION_GANANCIAS.SELECT_CODIGO_REGIMEN(codigo_medio_pago)
                        Dim importe_no_imponible As Decimal = Fenix_Datos_GT.oTABLA_MEDIOS_PAGO_RETENCION_GANANCIAS.SELECT_IMPORTE_NO_IMPONIBLE(codigo_medio_pago)
                        Dim concepto_retencion As String = Fenix_Datos_GT.oTABLA_MEDIOS_PAGO_RETENCION_GANANCIAS.SELECT_CONCEPTO_RETENCION(codigo_medio_pago)
                        ' The month's net payments to this document holder under the same regime,
                        ' minus the amount attributed to this movement register. For example,
                        ' 50,000 for the month including 10,000 from this order gives 40,000, so
                        ' the current order is not counted in the prior total.
                        Dim importe_pagos_neto_mes As Decimal = Fenix_Datos_GT.oORDENES_PAGO.SELECT_PAGOS_NETO_FACTURAS_MES_POR_REGIMEN_RETENCION_GANANCIAS(Me.PARAMETRO_TIPO_DOCUMENTO, Me.PARAMETRO_NUMERO_DOCUMENTO, Me.PARAMETRO_FECHA, codigo_regimen) - Fenix_Datos_GT.oORDENES_PAGO.SELECT_IMPORTE_PAGOS_NETO_FACTURA_ORDEN_PAGO_RETENCION_GANANCIAS(Me.PARAMETRO_REGISTRO_MOVIMIENTO, codigo_regimen)
                        ' The month's accumulated retention, from the year and month of
                        ' PARAMETRO_FECHA, minus the retention already attributed to this movement
                        ' register. For example, 3,000 for the month with 500 from this order
                        ' gives 2,500.
                        Dim importe_retencion_acumulada_mes As Decimal = Fenix_Datos_GT.oORDENES_PAGO.SELECT_IMPORTE_RETENCION_GANANCIAS_MES(Me.PARAMETRO_TIPO_DOCUMENTO, Me.PARAMETRO_NUMERO_DOCUMENTO, Me.PARAMETRO_FECHA.Year, Me.PARAMETRO_FECHA.Month, codigo_regimen) - Fenix_Datos_GT.oORDENES_PAGO.SELECT_IMPORTE_RETENCION_GANANCIAS_ORDEN_PAGO(Me.PARAMETRO_REGISTRO_MOVIMIENTO, codigo_regimen)
                        Dim porcentaje As Decimal = Fenix_Datos_GT.oTABLA_MEDIOS_PAGO_RETENCION_GANANCIAS.SELECT_PORCENTAJE(codigo_medio_pago)
                        Dim importe_neto As Decimal = 0

                        ' The net base sums the gravado, exento and no-gravado amounts of each
                        ' invoice in the order, looked up by REGISTRO.
                        For Each row_orden_de_pago As DataSetMovimientos_tesoreria_ordenes_pago.COMPRAS_FACTURASRow In Me.PARAMETRO_TESORERIA_ORDENES_PAGO.COMPRAS_FACTURAS
                            ' Rows whose TIPO_COMPROBANTE is 1001 are left out of this base. The
                            ' IIBB branch below has no such filter.
                            If row_orden_de_pago.TIPO_COMPROBANTE <> 1001 Then
                                importe_neto += Fenix_Datos_GT.oCOMPRAS_FACTURAS.SELECT_IMPORTE_GRAVADO(row_orden_de_pago.REGISTRO) + Fenix_Datos_GT.oCOMPRAS_FACTURAS.SELECT_IMPORTE_EXENTO(row_orden_de_pago.REGISTRO) + Fenix_Datos_GT.oCOMPRAS_FACTURAS.SELECT_IMPORTE_NO_GRAVADO(row_orden_de_pago.REGISTRO)
                            End If
                        Next

                        .CodigoRegimenToolStripStatusLabel2.Text = codigo_regimen.ToString()
                        ' The voucher total is passed through unchanged. The computed values are
                        ' shown as formatted text, and the dialog then returns the retention
                        ' amount in txtImporte_retencion.
                        .PARAMETRO_TOTAL_COMPROBANTE = Me.PARAMETRO_TOTAL_COMPROBANTE
                        ' The certificate number starts blank. If it is still blank on acceptance,
                        ' 0 is stored.
                        .txtNumero_certificado.Text = ""
                        .txtFecha.Text = Format(Me.PARAMETRO_FECHA, "dd/MM/yyyy")
                        .txtImporte_no_imponible.Text = Format(importe_no_imponible, "###,###,##0.00")
                        .txtImporte_pagos_mes.Text = Format(importe_pagos_neto_mes, "###,###,##0.00")
                        .txtImporte_retencion_acumulada_mes.Text = Format(importe_retencion_acumulada_mes, "###,###,##0.00")
                        .txtImporte_neto.Text = Format(importe_neto, "###,###,##0.00")
                        .txtPorcentaje.Text = Format(porcentaje, "###,###,##0.00")
                        .txtCodigo_regimen.Text = codigo_regimen.ToString()
                        .txtConcepto_retencion.Text = concepto_retencion
                        ' The fields prefilled above may be changed in the dialog. The values
                        ' stored below are read back from its text boxes, not from the local
                        ' variables.
                        .ShowDialog()

                        If Not .CANCELADO Then

                            ' The income-tax retention takes the next line number, but unlike IVA
                            ' and SUSS its structure does not record which line that was.
                            RENGLON_IMPUTACION += 1

                            ' The text fields are assigned to the structure's members through
                            ' implicit conversions. A formatted value such as "1,234.50" must be
                            ' readable in the current culture.
                            RetencionPracticadaGanancias.fecha = .txtFecha.Text
                            RetencionPracticadaGanancias.importe_no_imponible = .txtImporte_no_imponible.Text
                            ' Storing the regime code here is what arms the once-per-voucher check
                            ' at the start of this branch.
                            RetencionPracticadaGanancias.codigo_regimen = .txtCodigo_regimen.Text
                            RetencionPracticadaGanancias.importe_pagos_mes = .txtImporte_pagos_mes.Text
                            RetencionPracticadaGanancias.importe_retencion_acumulada_mes = .txtImporte_retencion_acumulada_mes.Text
                            RetencionPracticadaGanancias.importe_neto_orden_pago = .txtImporte_neto.Text
                            RetencionPracticadaGanancias.porcentaje = .txtPorcentaje.Text

                            If .txtNumero_certificado.Text <> "" Then
                                RetencionPracticadaGanancias.numero_certificado = .txtNumero_certificado.Text
                            Else
                                RetencionPracticadaGanancias.numero_certificado = 0
                            End If

                            ' The retained amount is parsed with CDec. It also becomes the line's
                            ' IMPORTE_HABER.
                            RetencionPracticadaGanancias.importe_retenido = CDec(.txtImporte_retencion.Text)
                            RetencionPracticadaGanancias.concepto_retencion = .txtConcepto_retencion.Text

                            Dim row_imputaciones_tesoreria As DataSetASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONESRow = Me.dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES.NewASIENTOS_TESORERIA_IMPUTACIONESRow

                            ' The account always comes from the payment method's configuration.
                            ' This dialog has no account combo that the user could change.
                            row_imputaciones_tesoreria.CODIGO_CUENTA = Fenix_Datos_GT.oTABLA_MEDIOS_PAGO.SELECT_CODIGO_CUENTA_TESORERIA(codigo_medio_pago)
                            row_imputaciones_tesoreria.DESCRIPCION_CUENTA = Fenix_Datos_GT.oTABLA_CUENTAS_TESORERIA.SELECT_DESCRIPCION(row_imputaciones_tesoreria.CODIGO_CUENTA)
                            row_imputaciones_tesoreria.TIPO_MEDIO_PAGO = tipo_medio_pago
                            row_imputaciones_tesoreria.DESCRIPCION_TIPO_MEDIO_PAGO = Fenix_Datos_GT.oTIPOS_MEDIO_PAGO.SELECT_DESCRIPCION(tipo_medio_pago)
                            row_imputaciones_tesoreria.CODIGO_MEDIO_PAGO = codigo_medio_pago
                            row_imputaciones_tesoreria.DESCRIPCION_MEDIO_PAGO = Fenix_Datos_GT.oTABLA_MEDIOS_PAGO.SELECT_DESCRIPCION(codigo_medio_pago)
                            row_imputaciones_tesoreria.DETALLE = Fenix_Datos_GT.oTABLA_MEDIOS_PAGO.SELECT_DESCRIPCION(codigo_medio_pago)
                            row_imputaciones_tesoreria.IMPORTE_DEBE = 0
                            row_imputaciones_tesoreria.IMPORTE_HABER = CDec(.txtImporte_retencion.Text)
                            row_imputaciones_tesoreria.ESTADO_CONCILIACION = Fenix_Datos_GT.mTiposGeneral.TiposEstadoConciliacionENUM.NO_INGRESADO
                            row_imputaciones_tesoreria.TIPO_MONEDA = Fenix_Datos_GT.oTABLA_MEDIOS_PAGO.SELECT_TIPO_MONEDA(codigo_medio_pago)
                            row_imputaciones_tesoreria.TIPO_CAMBIO = Fenix_Datos_GT.oTIPOS_MONEDA.SELECT_COTIZACION(Fenix_Datos_GT.oTABLA_MEDIOS_PAGO.SELECT_TIPO_MONEDA(codigo_medio_pago))
                            row_imputaciones_tesoreria.RENGLON = RENGLON_IMPUTACION
                            Me.dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES.AddASIENTOS_TESORERIA_IMPUTACIONESRow(row_imputaciones_tesoreria)

                            FLAG_AGREGO_IMPUTACION_TESORERIA = False

                        End If

                        .Dispose()

                    End With

                ' IIBB retentions need PARAMETRO_ADMITE_RETENCIONES, and at most one is allowed
                ' per jurisdiction. Each accepted one adds a line plus a row in
                ' ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBB.
                Case TiposMedioPagoENUM.Retención_Practicada_IIBB

                    If Me.PARAMETRO_ADMITE_RETENCIONES Then

                        ' The duplicate check filters the detail table by the jurisdiction
                        ' configured for this payment method. A second method with the same
                        ' jurisdiction is rejected as well.
                        If Me.dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBB.Select("CODIGO_JURISDICCION = " & Fenix_Datos_GT.oTABLA_MEDIOS_PAGO_RETENCION_IIBB.SELECT_CODIGO_JURISDICCION(codigo_medio_pago)).Count > 0 Then
                            Fenix_Mensajes_Pantalla.oMessageBox.MostrarError("No se admite más de una retención de IIBB por jurisdicción", "MOVIMIENTOS > TESORERIA > PAGOS", "", Nothing)
                            ' Exit Sub skips the repositioning and TOTALIZA.
                            Exit Sub
                        End If

                        With My.Forms.frmMovimientos_tesoreria_pagos_retencion_practicada_iibb

                            ' The regime code is shown in the status bar as text. The same lookup
                            ' is repeated for the detail row.
                            .CodigoRegimenToolStripStatusLabel2.Text = Fenix_Datos_GT.oTABLA_MEDIOS_PAGO_RETENCION_IIBB.SELECT_CODIGO_REGIMEN(codigo_medio_pago)
                            .txtTitulo.Text = Fenix_Datos_GT.oTABLA_MEDIOS_PAGO.SELECT_DESCRIPCION(codigo_medio_pago)
                            ' importe_neto starts at the Decimal default of 0 and is accumulated
                            ' in the loop below.
                            Dim importe_neto As Decimal

                            Dim porcentaje As Decimal = Fenix_Datos_GT.oTABLA_MEDIOS_PAGO_RETENCION_IIBB.SELECT_PORCENTAJE(codigo_medio_pago)

                            ' The base sums gravado, exento and no-gravado amounts for every
                            ' invoice in the order, with no TIPO_COMPROBANTE filter.
                            For Each row_orden_de_pago As DataSetMovimientos_tesoreria_ordenes_pago.COMPRAS_FACTURASRow In Me.PARAMETRO_TESORERIA_ORDENES_PAGO.COMPRAS_FACTURAS
                                importe_neto += Fenix_Datos_GT.oCOMPRAS_FACTURAS.SELECT_IMPORTE_GRAVADO(row_orden_de_pago.REGISTRO) + Fenix_Datos_GT.oCOMPRAS_FACTURAS.SELECT_IMPORTE_EXENTO(row_orden_de_pago.REGISTRO) + Fenix_Datos_GT.oCOMPRAS_FACTURAS.SELECT_IMPORTE_NO_GRAVADO(row_orden_de_pago.REGISTRO)
                            Next

                            ' The certificate field is disabled, which matches the 0 certificate
                            ' stored in the detail row below.
                            .txtNumero_certificado.Enabled = False
                            .txtBase_imponible.Text = Format(importe_neto, "###,###,##0.00")
                            .txtPorcentaje.Text = Format(porcentaje, "###,###,##0.00")
                            ' The suggested retention is base times percentage over 100, passed to
                            ' Redondeo with 2 and then formatted. For example, 10,000 at 3 gives
                            ' 300, shown as "300.00".
                            .txtImporte_retenido.Text = Format(Redondeo((importe_neto * porcentaje) / 100, 2), "###,###,##0.00")
                            .ShowDialog()

                            If Not .CANCELADO Then

                                RENGLON_IMPUTACION += 1

                                Dim row_imputaciones_tesoreria As DataSetASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONESRow = Me.dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES.NewASIENTOS_TESORERIA_IMPUTACIONESRow

                                row_imputaciones_tesoreria.CODIGO_CUENTA = Fenix_Datos_GT.oTABLA_MEDIOS_PAGO.SELECT_CODIGO_CUENTA_TESORERIA(codigo_medio_pago)
                                row_imputaciones_tesoreria.DESCRIPCION_CUENTA = Fenix_Datos_GT.oTABLA_CUENTAS_TESORERIA.SELECT_DESCRIPCION(row_imputaciones_tesoreria.CODIGO_CUENTA)
                                row_imputaciones_tesoreria.TIPO_MEDIO_PAGO = tipo_medio_pago
                                row_imputaciones_tesoreria.DESCRIPCION_TIPO_MEDIO_PAGO = Fenix_Datos_GT.oTIPOS_MEDIO_PAGO.SELECT_DESCRIPCION(tipo_medio_pago)
                                row_imputaciones_tesoreria.CODIGO_MEDIO_PAGO = codigo_medio_pago
                                row_imputaciones_tesoreria.DESCRIPCION_MEDIO_PAGO = Fenix_Datos_GT.oTABLA_MEDIOS_PAGO.SELECT_DESCRIPCION(codigo_medio_pago)
                                row_imputaciones_tesoreria.DETALLE = Fenix_Datos_GT.oTABLA_MEDIOS_PAGO.SELECT_DESCRIPCION(codigo_medio_pago)
                                row_imputaciones_tesoreria.IMPORTE_DEBE = 0
                                ' The line amount comes from txtImporte_retenido as it reads when
                                ' the dialog closes, which may differ from the suggestion.
                                row_imputaciones_tesoreria.IMPORTE_HABER = CDec(.txtImporte_retenido.Text)
                                row_imputaciones_tesoreria.ESTADO_CONCILIACION = Fenix_Datos_GT.mTiposGeneral.TiposEstadoConciliacionENUM.NO_INGRESADO
                                row_imputaciones_tesoreria.TIPO_MONEDA = Fenix_Datos_GT.oTABLA_MEDIOS_PAGO.SELECT_TIPO_MONEDA(codigo_medio_pago)
                                row_imputaciones_tesoreria.TIPO_CAMBIO = Fenix_Datos_GT.oTIPOS_MONEDA.SELECT_COTIZACION(Fenix_Datos_GT.oTABLA_MEDIOS_PAGO.SELECT_TIPO_MONEDA(codigo_medio_pago))
                                row_imputaciones_tesoreria.RENGLON = RENGLON_IMPUTACION
                                Me.dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES.AddASIENTOS_TESORERIA_IMPUTACIONESRow(row_imputaciones_tesoreria)

                                ' The detail row keeps the base, percentage and retained amount
                                ' read back from the dialog text. The jurisdiction and regime are
                                ' looked up again from the configuration.
                                Dim row_retencion_practicada_iibb As DataSetASIENTOS_TESORERIA.ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBBRow = Me.dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBB.NewASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBBRow

                                row_retencion_practicada_iibb.CODIGO_JURISDICCION = Fenix_Datos_GT.oTABLA_MEDIOS_PAGO_RETENCION_IIBB.SELECT_CODIGO_JURISDICCION(codigo_medio_pago)
                                row_retencion_practicada_iibb.IMPORTE_NETO = CDec(.txtBase_imponible.Text)
                                row_retencion_practicada_iibb.PORCENTAJE = CDec(.txtPorcentaje.Text)
                                row_retencion_practicada_iibb.IMPORTE_RETENIDO = CDec(.txtImporte_retenido.Text)
                                row_retencion_practicada_iibb.NUMERO_CERTIFICADO = 0
                                row_retencion_practicada_iibb.CODIGO_REGIMEN = Fenix_Datos_GT.oTABLA_MEDIOS_PAGO_RETENCION_IIBB.SELECT_CODIGO_REGIMEN(codigo_medio_pago)
                                row_retencion_practicada_iibb.DESCRIPCION = Fenix_Datos_GT.oTABLA_MEDIOS_PAGO.SELECT_DESCRIPCION(codigo_medio_pago)
                                ' The line link is taken from the counter, which still equals the
                                ' number just given to the imputation row.
                                row_retencion_practicada_iibb.RENGLON_IMPUTACION = Me.RENGLON_IMPUTACION

                                Me.dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBB.AddASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBBRow(row_retencion_practicada_iibb)

                                FLAG_AGREGO_IMPUTACION_TESORERIA = False

                            End If

                            .Dispose()

                        End With

                    Else

                        ' Without PARAMETRO_ADMITE_RETENCIONES no dialog opens. The message refers
                        ' to the CUIT, and Exit Sub skips the repositioning and TOTALIZA.
                        MessageBox.Show("No puede hacer retención sin indicar el CUIT en el comprobante.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Sub

                    End If

                ' Both of these types use the same dialog and the same detail table. The TIPO
                ' column records which of the two types a row belongs to.
                Case TiposMedioPagoENUM.Retención_Practicada_Otros, TiposMedioPagoENUM.Otras_Retenciones_Sufridas

                    With My.Forms.frmMovimientos_tesoreria_pagos_retencion_practicada_otras_retenciones

                        .txtTitulo.Text = Fenix_Datos_GT.oTABLA_MEDIOS_PAGO.SELECT_DESCRIPCION(codigo_medio_pago)
                        .txtCodigo_cuenta.SelectedValue = codigo_cuenta_tesoreria
                        .txtDetalle.Text = Fenix_Datos_GT.oTABLA_MEDIOS_PAGO.SELECT_DESCRIPCION(codigo_medio_pago)
                        .ShowDialog()

                        If Not .CANCELADO Then

                            RENGLON_IMPUTACION += 1
                            Dim row_imputaciones_tesoreria As DataSetASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONESRow = Me.dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES.NewASIENTOS_TESORERIA_IMPUTACIONESRow

                            ' The line's account comes from the payment method's configuration,
                            ' even though the dialog's account combo was prefilled above.
                            row_imputaciones_tesoreria.CODIGO_CUENTA = Fenix_Datos_GT.oTABLA_MEDIOS_PAGO.SELECT_CODIGO_CUENTA_TESORERIA(codigo_medio_pago)
                            row_imputaciones_tesoreria.DESCRIPCION_CUENTA = Fenix_Datos_GT.oTABLA_CUENTAS_TESORERIA.SELECT_DESCRIPCION(row_imputaciones_tesoreria.CODIGO_CUENTA)
                            row_imputaciones_tesoreria.TIPO_MEDIO_PAGO = tipo_medio_pago
                            row_imputaciones_tesoreria.DESCRIPCION_TIPO_MEDIO_PAGO = Fenix_Datos_GT.oTIPOS_MEDIO_PAGO.SELECT_DESCRIPCION(tipo_medio_pago)
                            row_imputaciones_tesoreria.CODIGO_MEDIO_PAGO = codigo_medio_pago
                            row_imputaciones_tesoreria.DESCRIPCION_MEDIO_PAGO = Fenix_Datos_GT.oTABLA_MEDIOS_PAGO.SELECT_DESCRIPCION(codigo_medio_pago)
                            row_imputaciones_tesoreria.DETALLE = .txtDetalle.Text
                            row_imputaciones_tesoreria.IMPORTE_DEBE = 0
                            row_imputaciones_tesoreria.IMPORTE_HABER = CDec(.txtImporte.Text)
                            row_imputaciones_tesoreria.ESTADO_CONCILIACION = Fenix_Datos_GT.mTiposGeneral.TiposEstadoConciliacionENUM.NO_INGRESADO
                            row_imputaciones_tesoreria.TIPO_MONEDA = Fenix_Datos_GT.oTABLA_MEDIOS_PAGO.SELECT_TIPO_MONEDA(codigo_medio_pago)
                            row_imputaciones_tesoreria.TIPO_CAMBIO = Fenix_Datos_GT.oTIPOS_MONEDA.SELECT_COTIZACION(Fenix_Datos_GT.oTABLA_MEDIOS_PAGO.SELECT_TIPO_MONEDA(codigo_medio_pago))
                            row_imputaciones_tesoreria.RENGLON = RENGLON_IMPUTACION
                            Me.dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES.AddASIENTOS_TESORERIA_IMPUTACIONESRow(row_imputaciones_tesoreria)

                            ' This branch has no once-per-voucher check, so each acceptance adds
                            ' another line and another detail row.
                            Dim row_retencion_practicada_otros As DataSetASIENTOS_TESORERIA.ASIENTOS_TESORERIA_RETENCION_PRACTICADA_OTROSRow = Me.dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_RETENCION_PRACTICADA_OTROS.NewASIENTOS_TESORERIA_RETENCION_PRACTICADA_OTROSRow

                            row_retencion_practicada_otros.TIPO = tipo_medio_pago
                            row_retencion_practicada_otros.IMPORTE_RETENIDO = CDec(.txtImporte.Text)
                            ' The certificate number is assigned as text and converted implicitly
                            ' to the column type.
                            row_retencion_practicada_otros.NUMERO_CERTIFICADO = .txtNumero_certificado.Text
                            row_retencion_practicada_otros.RENGLON_IMPUTACION = Me.RENGLON_IMPUTACION

                            Me.dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_RETENCION_PRACTICADA_OTROS.AddASIENTOS_TESORERIA_RETENCION_PRACTICADA_OTROSRow(row_retencion_practicada_otros)

                            FLAG_AGREGO_IMPUTACION_TESORERIA = False

                        End If

                        .Dispose()

                    End With

                ' IVA retention needs PARAMETRO_ADMITE_RETENCIONES and is allowed once per
                ' voucher. Its data is kept in the RetencionPracticadaIVA structure, and only the
                ' imputation line is added to the dataset.
                Case TiposMedioPagoENUM.Retención_Practicada_IVA

                    If Me.PARAMETRO_ADMITE_RETENCIONES Then

                        ' A nonzero importe_retenido means an IVA retention was already accepted.
                        ' The regime block below resets it to 0 before the dialog, so a cancelled
                        ' dialog does not block a retry.
                        If RetencionPracticadaIVA.importe_retenido <> 0 Then
                            MessageBox.Show("No se admite más de una retención de IVA por comprobante.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Exit Sub
                        End If

                        Dim importe_neto As Decimal = 0
                        Dim importe_total As Decimal = 0
                        Dim importe_iva As Decimal = 0
                        Dim importe_iva_21 As Decimal = 0
                        Dim importe_iva_105 As Decimal = 0
                        Dim importe_iva_27 As Decimal = 0
                        Dim importe_iva_025 As Decimal = 0
                        Dim importe_iva_05 As Decimal = 0

                        Dim row_orden_de_pago As DataSetMovimientos_tesoreria_ordenes_pago.COMPRAS_FACTURASRow

                        ' The first pass sums only the gravado amount into importe_neto and the
                        ' invoice totals into importe_total.
                        For Each row_orden_de_pago In Me.PARAMETRO_TESORERIA_ORDENES_PAGO.COMPRAS_FACTURAS
                            importe_neto += Fenix_Datos_GT.oCOMPRAS_FACTURAS.SELECT_IMPORTE_GRAVADO(row_orden_de_pago.REGISTRO)
                            importe_total += Fenix_Datos_GT.oCOMPRAS_FACTURAS.SELECT_IMPORTE_TOTAL(row_orden_de_pago.REGISTRO)
                        Next

                        ' The second pass sums the invoice-level IVA and the item IVA for each of
                        ' the five rates that the dialog receives separately.
                        For Each row_orden_de_pago In Me.PARAMETRO_TESORERIA_ORDENES_PAGO.COMPRAS_FACTURAS
                            importe_iva += Fenix_Datos_GT.oCOMPRAS_FACTURAS.SELECT_IMPORTE_IVA(row_orden_de_pago.REGISTRO)
                            importe_iva_21 += Fenix_Datos_GT.oCOMPRAS_FACTURAS_ITEMS.SELECT_IMPORTE_IVA(row_orden_de_pago.REGISTRO, mTiposGeneral.TiposPorcentajeIvaENUM.Iva_21)
                            importe_iva_105 += Fenix_Datos_GT.oCOMPRAS_FACTURAS_ITEMS.SELECT_IMPORTE_IVA(row_orden_de_pago.REGISTRO, mTiposGeneral.TiposPorcentajeIvaENUM.Iva_105)
                            importe_iva_27 += Fenix_Datos_GT.oCOMPRAS_FACTURAS_ITEMS.SELECT_IMPORTE_IVA(row_orden_de_pago.REGISTRO, mTiposGeneral.TiposPorcentajeIvaENUM.Iva_27)
                            importe_iva_025 += Fenix_Datos_GT.oCOMPRAS_FACTURAS_ITEMS.SELECT_IMPORTE_IVA(row_orden_de_pago.REGISTRO, mTiposGeneral.TiposPorcentajeIvaENUM.Iva_025)
                            importe_iva_05 += Fenix_Datos_GT.oCOMPRAS_FACTURAS_ITEMS.SELECT_IMPORTE_IVA(row_orden_de_pago.REGISTRO, mTiposGeneral.TiposPorcentajeIvaENUM.Iva_05)
                        Next

                        ' The regime code of the payment method selects default retention
                        ' percentages per IVA rate. These are written into RetencionPracticadaIVA
                        ' and then passed to the dialog.
                        Select Case Fenix_Datos_GT.oTABLA_MEDIOS_PAGO_RETENCION_IVA.SELECT_CODIGO_REGIMEN(codigo_medio_pago)

                            ' Regime 214 sets 50 for the _21, _27 and _05 rates and 80 for the
                            ' _105 and _025 rates.
                            Case 214

                                RetencionPracticadaIVA.importe_retenido = 0
                                RetencionPracticadaIVA.porcentaje_retenido_21 = 50
                                RetencionPracticadaIVA.porcentaje_retenido_105 = 80
                                RetencionPracticadaIVA.porcentaje_retenido_27 = 50
                                RetencionPracticadaIVA.porcentaje_retenido_05 = 50
                                RetencionPracticadaIVA.porcentaje_retenido_025 = 80

                            ' Regime 499 sets 100 for all five rates.
                            Case 499

                                RetencionPracticadaIVA.importe_retenido = 0
                                RetencionPracticadaIVA.porcentaje_retenido_21 = 100
                                RetencionPracticadaIVA.porcentaje_retenido_105 = 100
                                RetencionPracticadaIVA.porcentaje_retenido_27 = 100
                                RetencionPracticadaIVA.porcentaje_retenido_05 = 100
                                RetencionPracticadaIVA.porcentaje_retenido_025 = 100

                            ' Any other regime sets all five percentages to 0, so the dialog opens
                            ' without defaults.
                            Case Else

                                RetencionPracticadaIVA.importe_retenido = 0
                                RetencionPracticadaIVA.porcentaje_retenido_21 = 0
                                RetencionPracticadaIVA.porcentaje_retenido_105 = 0
                                RetencionPracticadaIVA.porcentaje_retenido_27 = 0
                                RetencionPracticadaIVA.porcentaje_retenido_05 = 0
                                RetencionPracticadaIVA.porcentaje_retenido_025 = 0

                        End Select

                        With My.Forms.frmMovimientos_tesoreria_pagos_retencion_practicada_IVA

                            .CodigoRegimenToolStripStatusLabel2.Text = Fenix_Datos_GT.oTABLA_MEDIOS_PAGO_RETENCION_IVA.SELECT_CODIGO_REGIMEN(codigo_medio_pago).ToString()
                            .txtCodigo_cuenta.SelectedValue = codigo_cuenta_tesoreria
                            .txtImporte_neto.Text = Format(importe_neto, "###,###,##0.00")
                            .txtImporte_total.Text = Format(importe_total, "###,###,##0.00")
                            ' The per-rate IVA amounts and default percentages are handed over as
                            ' properties. The dialog computes and shows the retention from them.
                            .PARAMETRO_IMPORTE_IVA21 = importe_iva_21
                            .PARAMETRO_IMPORTE_IVA105 = importe_iva_105
                            .PARAMETRO_IMPORTE_IVA27 = importe_iva_27
                            .PARAMETRO_IMPORTE_IVA05 = importe_iva_05
                            .PARAMETRO_IMPORTE_IVA025 = importe_iva_025
                            .PARAMETRO_PORCENTAJE_IVA21 = RetencionPracticadaIVA.porcentaje_retenido_21
                            .PARAMETRO_PORCENTAJE_IVA105 = RetencionPracticadaIVA.porcentaje_retenido_105
                            .PARAMETRO_PORCENTAJE_IVA27 = RetencionPracticadaIVA.porcentaje_retenido_27
                            .PARAMETRO_PORCENTAJE_IVA05 = RetencionPracticadaIVA.porcentaje_retenido_05
                            .PARAMETRO_PORCENTAJE_IVA025 = RetencionPracticadaIVA.porcentaje_retenido_025
                            ' The certificate number left in the structure by earlier use is
                            ' passed in as the starting value.
                            .PARAMETRO_NUMERO_CERTIFICADO = RetencionPracticadaIVA.numero_certificado
                            ' Because of the reset above, this always prefills "0.00".
                            .txtImporte_retencion.Text = Format(RetencionPracticadaIVA.importe_retenido, "###,###,##0.00")
                            .ShowDialog()

                            If Not .CANCELADO Then

                                RENGLON_IMPUTACION += 1
                                Dim row_imputaciones_tesoreria As DataSetASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONESRow = Me.dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES.NewASIENTOS_TESORERIA_IMPUTACIONESRow

                                ' The account is the one selected in the dialog's combo, which was
                                ' prefilled with codigo_cuenta_tesoreria.
                                row_imputaciones_tesoreria.CODIGO_CUENTA = .txtCodigo_cuenta.SelectedValue
                                row_imputaciones_tesoreria.DESCRIPCION_CUENTA = Fenix_Datos_GT.oTABLA_CUENTAS_TESORERIA.SELECT_DESCRIPCION(.txtCodigo_cuenta.SelectedValue)
                                row_imputaciones_tesoreria.TIPO_MEDIO_PAGO = tipo_medio_pago
                                row_imputaciones_tesoreria.DESCRIPCION_TIPO_MEDIO_PAGO = Fenix_Datos_GT.oTIPOS_MEDIO_PAGO.SELECT_DESCRIPCION(tipo_medio_pago)
                                ' DETALLE for IVA is the regime description, not the payment
                                ' method's description as in the other retention branches.
                                row_imputaciones_tesoreria.DETALLE = Fenix_Datos_GT.oTABLA_MEDIOS_PAGO_RETENCION_IVA.SELECT_DESCRIPCION_REGIMEN(codigo_medio_pago)
                                row_imputaciones_tesoreria.CODIGO_MEDIO_PAGO = codigo_medio_pago
                                row_imputaciones_tesoreria.DESCRIPCION_MEDIO_PAGO = Fenix_Datos_GT.oTABLA_MEDIOS_PAGO.SELECT_DESCRIPCION(codigo_medio_pago)
                                row_imputaciones_tesoreria.IMPORTE_DEBE = 0
                                row_imputaciones_tesoreria.IMPORTE_HABER = CDec(.txtImporte_retencion.Text)
                                row_imputaciones_tesoreria.ESTADO_CONCILIACION = Fenix_Datos_GT.mTiposGeneral.TiposEstadoConciliacionENUM.NO_INGRESADO
                                row_imputaciones_tesoreria.TIPO_MONEDA = Fenix_Datos_GT.oTABLA_MEDIOS_PAGO.SELECT_TIPO_MONEDA(codigo_medio_pago)
                                row_imputaciones_tesoreria.TIPO_CAMBIO = Fenix_Datos_GT.oTIPOS_MONEDA.SELECT_COTIZACION(Fenix_Datos_GT.oTABLA_MEDIOS_PAGO.SELECT_TIPO_MONEDA(codigo_medio_pago))
                                row_imputaciones_tesoreria.RENGLON = Me.RENGLON_IMPUTACION

                                ' On acceptance the structure records the regime, the operation
                                ' total, the gravado net, the invoice IVA, the certificate and the
                                ' retained amount. This nonzero amount is what arms the
                                ' once-per-voucher check.
                                RetencionPracticadaIVA.codigo_regimen = Fenix_Datos_GT.oTABLA_MEDIOS_PAGO_RETENCION_IVA.SELECT_CODIGO_REGIMEN(codigo_medio_pago)
                                RetencionPracticadaIVA.descripcion_regimen = Fenix_Datos_GT.oTABLA_MEDIOS_PAGO_RETENCION_IVA.SELECT_DESCRIPCION_REGIMEN(codigo_medio_pago)
                                RetencionPracticadaIVA.importe_operacion = importe_total
                                RetencionPracticadaIVA.importe_neto = importe_neto
                                RetencionPracticadaIVA.importe_iva = importe_iva
                                RetencionPracticadaIVA.numero_certificado = .txtNumero_certificado.Text
                                RetencionPracticadaIVA.importe_retenido = CDec(.txtImporte_retencion.Text)

                                Dim row_retencion_iva_practicada As DataSetMovimientos_tesoreria_pagos.ASIENTOS_TESORERIA_RETENCION_IVA_PRACTICADARow

                                ' The final per-rate percentages are read from the dialog's own
                                ' dataset, overwriting the defaults set before the dialog.
                                For Each row_retencion_iva_practicada In .ds.ASIENTOS_TESORERIA_RETENCION_IVA_PRACTICADA
                                    ' Rate codes 1, 2, 3, 8 and 7 map to the _21, _105, _27, _05
                                    ' and _025 fields. Other codes are ignored, so those fields
                                    ' keep their defaults. Val reads the leading number of the
                                    ' text and gives 0 if there is none.
                                    Select Case row_retencion_iva_practicada.TIPO_PORCENTAJE_IVA
                                        Case 1 : RetencionPracticadaIVA.porcentaje_retenido_21 = Val(row_retencion_iva_practicada.PORCENTAJE_RETENCION)
                                        Case 2 : RetencionPracticadaIVA.porcentaje_retenido_105 = Val(row_retencion_iva_practicada.PORCENTAJE_RETENCION)
                                        Case 3 : RetencionPracticadaIVA.porcentaje_retenido_27 = Val(row_retencion_iva_practicada.PORCENTAJE_RETENCION)
                                        Case 8 : RetencionPracticadaIVA.porcentaje_retenido_05 = Val(row_retencion_iva_practicada.PORCENTAJE_RETENCION)
                                        Case 7 : RetencionPracticadaIVA.porcentaje_retenido_025 = Val(row_retencion_iva_practicada.PORCENTAJE_RETENCION)
                                    End Select
                                Next

                                ' The structure records the line number so that the retention data
                                ' can be matched to its imputation line.
                                RetencionPracticadaIVA.renglon_imputacion = Me.RENGLON_IMPUTACION
                                ' Here the row is added after the structure is updated. If an
                                ' earlier step throws, the line is not added and the counter has
                                ' already moved on.
                                Me.dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES.AddASIENTOS_TESORERIA_IMPUTACIONESRow(row_imputaciones_tesoreria)

                                FLAG_AGREGO_IMPUTACION_TESORERIA = False

                            End If

                            .Dispose()

                        End With

                    Else

                        ' Same rule as for IIBB: no dialog opens, and Exit Sub skips the
                        ' repositioning and TOTALIZA.
                        MessageBox.Show("No puede hacer retención sin indicar el CUIT en el comprobante.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Sub

                    End If

                ' SUSS retention follows the IVA pattern: a CUIT rule, once per voucher, data in
                ' RetencionPracticadaSUSS, and only the imputation line added to the dataset.
                Case TiposMedioPagoENUM.Retención_Practicada_Seguro_Social

                    If Me.PARAMETRO_ADMITE_RETENCIONES Then

                        ' A nonzero retained amount in the structure blocks a second SUSS
                        ' retention. That amount is set only on acceptance.
                        If RetencionPracticadaSUSS.importe_retenido <> 0 Then
                            MessageBox.Show("No se admite más de una retención de SUSS por comprobante.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Exit Sub
                        End If

                        Dim importe_neto As Decimal = 0
                        Dim importe_total As Decimal = 0

                        Dim row_compras_facturas As DataSetMovimientos_tesoreria_ordenes_pago.COMPRAS_FACTURASRow

                        ' The base differs by invoice letter. The total adds each invoice's full
                        ' amount regardless of letter.
                        For Each row_compras_facturas In Me.PARAMETRO_TESORERIA_ORDENES_PAGO.COMPRAS_FACTURAS
                            ' For letter "A" the gravado amount is taken as is. For any other
                            ' letter, including an empty one, it is divided by 1.21.
                            If Fenix_Datos_GT.oCOMPRAS_FACTURAS.SELECT_LETRA(row_compras_facturas.REGISTRO) = "A" Then
                                importe_neto += Fenix_Datos_GT.oCOMPRAS_FACTURAS.SELECT_IMPORTE_GRAVADO(row_compras_facturas.REGISTRO)
                            Else
                                ' The division mixes Decimal and a Double literal, and CDec brings
                                ' the result back to Decimal. For example, a gravado of 1,210 on a
                                ' letter "B" invoice adds 1,000 to the base.
                                importe_neto += CDec(Fenix_Datos_GT.oCOMPRAS_FACTURAS.SELECT_IMPORTE_GRAVADO(row_compras_facturas.REGISTRO) / 1.21)
                            End If
                            importe_total += Fenix_Datos_GT.oCOMPRAS_FACTURAS.SELECT_IMPORTE_TOTAL(row_compras_facturas.REGISTRO)
                        Next

                        With My.Forms.frmMovimientos_tesoreria_pagos_retencion_practicada_suss
                            .txtBase_imponible.Text = Format(importe_neto, "###,###,##0.00")
                            ' The percentage field is always prefilled with 1, shown as "1.00".
                            .txtPorcentaje.Text = Format(1, "###,###,##0.00")
                            ' The guard above ensures this is 0, so the field starts as "0.00".
                            .txtImporte_retenido.Text = Format(RetencionPracticadaSUSS.importe_retenido, "###,###,##0.00")
                            .ShowDialog()

                            If Not .CANCELADO Then

                                RENGLON_IMPUTACION += 1

                                Dim row_imputaciones_tesoreria As DataSetASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONESRow = Me.dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES.NewASIENTOS_TESORERIA_IMPUTACIONESRow

                                ' The account comes from the payment method's configuration. The
                                ' description repeats the same lookup instead of reading
                                ' CODIGO_CUENTA back from the row.
                                row_imputaciones_tesoreria.CODIGO_CUENTA = Fenix_Datos_GT.oTABLA_MEDIOS_PAGO.SELECT_CODIGO_CUENTA_TESORERIA(codigo_medio_pago)
                                row_imputaciones_tesoreria.DESCRIPCION_CUENTA = Fenix_Datos_GT.oTABLA_CUENTAS_TESORERIA.SELECT_DESCRIPCION(Fenix_Datos_GT.oTABLA_MEDIOS_PAGO.SELECT_CODIGO_CUENTA_TESORERIA(codigo_medio_pago))
                                row_imputaciones_tesoreria.TIPO_MEDIO_PAGO = tipo_medio_pago
                                row_imputaciones_tesoreria.DESCRIPCION_TIPO_MEDIO_PAGO = Fenix_Datos_GT.oTIPOS_MEDIO_PAGO.SELECT_DESCRIPCION(tipo_medio_pago)
                                row_imputaciones_tesoreria.DETALLE = Fenix_Datos_GT.oTABLA_MEDIOS_PAGO.SELECT_DESCRIPCION(codigo_medio_pago)
                                row_imputaciones_tesoreria.CODIGO_MEDIO_PAGO = codigo_medio_pago
                                row_imputaciones_tesoreria.DESCRIPCION_MEDIO_PAGO = Fenix_Datos_GT.oTABLA_MEDIOS_PAGO.SELECT_DESCRIPCION(codigo_medio_pago)
                                row_imputaciones_tesoreria.IMPORTE_DEBE = 0
                                row_imputaciones_tesoreria.IMPORTE_HABER = CDec(.txtImporte_retenido.Text)
                                row_imputaciones_tesoreria.ESTADO_CONCILIACION = Fenix_Datos_GT.mTiposGeneral.TiposEstadoConciliacionENUM.NO_INGRESADO
                                row_imputaciones_tesoreria.TIPO_MONEDA = Fenix_Datos_GT.oTABLA_MEDIOS_PAGO.SELECT_TIPO_MONEDA(codigo_medio_pago)
                                row_imputaciones_tesoreria.TIPO_CAMBIO = Fenix_Datos_GT.oTIPOS_MONEDA.SELECT_COTIZACION(Fenix_Datos_GT.oTABLA_MEDIOS_PAGO.SELECT_TIPO_MONEDA(codigo_medio_pago))
                                row_imputaciones_tesoreria.RENGLON = RENGLON_IMPUTACION

                                ' The regime code and description are read through
                                ' oTABLA_MEDIOS_PAGO_RETENCION_IVA with this payment method's
                                ' code.
                                RetencionPracticadaSUSS.codigo_regimen = Fenix_Datos_GT.oTABLA_MEDIOS_PAGO_RETENCION_IVA.SELECT_CODIGO_REGIMEN(codigo_medio_pago)
                                RetencionPracticadaSUSS.descripcion_regimen = Fenix_Datos_GT.oTABLA_MEDIOS_PAGO_RETENCION_IVA.SELECT_DESCRIPCION_REGIMEN(codigo_medio_pago)
                                RetencionPracticadaSUSS.importe_operacion = importe_total
                                RetencionPracticadaSUSS.importe_neto = importe_neto
                                ' Storing a nonzero retained amount here arms the once-per-voucher
                                ' check. Accepting with 0 leaves a later SUSS retention still
                                ' possible.
                                RetencionPracticadaSUSS.importe_retenido = CDec(.txtImporte_retenido.Text)
                                RetencionPracticadaSUSS.renglon_imputacion = RENGLON_IMPUTACION

                                ' The line is added after the structure is filled, using the same
                                ' line number recorded in renglon_imputacion.
                                Me.dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES.AddASIENTOS_TESORERIA_IMPUTACIONESRow(row_imputaciones_tesoreria)

                                FLAG_AGREGO_IMPUTACION_TESORERIA = False

                            End If

                            .Dispose()

                        End With

                    Else

                        MessageBox.Show("No puede hacer retención sin indicar el CUIT en el comprobante.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Sub

                    End If

            End Select

            ' For every type except Efectivo, the binding source moves to the row numbered
            ' RENGLON_IMPUTACION. After a cancel or a duplicate cheque that is the most recent
            ' line added earlier, not a new one.
            If tipo_medio_pago <> TiposMedioPagoENUM.Efectivo Then
                Me.bsASIENTOS_TESORERIA_IMPUTACIONES.Position = Me.bsASIENTOS_TESORERIA_IMPUTACIONES.Find("RENGLON", RENGLON_IMPUTACION)
            End If

            ' TOTALIZA runs only when a branch wrote a row. A cancel, a rejected duplicate or an
            ' unhandled type leaves the totals as they were.
            If Not FLAG_AGREGO_IMPUTACION_TESORERIA Then
                Me.TOTALIZA()
            End If

        End If

    End Sub

End Class
