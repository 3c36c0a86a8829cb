' Cancels the sale in progress at the point of sale, or closes it through a fiscal printer or as
' an electronic invoice that requests a CAE. Cancelling writes the voided receipt to the
' cancelled-sales table in its own SQL transaction, releases the fiscal printer driver when one is
' in use, then resets the status bar and the item and ticket variables. Closing a fiscal ticket
' runs through a queue row: GRABAR_COLA creates it, the printer closes the ticket, GRABAR_TIQUE
' saves the sale under that queue id, and BORRAR_COLA marks the row closed or rolled back. The
' electronic path hands the form's totals to SOLICITAR_CAE and then reads back the saved record
' and number. All methods share the form-level NUMERO1, NUMERO2, FECHA, TIPO_COMPROBANTE, REGISTRO
' and TIPO_FORMA_EMISION.
Imports Fenix_Datos_GT.mTiposGeneral
Imports Microsoft.VisualBasic.PowerPacks
Imports System.Math

Imports ZenlaNix.oConfiguracionLocalEmpresa
Imports Fenix_Datos_GT
Imports Fenix_Mensajes_Pantalla

Partial Public Class frmPV_Movimientos_punto_de_venta
    Inherits System.Windows.Forms.Form

#Region "Ações Ventana"


    ''' <summary>
    ''' Only the three ticket types and type 1001 change any data; any other type just resets the
    ''' display and variables. Errors in the ticket branch are shown and swallowed, so the method
    ''' reports success either way.
    ''' </summary>
    Private Function CancelarComprobante() As Boolean

        '--------------------------------------------------------
        '----Anula el comprobante en curso y libera el tique----
        '--------------------------------------------------------

        If TIPO_COMPROBANTE = TiposComprobanteENUM.CBTE_TIQUE_NO_FISCAL _
            Or TIPO_COMPROBANTE = TiposComprobanteENUM.CBTE_FACTURA_TIQUE_FISCAL _
            Or TIPO_COMPROBANTE = TiposComprobanteENUM.CBTE_NOTA_DE_CREDITO_TIQUE_FISCAL Then
            ' Controls are disabled before the Try and re-enabled after End Try, so they come back
            ' even when the driver or the database throws.
            DeshabilitarControles()
            Try
                If ZenlaNix.oConfiguracionLocalEmpresa.IMPRESION_COMPROBANTE_FISCAL_INSTANTANEA Then
                    ' The order matters: pending printer commands are cancelled first, then the
                    ' driver is finalised and disposed. Clearing the reference means the next sale
                    ' has to create a new driver.
                    oDriverImpresoraFiscal.CancelarTodo()
                    oDriverImpresoraFiscal.Finalizar()
                    oDriverImpresoraFiscal.Dispose()
                    oDriverImpresoraFiscal = Nothing
                End If

                ' Commit runs only after the insert succeeds. If the insert throws, the
                ' uncommitted transaction is rolled back when the connection is disposed.
                Using oConnection As New Data.SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                    oConnection.Open()
                    Dim oTransacction As SqlClient.SqlTransaction = oConnection.BeginTransaction
                    ' The voided receipt is stored with its point of sale, type, number, seller,
                    ' cash register and the register's current closing number, which is read at
                    ' insert time.
                    oVENTAS_CANCELADAS.INSERT(oTransacction _
                                                , NUMERO1 _
                                                , TIPO_COMPROBANTE _
                                                , NUMERO2 _
                                                , PARAMETRO_NUMERO_VENDEDOR _
                                                , PARAMETRO_NUMERO_CAJA _
                                                , oTABLA_CAJAS.SELECT_NUMERO_CIERRE(PARAMETRO_NUMERO_CAJA) _
                                                )
                    oTransacction.Commit()
                End Using
            Catch ex As Exception
                oMessageBox.MostrarExepcion("Comando cancelar no pudo completarse." _
                                            , "MOVIMIENTOS > PUNTO DE VENTA > Cancelar comprobante" _
                                            , ex _
                                            , Nothing)
            End Try
            HabilitarControles()
        ElseIf TIPO_COMPROBANTE = 1001 Then
            'Anula el comprobante de trabajo
            NUMERO2 = oTABLA_PUNTOS_VENTA.SELECT_CONTADOR_FACTURAS(NUMERO1, 1001) + 1
            ' NUMERO2 was just set to the stored counter plus one, so a counter of 41 makes the
            ' cancelled receipt number 42.
            FECHA = Today

            ' This branch has no Try, so a database error here reaches the caller instead of a
            ' message box.
            Using oConnection As New Data.SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                oConnection.Open()
                Dim oTransacction As SqlClient.SqlTransaction = oConnection.BeginTransaction
                oVENTAS_CANCELADAS.INSERT(oTransacction _
                                            , NUMERO1 _
                                            , TIPO_COMPROBANTE _
                                            , NUMERO2 _
                                            , PARAMETRO_NUMERO_VENDEDOR _
                                            , PARAMETRO_NUMERO_CAJA _
                                            , oTABLA_CAJAS.SELECT_NUMERO_CIERRE(PARAMETRO_NUMERO_CAJA) _
                                            )
                oTransacction.Commit()
            End Using

            ' The counter update uses a separate transaction, so the cancelled-sale insert above
            ' stays committed even if this update fails. Storing NUMERO2 makes the next 1001
            ' receipt take the following number.
            Using oConnection As New Data.SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                oConnection.Open()
                Dim oTransacction As SqlClient.SqlTransaction = oConnection.BeginTransaction
                oTABLA_PUNTOS_VENTA.UPDATE_CONTADOR_FACTURAS(oTransacction _
                                       , NUMERO1 _
                                       , TIPO_COMPROBANTE _
                                       , NUMERO2 _
                                       )
                oTransacction.Commit()
            End Using

        End If

        ' The trailing zeros in the pattern force digits, so 0 shows as "0.00" and 1234.5 would
        ' show as "1,234.50".
        txtImporte_total.Text = Format(0, "###,###,##0.00")
        TipoComprobanteToolStripStatusLabel15.Text = oTIPOS_COMPROBANTE.SELECT_DESCRIPCION_CORTA(TIPO_COMPROBANTE)
        Numero1TiqueToolStripStatusLabel4.Text = Format(NUMERO1, "00000")
        ' The numbers are zero-padded to fixed widths, so NUMERO1 = 3 shows as "00003" and NUMERO2
        ' = 42 as "00000042".
        Numero2TiqueToolStripStatusLabel4.Text = Format(NUMERO2, "00000000")
        FechaTiqueToolStripStatusLabel2.Text = Format(FECHA, "dd/MM/yyyy")
        ' "HH" is a 24-hour clock, so 14:05:09 shows as 14:05:09.
        HoraToolStripStatusLabel5.Text = Format(Now, "HH:mm:ss")

        ' The status labels are written before these resets run, so they show the cancelled
        ' receipt rather than whatever the resets leave behind.
        ResetVariablesItem()
        ResetVariablesTique()

        oMessageBox.MostrarInformacion("El comprobante ha sido cancelado." _
                                       , "MOVIMIENTOS > PUNTO DE VENTA > Cancelar comprobante")
        ' Reached on every path that gets here, including after a caught exception in the ticket
        ' branch.
        Return True

    End Function

    ''' <summary>
    ''' Returns False only when the user answers No, and nothing is changed in that case. Button2
    ''' makes No the default answer, so a stray Enter keeps the current receipt. Every other path
    ''' ends in RECEPCION state with the 1001 menu applied.
    ''' </summary>
    Private Function CambioTipoComprobante1001() As Boolean

        If oMessageBox.MostrarPregunta("Ha seleccionado cambiar a comprobante virtual y esto cancelará el comprobante en curso." & vbCrLf & vbCrLf & "Está seguro?" _
                                       , "PUNTO DE VENTA > FACTURACION > Cancelar comprobante" _
                                       , MessageBoxDefaultButton.Button2 _
                                       , MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Return False

        End If

        If TIPO_COMPROBANTE = TiposComprobanteENUM.CBTE_TIQUE_NO_FISCAL _
            Or TIPO_COMPROBANTE = TiposComprobanteENUM.CBTE_FACTURA_TIQUE_FISCAL _
            Or TIPO_COMPROBANTE = TiposComprobanteENUM.CBTE_NOTA_DE_CREDITO_TIQUE_FISCAL Then
            DeshabilitarControles()
            Try
                ' The driver only exists when fiscal printing is instant, so it is used only when
                ' it is assigned.
                If oDriverImpresoraFiscal IsNot Nothing Then
                    ' The printer's pending commands are cancelled before the cancelled-sale row
                    ' is written. The driver itself is finalised and disposed only after the
                    ' commit.
                    oDriverImpresoraFiscal.CancelarTodo()
                End If
                Using oConnection As New Data.SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                    oConnection.Open()
                    Dim oTransacction As SqlClient.SqlTransaction = oConnection.BeginTransaction
                    oVENTAS_CANCELADAS.INSERT(oTransacction _
                                            , NUMERO1 _
                                            , TIPO_COMPROBANTE _
                                            , NUMERO2 _
                                            , PARAMETRO_NUMERO_VENDEDOR _
                                            , PARAMETRO_NUMERO_CAJA _
                                            , oTABLA_CAJAS.SELECT_NUMERO_CIERRE(PARAMETRO_NUMERO_CAJA) _
                                            )
                    oTransacction.Commit()
                End Using

                If oDriverImpresoraFiscal IsNot Nothing Then
                    oDriverImpresoraFiscal.Finalizar()
                    oDriverImpresoraFiscal.Dispose()
                    oDriverImpresoraFiscal = Nothing
                End If

                ' This is reached only if the driver and database steps all succeed.
                ESTADO_PUNTO_VENTA = TiposEstadoPuntoVentaENUM.LIBRE
            Catch ex As Exception
                oMessageBox.MostrarExepcion("Comando cancelar no pudo completarse." _
                                            , "MOVIMIENTOS > PUNTO DE VENTA > Cancelar comprobante" _
                                            , ex _
                                            , Nothing)
            End Try
            HabilitarControles()
        End If

        ' Set again outside the Try so the point of sale is LIBRE before the menu switch, even
        ' after a failure or when the receipt type was not a ticket.
        ESTADO_PUNTO_VENTA = TiposEstadoPuntoVentaENUM.LIBRE

        ' The menu switch runs while the state is LIBRE, and RECEPCION is set only afterwards.
        MENU_TIPO_COMPROBANTE_COMPROBANTE_1001()

        ESTADO_PUNTO_VENTA = TiposEstadoPuntoVentaENUM.RECEPCION

        oMessageBox.MostrarInformacion("Tipo de comprobante virtual activado." _
                                       , "MOVIMIENTOS > PUNTO DE VENTA > Cambiar tipo de comprobante")

        Return True

    End Function

#End Region

#Region "Acciones impresion fiscal"

    ''' <summary>
    ''' With instant fiscal printing, the ticket was opened earlier and this method only closes it.
    ''' Otherwise ImprimirTiqueIF opens, prints and closes the whole ticket here. Returns False only
    ''' when the printer step fails, and then nothing is saved to the sale tables.
    ''' </summary>
    Private Function CERRAR_COMPROBANTE_TIQUE() As Boolean

        ' Logged before any printer command, so a "solicitar" entry with no matching "cerrado"
        ' entry marks an attempt that did not finish.
        oMessageBox.GrabarArchivoLog("GrabarLogDeControl" _
                                   , "Se va a solicitar cerrar el tique número " & NUMERO1.ToString("00000") & " - " & NUMERO2.ToString("00000000") & "." _
                                   , "MOVIMIENTOS > PUNTO DE VENTA > GRABAR" _
                                   , DialogResult.OK _
                                   )

        Dim ID_COLA As Integer

        If ZenlaNix.oConfiguracionLocalEmpresa.IMPRESION_COMPROBANTE_FISCAL_INSTANTANEA Then
            '-------------------------------------------------------------------------
            '----Actualiza con los datos obtenidos al abrir el comprobante fiscal----
            '-------------------------------------------------------------------------

            NUMERO2 = oPV_Movimientos_punto_venta_impresion_fiscal.NUMERO2
            ' The date also comes from the printer-side object, not from the PC clock.
            FECHA = oPV_Movimientos_punto_venta_impresion_fiscal.FECHA
            ' Both branches set the same emission form before the queue row is created.
            TIPO_FORMA_EMISION = TiposFormaEmisionFacturaENUM.IMPRESORA_FISCAL_COMANDOS_FISCALES

            '-----------------------------------
            '----Inserta un registro de cola----
            '-----------------------------------

            ID_COLA = GRABAR_COLA()

            Me.Cursor = Cursors.WaitCursor
            DeshabilitarControles()
            ' The close receives the treasury entries, the ticket-level discount amount and the
            ' account surcharge percentage. The wait cursor and disabled controls cover only this
            ' call.
            Dim TIQUE_CERRADO As Boolean = oPV_Movimientos_punto_venta_impresion_fiscal.CERRAR_TIQUE(oPV_Movimientos_punto_de_venta.dsASIENTOS_TESORERIA, IMPORTE_DESCUENTO, PORCENTAJE_RECARGO_CTACTE)
            HabilitarControles()
            Me.Cursor = Cursors.Default
            ' On failure the queue row is marked ROLLBACK_CANCELADO and the method returns before
            ' GRABAR_TIQUE, so no sale is recorded.
            If Not TIQUE_CERRADO Then

                'Enviar rollback
                BORRAR_COLA(ID_COLA, TiposEstadoColaENUM.ROLLBACK_CANCELADO)
                oMessageBox.GrabarArchivoLog("GrabarLogDeControl", "CERRAR_COMPROBANTE_TIQUE() arrojó error y se cancela Grabar", "MOVIMIENTOS > PUNTO DE VENTA > GRABAR", DialogResult.OK)

                Return False
            End If
        Else
            Me.Cursor = Cursors.WaitCursor
            DeshabilitarControles()
            ID_COLA = ImprimirTiqueIF()
            HabilitarControles()
            Me.Cursor = Cursors.Default

            ' Integer.MinValue is the value ImprimirTiqueIF returns for any failure. That function
            ' has already marked its queue row as rolled back, so there is nothing to undo here.
            If ID_COLA = Integer.MinValue Then
                Return False
            End If

        End If

        '--------------------------------------------
        '----Escribir el archivo de log de tique----
        '--------------------------------------------
        oMessageBox.GrabarArchivoLog("Log de control" _
                                    , "El tique fiscal número " & NUMERO1.ToString("00000") & " - " & NUMERO2.ToString("00000000") & " ha sido cerrado." _
                                    , "MOVIMIENTOS > PUNTOS DE VENTA > Grabar" _
                                    , DialogResult.OK _
                                    )

        '----------------------------------------------------------
        '----GRABA en la DB los cambios realizados por software----
        '----------------------------------------------------------

        REGISTRO = GRABAR_TIQUE(ID_COLA)

        ' The queue row is marked TIQUE_CERRADO only after GRABAR_TIQUE has returned the record,
        ' so this state follows the database save.
        BORRAR_COLA(ID_COLA, TiposEstadoColaENUM.TIQUE_CERRADO)

        '--------------------------------------------
        '----Escribir el archivo de log de tique----
        '--------------------------------------------
        oMessageBox.GrabarArchivoLog("Log de control" _
                               , "El tique fiscal número " & NUMERO1.ToString("00000") & " - " & NUMERO2.ToString("00000000") & " ha sido grabado." _
                               , "MOVIMIENTOS > PUNTOS DE VENTA > Grabar" _
                               , DialogResult.OK _
                               )

        ' The condition of sale is read back from the saved record, not from the form. Only
        ' account (CUENTA_CORRIENTE) sales print the extra constancia.
        If oVENTAS_FACTURAS.SELECT_CONDICION_VENTA(mDB.P_NUMERO_LOCAL, REGISTRO) = TiposCondicionVentaENUM.CUENTA_CORRIENTE Then
            DeshabilitarControles()
            Dim RETORNO_BOOLEANO As Boolean
            ' The loop repeats until the print succeeds or the user answers No. Button1 makes
            ' retry the default. Giving up still returns True, because the ticket is already
            ' closed and saved.
            Do
                RETORNO_BOOLEANO = oMovimientos_ventas_facturas_imprimir_comprobante_ctacte_fiscal _
                                                            .ImprimirConstanciaDNF(mDB.P_NUMERO_LOCAL _
                                                                                    , REGISTRO _
                                                                                   )
                If Not RETORNO_BOOLEANO Then
                    If oMessageBox.MostrarErrorReintentoSiNo("Hubo un error al imprimir el tique de cta.cte." _
                                             , "MOVIMIENTOS > FACTURACION > Imprimir por controlador fiscal" _
                                             , MessageBoxDefaultButton.Button1 _
                                             ) = Windows.Forms.DialogResult.No Then
                        Exit Do
                    End If
                End If
            Loop While Not RETORNO_BOOLEANO
            HabilitarControles()
        End If

        Return True

    End Function

    ''' <summary>
    ''' Returns the new queue id on success and Integer.MinValue on any failure. If opening fails,
    ''' no queue row exists yet. After the row is created, every failure marks it ROLLBACK_CANCELADO
    ''' before returning.
    ''' </summary>
    Private Function ImprimirTiqueIF() As Integer

        Dim PARAMETRO_RETORNO As Integer

        '-----------------
        '----Abre tique----
        '-----------------

        If Not oPV_Movimientos_punto_venta_impresion_fiscal.ABRIR_TIQUE(PARAMETRO_NUMERO_VENDEDOR) Then
            ' Nothing needs rolling back here because GRABAR_COLA has not run yet.
            Return Integer.MinValue
        End If

        '-------------------------------------------------------------------------------------------------------------------------------------------
        '----Actualiza las variables GLOBALES DEL MODULO con los datos obtenidos en la APERTURA de la impresora de COMANDOS FISCALES DESDE PC----
        '-------------------------------------------------------------------------------------------------------------------------------------------

        NUMERO2 = oPV_Movimientos_punto_venta_impresion_fiscal.NUMERO2
        ' NUMERO2 and FECHA are copied from the printer object right after opening, so the queue
        ' row and the later save use the printer's numbering.
        FECHA = oPV_Movimientos_punto_venta_impresion_fiscal.FECHA
        TIPO_FORMA_EMISION = TiposFormaEmisionFacturaENUM.IMPRESORA_FISCAL_COMANDOS_FISCALES

        '-----------------------------------
        '----Inserta un registro de cola----
        '-----------------------------------

        PARAMETRO_RETORNO = GRABAR_COLA()

        '--------------------------------------------
        '----Imprime los items del tique en curso----
        '--------------------------------------------

        For CONTADOR_ITEMS As Integer = 0 To dsVENTAS_FACTURAS.VENTAS_FACTURAS_ITEMS.Count - 1

            ' Items are printed in dataset order, and the first line the printer rejects stops the
            ' loop and abandons the ticket.
            With dsVENTAS_FACTURAS.VENTAS_FACTURAS_ITEMS(CONTADOR_ITEMS)

                ' The bonus percentage applies to the price minus the fixed internal tax, ICLYGN
                ' and TH, rounded to 2 places. PRECIO 121 with IMPUESTO_INTERNO_FIJO 21 and 10%
                ' gives 10.00. This local is scoped to the With block, so the IMPORTE_DESCUENTO
                ' passed to CERRAR_TIQUE after the loop is the outer, ticket-wide value.
                Dim IMPORTE_DESCUENTO As Decimal = Module2.Redondeo((((.PRECIO - .IMPUESTO_INTERNO_FIJO - .IMPUESTO_ICLYGN - .IMPUESTO_TH) * .PORCENTAJE_BONIFICACION) / 100), 2)

                ' The final unit price is built from the net price and every tax component by
                ' CALCULA_PRECIO_FINAL, then rounded to 2 places.
                Dim PRECIO_FINAL As Decimal = Module2.Redondeo(mDB.CALCULA_PRECIO_FINAL(.PRECIO_NETO, .PORCENTAJE_IVA, .PORCENTAJE_IMPUESTO_INTERNO, .IMPUESTO_INTERNO_FIJO, .IMPUESTO_ICLYGN, .IMPUESTO_TH), 2)

                ' The final price and the line discount are sent separately, together with the tax
                ' breakdown, so the printer can apply the discount itself.
                If Not oPV_Movimientos_punto_venta_impresion_fiscal _
                                    .IMPRIMIR_RENGLON_TIQUE(.DESCRIPCION _
                                        , .CANTIDAD _
                                        , PRECIO_FINAL _
                                        , IMPORTE_DESCUENTO _
                                        , .TIPO_PORCENTAJE_IVA _
                                        , .PORCENTAJE_IVA _
                                        , .PORCENTAJE_IMPUESTO_INTERNO _
                                        , .IMPUESTO_INTERNO_FIJO _
                                        , .IMPUESTO_ICLYGN _
                                        , .IMPUESTO_TH _
                                        , .CODIGO _
                                        , .TIPO_ITEM_STOCK _
                                        ) _
                                        Then
                    BORRAR_COLA(PARAMETRO_RETORNO, TiposEstadoColaENUM.ROLLBACK_CANCELADO)
                    Return Integer.MinValue
                End If
            End With

        Next

        '---------------------------------
        '----Cierra el tique en curso----
        '---------------------------------

        If Not oPV_Movimientos_punto_venta_impresion_fiscal.CERRAR_TIQUE(oPV_Movimientos_punto_de_venta.dsASIENTOS_TESORERIA, IMPORTE_DESCUENTO, PORCENTAJE_RECARGO_CTACTE) Then
            BORRAR_COLA(PARAMETRO_RETORNO, TiposEstadoColaENUM.ROLLBACK_CANCELADO)
            Return Integer.MinValue
        End If

        ' The caller uses this id for both GRABAR_TIQUE and BORRAR_COLA.
        Return PARAMETRO_RETORNO

    End Function

#End Region

#Region "Acciones Generación FE"

    ''' <summary>
    ''' Returns False only when SOLICITAR_CAE fails. Printing problems are reported, but the method
    ''' still returns True because the invoice is already authorised.
    ''' </summary>
    Private Function CERRAR_COMPROBANTE_FACTURA_ELECTRONICA_BC() As Boolean

        Dim CODIGO_TIPO_AFIP As Integer = oTIPOS_COMPROBANTE.SELECT_TIPO_AFIP(TIPO_COMPROBANTE)

        '-------------------------------------------
        '----SOLICITA EL CAE y luego ACTUALIZA LOS----
        '----contadores de facturas en software----
        '-------------------------------------------

        Dim PARAMETRO_NUMERO_CLIENTE As Integer

        ' An empty box sends Integer.MinValue as the client number. Non-numeric text makes
        ' Integer.Parse throw, and there is no handler for that here.
        If txtNumero_cliente.Text <> "" Then
            PARAMETRO_NUMERO_CLIENTE = Integer.Parse(txtNumero_cliente.Text)
        Else
            PARAMETRO_NUMERO_CLIENTE = Integer.MinValue
        End If

        ' ------------------
        ' Informa forma de emision
        ' ------------------
        TIPO_FORMA_EMISION = TiposFormaEmisionFacturaENUM.FACTURA_ELECTRONICA_SIN_CONMUTACION_POR_SERVICIO_WEB

        '-------------------------------------------
        '----Impresión de FACTURA ELECTRONICA BC----
        '-------------------------------------------

        Me.Cursor = Cursors.WaitCursor

        ' The net percentage is the discount minus the account surcharge, so 10 and 5 give 5, and
        ' a surcharge of 15 with no discount gives -15. The amount actually kept, payments minus
        ' change (1000 - 150 = 850), is passed in two places.
        Dim PARAMETRO_RETORNO As Boolean = oMovimientos_ventas_fe.SOLICITAR_CAE(TIPO_COMPROBANTE _
                                         , NUMERO1 _
                                         , PARAMETRO_NUMERO_CLIENTE _
                                         , txtNombre_cliente.Text _
                                         , TIPO_CONDICION_IVA _
                                         , TIPO_DOCUMENTO _
                                         , NUMERO_DOCUMENTO _
                                         , "" _
                                         , "" _
                                         , "" _
                                         , "" _
                                         , "" _
                                         , "" _
                                         , oTABLA_PUNTOS_VENTA.SELECT_CODIGO_JURISDICCION(NUMERO1) _
                                         , "" _
                                         , TIPO_CONDICION_VENTA _
                                         , TiposConceptoFacturaVentaENUM.PRODUCTOS _
                                         , Nothing _
                                         , Nothing _
                                         , Nothing _
                                         , PORCENTAJE_DESCUENTO - PORCENTAJE_RECARGO_CTACTE _
                                         , IMPORTE_DESCUENTO _
                                         , SUMA_IMPORTE_GRAVADO _
                                         , SUMA_IMPORTE_EXENTO _
                                         , SUMA_IMPORTE_NO_GRAVADO _
                                         , SUMA_IMPORTE_IVA _
                                         , SUMA_IMPORTE_IMPUESTOS_INTERNOS _
                                         , SUMA_IMPORTE_IMPUESTO_ICLYGN _
                                         , SUMA_IMPORTE_IMPUESTO_TH _
                                         , 0 _
                                         , 0 _
                                         , SUMA_IMPORTE_PERCEPCION_IIBB _
                                         , SUMA_IMPORTE_PERCEPCION_MUNICIPAL _
                                         , 0 _
                                         , 0 _
                                         , Decimal.Parse(txtImporte_total.Text) _
                                         , IMPORTE_PAGOS - IMPORTE_VUELTO _
                                         , REDONDEO_CONTABLE _
                                         , "" _
                                         , PARAMETRO_NUMERO_VENDEDOR _
                                         , TiposControlEntregaFacturaVentaENUM.ENTREGA_SIN_CONTROL _
                                         , NUMERO_ALMACEN _
                                         , IMPORTE_PAGOS - IMPORTE_VUELTO _
                                         , 0 _
                                         , PARAMETRO_NUMERO_CAJA _
                                         , oTABLA_CAJAS.SELECT_NUMERO_CIERRE(PARAMETRO_NUMERO_CAJA) _
                                         , 0 _
                                         , Integer.MinValue _
                                         , Integer.MinValue _
                                         , NUMERO_UNIDAD_NEGOCIO _
                                         , NUMERO_ESTABLECIMIENTO _
                                         , 1 _
                                         , 1 _
                                         , TiposCobranzaFacturaCreditoENUM.SIN_TARJETA_CREDITO _
                                         , dsVENTAS_FACTURAS _
                                         , oPV_Movimientos_punto_de_venta.dsASIENTOS_TESORERIA _
                                         , Nothing _
                                         , True _
                                         )

        Me.Cursor = Cursors.Default

        ' On failure REGISTRO, NUMERO2 and FECHA keep their previous values.
        If Not PARAMETRO_RETORNO Then
            Return False
        End If

        '--------------------------------------------
        '----Actualiza la impresión del comprobante con los datos obtenidos al solicitar el CAE----
        '--------------------------------------------

        REGISTRO = oMovimientos_ventas_fe.REGISTRO
        ' The number comes from the CAE request, while the date is set from the PC clock.
        NUMERO2 = oMovimientos_ventas_fe.NUMERO2
        FECHA = Today

        '---------------------------------
        '----Imprime el comprobante C----
        '---------------------------------

        If ZenlaNix.oConfiguracionLocalEmpresa.IMPRIMIR_AUTOMATICAMENTE_FACTURA_ELECTRONICA_CAJA_CONSUMIDOR_FINAL Then
            Dim PRINTER_NAME_PARAMETRO As String

            ' The configured cash-register printer is used when one is named; otherwise the system
            ' default printer is used.
            If Not IMPRESORA_CAJA_CONSUMIDOR_FINAL = "" Then

                PRINTER_NAME_PARAMETRO = IMPRESORA_CAJA_CONSUMIDOR_FINAL
            Else
                PRINTER_NAME_PARAMETRO = oMovimientosVentasFacturacion.ObtenerDefaultPrinterName()
            End If

            Try
                Select Case FORMATO_IMPRESION_FACTURA_ELECTRONICA_CONSUMIDOR_FINAL
                    ' Only formats 1 and 2 print; any other value silently skips printing.
                    Case 1
                        oMovimientos_ventas_facturas_imprimir_factura_electronica_crystal_A4.Imprimir(mDB.P_NUMERO_LOCAL, REGISTRO, 1, PRINTER_NAME_PARAMETRO)
                    Case 2   ' Comprobante con Printer Rollo Térmica
                        oMovimientos_ventas_facturas_imprimir_printer_rollo_factura_electronica.Imprimir(mDB.P_NUMERO_LOCAL, REGISTRO, PRINTER_NAME_PARAMETRO)

                        ' Imprime el recibo si la condicion fue cuenta corriente
                        If oVENTAS_FACTURAS.SELECT_CONDICION_VENTA(mDB.P_NUMERO_LOCAL, REGISTRO) = TiposCondicionVentaENUM.CUENTA_CORRIENTE _
                                And oTABLA_CUITS.SELECT_IMPRIMIR_CONSTANCIA_VENTA_CTACTE(mDB.REGISTRO_CUIT) = True Then

                            ' Imprimir automaticamente recibo
                            oMovimientos_ventas_facturas_imprimir_printer_rollo_comprobante_ctacte.Imprimir(mDB.P_NUMERO_LOCAL, REGISTRO)
                        End If
                End Select
            Catch ex As Exception
                ' The hint tells the user to reprint from Facturación, because the invoice is
                ' already saved when printing fails.
                oMessageBox.MostrarExepcion("No fue posible imprimir el comprobante." _
                                          , "PUNTO DE VENTA > FACTURACION > Imprimir factura electrónica." _
                                          , ex _
                                          , "Imprima el tique desde Facturación una vez resueldo el problema en Windows." _
                                          )
            End Try
        End If

        Return True

    End Function

#End Region

End Class
