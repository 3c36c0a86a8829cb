' Adds credit-side imputation lines to the in-memory treasury entry held in dsASIENTOS_TESORERIA,
' and routes the form's menu items and modify button to the routines that create or edit those
' lines. Egresos opens the dialog that matches the chosen payment type. When the user confirms, it
' builds one imputation row per value, with IMPORTE_DEBE at zero and the amount in IMPORTE_HABER.
' Cheque payments also add linked rows to the third-party or own cheque tables, tied to their
' imputation through RENGLON_IMPUTACION. After any row is added, the grid's binding source moves
' to the newest line and TOTALIZA recomputes the totals; rows are only added to the DataSet, with
' no database call made here.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.DataSetASIENTOS_TESORERIATableAdapters
Imports Fenix_Datos_GT.mTiposGeneral
Imports Fenix_Mensajes_Pantalla

Partial Public Class frmMovimientos_tesoreria_transacciones_grabar
    Inherits System.Windows.Forms.Form

    'Property suministrada por el formulario que me llama


    '*****************************************************************************************************************************
    '************************************ PROPIEDADES DEL FORMULARIO *************************************************************
    '*****************************************************************************************************************************
    '*****************************************************************************************************************************
    '************************************ EGRESOS ********************************************************************************
    '*****************************************************************************************************************************
    Private Sub Egresos(ByVal tipo_medio_pago As Fenix_Datos_GT.mTiposGeneral.TiposMedioPagoENUM)
        ' Starts True and is set False only by a branch that has just added imputation rows. The
        ' block at the end runs only in that case, so a cancelled dialog leaves the grid position
        ' and the totals untouched.
        Dim HAY_IMPUTACION As Boolean
        HAY_IMPUTACION = True

        'Ataco pro tipo medio de pago
        Select Case tipo_medio_pago
            '************************************ EFECTIVO *************************************************''
            Case 1
                ' Each branch follows the same pattern: show the dialog modally, read its controls
                ' only if it was not cancelled, then Dispose it. Because these are Visual Basic
                ' default form instances, disposing makes the next reference create a fresh form,
                ' so values typed in a previous use do not carry over.
                With frmMovimientos_valores_efectivo_con_codigo_cuenta
                    .ShowDialog()
                    If Not .CANCELADO Then

                        'Agrego una imputacion con efectivo
                        Dim regIMPUTACION As DataSetASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONESRow
                        regIMPUTACION = dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES.NewASIENTOS_TESORERIA_IMPUTACIONESRow

                        ' The account code comes from the dialog combo's SelectedValue and is
                        ' reused below as the key for the description, currency and exchange-rate
                        ' lookups.
                        regIMPUTACION.CODIGO_CUENTA = .txtCodigo_cuenta.SelectedValue
                        regIMPUTACION.DESCRIPCION_CUENTA = oTABLA_CUENTAS_TESORERIA.SELECT_DESCRIPCION(.txtCodigo_cuenta.SelectedValue)
                        regIMPUTACION.TIPO_MEDIO_PAGO = tipo_medio_pago
                        regIMPUTACION.DESCRIPCION_TIPO_MEDIO_PAGO = oTIPOS_MEDIO_PAGO.SELECT_DESCRIPCION(tipo_medio_pago)
                        regIMPUTACION.DESCRIPCION_MEDIO_PAGO = ""
                        regIMPUTACION.DETALLE = "EFECTIVO"
                        regIMPUTACION.IMPORTE_DEBE = 0
                        ' Decimal.Parse throws FormatException on non-numeric text; the exception
                        ' then leaves Egresos before Rows.Add, so no partial row is added.
                        regIMPUTACION.IMPORTE_HABER = Decimal.Parse(.txtImporte.Text)
                        ' The currency is looked up by account code through the payment-means
                        ' table, and that currency's quote becomes TIPO_CAMBIO; the same currency
                        ' lookup runs twice, once for each field.
                        regIMPUTACION.TIPO_MONEDA = oTABLA_MEDIOS_PAGO.SELECT_TIPO_MONEDA(.txtCodigo_cuenta.SelectedValue)
                        regIMPUTACION.TIPO_CAMBIO = oTIPOS_MONEDA.SELECT_COTIZACION(oTABLA_MEDIOS_PAGO.SELECT_TIPO_MONEDA(.txtCodigo_cuenta.SelectedValue))
                        ' Cash lines are stored with reconciliation state 1, which the comment in
                        ' the own-cheque branch lists as conciliado.
                        regIMPUTACION.ESTADO_CONCILIACION = 1
                        ' RENGLON is the next line number: with 3 rows already in the table, the
                        ' new row gets 4. Cheque rows store this value in RENGLON_IMPUTACION and
                        ' ModificarToolStripButton_Click finds lines by it, so it must stay unique
                        ' within the table.
                        regIMPUTACION.RENGLON = CShort(dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES.Rows.Count + 1)
                        dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES.Rows.Add(regIMPUTACION)

                        HAY_IMPUTACION = False
                    End If
                    .Dispose()
                End With

                '************************************ OTROS VALORES *************************************************'' 
            Case TiposMedioPagoENUM.Otros_Valores
                ' Otros valores works like cash, except that the detail text is what the user
                ' typed in the dialog instead of the fixed "EFECTIVO".
                With frmMovimientos_valores_otros_valores
                    .ShowDialog()
                    If Not .cancelado Then
                        'Agrego una imputacion por otros valores
                        Dim regIMPUTACION = dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES.NewASIENTOS_TESORERIA_IMPUTACIONESRow
                        regIMPUTACION.CODIGO_CUENTA = .txtCodigo_cuenta.SelectedValue
                        regIMPUTACION.DESCRIPCION_CUENTA = oTABLA_CUENTAS_TESORERIA.SELECT_DESCRIPCION(.txtCodigo_cuenta.SelectedValue)
                        regIMPUTACION.TIPO_MEDIO_PAGO = tipo_medio_pago
                        regIMPUTACION.DESCRIPCION_MEDIO_PAGO = ""
                        regIMPUTACION.DESCRIPCION_TIPO_MEDIO_PAGO = oTIPOS_MEDIO_PAGO.SELECT_DESCRIPCION(tipo_medio_pago)
                        regIMPUTACION.DETALLE = .txtDetalle.Text
                        regIMPUTACION.IMPORTE_DEBE = 0
                        regIMPUTACION.IMPORTE_HABER = Decimal.Parse(.txtImporte.Text)
                        regIMPUTACION.TIPO_MONEDA = oTABLA_MEDIOS_PAGO.SELECT_TIPO_MONEDA(.txtCodigo_cuenta.SelectedValue)
                        regIMPUTACION.TIPO_CAMBIO = oTIPOS_MONEDA.SELECT_COTIZACION(oTABLA_MEDIOS_PAGO.SELECT_TIPO_MONEDA(.txtCodigo_cuenta.SelectedValue))
                        regIMPUTACION.ESTADO_CONCILIACION = 1
                        regIMPUTACION.RENGLON = CShort(dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES.Rows.Count + 1)
                        dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES.Rows.Add(regIMPUTACION)

                        HAY_IMPUTACION = False
                    End If
                    .Dispose()
                End With


                '************************************ CHEQUES DE TERCEROS *************************************************''
            Case TiposMedioPagoENUM.Cheques_de_terceros
                Dim fecha_operacion As Date
                ' The operation date is checked before any dialog opens because it is later passed
                ' to the cheque picker as the voucher date. An unparsable date shows an error,
                ' focuses the field and ends the routine with nothing added.
                If Not Date.TryParse(txtFecha.Text, fecha_operacion) Then
                    oMessageBox.MostrarError("Fecha de operación inválida. Corriga y reintente", "MOVIMIENTOS > ASIENTOS DE TESORERIA > Egreso de cheques de terceros", "", Nothing)
                    txtFecha.Focus()
                    Exit Sub
                End If
                'Recupero el codigo de cuenta de cheques en cartera
                oMessageBox.MostrarInformacion("Haga click en aceptar y luego seleccione la cuenta de cheques en cartera donde se encuentran los cheques para el endoso o depósito.", "MOVIMIENTOS > TESORERIA > ASIENTOS DE TESORERIA")
                ' Buscar opens the treasury account search; a CODIGO of 0 is taken as no selection
                ' and ends the routine.
                oBuscar_tabla_cuentas_tesoreria.Buscar()
                If oBuscar_tabla_cuentas_tesoreria.CODIGO = 0 Then Exit Sub
                Dim codigo_cuenta_cartera As Int16 = oBuscar_tabla_cuentas_tesoreria.CODIGO
                ' Only an account whose type is Cartera_de_cheques is accepted, because the
                ' cheques to endorse or deposit are taken from that holding account.
                If Not (oTABLA_CUENTAS_TESORERIA.SELECT_TIPO(codigo_cuenta_cartera) = TiposCuentaTesoreriaENUM.Cartera_de_cheques) Then
                    oMessageBox.MostrarError("Seleccione una cuenta de tipo de cartera de cheque", "MOVIMIENTOS > TESORERIA > ASIENTOS DE TESORERIA", "", Nothing)
                    Exit Sub
                End If
                With frmMovimientos_tesoreria_pagos_cheque_tercero
                    ' Cheques already chosen earlier in this same entry are copied row by row with
                    ' ImportRow into a new, separate table. That copy is what the picker receives,
                    ' not the DataSet's own table.
                    Dim tabla_cheques_terceros_pasados As New DataSetASIENTOS_TESORERIA.ASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOSDataTable
                    .PARAMETRO_NUMERO_LOCAL = P_NUMERO_LOCAL
                    ' The entry's registro is looked up with the Pago_a_proveedor movement type,
                    ' the local number and PARAMETRO_REGISTRO, and is handed to the dialog
                    ' together with the local number.
                    .PARAMETRO_REGISTRO_ASIENTO_TESORERIA = oASIENTOS_TESORERIA.SELECT_REGISTRO(mTiposGeneral.TiposMovimientosTesoreriaENUM.Pago_a_proveedor, P_NUMERO_LOCAL, PARAMETRO_REGISTRO)
                    'Paso la tabla de cheques generados que vengan del ingreso de fondos
                    For Each filaCHEQUE In dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOS
                        tabla_cheques_terceros_pasados.ImportRow(filaCHEQUE)
                    Next
                    .PARAMETRO_TABLA_CHEQUES_SELECCIONADOS = tabla_cheques_terceros_pasados
                    ' This parse reads the same text that already passed TryParse at the start of
                    ' this branch.
                    .PARAMETRO_FECHA_COMPROBANTE = Date.Parse(txtFecha.Text)
                    .PARAMETRO_CODIGO_CUENTA_TESORERIA = codigo_cuenta_cartera
                    .ShowDialog()

                    If Not .CANCELADO Then
                        'Agrego una imputacion con CHEQUES DE TERCEROS
                        For Each imputacion As ListViewItem In .lv.CheckedItems


                            ' One imputation row and one cheque row are created for each checked
                            ' item in the picker's list; checking three cheques adds three
                            ' imputation lines and three cheque rows. Values are read through each
                            ' column's Index, so the order of the columns in the dialog's ListView
                            ' does not affect which text is read.
                            Dim regIMPUTACION = dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES.NewASIENTOS_TESORERIA_IMPUTACIONESRow
                            regIMPUTACION.CODIGO_CUENTA = Short.Parse(imputacion.SubItems(.lvcCodigo_cuenta.Index).Text)
                            regIMPUTACION.DESCRIPCION_CUENTA = imputacion.SubItems(.lvcDescripcion_cuenta.Index).Text
                            regIMPUTACION.TIPO_MEDIO_PAGO = tipo_medio_pago
                            regIMPUTACION.DESCRIPCION_TIPO_MEDIO_PAGO = oTIPOS_MEDIO_PAGO.SELECT_DESCRIPCION(tipo_medio_pago)
                            regIMPUTACION.DESCRIPCION_MEDIO_PAGO = ""
                            ' Builds text such as "CHEQUE <bank> Nº 4521 DEL <issue date>" from
                            ' the list's bank, number and issue-date columns.
                            regIMPUTACION.DETALLE = "CHEQUE " & imputacion.SubItems(.lvcBanco.Index).Text & " Nº " & imputacion.SubItems(.lvcNumero_cheque.Index).Text & " DEL " & imputacion.SubItems(.lvcFecha_emision.Index).Text
                            regIMPUTACION.IMPORTE_DEBE = 0
                            regIMPUTACION.IMPORTE_HABER = Decimal.Parse(imputacion.SubItems(.lvcImporte.Index).Text)
                            ' Unlike the other branches, the currency and the exchange rate are
                            ' fixed at 1 instead of being looked up from the account.
                            regIMPUTACION.TIPO_MONEDA = 1
                            regIMPUTACION.TIPO_CAMBIO = 1
                            regIMPUTACION.ESTADO_CONCILIACION = 1
                            regIMPUTACION.RENGLON = CShort(dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES.Rows.Count + 1)
                            dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES.Rows.Add(regIMPUTACION)
                            'Agrego el cheque al DataSet
                            Dim regCHEQUE As DataSetASIENTOS_TESORERIA.ASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOSRow = dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOS.NewASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOSRow
                            regCHEQUE.NOMBRE = imputacion.SubItems(.lvcNombre.Index).Text
                            regCHEQUE.BANCO = imputacion.SubItems(.lvcBanco.Index).Text
                            regCHEQUE.CODIGO_BANCO = imputacion.SubItems(.lvcCodigo_banco.Index).Text
                            regCHEQUE.CODIGO_SUCURSAL = imputacion.SubItems(.lvcCodigo_sucursal.Index).Text
                            regCHEQUE.NUMERO_CUENTA = imputacion.SubItems(.lvcNumero_cuenta.Index).Text
                            regCHEQUE.NUMERO_CHEQUE = imputacion.SubItems(.lvcNumero_cheque.Index).Text
                            regCHEQUE.TIPO_CLAUSULA = Byte.Parse(imputacion.SubItems(.lvcTipo_clausula.Index).Text)
                            regCHEQUE.FECHA_EMISION = Date.Parse(imputacion.SubItems(.lvcFecha_emision.Index).Text)
                            ' The emptiness test reads subitem 5 directly, while the parse reads
                            ' the lvcFecha_cobro column. An empty text stores DBNull in
                            ' FECHA_COBRO instead of a date.
                            If imputacion.SubItems.Item(5).Text <> "" Then
                                regCHEQUE.FECHA_COBRO = Date.Parse(imputacion.SubItems(.lvcFecha_cobro.Index).Text)
                            Else
                                regCHEQUE.FECHA_COBRO = DBNull.Value
                            End If

                            regCHEQUE.IMPORTE = Decimal.Parse(imputacion.SubItems(.lvcImporte.Index).Text)
                            regCHEQUE.HABILITADO_PARA_PAGO = Boolean.Parse(imputacion.SubItems(.lvcHabilitado_pagos.Index).Text)
                            ' TIPO_ENTREGA stores the combo's SelectedIndex, so the position of
                            ' the items in txtTipo_entrega_cheque is the value that gets saved;
                            ' reordering the combo changes what is stored.
                            regCHEQUE.TIPO_ENTREGA = .txtTipo_entrega_cheque.SelectedIndex
                            'SI uSO UN CHEQUE PARA DEPOSITAR
                            If .txtTipo_entrega_cheque.SelectedIndex = 2 Then
                                regCHEQUE.DEPOSITO_CODIGO_BANCO = .DEPOSITO_CODIGO_BANCO
                                regCHEQUE.DEPOSITO_CODIGO_SUCURSAL = .DEPOSITO_CODIGO_SUCURSAL
                                ' The bank name is resolved from the deposit bank code through
                                ' oTABLA_BANCOS; Integer.Parse throws if that code is not numeric
                                ' text.
                                regCHEQUE.DEPOSITO_NOMBRE_BANCO = oTABLA_BANCOS.SELECT_NOMBRE(Integer.Parse(.DEPOSITO_CODIGO_BANCO))
                                regCHEQUE.DEPOSITO_NUMERO_CUENTA = .DEPOSITO_NUMERO_CUENTA
                            Else
                                regCHEQUE.DEPOSITO_CODIGO_BANCO = ""
                                regCHEQUE.DEPOSITO_CODIGO_SUCURSAL = ""
                                regCHEQUE.DEPOSITO_NOMBRE_BANCO = ""
                                regCHEQUE.DEPOSITO_NUMERO_CUENTA = ""
                            End If
                            ' Links the cheque row to the imputation row created in the same
                            ' iteration through its line number.
                            regCHEQUE.RENGLON_IMPUTACION = regIMPUTACION.RENGLON
                            ' The cheque's local number and internal register are copied from
                            ' their list columns; Byte.Parse and Integer.Parse throw if those
                            ' columns hold non-numeric text or values out of range.
                            regCHEQUE.NUMERO_LOCAL_CHEQUE = Byte.Parse(imputacion.SubItems(.lvcNumero_local_cheque.Index).Text)
                            regCHEQUE.REGISTRO_INTERNO_CHEQUE = Integer.Parse(imputacion.SubItems(.lvcRegistro_interno_cheque.Index).Text)
                            dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOS.AddASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOSRow(regCHEQUE)
                        Next

                        HAY_IMPUTACION = False
                    End If
                    .Dispose()
                End With

                '************************************ CHEQUES PROPIOS *************************************************''
            Case TiposMedioPagoENUM.Cheques_propios
                ' The own-cheque dialog receives the entry's local number and registro before it
                ' is shown, using the same registro lookup as the third-party branch.
                With frmMovimientos_tesoreria_pagos_cheque_propio
                    .PARAMETRO_NUMERO_LOCAL_ASIENTO_TESORERIA = P_NUMERO_LOCAL
                    .PARAMETRO_REGISTRO_ASIENTO_TESORERIA = oASIENTOS_TESORERIA.SELECT_REGISTRO(mTiposGeneral.TiposMovimientosTesoreriaENUM.Pago_a_proveedor, P_NUMERO_LOCAL, PARAMETRO_REGISTRO)
                    .ShowDialog()

                    If Not .CANCELADO Then
                        'Agrego una imputacion con cheque propio
                        Dim regIMPUTACION = dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES.NewASIENTOS_TESORERIA_IMPUTACIONESRow
                        regIMPUTACION.CODIGO_CUENTA = .txtCodigo_cuenta.SelectedValue
                        regIMPUTACION.DESCRIPCION_CUENTA = oTABLA_CUENTAS_TESORERIA.SELECT_DESCRIPCION(.txtCodigo_cuenta.SelectedValue)
                        regIMPUTACION.TIPO_MEDIO_PAGO = tipo_medio_pago
                        regIMPUTACION.DESCRIPCION_TIPO_MEDIO_PAGO = oTIPOS_MEDIO_PAGO.SELECT_DESCRIPCION(tipo_medio_pago)
                        regIMPUTACION.DESCRIPCION_MEDIO_PAGO = ""
                        regIMPUTACION.DETALLE = "CHEQUE " & .txtCodigo_banco.Text & " Nº " & .txtNumero_cheque.Text & " DEL " & .txtFecha_emision.Text
                        regIMPUTACION.IMPORTE_DEBE = 0
                        regIMPUTACION.IMPORTE_HABER = Decimal.Parse(.txtImporte.Text)
                        regIMPUTACION.TIPO_MONEDA = oTABLA_MEDIOS_PAGO.SELECT_TIPO_MONEDA(.txtCodigo_cuenta.SelectedValue)
                        regIMPUTACION.TIPO_CAMBIO = oTIPOS_MONEDA.SELECT_COTIZACION(oTABLA_MEDIOS_PAGO.SELECT_TIPO_MONEDA(.txtCodigo_cuenta.SelectedValue))
                        'Como tengo una impitacion de pago por cheque propio 
                        'le asigno un 2 a leyenda "CONCIDIFO  EN DEPOSITO DE PARTIDAS BANCARIAS"
                        'Ya que como se graba todo junto en la base de datos asi se evitar que me haga una partida en el bco
                        'ESTADO_CONCILIACION 0 pendiente 1 conciliado 2 no corresponde
                        regIMPUTACION.ESTADO_CONCILIACION = 2
                        regIMPUTACION.RENGLON = CShort(dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES.Rows.Count + 1)
                        dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES.AddASIENTOS_TESORERIA_IMPUTACIONESRow(regIMPUTACION)

                        'Agrego el cheque a la tabla de cheques propios
                        Dim regCHEQUE As DataSetASIENTOS_TESORERIA.ASIENTOS_TESORERIA_CHEQUES_PROPIOSRow
                        regCHEQUE = dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_CHEQUES_PROPIOS.NewRow
                        regCHEQUE.CODIGO_BANCO = ""
                        ' CODIGO_BANCO stays empty when no bank is selected in the combo;
                        ' otherwise it holds the selected value as text. BANCO stores the combo's
                        ' displayed text either way.
                        If Not .txtCodigo_banco.SelectedValue Is Nothing Then
                            regCHEQUE.CODIGO_BANCO = .txtCodigo_banco.SelectedValue.ToString
                        End If
                        regCHEQUE.BANCO = .txtCodigo_banco.Text
                        regCHEQUE.CODIGO_SUCURSAL = ""
                        regCHEQUE.NUMERO_CUENTA = ""
                        regCHEQUE.NUMERO_CHEQUE = .txtNumero_cheque.Text
                        regCHEQUE.TIPO_CLAUSULA = .txtTipo_clausula.SelectedValue
                        regCHEQUE.FECHA_EMISION = Date.Parse(.txtFecha_emision.Text)
                        ' "  /  /" is the text of the empty date mask, so an untouched collection
                        ' date stores DBNull instead of reaching Date.Parse.
                        If .txtFecha_cobro.Text <> "  /  /" Then
                            regCHEQUE.FECHA_COBRO = Date.Parse(.txtFecha_cobro.Text)
                        Else
                            regCHEQUE.FECHA_COBRO = DBNull.Value
                        End If
                        regCHEQUE.IMPORTE = Decimal.Parse(.txtImporte.Text)
                        regCHEQUE.TIPO_ENTREGA = .txtTipo_entrega_cheque.SelectedIndex
                        ' The deposit fields are copied from the dialog whatever TIPO_ENTREGA is.
                        ' The third-party branch, by contrast, blanks them unless index 2 is
                        ' selected.
                        regCHEQUE.DEPOSITO_CODIGO_BANCO = .DEPOSITO_CODIGO_BANCO
                        regCHEQUE.DEPOSITO_CODIGO_SUCURSAL = .DEPOSITO_CODIGO_SUCURSAL
                        regCHEQUE.DEPOSITO_NOMBRE_BANCO = .DEPOSITO_NOMBRE_BANCO
                        regCHEQUE.DEPOSITO_NUMERO_CUENTA = .DEPOSITO_NUMERO_CUENTA
                        regCHEQUE.RENGLON_IMPUTACION = regIMPUTACION.RENGLON
                        dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_CHEQUES_PROPIOS.AddASIENTOS_TESORERIA_CHEQUES_PROPIOSRow(regCHEQUE)
                        HAY_IMPUTACION = False
                    End If
                    .Dispose()
                End With


                '************************************ VALOR PARTIDA BANCARIAS *************************************************''
            Case TiposMedioPagoENUM.Partidas_bancarias
                ' Partidas bancarias mirrors otros valores: account, typed detail and amount come
                ' from the dialog, and currency and quote are looked up by account.
                With frmMovimientos_valores_partidas_bancarias
                    .ShowDialog()
                    If Not .CANCELADO Then
                        'Agrego una imputacion con partidas bancaria
                        Dim regIMPUTACION = dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES.NewASIENTOS_TESORERIA_IMPUTACIONESRow
                        regIMPUTACION.CODIGO_CUENTA = .txtCodigo_cuenta.SelectedValue
                        regIMPUTACION.DESCRIPCION_CUENTA = oTABLA_CUENTAS_TESORERIA.SELECT_DESCRIPCION(.txtCodigo_cuenta.SelectedValue)
                        regIMPUTACION.TIPO_MEDIO_PAGO = tipo_medio_pago
                        regIMPUTACION.DESCRIPCION_TIPO_MEDIO_PAGO = oTIPOS_MEDIO_PAGO.SELECT_DESCRIPCION(tipo_medio_pago)
                        regIMPUTACION.DESCRIPCION_MEDIO_PAGO = ""
                        regIMPUTACION.DETALLE = .txtDetalle.Text
                        regIMPUTACION.IMPORTE_DEBE = 0
                        regIMPUTACION.IMPORTE_HABER = Decimal.Parse(.txtImporte.Text)
                        regIMPUTACION.TIPO_MONEDA = oTABLA_MEDIOS_PAGO.SELECT_TIPO_MONEDA(.txtCodigo_cuenta.SelectedValue)
                        regIMPUTACION.TIPO_CAMBIO = oTIPOS_MONEDA.SELECT_COTIZACION(oTABLA_MEDIOS_PAGO.SELECT_TIPO_MONEDA(.txtCodigo_cuenta.SelectedValue))
                        'Como tengo una impitacion de pago po partida bancaria le asigno un 2 a leyenda "CONCIDIFO  EN DEPOSITO DE PARTIDAS BANCARIAS"
                        'Ya que no genero una partida bancaria en este asinto
                        regIMPUTACION.ESTADO_CONCILIACION = 2
                        regIMPUTACION.RENGLON = CShort(dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES.Rows.Count + 1)
                        dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES.Rows.Add(regIMPUTACION)
                        HAY_IMPUTACION = False
                    End If
                    .Dispose()
                End With
        End Select
        If Not HAY_IMPUTACION Then
            bsASIENTOS_TESORERIA_IMPUTACIONES.Position = bsASIENTOS_TESORERIA_IMPUTACIONES.Find("RENGLON", dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES.Item(dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES.Rows.Count - 1).RENGLON)
            TOTALIZA()
        End If
    End Sub
    ''' <summary>
    ''' Each income menu item forwards a fixed payment-type code to Ingresos.
    ''' </summary>
    Private Sub IngresosEfectivoToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IngresosEfectivoToolStripMenuItem1.Click
        Ingresos(1)
    End Sub
    Private Sub IngresosOtrosValoresToolStripMenuItem2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles IngresosOtrosValoresToolStripMenuItem2.Click
        Ingresos(99)
    End Sub
    Private Sub IngresosChequeTercerosToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IngresosChequeTercerosToolStripMenuItem3.Click
        Ingresos(4)
    End Sub
    Private Sub IngresoRetencionIVAToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Ingresos(7)
    End Sub
    Private Sub IngresoRetencionIIBBToolStripMenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Ingresos(8)
    End Sub
    Private Sub IngresoOtrasRetencionesToolStripMenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Ingresos(10)
    End Sub

    '*****************************************************************************************************************************
    '************************************ EGRESOS ********************************************************************************
    '*****************************************************************************************************************************
    Private Sub EgresoEfectivoToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EgresoEfectivoToolStripMenuItem1.Click
        ' Code 1 reaches the Case 1 cash branch of Egresos. For other codes, only a value equal to
        ' one of the enum members in the Select Case opens a dialog; any other value falls through
        ' and adds nothing.
        Egresos(1)
    End Sub
    Private Sub EgresoOtrosValoresToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EgresoOtrosValoresToolStripMenuItem2.Click
        Egresos(99)
    End Sub
    Private Sub EgresoChequeTercerosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EgresoChequeTercerosToolStripMenuItem.Click
        Egresos(29)
    End Sub
    Private Sub EgresoRetencionIVAToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Egresos(7)
    End Sub
    Private Sub EgresoRetencionIIBBToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Egresos(8)
    End Sub
    Private Sub EgresoOtrasRetencionesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Egresos(10)
    End Sub

    Private Sub ModificarToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ModificarToolStripButton.Click
        ' Without a selected grid row there is nothing to edit, so a message is shown and the
        ' routine ends.
        If dg.CurrentRow Is Nothing Then
            MessageBox.Show("Seleccione un renglón.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        Dim regImputacion As DataSetASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONESRow
        ' Grid column 0 is read as the line's RENGLON and used with FindByRENGLON, the typed
        ' lookup by the table's key. If the grid's first column stops being RENGLON, a different
        ' line is looked up.
        regImputacion = dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES.FindByRENGLON(CShort(dg.CurrentRow.Cells.Item(0).Value))

        ' Lines for own cheques marked as cobrados or anulados cannot be edited; the message
        ' points the user to removing the line instead.
        If regImputacion.TIPO_MEDIO_PAGO = TiposMedioPagoENUM.Cheques_propios_cobrados Or regImputacion.TIPO_MEDIO_PAGO = TiposMedioPagoENUM.Cheques_propios_anulados Then
            oMessageBox.MostrarError("No puede modificar el registro de chqeus propios cobrados y/o anulados.", "MOVIMIENTOS > ASIENTOS DE TESORERIA > Modificar", "Puede hacer click en quitar para borrarlo.", Nothing)
            Exit Sub
        End If
        ' Lines are split by side: any positive IMPORTE_DEBE goes to ModificarIngreso. Everything
        ' else goes to ModificarEgreso, including every row Egresos creates, since each of them
        ' has IMPORTE_DEBE set to 0.
        If regImputacion.IMPORTE_DEBE > 0 Then
            ModificarIngreso()
        Else
            ModificarEgreso()
        End If
    End Sub


End Class
