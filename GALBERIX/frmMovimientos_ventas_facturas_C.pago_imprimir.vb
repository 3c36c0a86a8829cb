' Handles payment entry, customer-mode switching, line removal, remito imputation and the two
' printing routes of a sales invoice form. Both print buttons first run VALIDA_DATOS. They then
' save and print the invoice, show the point-of-sale and invoice numbers held in NUMERO1 and
' NUMERO2, set CANCELADO to False and hide the form. The Windows-printer route saves before
' printing, while the fiscal route saves only after the controller reports success. Payment
' dialogs read and write the shared dsASIENTOS_TESORERIA dataset, and the fiscal driver lives in
' mDriverIF.oDriverImpresoraFiscal from creation through Comenzar to Finalizar and Dispose.
Option Explicit On

Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mTiposGeneral
Imports Fenix_Mensajes_Pantalla
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports ZenlaNix
Imports Gma.QrCodeNet.Encoding.Windows.Forms
Imports System.Management
Imports Microsoft.VisualBasic.PowerPacks.Printing.Compatibility.VB6
Imports FendeZa
Imports Fenix_Seguridad_SQLServer_GT
Imports Fenix_Logger_GT

Partial Public Class frmMovimientos_ventas_facturas_C
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opens the treasury collections dialog when the voucher type's sign is exactly 1, otherwise
    ''' the payments dialog, and returns True when the user confirmed it. Despite the local name,
    ''' bCanceladoPago is True on confirmation and False on cancel, so callers treat True as
    ''' "payment entered".
    ''' </summary>
    Private Function MostrarDialogoPago() As Boolean
        Dim bCanceladoPago As Boolean
        If oTIPOS_COMPROBANTE.SELECT_SIGNO(PARAMETRO_TIPO_COMPROBANTE) = 1 Then
            With frmMovimientos_tesoreria_cobros
                .PARAMETRO_NOMBRE = txtNombre.Text
                .PARAMETRO_NUMERO_CAJA = PARAMETRO_NUMERO_CAJA
                .PARAMETRO_TIPO_MOVIMIENTO = mTiposGeneral.TiposMovimientosTesoreriaENUM.Factura
                .PARAMETRO_NUMERO_LOCAL_MOVIMIENTO = mDB.P_NUMERO_LOCAL
                .PARAMETRO_REGISTRO_MOVIMIENTO = 0
                .PARAMETRO_ADMITE_RETENCIONES = False
                ' Decimal.Parse throws if the total text box does not hold a number, so the total
                ' must already be formatted before this dialog is opened.
                .PARAMETRO_TOTAL_COMPROBANTE = Decimal.Parse(txtImporte_total.Text)
                .PARAMETRO_ASIENTOS_TESORERIA = dsASIENTOS_TESORERIA
                .PARAMETRO_RETENCION_SUFRIDA_IVA = RetencionIVA
                .PARAMETRO_FECHA = FECHA
                .ShowDialog()
                ' Only a confirmed dialog copies its treasury entries and VAT retention back into
                ' the form's shared fields; on cancel the previous values stay untouched.
                If .CANCELADO = False Then
                    dsASIENTOS_TESORERIA = .PARAMETRO_ASIENTOS_TESORERIA
                    RetencionIVA = .PARAMETRO_RETENCION_SUFRIDA_IVA
                    bCanceladoPago = True
                Else
                    bCanceladoPago = False
                End If
                .Dispose()
            End With
        Else
            With frmMovimientos_tesoreria_pagos
                ' Integer.MinValue is the value this form also uses for "no record", here meaning
                ' no supplier is tied to the payment.
                .PARAMETRO_NUMERO_PROVEEDOR = Integer.MinValue
                .PARAMETRO_NUMERO_CAJA = PARAMETRO_NUMERO_CAJA
                .PARAMETRO_TIPO_MOVIMIENTO = mTiposGeneral.TiposMovimientosTesoreriaENUM.Factura
                .PARAMETRO_NUMERO_LOCAL_MOVIMIENTO = mDB.P_NUMERO_LOCAL
                .PARAMETRO_REGISTRO_MOVIMIENTO = 0
                ' Retentions are allowed in the payments dialog only when the selected document
                ' type value is 1.
                .PARAMETRO_ADMITE_RETENCIONES = CShort(txtTipo_documento.SelectedValue) = 1
                .PARAMETRO_TOTAL_COMPROBANTE = Decimal.Parse(txtImporte_total.Text)
                .PARAMETRO_DATASET_ASIENTOS_TESORERIA = dsASIENTOS_TESORERIA
                .PARAMETRO_FECHA = FECHA
                .ShowDialog()
                If .CANCELADO = False Then
                    ' Unlike the collections branch, only the treasury dataset comes back here;
                    ' RetencionIVA is left unchanged.
                    dsASIENTOS_TESORERIA = .PARAMETRO_DATASET_ASIENTOS_TESORERIA
                    bCanceladoPago = True
                Else
                    bCanceladoPago = False
                End If
                .Dispose()
            End With
        End If

        Return bCanceladoPago

    End Function

    Private Sub opClienteRegistrado_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles opCliente_registrado.CheckedChanged
        ' Switching to a registered customer locks the free-entry identity fields and opens the
        ' customer number. The LostFocus handler is called directly so the fields are reloaded
        ' from whatever number is already typed.
        If opCliente_registrado.Checked Then
            txtTipo_documento.Enabled = False
            txtNumero_documento.Enabled = False
            txtNombre.Enabled = False
            txtTipo_condicion_iva.Enabled = False
            txtNumero_cliente.Enabled = True
            cmdBuscarCliente.Enabled = True
            txtNumero_cliente_LostFocus(sender, e)
            txtNumero_cliente.Focus()
        End If
    End Sub

    Private Sub txtTipo_documento_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTipo_documento.SelectedIndexChanged
        If opCliente_registrado.Checked = False Then
            ' SelectedValue is acted on only when it is an Int16, so values of another type leave
            ' the number box's enabled state as it was. Type 99 disables the document number; any
            ' other type enables it.
            If TypeOf txtTipo_documento.SelectedValue Is Int16 Then
                If CType(txtTipo_documento.SelectedValue, Int16) <> 99 Then
                    txtNumero_documento.Enabled = True
                Else
                    txtNumero_documento.Enabled = False
                End If
            End If
        End If
    End Sub

    Private Sub QuitarToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles QuitarToolStripButton.Click
        ' A credit note that cancels an invoice carries its invoice record in
        ' PARAMETRO_REGISTRO_FACTURA_NC, and its lines must stay identical, so removal is refused
        ' whenever that field is set.
        If PARAMETRO_REGISTRO_FACTURA_NC <> Integer.MinValue Then
            oMessageBox.MostrarError("No puede cambiar notas de crédito que anulan factura.", _
                 "Quitar renglón en comprobantes NC.", _
                 "Si desea emitir notas de crédito por devoluciónes parciales u otros no lo ingrese como nota de crédito de factura.", _
                 Nothing)
        Else
            If dg.CurrentRow Is Nothing = False Then
                ' A RENGLON of 0 marks a line not yet numbered, so only the pending edit is
                ' dropped and the line totals are not recomputed.
                If CType(dg.CurrentRow.Cells(dgcRenglon.Name).Value, Integer) = 0 Then
                    dg.CancelEdit()
                Else
                    If dg.CurrentRow.IsNewRow = False Then
                        If dg.CurrentRow.Cells(dgcRenglon.Name).Value Is DBNull.Value = False Then
                            Dim RENGLON As Short
                            RENGLON = CType(dg.CurrentRow.Cells(dgcRenglon.Name).Value, Short)
                            Dim dr As DataSetMovimientos_ventas_facturas_C.ITEMSRow
                            'seleccionar la fila(renglon de mercaderia) del dataset
                            dr = dsMovimientos_ventas_facturas.ITEMS.Select("RENGLON = '" & RENGLON.ToString & "'")(0)
                            ' A line that already has remito imputations is kept until they are
                            ' removed in the imputation dialog, so items and remitos stay
                            ' consistent.
                            If dsVENTAS_FACTURAS.VENTAS_FACTURAS_REMITOS.Select("RENGLON = " & RENGLON).Count > 0 Then
                                oMessageBox.MostrarError("El renglón contiene imputaciones a Remitos.", _
                                "Quitar renglón en Factura automática B.", _
                                "Haga click en imputacion de remitos y elimine el renglón quitando las imputaciones.", _
                                Nothing)
                                Return
                            End If
                        End If
                    End If
                    If dg.IsCurrentRowDirty And (CType(dg.CurrentRow.Cells(dgcRenglon.Name).Value, Integer) = 0) Then
                        dg.CancelEdit()
                    Else
                        ' A dirty row only loses its pending edit; the row is removed from the
                        ' grid only when it has no edit in progress and is not the new-row
                        ' placeholder.
                        If dg.IsCurrentRowDirty Then
                            dg.CancelEdit()
                        Else
                            If dg.CurrentRow.IsNewRow = False Then
                                dg.Rows.Remove(dg.CurrentRow)
                            End If
                        End If
                    End If
                    ' Recomputes the invoice totals after any change to the grid in this branch.
                    TOTALIZA()
                End If
            End If
        End If
    End Sub


    ''' <summary>
    ''' Selecting the whole text on focus lets typing replace the previous value in these address
    ''' fields.
    ''' </summary>
    Private Sub txtNumero_casa_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNumero_casa.GotFocus
        txtNumero_casa.SelectAll()
    End Sub

    Private Sub txtNumero_casa_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumero_casa.KeyPress
        KeyPressed(e, KeyPressedENUM.SoloNumeros)
    End Sub


    Private Sub txtPiso_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPiso.GotFocus
        txtPiso.SelectAll()
    End Sub

    Private Sub txtPiso_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPiso.KeyPress
        KeyPressed(e, KeyPressedENUM.SoloNumeros)
    End Sub

    Private Sub txtDpto_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDpto.GotFocus
        txtDpto.SelectAll()
    End Sub

    Private Sub txtDpto_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDpto.KeyPress
        KeyPressed(e, KeyPressedENUM.SoloNumeros)
    End Sub

    Private Sub txtCodigo_provincia_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigo_provincia.KeyPress
        KeyPressed(e, KeyPressedENUM.SinFiltro)
    End Sub

    Private Sub ImputarRemitosToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImputarRemitosToolStripButton1.Click
        ' Any grid edit is dropped and ITEMS changes are accepted before imputing, so the dialog
        ' and PROCESA_IMPUTACION_REMITOS work with committed row states.
        If dg.IsCurrentRowDirty Then
            dg.CancelEdit()
        End If
        dsMovimientos_ventas_facturas.ITEMS.AcceptChanges()
        ' Imputation needs a registered customer whose number parses and exists, plus a chosen
        ' price list; each failed check shows a message and stops.
        If opCliente_eventual.Checked Then
            MessageBox.Show("No puede imputar remitos si la venta es a cliente enventual.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Else
            Dim NUMERO_CLIENTE As Integer
            If Integer.TryParse(txtNumero_cliente.Text, NUMERO_CLIENTE) = False Then
                MessageBox.Show("Número de cliente inválido.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtNumero_cliente.Focus()
            Else
                If oTABLA_CLIENTES.EXISTE(NUMERO_CLIENTE) = False Then
                    MessageBox.Show("Número de cliente inexistente.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    txtNumero_cliente.Focus()
                Else
                    If txtCodigo_lista_precios.SelectedIndex = -1 Then
                        MessageBox.Show("Indique el código de lista de precios.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Else
                        With frmMovimientos_ventas_facturas_dialogo_imputar_remitos
                            .PARAMETRO_DATATABLE_VENTAS_FACTURAS_REMITOS = dsVENTAS_FACTURAS.VENTAS_FACTURAS_REMITOS
                            .PARAMETRO_NUMERO_CLIENTE = NUMERO_CLIENTE
                            .ShowDialog()
                            ' Only a confirmed dialog passes its returned imputations on to
                            ' PROCESA_IMPUTACION_REMITOS.
                            If .cancelado = False Then
                                PROCESA_IMPUTACION_REMITOS(.RETORNO_IMPUTACIONES_REMITOS)
                            End If
                            .Dispose()
                        End With
                    End If
                End If
            End If
        End If
    End Sub

    Private Sub cmdImprimirImpresoraWindows_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdImprimir_impresora_windows_preimpreso.Click
        If VALIDA_DATOS() Then
            If ValidaDatosImpresoraFiscal() Then
                Dim oFormato As ClassFormatoComprobanteXML = New ClassFormatoComprobanteXML()
                ' The page layout (header height, totals height, detail line spacing) comes from
                ' the XML format stored for the current CUIT record.
                oFormato.CadenaXML = oTABLA_CUITS.SELECT_FORMATO_COMPROBANTES_A(mDB.REGISTRO_CUIT)

                Dim NombreImpresora As String = oMovimientosVentasFacturacion.ShowDialogoPrinterName(oConfiguracionLocalEmpresa.IMPRESORA_FACTURAS_ELECTRONICAS)
                ' An empty name from the printer dialog means no printer was chosen, and nothing
                ' is saved or printed.
                If NombreImpresora <> "" Then
                    Dim X As Printer = Nothing
                    ' Scans the installed printers for the chosen device and switches it to
                    ' centimetres so its height matches the units of the format measurements.
                    For Each Printer As Printer In Printers
                        If Printer.DeviceName = NombreImpresora Then
                            Printer.ScaleMode = ScaleModeConstants.vbCentimeters
                            X = Printer
                        End If
                    Next
                    ' Detail lines per sheet are the printable height left after header and
                    ' totals, divided by line spacing and truncated by Fix. For example, 29.7 cm
                    ' height, 8 cm header, 5 cm totals and 0.5 cm spacing give 16.7 / 0.5 = 33.4,
                    ' so 33 lines.
                    Dim largo_hoja_lineas As Integer = Fix(((X.ScaleHeight - oFormato.altura_encabezado) - oFormato.totales_altura) / oFormato.interlineado_detalle)
                    ' The invoice is saved before printing and outside the Try, so a print error
                    ' still leaves a saved invoice, which is why the error text asks the user to
                    ' reprint it.
                    GrabarFacturaPreimpresa(largo_hoja_lineas)
                    Try
                        Imprimir_impresora_windows_preimpreso(oFormato)
                        With frmMovimientos_ventas_facturas_mostrar_numero_factura_generado
                            .txtTipo.Text = oTIPOS_COMPROBANTE.SELECT_DESCRIPCION(PARAMETRO_TIPO_COMPROBANTE)
                            .txtNumero_punto_venta.Text = Format(NUMERO1, "00000")
                            .txtNumero_comprobante.Text = Format(NUMERO2, "00000000")
                            .ShowDialog()
                            .Dispose()
                        End With
                    Catch EX As Exception
                        oMessageBox.MostrarError(EX.Message, _
                        "Imprimir comprobante preimpreso en comprobantes tipo A.", _
                        "Aparentemente es un problema con las impresoras instaladas." & vbCrLf & _
                        "Como el comprobante ya fue grabado se sugiere resolver el problema, imprimir el comprobante antes de generar comprobantes nuevos.", _
                        Nothing)
                    End Try
                    ' The form is closed as accepted even after a print error, because the invoice
                    ' already exists.
                    Me.CANCELADO = False
                    Me.Hide()
                End If
            End If
        End If
    End Sub

    Private Sub cmdImprimir_controlador_fiscal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdImprimir_impresora_fiscal.Click
        If VALIDA_DATOS() Then
            ' The form is disabled while the controller prints, so no other control can act during
            ' the call.
            Me.Enabled = False
            Dim resultadoControlador As Boolean = IF_imprimir_por_controlador_fiscal()
            Me.Enabled = True
            ' The invoice is saved only after the fiscal controller succeeded, so a failed print
            ' leaves the form open and nothing saved.
            If resultadoControlador Then
                'ventas facturas
                GrabarFacturaControladorFiscal()
                'tique de cta.cte
                If oTIPOS_COMPROBANTE.SELECT_SIGNO(PARAMETRO_TIPO_COMPROBANTE) > 0 AndAlso _
                    CType(txtTipo_condicion_venta.SelectedValue, Byte) = 2 AndAlso _
                    oTABLA_CUITS.SELECT_IMPRIMIR_CONSTANCIA_VENTA_CTACTE(mDB.REGISTRO_CUIT) Then
                    'se imprime por controlador fiscal
                    Dim exitoImpresionFactura As Boolean
                    Me.Enabled = False
                    ' Retries the slip until it prints or the user answers No; the invoice stays
                    ' saved either way.
                    Do
                        exitoImpresionFactura = oMovimientos_ventas_facturas_imprimir_comprobante_ctacte_fiscal.ImprimirConstanciaDNF(mDB.P_NUMERO_LOCAL, Me.REGISTRO_VENTAS_FACTURAS_GRABADO)
                        If Not exitoImpresionFactura Then
                            If oMessageBox.MostrarErrorReintentoSiNo("Hubo un error al imprimir el tique de cta.cte.", _
                                    "MOVIMIENTOS > FACTURACION > Imprimir por controlador fiscal", _
                                    MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.No Then
                                Exit Do
                            End If
                        End If
                    Loop While Not exitoImpresionFactura
                    Me.Enabled = True
                End If
                With frmMovimientos_ventas_facturas_mostrar_numero_factura_generado
                    .txtTipo.Text = oTIPOS_COMPROBANTE.SELECT_DESCRIPCION(PARAMETRO_TIPO_COMPROBANTE)
                    .txtNumero_punto_venta.Text = Format(NUMERO1, "00000")
                    .txtNumero_comprobante.Text = Format(NUMERO2, "00000000")
                    .ShowDialog()
                    .Dispose()
                End With
                Me.CANCELADO = False
                Me.Hide()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Creates and connects the fiscal driver, then prints an invoice for positive-sign vouchers or
    ''' a credit note otherwise. Returns False after showing a message when creation, connection or
    ''' printing fails.
    ''' </summary>
    Private Function IF_imprimir_por_controlador_fiscal() As Boolean
        Try
            ' A creation or connection failure returns before any printing, so no sale is
            ' recorded.
            mDriverIF.oDriverImpresoraFiscal = mDriverIF.GetObjectImpresoraFiscal()
        Catch ex As Exception
            oMessageBox.MostrarExepcion("No se pudo inicializar el controlador de la impresora fiscal.", _
                                "Imprimir comprobante factura C en controlador fiscal.", _
                                ex, "Verifique si se han instalado los OCX y si la impresora conicide con el driver configurado." & vbCrLf & _
                                "Verifique las conexiones de los cables, la impresora debe estar encedida, y el puerto serial debe estar habilitado y funcionando.")
            Return False
        End Try

        Try
            mDriverIF.oDriverImpresoraFiscal.Comenzar()
        Catch ex As Exception
            oMessageBox.MostrarExepcion("Error al intentar la conexión con la impresora fiscal", _
                                "Método Comenzar de driver fiscal en Imprimir comprobante C", _
                                ex, "Verifique las conexiones a la impresora y si ha especificado el controlador y parámetros correctos en la sección Imprsora fiscal del menú Parámetros en Archivos.")
            Return False
        End Try

        Dim PuedeActualizarseBaseConDatosFiscales As Boolean

        If oTIPOS_COMPROBANTE.SELECT_SIGNO(PARAMETRO_TIPO_COMPROBANTE) > 0 Then
            PuedeActualizarseBaseConDatosFiscales = IF_Imprimir_por_controlador_fiscal_factura()
        Else
            PuedeActualizarseBaseConDatosFiscales = IF_Imprimir_por_controlador_fiscal_nota_credito()
        End If

        ' After printing, the driver is finalized, disposed and cleared whatever the result, so
        ' the next call builds a fresh one.
        mDriverIF.oDriverImpresoraFiscal.Finalizar()
        mDriverIF.oDriverImpresoraFiscal.Dispose()
        mDriverIF.oDriverImpresoraFiscal = Nothing

        If PuedeActualizarseBaseConDatosFiscales = False Then
            MessageBox.Show("No pudo concluir la impresión y registro de la venta.", "ATENCION", _
                                   MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' Enables or disables the customer, address and sale-condition controls together with Cancel
    ''' and the fiscal print button. The customer number and search button are changed only for
    ''' registered customers, so eventual-customer mode keeps them as they were.
    ''' </summary>
    Private Sub HabilitacionControles(ByVal habilitar As Boolean)
        If Me.opCliente_eventual.Checked = False Then
            txtNumero_cliente.Enabled = habilitar
            cmdBuscarCliente.Enabled = habilitar
        End If
        txtNombre.Enabled = habilitar
        txtNumero_documento.Enabled = habilitar
        txtTipo_documento.Enabled = habilitar
        txtTipo_condicion_iva.Enabled = habilitar
        txtCalle.Enabled = habilitar
        txtNumero_casa.Enabled = habilitar
        txtPiso.Enabled = habilitar
        txtDpto.Enabled = habilitar
        txtLocalidad.Enabled = habilitar
        txtCP.Enabled = habilitar
        txtCodigo_provincia.Enabled = habilitar
        txtTipo_condicion_venta.Enabled = habilitar
        cmdCancelar.Enabled = habilitar
        Me.cmdImprimir_impresora_fiscal.Enabled = habilitar
        opCliente_registrado.Enabled = habilitar
        opCliente_eventual.Enabled = habilitar

    End Sub

End Class
