' Manual sales invoice form: handles its payment dialog, its serie and number fields, the date
' field and its calendar, cancelling, and switching between a registered client and one typed in
' by hand. MostrarDialogoPago picks a treasury collection or payment dialog from the sign of the
' selected voucher type. It passes in the form's treasury entries dataset and, only when the
' dialog is confirmed, takes back the dialog's dataset (and, for collections, the IVA retention).
' Most text boxes select all their text on focus and pass each keystroke to KeyPressed with a
' character category. The number fields are zero-padded when they lose focus.
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mParametros
Imports Fenix_Datos_GT.mTiposGeneral
Imports Fenix_Datos_GT.oARTICULOS_PROVEEDORES
Imports Fenix_Datos_GT.oARTICULOS_VENTAS
Imports Fenix_Datos_GT.oCLIENTES
Imports Fenix_Datos_GT.oMOVIMIENTOS_VENTAS_FACTURAS
Imports Fenix_Datos_GT.oTIPOS_CONDICION_IVA_CLIENTES
Imports Fenix_Datos_GT.oVENDEDORES
Imports Fenix_Datos_GT.oTIPOS_COMPROBANTE
Imports Fenix_Datos_GT.oTIPOS_CONDICION_VENTA
Imports Fenix_Facturacion_Electronica
Imports Fenix_Mensajes_Pantalla
Imports Fenix_Seguridad_SQLServer_GT
Imports GALBERIX.Extensiones

Partial Public Class frmMovimientos_ventas_facturas_manual_A
    Inherits System.Windows.Forms.Form

    ' *************************************************************************************************************************************************************
    '   DECLARACION VARIABLES Y CONSTANTES GLOBALES FORMULARIO 
    ' *************************************************************************************************************************************************************
#Region "REGION DE VARIABLES Y CONSTANTES DEL FORMULARIO"

#End Region

    ' *************************************************************************************************************************************************************
    '   DECLARACION DE DATA SETS DEL FORMULARIO
    ' *************************************************************************************************************************************************************
#Region "REGION DE DATA SET DEL FORMULARIO"
#End Region

    ' *************************************************************************************************************************************************************
    '   VARIABLES Y CONSTANTES LOCALES DEL FORMULARIO
    ' *************************************************************************************************************************************************************
#Region "REGION DE VARIABLES Y CONSTANTES LOCALES DEL FORMULARIO"

#End Region

    ' *************************************************************************************************************************************************************
    '   CONTROLES DEL FORMULARIO
    ' *************************************************************************************************************************************************************
#Region "CONTROLES DEL FORMULARIO"

#End Region

    ' *************************************************************************************************************************************************************
    '   MOSTRAR DIALOGO PAGO EFECTUADO O COBRADO
    ' *************************************************************************************************************************************************************
