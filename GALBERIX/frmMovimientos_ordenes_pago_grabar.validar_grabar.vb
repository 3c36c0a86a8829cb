' Builds, checks and saves a payment order from a form with two editable grids: purchase invoices
' and other concepts, each followed by a call to TOTALIZA. ValidaDatos checks the header fields in
' a fixed order and stops at the first failure. For a registered supplier it also overwrites the
' document type and number from the supplier table. For a non-zero total it ends by opening a
' payment or receipt dialog through MOSTRAR_DIALOGO_PAGO, which leaves dsASIENTOS_TESORERIA and
' the three retention values on the form. GRABAR_ORDEN_PAGO copies the form's rows into
' dsORDENES_PAGO and passes them, with those values, to a single insert or update inside one SQL
' transaction.
Imports System.Data.Sql
Imports Newtonsoft.Json
Imports System.Data.SqlClient
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mTiposGeneral
Imports Fenix_Datos_GT.mTiposTesoreria
Imports Fenix_Mensajes_Pantalla
Imports GALBERIX.Module1
Imports GALBERIX.DataSetMovimientos_tesoreria_ordenes_pago
Imports Fenix_Datos_GT.mDB
Imports Fenix_Datos_GT.Module2

Partial Public Class frmMovimientos_ordenes_pago_grabar
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' AcceptChanges makes any row deletion in COMPRAS_FACTURAS final, so a removed invoice leaves
    ''' the table instead of staying marked Deleted, where GRABAR_ORDEN_PAGO's loop over the table
    ''' would still meet it.
    ''' </summary>
    Private Sub QuitarToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles QuitarToolStripButton.Click
        If dgCOMPRAS_FACTURAS.CurrentRow Is Nothing Then
            MessageBox.Show("No ha seleccionado el comprobante que desea quitar.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        dgCOMPRAS_FACTURAS.Rows.Remove(dgCOMPRAS_FACTURAS.CurrentRow)
        dsMovimientos_ordenes_pago.COMPRAS_FACTURAS.AcceptChanges()

        ' The registered supplier's number becomes editable again only once no invoice is left.
        If opProveedor.Checked And dgCOMPRAS_FACTURAS.Rows.Count = 0 Then
            txtNumero_proveedor.Enabled = True
        End If

        ' Totals are recomputed after every change to either grid, here and in the other-concept
        ' handlers below.
        TOTALIZA()

    End Sub

    Private Sub ModificarRenglonToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ModificarRenglonToolStripButton.Click
        Dim fila As DataSetMovimientos_tesoreria_ordenes_pago.COMPRAS_FACTURASRow

        If dgCOMPRAS_FACTURAS.CurrentRow Is Nothing Then
            MessageBox.Show("No ha seleccionado el comprobante que desea modificar.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        ' The REGISTRO cell of the selected grid row is the key for FindByREGISTRO, which returns
        ' the row whose IMPORTE is changed.
        Dim registro As Integer = CInt(dgCOMPRAS_FACTURAS.CurrentRow.Cells(dgcRegistro.Name).Value)
        fila = dsMovimientos_ordenes_pago.COMPRAS_FACTURAS.FindByREGISTRO(registro)

        ' The dialog gets the invoice's outstanding balance. On accept, the typed amount replaces
        ' IMPORTE. Decimal.Parse throws if the text is not a number.
        With frmMovimientos_ordenes_pago_modificar_importe
            .PARAMETRO_SALDO = fila.SALDO_FACTURA
            .ShowDialog()

            If Not .CANCELADO Then
                fila = dsMovimientos_ordenes_pago.COMPRAS_FACTURAS.FindByREGISTRO(registro)
                fila.IMPORTE = Decimal.Parse(.txtImporte.Text)
                TOTALIZA()
            End If

            ' Disposing the default form instance makes the next use of
            ' frmMovimientos_ordenes_pago_modificar_importe create a fresh one.
            .Dispose()
        End With

    End Sub

    ''' <summary>
    ''' The context-menu items below reuse the toolbar handlers, so menu and toolbar behave the
    ''' same.
    ''' </summary>
    Private Sub AgregarToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AgregarToolStripMenuItem.Click
        AgregarFacturaToolStripButton_Click(sender, e)
    End Sub

    Private Sub BorrarToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BorrarToolStripMenuItem.Click
        QuitarToolStripButton_Click(sender, e)
    End Sub

    Private Sub ModificarImporteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ModificarImporteToolStripMenuItem.Click
        ModificarRenglonToolStripButton_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Checks run in a fixed order. The first failure shows a message, often focuses the field and
    ''' returns False. A zero total returns True without any dialog. Any other accepted total
    ''' returns whatever the payment dialog returns.
    ''' </summary>
    Private Function ValidaDatos() As Boolean
        Dim NUMERO_PROVEEDOR As Integer

        If txtCodigo_imputacion.Text <> "" Then
            If Not oTABLA_CUENTAS_CONTABLES.EXISTE(txtCodigo_imputacion.Text) Then
                oMessageBox.MostrarError("Código de cuenta inexistente.", "Ordenes de pago", "", Nothing)
                txtCodigo_imputacion.Focus()
                ValidaDatos = False
                Exit Function
            End If
        End If

        If txtTipo_documento.SelectedValue Is Nothing Then
            MessageBox.Show("No seleccionó el tipo de documento.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtTipo_documento.Focus()
            ValidaDatos = False
            Exit Function
        End If

        ' Only document type 1 gets the CUIT/CUIL check-digit test through CuitValido.
        If CShort(txtTipo_documento.SelectedValue) = 1 Then
            If Not CuitValido(txtNumero_documento.Text) Then
                MessageBox.Show("Número de CUIT/CUIL inválido.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtNumero_documento.Focus()
                ValidaDatos = False
                Exit Function
            End If
        End If

        If txtNombre.Text = "" Then
            MessageBox.Show("Falta indicar el Nombre.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtNombre.Focus()
            ValidaDatos = False
            Exit Function
        End If

        ' For a registered supplier, the number must parse and exist. The document type and number
        ' shown are then replaced with the supplier's stored ones, so the saved identity comes
        ' from the supplier record.
        If opProveedor.Checked Then
            If Not Integer.TryParse(txtNumero_proveedor.Text, NUMERO_PROVEEDOR) Then
                MessageBox.Show("Número de proveedor incorrecto.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                ValidaDatos = False
                Exit Function
            Else
                If Not oTABLA_PROVEEDORES.EXISTE(NUMERO_PROVEEDOR) Then
                    MessageBox.Show("Número de proveedor inexistente.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    ValidaDatos = False
                    Exit Function
                Else
                    'En la rutina está actualizado el número de documento y el tipo de documento
                    txtTipo_documento.SelectedValue = oTABLA_PROVEEDORES.SELECT_TIPO_DOCUMENTO(NUMERO_PROVEEDOR)
                    txtNumero_documento.Text = oTABLA_PROVEEDORES.SELECT_NUMERO_DOCUMENTO(NUMERO_PROVEEDOR)
                End If
            End If
        Else
            ' For an unregistered payee, a document that already belongs to a registered supplier
            ' is rejected. The message names that supplier's number so the user can switch
            ' options.
            If txtNumero_documento.Text <> "" Then
                If oTABLA_PROVEEDORES.EXISTE_DOCUMENTO(CShort(txtTipo_documento.SelectedValue), txtNumero_documento.Text) Then
                    MessageBox.Show("El número de documento indicado corresponde al proveedor registrado Número " & oTABLA_PROVEEDORES.SELECT_NUMERO(CShort(txtTipo_documento.SelectedValue), txtNumero_documento.Text) & ". Cambie el tipo de proveedor a Registrado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    ValidaDatos = False
                    Exit Function
                End If
            End If

            ' Integer.MinValue marks "no supplier". GRABAR_ORDEN_PAGO and MOSTRAR_DIALOGO_PAGO use
            ' the same marker.
            NUMERO_PROVEEDOR = Integer.MinValue
        End If

        ' Negative totals are rejected here. Together with the zero check below, this means only a
        ' positive total reaches MOSTRAR_DIALOGO_PAGO from this function.
        If Decimal.Parse(txtTotal_orden_pago.Text) < 0D Then
            oMessageBox.MostrarError("El importe menor que cero no está admitido.", "MOVIMIENTOS > ORDENES DE PAGO > Grabar", "", Nothing)
            ValidaDatos = False
            Exit Function
        End If

        ' The income-tax retention regime code is optional. When given, it must be an integer
        ' found in the retention regime table.
        If txtCodigo_regimen_retencion_ganancias.Text <> "" Then
            Dim CODIGO_REGIMEN As Integer
            If Not Integer.TryParse(txtCodigo_regimen_retencion_ganancias.Text, CODIGO_REGIMEN) Then
                oMessageBox.MostrarError("Código de régimen de retención de ganancias inválido.", "MOVIMIENTOS > ORDENES DE PAGO > Grabar", "", Nothing)
                ValidaDatos = False
                Exit Function
            Else
                If Not oTABLA_MEDIOS_PAGO_RETENCION_GANANCIAS.EXISTE_CODIGO_REGIMEN(CODIGO_REGIMEN) Then
                    oMessageBox.MostrarError("Código de régimen de retención de ganancias inexistente.", "MOVIMIENTOS > ORDENES DE PAGO > Grabar", "", Nothing)
                    ValidaDatos = False
                    Exit Function
                End If
            End If
        End If


        ' VB's And does not short-circuit, so the supplier's advance balance is always queried
        ' here, even when imputation rows exist or the supplier is the MinValue marker. The prompt
        ' appears only when no treasury entries exist yet. Its default button is No, and No moves
        ' to tab index 2 and fails validation.
        If Not Decimal.Parse(txtTotal_orden_pago.Text) = 0D Then
            If dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES.Rows.Count = 0 Then
                If dsMovimientos_ordenes_pago.ORDENES_PAGO_IMPUTACION_PAGOS_A_CUENTA.Rows.Count = 0 And
                    oTABLA_PROVEEDORES.SELECT_SALDO_ADELANTO_TIPO_PROVEEDORES(NUMERO_PROVEEDOR) <> 0 Then
                    If MessageBox.Show("El proveedor tiene pagos a cuenta en su haber pero no se han hecho imputaciones de pago a cuenta." & vbCrLf & vbCrLf & "Ignorar y continuar?", "ATENCION", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2) = System.Windows.Forms.DialogResult.No Then
                        TabControl1.SelectedIndex = 2
                        ValidaDatos = False
                        Exit Function
                    End If
                End If

            End If

            If Not MOSTRAR_DIALOGO_PAGO() Then
                ValidaDatos = False
            Else
                ValidaDatos = True
            End If
        Else
            ValidaDatos = True
        End If

    End Function

    ''' <summary>
    ''' All three output tables are cleared first, so repeated attempts on the same form do not pile
    ''' up rows. The function returns False only when the licence has expired. A database error
    ''' propagates as an exception.
    ''' </summary>
    Private Function GRABAR_ORDEN_PAGO() As Boolean
        dsORDENES_PAGO.ORDENES_PAGO_FACTURAS.Rows.Clear()
        dsORDENES_PAGO.ORDENES_PAGO_OTROS_CONCEPTOS.Rows.Clear()
        dsORDENES_PAGO.ORDENES_PAGO_IMPUTACION_PAGOS_A_CUENTA.Rows.Clear()

        Dim TIPO_DOCUMENTO As TiposDocumentoENUM

        Dim NUMERO_PROVEEDOR As Integer

        If opProveedor.Checked = True Then
            ' Integer.Parse throws on a non-integer supplier number. ValidaDatos runs the same
            ' check with TryParse.
            NUMERO_PROVEEDOR = Integer.Parse(txtNumero_proveedor.Text)
        Else
            NUMERO_PROVEEDOR = Integer.MinValue
        End If

        TIPO_DOCUMENTO = CShort(txtTipo_documento.SelectedValue)
        ' For document type 99, the document number is blanked in the text box itself, so both the
        ' saved value and the form show it empty.
        If TIPO_DOCUMENTO = 99 Then
            txtNumero_documento.Text = ""
        End If

        Dim CODIGO_PROVINCIA As Short

        ' A province combo with no value gives Short.MinValue, used as the "no province" marker.
        If Not txtCodigo_provincia.SelectedValue Is DBNull.Value Then
            CODIGO_PROVINCIA = CShort(txtCodigo_provincia.SelectedValue)
        Else
            CODIGO_PROVINCIA = Short.MinValue
        End If

        dsORDENES_PAGO.ORDENES_PAGO_FACTURAS.Rows.Clear()

        ' Each invoice row is copied with its register, description and the amount being paid now,
        ' which may have been edited below the invoice balance.
        For Each Fila_Facturas As DataSetMovimientos_tesoreria_ordenes_pago.COMPRAS_FACTURASRow In dsMovimientos_ordenes_pago.COMPRAS_FACTURAS

            Dim nueva_compra_factura As DataSetORDENES_PAGO.ORDENES_PAGO_FACTURASRow
            nueva_compra_factura = dsORDENES_PAGO.ORDENES_PAGO_FACTURAS.NewORDENES_PAGO_FACTURASRow()

            nueva_compra_factura.REGISTRO_FACTURA = Fila_Facturas.REGISTRO
            nueva_compra_factura.DESCRIPCION = Fila_Facturas.DESCRIPCION
            nueva_compra_factura.IMPORTE = Fila_Facturas.IMPORTE

            dsORDENES_PAGO.ORDENES_PAGO_FACTURAS.AddORDENES_PAGO_FACTURASRow(nueva_compra_factura)

        Next


        Dim RENGLON As Integer = 0

        ' Each other-concept row contributes its detail and amount.
        For Each Fila_Otros_Conceptos As DataSetMovimientos_tesoreria_ordenes_pago.ORDENES_PAGO_OTROS_CONCEPTOSRow In dsMovimientos_ordenes_pago.ORDENES_PAGO_OTROS_CONCEPTOS
            RENGLON += 1

            Dim nuevo_otros_conceptos As DataSetORDENES_PAGO.ORDENES_PAGO_OTROS_CONCEPTOSRow
            nuevo_otros_conceptos = dsORDENES_PAGO.ORDENES_PAGO_OTROS_CONCEPTOS.NewORDENES_PAGO_OTROS_CONCEPTOSRow()

            nuevo_otros_conceptos.DETALLE = Fila_Otros_Conceptos.DETALLE
            nuevo_otros_conceptos.IMPORTE = Fila_Otros_Conceptos.IMPORTE


            dsORDENES_PAGO.ORDENES_PAGO_OTROS_CONCEPTOS.AddORDENES_PAGO_OTROS_CONCEPTOSRow(nuevo_otros_conceptos)

        Next

        'Pagos a cuenta usados para pagar este pago
        For Each Fila_Imputaciones_Pagos_A_Cuenta As DataSetMovimientos_tesoreria_ordenes_pago.ORDENES_PAGO_IMPUTACION_PAGOS_A_CUENTARow In dsMovimientos_ordenes_pago.ORDENES_PAGO_IMPUTACION_PAGOS_A_CUENTA
            ' Each previous payment on account applied to this order is copied with the register
            ' of the order it came from and the amount used.
            Dim nuevo_imputacion_pagos_a_cuenta As DataSetORDENES_PAGO.ORDENES_PAGO_IMPUTACION_PAGOS_A_CUENTARow
            nuevo_imputacion_pagos_a_cuenta = dsORDENES_PAGO.ORDENES_PAGO_IMPUTACION_PAGOS_A_CUENTA.NewORDENES_PAGO_IMPUTACION_PAGOS_A_CUENTARow()
            nuevo_imputacion_pagos_a_cuenta.REGISTRO_ORDEN_PAGO = Fila_Imputaciones_Pagos_A_Cuenta.REGISTRO_ORDEN_PAGO
            nuevo_imputacion_pagos_a_cuenta.IMPORTE = Fila_Imputaciones_Pagos_A_Cuenta.IMPORTE
            dsORDENES_PAGO.ORDENES_PAGO_IMPUTACION_PAGOS_A_CUENTA.AddORDENES_PAGO_IMPUTACION_PAGOS_A_CUENTARow(nuevo_imputacion_pagos_a_cuenta)
        Next


        Dim CODIGO_REGIMEN_RETENCION_GANANCIAS As Integer

        ' An empty regime code is sent as Integer.MinValue, the same marker used for the supplier
        ' and province.
        If txtCodigo_regimen_retencion_ganancias.Text <> "" Then
            CODIGO_REGIMEN_RETENCION_GANANCIAS = Integer.Parse(txtCodigo_regimen_retencion_ganancias.Text)
        Else
            CODIGO_REGIMEN_RETENCION_GANANCIAS = Integer.MinValue
        End If


        ' The licence check comes after the dataset copies but before the connection opens. An
        ' expired licence leaves the database untouched.
        If oDatosLicencia.LICENCIA_VENCIDA(FECHA) Then
            GRABAR_ORDEN_PAGO = False
            Exit Function
        End If

        ' One transaction covers the order and, for new orders, the point-of-sale counter. If an
        ' exception occurs before Commit, disposing the connection rolls the pending transaction
        ' back.
        Using CN As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            CN.Open()
            Dim TR As SqlTransaction = CN.BeginTransaction

            ' A PARAMETRO_REGISTRO of 0 means a new order. INSERT's result is stored back in
            ' PARAMETRO_REGISTRO, so a later save from the same form takes the update branch.
            If PARAMETRO_REGISTRO = 0 Then
                PARAMETRO_REGISTRO = oORDENES_PAGO.INSERT(TR, TiposFormaEmisionOrdenPagoENUM.EMISION_OFF_LINE, FECHA, PARAMETRO_PUNTO_VENTA, NUMERO2,
                                                          txtCodigo_imputacion.Text, NUMERO_PROVEEDOR, txtNombre.Text,
                                                          TIPO_DOCUMENTO, txtNumero_documento.Text, txtCalle.Text, txtNumero_casa.Text, txtPiso.Text,
                                                          txtDpto.Text, txtLocalidad.Text, txtCP.Text, CODIGO_PROVINCIA,
                                                          txtDescripcion.Text, Decimal.Parse(txtTotal_facturas.Text),
                                                          Decimal.Parse(txtTotal_otros.Text), Decimal.Parse(txtImporte_adelanto.Text), Decimal.Parse(txtTotal_importe_imputaciones_pago_a_cuenta.Text),
                                                          Decimal.Parse(txtTotal_orden_pago.Text), IMPORTE_RETENCIONES(), TiposMonedaENUM.PESOS_ARGENTINOS, 1D,
                                                          PARAMETRO_NUMERO_CAJA, oTABLA_CAJAS.SELECT_NUMERO_CIERRE(PARAMETRO_NUMERO_CAJA),
                                                          CODIGO_REGIMEN_RETENCION_GANANCIAS,
                                                          dsORDENES_PAGO, dsASIENTOS_TESORERIA, RetencionPracticadaGanancias, RetencionPracticadaIVA, RetencionPracticadaSUSS, Application.ProductVersion, Nothing)

                ' The point-of-sale order number is advanced with NUMERO2 inside the same
                ' transaction, so it moves only if the insert also commits.
                oTABLA_PUNTOS_VENTA.UPDATE_NUMERO_ORDEN_PAGO(TR, PARAMETRO_PUNTO_VENTA, NUMERO2)

            Else
                ' Compared with the insert, the update also takes IMPORTE_PAGO_A_CUENTA_IMPUTADO.
                ' It takes no cash-closure number, version or trailing argument, and leaves the
                ' point-of-sale number unchanged.
                oORDENES_PAGO.UPDATE(TR, PARAMETRO_REGISTRO, TiposFormaEmisionOrdenPagoENUM.EMISION_OFF_LINE, FECHA, PARAMETRO_PUNTO_VENTA, NUMERO2,
                                                          txtCodigo_imputacion.Text, NUMERO_PROVEEDOR, txtNombre.Text,
                                                          TIPO_DOCUMENTO, txtNumero_documento.Text, txtCalle.Text, txtNumero_casa.Text, txtPiso.Text,
                                                          txtDpto.Text, txtLocalidad.Text, txtCP.Text, CODIGO_PROVINCIA,
                                                          txtDescripcion.Text, Decimal.Parse(txtTotal_facturas.Text),
                                                          Decimal.Parse(txtTotal_otros.Text),
                                                          Decimal.Parse(txtImporte_adelanto.Text), Decimal.Parse(txtTotal_importe_imputaciones_pago_a_cuenta.Text),
                                                          Decimal.Parse(txtTotal_orden_pago.Text), IMPORTE_PAGO_A_CUENTA_IMPUTADO, IMPORTE_RETENCIONES(), TiposMonedaENUM.PESOS_ARGENTINOS, 1D,
                                                          PARAMETRO_NUMERO_CAJA, CODIGO_REGIMEN_RETENCION_GANANCIAS,
                                                          dsORDENES_PAGO, dsASIENTOS_TESORERIA,
                                                          RetencionPracticadaGanancias, RetencionPracticadaIVA, RetencionPracticadaSUSS)
            End If

            TR.Commit()
        End Using

        ' True is reached only after a successful Commit.
        GRABAR_ORDEN_PAGO = True


    End Function

    ''' <summary>
    ''' The sign of the total picks the dialog. Positive totals go to the payments form; zero or
    ''' negative totals go to the receipts form. From ValidaDatos only positive totals arrive, so
    ''' there only the payments branch runs. Cancelling returns False and leaves the form's treasury
    ''' and retention values unchanged.
    ''' </summary>
    Private Function MOSTRAR_DIALOGO_PAGO() As Boolean
        Dim numero_proveedor As Integer

        MOSTRAR_DIALOGO_PAGO = False


        If opProveedor.Checked = True Then
            numero_proveedor = Integer.Parse(txtNumero_proveedor.Text)
        End If

        If Math.Sign(Decimal.Parse(txtTotal_orden_pago.Text)) = 1 Then
            With frmMovimientos_tesoreria_pagos
                ' The supplier number sent depends on whether the text box is empty, not on
                ' opProveedor.
                If txtNumero_proveedor.Text <> "" Then
                    .PARAMETRO_NUMERO_PROVEEDOR = Integer.Parse(txtNumero_proveedor.Text)
                Else
                    .PARAMETRO_NUMERO_PROVEEDOR = System.Int32.MinValue
                End If

                .PARAMETRO_TIPO_DOCUMENTO = CShort(txtTipo_documento.SelectedValue)
                .PARAMETRO_NUMERO_DOCUMENTO = txtNumero_documento.Text
                .PARAMETRO_NUMERO_CAJA = PARAMETRO_NUMERO_CAJA

                .PARAMETRO_TIPO_MOVIMIENTO = TiposMovimientosTesoreriaENUM.ORDENES_DE_PAGO

                .PARAMETRO_NUMERO_LOCAL_MOVIMIENTO = P_NUMERO_LOCAL

                .PARAMETRO_REGISTRO_MOVIMIENTO = PARAMETRO_REGISTRO

                ' In this branch, retentions are allowed whenever a document number is present.
                ' The receipts branch allows them only for document type 1.
                .PARAMETRO_ADMITE_RETENCIONES = (txtNumero_documento.Text <> "")

                .PARAMETRO_TOTAL_COMPROBANTE = Decimal.Parse(txtTotal_orden_pago.Text)

                ' The dialog receives the form's treasury-entry dataset and current retention
                ' values. On accept, all four are taken back from the dialog.
                .PARAMETRO_DATASET_ASIENTOS_TESORERIA = dsASIENTOS_TESORERIA

                .PARAMETRO_RETENCION_PRACTICADA_GANANCIAS = RetencionPracticadaGanancias
                .PARAMETRO_RETENCION_PRACTICADA_IVA = RetencionPracticadaIVA
                .PARAMETRO_RETENCION_PRACTICADA_SUSS = RetencionPracticadaSUSS

                .PARAMETRO_TESORERIA_ORDENES_PAGO = dsMovimientos_ordenes_pago
                .PARAMETRO_FECHA = FECHA

                If txtCodigo_regimen_retencion_ganancias.Text <> "" Then
                    .PARAMETRO_CODIGO_REGIMEN_RETENCION_GANANCIAS = Integer.Parse(txtCodigo_regimen_retencion_ganancias.Text)
                Else
                    .PARAMETRO_CODIGO_REGIMEN_RETENCION_GANANCIAS = Integer.MinValue
                End If

                .ShowDialog()

                If .CANCELADO = False Then
                    dsASIENTOS_TESORERIA = .PARAMETRO_DATASET_ASIENTOS_TESORERIA
                    Me.RetencionPracticadaGanancias = .PARAMETRO_RETENCION_PRACTICADA_GANANCIAS
                    Me.RetencionPracticadaIVA = .PARAMETRO_RETENCION_PRACTICADA_IVA
                    Me.RetencionPracticadaSUSS = .PARAMETRO_RETENCION_PRACTICADA_SUSS

                    MOSTRAR_DIALOGO_PAGO = True
                Else
                    MOSTRAR_DIALOGO_PAGO = False
                End If

                ' Disposing the default instance makes the next payment dialog start from a fresh
                ' form.
                .Dispose()
            End With
        Else


            With frmMovimientos_tesoreria_cobros
                .PARAMETRO_NOMBRE = txtNombre.Text
                .PARAMETRO_NUMERO_CAJA = PARAMETRO_NUMERO_CAJA

                .PARAMETRO_TIPO_MOVIMIENTO = TiposMovimientosTesoreriaENUM.ORDENES_DE_PAGO

                .PARAMETRO_NUMERO_LOCAL_MOVIMIENTO = P_NUMERO_LOCAL
                .PARAMETRO_REGISTRO_MOVIMIENTO = PARAMETRO_REGISTRO

                ' The receipts form gets the total with its sign flipped; for example, a total of
                ' -150 is passed as 150.
                .PARAMETRO_TOTAL_COMPROBANTE = -(Decimal.Parse(txtTotal_orden_pago.Text))

                .PARAMETRO_ADMITE_RETENCIONES = (CShort(txtTipo_documento.SelectedValue) = 1)



                .PARAMETRO_ASIENTOS_TESORERIA = dsASIENTOS_TESORERIA
                .PARAMETRO_FECHA = FECHA
                .ShowDialog()

                If .CANCELADO = False Then
                    dsASIENTOS_TESORERIA = .PARAMETRO_ASIENTOS_TESORERIA
                    MOSTRAR_DIALOGO_PAGO = True
                Else
                    MOSTRAR_DIALOGO_PAGO = False
                End If

                .Dispose()
            End With
        End If


    End Function


    ''' <summary>
    ''' A name made only of spaces becomes empty here, which ValidaDatos then rejects.
    ''' </summary>
    Private Sub txtNombre_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNombre.LostFocus
        txtNombre.Text = txtNombre.Text.Trim
    End Sub

    ''' <summary>
    ''' renglon_otros_conceptos grows by one per added concept and gives each row a distinct RENGLON
    ''' key, which FindByRENGLON later uses. Removal does not lower it, so numbers are not reused.
    ''' The binding source is moved onto the new row.
    ''' </summary>
    Private Sub AgregarOtrosConceptosToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AgregarOtrosConceptosToolStripButton.Click
        With frmMovimientos_ordenes_pago_otros_conceptos
            .ShowDialog()

            If Not .cancelado Then
                renglon_otros_conceptos += 1
                Dim nuevo_otro As DataSetMovimientos_tesoreria_ordenes_pago.ORDENES_PAGO_OTROS_CONCEPTOSRow
                nuevo_otro = dsMovimientos_ordenes_pago.ORDENES_PAGO_OTROS_CONCEPTOS.NewORDENES_PAGO_OTROS_CONCEPTOSRow()

                nuevo_otro.RENGLON = renglon_otros_conceptos
                nuevo_otro.DETALLE = .txtDetalle.Text
                nuevo_otro.IMPORTE = Decimal.Parse(.txtImporte.Text)

                dsMovimientos_ordenes_pago.ORDENES_PAGO_OTROS_CONCEPTOS.AddORDENES_PAGO_OTROS_CONCEPTOSRow(nuevo_otro)
                bsORDENES_PAGO_OTROS_CONCEPTOS.Position = bsORDENES_PAGO_OTROS_CONCEPTOS.Find("RENGLON", renglon_otros_conceptos)

                TOTALIZA()
            End If
            .Dispose()
        End With
    End Sub

    Private Sub ModificarOtrosConceptosToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ModificarOtrosConceptosToolStripButton.Click

        If dgORDENES_PAGO_OTROS_CONCEPTOS.CurrentRow Is Nothing Then
            MessageBox.Show("No ha seleccionado el registro.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        With frmMovimientos_ordenes_pago_otros_conceptos
            .txtDetalle.Text = dgORDENES_PAGO_OTROS_CONCEPTOS.CurrentRow.Cells(dgcOtros_conceptos_detalle.Index).Value.ToString
            ' The "###,###,##0.00" format shows two decimals with group separators, for example
            ' 1234.5 as 1,234.50 in a comma-grouping culture. Decimal.Parse reads that text back
            ' on accept.
            .txtImporte.Text = Format(dgORDENES_PAGO_OTROS_CONCEPTOS.CurrentRow.Cells(dgcOtros_conceptos_importe.Index).Value, "###,###,##0.00")

            .ShowDialog()

            If Not .cancelado Then

                Dim fila As DataSetMovimientos_tesoreria_ordenes_pago.ORDENES_PAGO_OTROS_CONCEPTOSRow
                Dim renglon As Integer

                ' The row to change is found by the RENGLON value in the grid, not by grid
                ' position, so sorting the grid does not affect which row is edited.
                renglon = CInt(dgORDENES_PAGO_OTROS_CONCEPTOS.CurrentRow.Cells(dgcOtros_conceptos_renglon.Index).Value)

                fila = dsMovimientos_ordenes_pago.ORDENES_PAGO_OTROS_CONCEPTOS.FindByRENGLON(renglon)

                fila.DETALLE = .txtDetalle.Text
                fila.IMPORTE = Decimal.Parse(.txtImporte.Text)

                bsORDENES_PAGO_OTROS_CONCEPTOS.DataSource = dsMovimientos_ordenes_pago.ORDENES_PAGO_OTROS_CONCEPTOS

                TOTALIZA()
            End If
            .Dispose()
        End With
    End Sub

    ''' <summary>
    ''' Removal works as for invoices. AcceptChanges makes the deletion final before the totals are
    ''' recomputed.
    ''' </summary>
    Private Sub QuitarOtrosConceptosToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles QuitarOtrosConceptosToolStripButton.Click
        If dgORDENES_PAGO_OTROS_CONCEPTOS.CurrentRow Is Nothing Then
            MessageBox.Show("No ha seleccionado el registro.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        dgORDENES_PAGO_OTROS_CONCEPTOS.Rows.Remove(dgORDENES_PAGO_OTROS_CONCEPTOS.CurrentRow)
        dsMovimientos_ordenes_pago.ORDENES_PAGO_OTROS_CONCEPTOS.AcceptChanges()

        TOTALIZA()
    End Sub

    ''' <summary>
    ''' This handler acts only when the registered-supplier option becomes checked. It locks the
    ''' identity fields, which ValidaDatos fills from the supplier record, and enables supplier
    ''' lookup, advance amount and new-supplier entry.
    ''' </summary>
    Private Sub opRegistrado_CheckedChanged(sender As Object, e As EventArgs) Handles opProveedor.CheckedChanged
        If opProveedor.Checked Then
            txtTipo_documento.Enabled = False
            txtNumero_documento.Enabled = False
            txtNombre.Enabled = False

            txtNumero_proveedor.Enabled = True
            cmdBuscarCuenta.Enabled = True
            txtImporte_adelanto_ctacte.Enabled = True
            cmdNuevo_proveedor.Enabled = True

            txtNumero_proveedor.Focus()
        End If
    End Sub

    Private Sub LimpiarPantalla()

    End Sub


    ''' <summary>
    ''' F3 in the supplier number box runs the same search as the search button.
    ''' </summary>
    Private Sub txtNumero_proveedor_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNumero_proveedor.KeyDown
        If e.KeyCode = Keys.F3 Then
            cmdBuscarCuenta_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Keystrokes go to Module1.KeyPressed with NUMEROS_ENTEROS. Integer.Parse elsewhere in this
    ''' file still needs the text to be an integer.
    ''' </summary>
    Private Sub txtNumero_proveedor_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumero_proveedor.KeyPress
        Module1.KeyPressed(e, KeyPressedENUM.NUMEROS_ENTEROS)
    End Sub


End Class
