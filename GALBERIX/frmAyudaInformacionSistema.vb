' Fills a read-only style help form with product, version, machine fingerprint and license details
' in one pass when it loads. Load collects the fingerprint, product name, installed version and
' the latest published version from a web service. It then fills one of two license sections:
' hardkey or fingerprint control goes to SeccionHARDKey, anything else to
' SeccionLicenciaNOHARDKey. Both sections set the module checkboxes, and each checkbox's
' CheckedChanged handler writes its state straight back into the shared oGT_MODULOS_HABILITADOS
' flags.
Imports Fenix_Datos_GT
Imports Fenix_Mensajes_Pantalla
Imports ZenlaNix
Imports Fenix_Encripta_Lib
Public Class frmAyudaInformacionSistema

    Private version_reciente As String
    Private fecha_version_reciente As String = ""
    Private fecha_vencimiento_hardkey As String
    Private cantidad_licencias_hardkey As String

    Private Sub frmHerramientasInfo_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        SeccionFingerPrint()

        SeccionProducto()

        SeccionVersion()

        SeccionMelriliaWebService()

        ' Exit Sub keeps the two license sections exclusive, so the no-hardkey section runs only
        ' for control types other than these two.
        If oDatosLicencia.TIPO_CONTOL_LICENCIA = "FINGERPRINT" Or oDatosLicencia.TIPO_CONTOL_LICENCIA = "HARDKEY" Then

            SeccionHARDKey()

            Exit Sub

        End If

        SeccionLicenciaNOHARDKey()


    End Sub

    Private Sub cmdSalir_Click(sender As System.Object, e As System.EventArgs) Handles cmdSalir.Click
        Me.Close()
    End Sub

    Private Sub SeccionFingerPrint()

        txtFingerprint.Text = Fenix_Hardware_Finger_Print.oFingerPrintPC.GetUniqueSystemFingerprint

    End Sub

    Private Sub SeccionProducto()

        txtNombre_producto.Text = Application.ProductName
        txtProgramador.Text = "ING. MARCOS L. DOMINGUEZ"

    End Sub

    Private Sub SeccionVersion()

        txtVersion_instalada.Text = Application.ProductVersion
        ' The build date constant is shown day first, for example 09/12 for the ninth of December.
        txtFecha_version_instalada.Text = Format(oVERSION.CONST_VERSION_FECHA_CODIGO_FUENTE, "dd/MM/yyyy")

    End Sub

    ''' <summary>
    ''' Any exception from the call or from formatting its answer lands in the Catch, which leaves
    ''' the status box untouched.
    ''' </summary>
    Private Sub SeccionMelriliaWebService()

        Dim ws As wsVERSIONES.VERSIONES = New wsVERSIONES.VERSIONES

        ' The URL comes from local configuration and must be set before the first property read,
        ' since every read is a remote call.
        ws.Url = ZenlaNix.oConfiguracionLocal.wsVERSION

        Try

            txtVersion_reciente.Text = ws.VersionGT
            txtFecha_version_reciente.Text = Format(ws.FechaVersionGT(), "dd/MM/yyyy")
            txtComentarios_version_reciente.Text = ws.ResumenVersionGT

            Dim v_instalada As System.Version = Nothing
            Dim v_reciente As System.Version = Nothing
            Dim desactualizada As Boolean

            ' Version.TryParse compares numerically part by part: installed 1.9.0 against
            ' published 1.10.0 gives 9 < 10, so the copy counts as outdated.
            If System.Version.TryParse(Application.ProductVersion, v_instalada) AndAlso System.Version.TryParse(txtVersion_reciente.Text, v_reciente) Then
                desactualizada = v_instalada < v_reciente
            Else
                ' When either string is not a valid version, they are compared as plain text
                ' instead.
                desactualizada = Application.ProductVersion < txtVersion_reciente.Text
            End If

            If desactualizada Then

                txtEstado_version.Text = "DESACTUALIZADA"
                txtEstado_version.ForeColor = Color.Red

            Else

                txtEstado_version.Text = ""
                txtEstado_version.Text = "ACTUALIZADA"
                txtEstado_version.ForeColor = Color.Green

            End If

        Catch ex As Exception

            ' Only the recent-version box shows the failure; boxes filled before the exception
            ' keep their values.
            txtVersion_reciente.Text = "No se pudo conectar a " & ws.Url

        End Try

    End Sub

    Private Sub SeccionHARDKey()

        Dim fecha_vence As Date

        If oDatosLicencia.TIPO_CONTOL_LICENCIA = "HARDKEY" Then

            txtHardkey_tipo_conexion.Text = ZenlaNix.oConfiguracionLocal.HARDKEY_CONEXION
            txtHardkey_ip.Text = ZenlaNix.oConfiguracionLocal.HARDKEY_IP


            ' Connection type and IP are shown even when the check fails, but serial, expiry and
            ' modules stay empty in that case.
            If mHARDKeyGT.VerificarConexionHARDKey() Then

                txtEstado_conexion_hardkey.Text = "Ok"
                txtSerial.Text = Fenix_Driver_HARDKey_GT.oHARDKEY.LeerNumeSerieHARDKey

                fecha_vence = Fenix_Driver_HARDKey_GT.oHARDKEY.FechaVencimientoLicenciaUsoHARDKey

                ' A default Date (midnight of 01/01/0001) means the key returned no expiry, so the
                ' driver's error message is shown instead.
                If fecha_vence <> #12:00:00 AM# Then
                    txtFecha_vence_licencia_uso.Text = Format(fecha_vence, "dd/MM/yyyy")
                Else
                    txtFecha_vence_licencia_uso.Text = Fenix_Driver_HARDKey_GT.mHARDKEY.HARDKEY_MENSAJE_ERROR
                End If

                ' A module is ticked only when the key's option reads 1 and the program flag is
                ' also enabled.
                chkOpcionalCompras.Checked = mHARDKeyGT.LeerOpcionalCOMPRASHARDKey() = 1 And oGT_MODULOS_HABILITADOS.COMPRAS
                chkOpcionalTesoreria.Checked = mHARDKeyGT.LeerOpcionalTESORERIAHARDKey() = 1 And oGT_MODULOS_HABILITADOS.TESORERIA
                chkOpcionalStock.Checked = mHARDKeyGT.LeerOpcionalSTOCKHARDKey() = 1 And oGT_MODULOS_HABILITADOS.STOCK
                chkOpcionalContabilidad.Checked = mHARDKeyGT.LeerOpcionalCONTABILIDADHARDKey() = 1 And oGT_MODULOS_HABILITADOS.CONTABILIDAD
                chkOpcionalProduccionYerbaMate.Checked = mHARDKeyGT.LeerOpcionalYERBA_MATEHARDKey() = 1 And oGT_MODULOS_HABILITADOS.YERBA_MATE
                chkOpcionalCostosProduccion.Checked = mHARDKeyGT.LeerOpcionalCOSTOSKey() = 1 And oGT_MODULOS_HABILITADOS.COSTOS

            End If

        ElseIf oDatosLicencia.TIPO_CONTOL_LICENCIA = "FINGERPRINT" Then

            Dim fecha_vence_licencia As Date

            ' In fingerprint mode the subscriber number from local configuration takes the place
            ' of the key serial.
            txtSerial.Text = ZenlaNix.oConfiguracionLocal.NUMERO_ABONADO

            Dim fecha_vencimiento_fingerprint As String = ZenlaNix.oConfiguracionLocal.LICENCIA_FINGERPRINT

            Dim fecha_str As String

            ' A failed decryption is turned into an empty string, which the next step treats as no
            ' expiry date.
            Try
                '2025-12-09 16:29:47
                fecha_str = oEncripta.DesencriptaDES(fecha_vencimiento_fingerprint, oEncripta.KeyDES, oEncripta.KeyDES)

            Catch ex As Exception

                fecha_str = ""

            End Try

            If fecha_str <> "" Then

                Try

                    ' Only the first ten characters, the date part, are parsed; a failed parse
                    ' leaves the default Date, and a string shorter than ten characters throws and
                    ' shows the message.
                    Date.TryParse(fecha_str.Substring(0, 10), fecha_vence_licencia)

                Catch ex As Exception

                    oMessageBox.MostrarExepcion("Error al leer la cadena de fecha de vencimiento en el archivo de configuración o esta es incorrecta.", "Habilitación por Web Service", ex, Nothing)

                End Try

            Else

                ' With no readable date the box shows 01/01/0001.
                fecha_vence_licencia = CDate(#12:00:00 AM#)

            End If

            txtFecha_vence_licencia_uso.Text = Format(fecha_vence_licencia, "dd/MM/yyyy")

            ' Without a physical key the program flags alone decide which modules are ticked.
            chkOpcionalCompras.Checked = oGT_MODULOS_HABILITADOS.COMPRAS
            chkOpcionalTesoreria.Checked = oGT_MODULOS_HABILITADOS.TESORERIA
            chkOpcionalStock.Checked = oGT_MODULOS_HABILITADOS.STOCK
            chkOpcionalContabilidad.Checked = oGT_MODULOS_HABILITADOS.CONTABILIDAD
            chkOpcionalProduccionYerbaMate.Checked = oGT_MODULOS_HABILITADOS.YERBA_MATE
            chkOpcionalCostosProduccion.Checked = oGT_MODULOS_HABILITADOS.COSTOS

        End If


    End Sub

    Private Sub SeccionLicenciaNOHARDKey()

        ' The expiry here is a fixed constant, with the same default-date check as the hardkey
        ' branch.
        Dim fecha_vence As Date = oDatosLicencia.CONST_FECHA_VENCE_CONSTANTE

        If fecha_vence <> #12:00:00 AM# Then
            txtFecha_vence_licencia_uso.Text = Format(fecha_vence, "dd/MM/yyyy")
        Else
            txtFecha_vence_licencia_uso.Text = Fenix_Driver_HARDKey_GT.mHARDKEY.HARDKEY_MENSAJE_ERROR
        End If

        chkOpcionalCompras.Checked = oGT_MODULOS_HABILITADOS.COMPRAS
        chkOpcionalTesoreria.Checked = oGT_MODULOS_HABILITADOS.TESORERIA
        chkOpcionalStock.Checked = oGT_MODULOS_HABILITADOS.STOCK
        chkOpcionalContabilidad.Checked = oGT_MODULOS_HABILITADOS.CONTABILIDAD
        chkOpcionalProduccionYerbaMate.Checked = oGT_MODULOS_HABILITADOS.YERBA_MATE
        chkOpcionalCostosProduccion.Checked = oGT_MODULOS_HABILITADOS.COSTOS

    End Sub

    ''' <summary>
    ''' Assigning Checked from code raises this handler whenever the value changes, so the section
    ''' methods also write their results back into the flag.
    ''' </summary>
    Private Sub chkOpcionalCompras_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkOpcionalCompras.CheckedChanged
        oGT_MODULOS_HABILITADOS.COMPRAS = chkOpcionalCompras.Checked
    End Sub

    Private Sub chkOpcionalProduccionYerbaMate_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkOpcionalProduccionYerbaMate.CheckedChanged
        oGT_MODULOS_HABILITADOS.YERBA_MATE = chkOpcionalProduccionYerbaMate.Checked
    End Sub

    Private Sub chkOpcionalContabilidad_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkOpcionalContabilidad.CheckedChanged
        oGT_MODULOS_HABILITADOS.CONTABILIDAD = chkOpcionalContabilidad.Checked
    End Sub

    Private Sub chkOpcionalStock_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkOpcionalStock.CheckedChanged
        oGT_MODULOS_HABILITADOS.STOCK = chkOpcionalStock.Checked
    End Sub

    Private Sub chkOpcionalTesoreria_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkOpcionalTesoreria.CheckedChanged
        oGT_MODULOS_HABILITADOS.TESORERIA = chkOpcionalTesoreria.Checked
    End Sub

    Private Sub chkOpcionalCostosProduccion_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkOpcionalCostosProduccion.CheckedChanged
        oGT_MODULOS_HABILITADOS.COSTOS = chkOpcionalCostosProduccion.Checked
    End Sub
End Class