#Region "MOSTRAR DIALOGO PAGO EFECTUADO O COBRADO"

    ''' <summary>
    ''' Returns True only when the treasury dialog closes without CANCELADO set; on True,
    ''' dsASIENTOS_TESORERIA holds the dialog's dataset. Decimal.Parse and Date.Parse throw
    ''' FormatException under the current culture, so txtImporte_total and txtFecha must hold a
    ''' valid amount and date before this is called.
    ''' </summary>
    Private Function MostrarDialogoPago() As Boolean
        MostrarDialogoPago = False
        ' A voucher type whose sign is POSITIVO opens the collections dialog; any other sign opens
        ' the payments dialog.
        If oTIPOS_COMPROBANTE.SELECT_SIGNO(CType(txtTipo_comprobante.SelectedValue, Int16)) = Fenix_Datos_GT.SignoENUM.POSITIVO Then
            ' My.Forms gives the default instance and recreates it after Dispose, so each call
            ' gets a fresh dialog and every parameter must be set again before ShowDialog.
            With My.Forms.frmMovimientos_tesoreria_cobros
                .PARAMETRO_NUMERO_CAJA = NUMERO_CAJA
                .PARAMETRO_NOMBRE = txtNombre.Text
                .PARAMETRO_TIPO_MOVIMIENTO = TiposMovimientosTesoreriaENUM.FACTURA_VENTA
                .PARAMETRO_NUMERO_LOCAL_MOVIMIENTO = PARAMETRO_NUMERO_LOCAL
                .PARAMETRO_REGISTRO_MOVIMIENTO = PARAMETRO_REGISTRO
                .PARAMETRO_TOTAL_COMPROBANTE = Decimal.Parse(txtImporte_total.Text)
                ' The collections dialog is always opened with retentions turned off.
                .PARAMETRO_ADMITE_RETENCIONES = False
                .PARAMETRO_ASIENTOS_TESORERIA = dsASIENTOS_TESORERIA
                ' The retention is passed in and read back, so a second call starts from the last
                ' confirmed value.
                .PARAMETRO_RETENCION_SUFRIDA_IVA = RetencionIVA
                .PARAMETRO_FECHA = Date.Parse(txtFecha.Text)
                .ShowDialog()
                ' On cancel the form's dataset and retention stay as they were before the call.
                If Not .CANCELADO Then
                    dsASIENTOS_TESORERIA = .PARAMETRO_ASIENTOS_TESORERIA
                    RetencionIVA = .PARAMETRO_RETENCION_SUFRIDA_IVA
                    MostrarDialogoPago = True
                Else
                    MostrarDialogoPago = False
                End If
                ' The results are read before Dispose, so the dialog's values are still available
                ' when they are copied.
                .Dispose()
            End With
        Else
            With My.Forms.frmMovimientos_tesoreria_pagos
                .PARAMETRO_NUMERO_PROVEEDOR = Int32.MinValue
                .PARAMETRO_NUMERO_CAJA = NUMERO_CAJA
                .PARAMETRO_TIPO_MOVIMIENTO = TiposMovimientosTesoreriaENUM.FACTURA_VENTA
                .PARAMETRO_NUMERO_LOCAL_MOVIMIENTO = PARAMETRO_NUMERO_LOCAL
                .PARAMETRO_REGISTRO_MOVIMIENTO = PARAMETRO_REGISTRO
                ' Retentions are allowed only when the document type is CUIT; for example, a DNI
                ' client gets False.
                .PARAMETRO_ADMITE_RETENCIONES = (CType(txtTipo_documento.SelectedValue, Int16) = TiposDocumentoENUM.CUIT)
                .PARAMETRO_TOTAL_COMPROBANTE = Decimal.Parse(txtImporte_total.Text)
                ' The payments dialog names its dataset property differently from the collections
                ' one. RetencionIVA is neither passed to it nor read back, so this branch leaves
                ' RetencionIVA unchanged.
                .PARAMETRO_DATASET_ASIENTOS_TESORERIA = dsASIENTOS_TESORERIA
                .PARAMETRO_FECHA = Date.Parse(txtFecha.Text)
                .ShowDialog()
                If Not .CANCELADO Then
                    dsASIENTOS_TESORERIA = .PARAMETRO_DATASET_ASIENTOS_TESORERIA
                    MostrarDialogoPago = True
                Else
                    MostrarDialogoPago = False
                End If
                .Dispose()
            End With
        End If
    End Function

#End Region

    ' *************************************************************************************************************************************************************
    '   EVENTOS DE TEXTO DE NUMERO1 (SERIE)
    ' *************************************************************************************************************************************************************
#Region "EVENTOS DE TEXTO DE NUMERO1 (SERIE)"

    ''' <summary>
    ''' Selecting all on focus lets a new value replace the old one as it is typed.
    ''' </summary>
    Private Sub txtNumero1_GotFocus(sender As Object, e As EventArgs) Handles txtNumero1.GotFocus
        txtNumero1.SelectAll()
    End Sub

    Private Sub txtNumero1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumero1.KeyPress
        ' KeyPressed decides which keystrokes reach the box, by the category passed in; DIGITOS is
        ' used here.
        KeyPressed(e, KeyPressedENUM.DIGITOS)
    End Sub

    ''' <summary>
    ''' Pads the serie to five digits: "12" becomes "00012". Text that fails Int16.TryParse is left
    ''' as typed. This includes empty text and values above 32767, such as "40000".
    ''' </summary>
    Private Sub txtNumero1_LostFocus(sender As Object, e As EventArgs) Handles txtNumero1.LostFocus
        Dim iNumero10 As Int16 = 0
        If Int16.TryParse(txtNumero1.Text, iNumero10) Then
            txtNumero1.Text = Format(iNumero10, "00000")
        End If
    End Sub

#End Region

    ' *************************************************************************************************************************************************************
    '   EVENTOS DE TEXTO DE NUMERO2 (NÚMERO)
    ' *************************************************************************************************************************************************************
#Region "EVENTOS DE TEXTO DE NUMERO2 (NÚMERO)"

    ''' <summary>
    ''' Selects all on focus, so typing replaces the whole number.
    ''' </summary>
    Private Sub txtNumero2_GotFocus(sender As Object, e As EventArgs) Handles txtNumero2.GotFocus
        txtNumero2.SelectAll()
    End Sub

    ''' <summary>
    ''' Same digit filtering as the serie field.
    ''' </summary>
    Private Sub txtNumero2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumero2.KeyPress
        KeyPressed(e, KeyPressedENUM.DIGITOS)
    End Sub

    ''' <summary>
    ''' Pads the number to eight digits: "345" becomes "00000345". Int64 accepts longer values, and
    ''' those keep all their digits: 123456789 stays "123456789". Empty text is left empty.
    ''' </summary>
    Private Sub txtNumero2_LostFocus(sender As Object, e As EventArgs) Handles txtNumero2.LostFocus
        Dim iNumero20 As Int64 = 0
        If Int64.TryParse(txtNumero2.Text, iNumero20) Then
            txtNumero2.Text = Format(iNumero20, "00000000")
        End If
    End Sub

#End Region

    ' *************************************************************************************************************************************************************
    '   EVENTOS DE TEXTO DE LA FECHA
    ' *************************************************************************************************************************************************************
#Region "EVENTOS DE TEXTO DE LA FECHA"

    ''' <summary>
    ''' Selects all on focus, so a date typed in replaces the old one.
    ''' </summary>
    Private Sub txtFecha_GotFocus(sender As Object, e As EventArgs) Handles txtFecha.GotFocus
        txtFecha.SelectAll()
    End Sub

    ''' <summary>
    ''' The date box goes through KeyPressed with the DIGITOS category, like the number fields.
    ''' </summary>
    Private Sub txtFecha_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFecha.KeyPress
        KeyPressed(e, KeyPressedENUM.DIGITOS)
    End Sub

#End Region

    ' *************************************************************************************************************************************************************
    '   EVENTO CANCELAR
    ' *************************************************************************************************************************************************************
#Region "EVENTO PULSAR EL BOTON DE CANCELAR"

    ''' <summary>
    ''' Asks the user to confirm, then hides the form with CANCELADO set. The form is not closed, so
    ''' the caller can still read CANCELADO once the modal loop ends.
    ''' </summary>
    Private Sub cmdCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click
        ' Any answer other than No counts as confirmation.
        If MessageBox.Show("Está seguro que desea cancelar el comprobante?", "ATENCION", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.No Then
            CANCELADO = True
            Me.Hide()
        End If
    End Sub

#End Region

    ' *************************************************************************************************************************************************************
    '   EVENTO CAMBIO FECHA CALENDARIO
    ' *************************************************************************************************************************************************************
#Region "EVENTO CAMBIO FECHA CALENDARIO"

    ''' <summary>
    ''' Copies the picked date into txtFecha as dd/MM/yyyy, e.g. "05/03/2024".
    ''' </summary>
    Private Sub dtpFecha_CloseUp(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpFecha.CloseUp
        txtFecha.Text = Format(dtpFecha.Value, "dd/MM/yyyy")
        ' Focus is put on txtFecha first, so the TAB sent by SendKeys goes to it and moves focus
        ' on to the next control, as if the date had been typed and tabbed out.
        txtFecha.Focus()
        SendKeys.Send("{TAB}")
    End Sub

#End Region

    ' *************************************************************************************************************************************************************
    '   EVENTOS DE LOS COMBOBOX DEL TIPO DE COMPROBANTE Y TIPO DE REGIMEN
    ' *************************************************************************************************************************************************************
#Region "EVENTOS DE LOS COMBOBOX DEL TIPO DE COMPROBANTE Y TIPO DE REGIMEN"

    ''' <summary>
    ''' Voucher type and regime combos accept alphanumeric keystrokes only.
    ''' </summary>
    Private Sub txtTipo_comprobante_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTipo_comprobante.KeyPress
        KeyPressed(e, KeyPressedENUM.ALFANUMERICOS)
    End Sub

    Private Sub txtTipo_regimen_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTipo_regimen.KeyPress
        KeyPressed(e, KeyPressedENUM.ALFANUMERICOS)
    End Sub

#End Region

    ' *************************************************************************************************************************************************************
    '   EVENTOS DE LOS CAMPOS DEL CLIENTE
    ' *************************************************************************************************************************************************************
#Region "EVENTOS DE LOS CAMPOS DEL CLIENTE"

    ''' <summary>
    ''' With a registered client, the identity fields are locked and come from the client lookup.
    ''' Otherwise they are opened for typing and reset to defaults.
    ''' </summary>
    Private Sub opClienteRegistrado_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles opCliente_registrado.CheckedChanged
        If opCliente_registrado.Checked Then
            txtTipo_documento.Enabled = False
            txtNumero_documento.Enabled = False
            txtNombre.Enabled = False
            txtTipo_condicion_iva.Enabled = False

            txtNumero_cliente.Enabled = True
            cmdBuscarCliente.Enabled = True

            'disparar los eventos para rellenar los datos del cliente
            txtNumero_cliente_LostFocus(sender, e)
            txtNumero_cliente.Focus()
        Else
            ' Editable fields are enabled before being reset, so the default values below land in
            ' active controls.
            txtTipo_documento.Enabled = True
            txtNumero_documento.Enabled = True
            txtNombre.Enabled = True
            txtTipo_condicion_iva.Enabled = True

            txtNumero_cliente.Enabled = False
            cmdBuscarCliente.Enabled = False

            txtNumero_cliente.Text = ""
            ' Setting the document type raises txtTipo_documento_SelectedIndexChanged. Since CUIT
            ' is not CONSUMIDOR_FINAL, that handler leaves txtNumero_documento enabled.
            txtTipo_documento.SelectedValue = TiposDocumentoENUM.CUIT
            txtNumero_documento.Text = ""
            txtNombre.Text = ""
            txtTipo_condicion_iva.SelectedValue = CInt(TiposCondicionIVAClientesENUM.CONSUMIDOR_FINAL)
            ' The sale condition is also reset to CONTADO even though its combo is not enabled or
            ' disabled here.
            txtTipo_condicion_venta.SelectedValue = CInt(TiposCondicionVentaENUM.CONTADO)
            txtCalle.Text = ""
            txtNumero_casa.Text = ""
            txtPiso.Text = ""
            txtDpto.Text = ""
            txtLocalidad.Text = ""
            txtCP.Text = ""
            ' SelectedIndex -1 leaves the province combo with no selection rather than a default
            ' province.
            txtCodigo_provincia.SelectedIndex = -1
            ' Focus goes to the name, the first field a walk-in client fills in.
            txtNombre.Focus()
        End If
    End Sub

#End Region

    ' *************************************************************************************************************************************************************
    '   EVENTOS DE LOS COMBOBOX TIPO DE DOCUMENTO
    ' *************************************************************************************************************************************************************
#Region "EVENTOS DE LOS COMBOBOX TIPO DE DOCUMENTO"

    ''' <summary>
    ''' Enables the document number for any type except CONSUMIDOR_FINAL.
    ''' </summary>
    Private Sub txtTipo_documento_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTipo_documento.SelectedIndexChanged
        ' Acts only when SelectedValue is an Int16; for any other value, including Nothing,
        ' txtNumero_documento keeps its current Enabled state.
        If TypeOf txtTipo_documento.SelectedValue Is Int16 Then
            If CType(txtTipo_documento.SelectedValue, Int16) <> TiposDocumentoENUM.CONSUMIDOR_FINAL Then
                txtNumero_documento.Enabled = True
            Else
                txtNumero_documento.Enabled = False
            End If
        End If
    End Sub

#End Region

    ' *************************************************************************************************************************************************************
    '   EVENTOS DE DIRECCION DEL CLIENTE (CASA, PISO, DPTO, LOCALIDAD, PROVINCIA)
    ' *************************************************************************************************************************************************************
#Region "EVENTOS DE DIRECCION DEL CLIENTE (CASA, PISO, DPTO, LOCALIDAD, PROVINCIA)"

    ''' <summary>
    ''' The address fields select all on focus and filter keys through KeyPressed.
    ''' </summary>
    Private Sub txtNumero_casa_GotFocus(sender As Object, e As EventArgs) Handles txtNumero_casa.GotFocus
        txtNumero_casa.SelectAll()
    End Sub

    Private Sub txtNumero_casa_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumero_casa.KeyPress
        ' House number, floor and apartment accept ALFANUMERICOS_Y_MAS; province uses the narrower
        ' ALFANUMERICOS.
        KeyPressed(e, KeyPressedENUM.ALFANUMERICOS_Y_MAS)
    End Sub

    Private Sub txtPiso_GotFocus(sender As Object, e As EventArgs) Handles txtPiso.GotFocus
        txtPiso.SelectAll()
    End Sub

    Private Sub txtPiso_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPiso.KeyPress
        KeyPressed(e, KeyPressedENUM.ALFANUMERICOS_Y_MAS)
    End Sub

    Private Sub txtDpto_GotFocus(sender As Object, e As EventArgs) Handles txtDpto.GotFocus
        txtDpto.SelectAll()
    End Sub

    Private Sub txtDpto_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDpto.KeyPress
        KeyPressed(e, KeyPressedENUM.ALFANUMERICOS_Y_MAS)
    End Sub

    Private Sub txtProvincia_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigo_provincia.KeyPress
        KeyPressed(e, KeyPressedENUM.ALFANUMERICOS)
    End Sub

#End Region

    ' *************************************************************************************************************************************************************
    '   EVENTOS RELACIONADOS CON EL TIPO DE CONDICION DE IVA DEL CLIENTE
    ' *************************************************************************************************************************************************************
#Region "EVENTOS RELACIONADOS CON EL TIPO DE CONDICION DE IVA DEL CLIENTE"

    Private Sub txtTipo_condicion_iva_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTipo_condicion_iva.SelectedIndexChanged
        If txtTipo_condicion_iva.DisplayMember <> "" Then
            If TypeOf txtTipo_condicion_iva.SelectedValue Is Int16 Then
            End If
        End If
    End Sub

#End Region

    ' *************************************************************************************************************************************************************
    '   EVENTOS DE VENDEDOR
    ' *************************************************************************************************************************************************************
#Region "EVENTOS DE VENDEDOR"

    ''' <summary>
    ''' The seller number accepts alphanumeric keystrokes, not only digits.
    ''' </summary>
    Private Sub txtNumero_vendedor_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtNumero_vendedor.KeyPress
        KeyPressed(e, KeyPressedENUM.ALFANUMERICOS)
    End Sub

#End Region


End Class
