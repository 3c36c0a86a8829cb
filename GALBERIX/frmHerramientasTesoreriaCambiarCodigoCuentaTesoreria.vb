' Renumbers a treasury account. The user picks an existing code and types a new, unused one.
' Accepting rewrites that code in payment methods, treasury entry imputations, pending-send
' imputations and finally the accounts table, all in one SQL transaction. Leaving the first box
' shows the account's description, and leaving the second warns if the new code is taken. The
' accept handler repeats every check, so these focus handlers only give early feedback.
Imports Fenix_Datos_GT
Imports ValleVo
Imports Fenix_Encripta_Lib
Imports Fenix_Logger_GT

Public Class frmHerramientasTesoreriaCambiarCodigoCuentaTesoreria

    ''' <summary>
    ''' When the lookup returns a code, it is copied into txtCodigo1 and a TAB is sent from there,
    ''' which fires txtCodigo1_LostFocus and fills the description.
    ''' </summary>
    Private Sub cmdBuscarConceptoGasto1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBuscarConceptoGasto1.Click

            oBuscar_tabla_cuentas_tesoreria.Buscar()

            If Not oBuscar_tabla_cuentas_tesoreria.CODIGO = Nothing Then
                txtCodigo1.Text = oBuscar_tabla_cuentas_tesoreria.CODIGO.ToString
                txtCodigo1.Focus()
                SendKeys.Send("{TAB}")
            End If

    End Sub

    Private Sub txtCodigo1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodigo1.GotFocus
        txtCodigo1.SelectAll()
    End Sub

    Private Sub txtCodigo1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodigo1.LostFocus

        Dim iCodigo As Short
        ' Text that is not a valid Short clears the description instead of querying. For example,
        ' "abc" fails, and so does "40000" because it is above 32767.
        If Not Short.TryParse(txtCodigo1.Text, iCodigo) Then
            txtDescripcion1.Text = ""
            Exit Sub
        End If

        If Fenix_Datos_GT.oTABLA_CUENTAS_TESORERIA.EXISTE(iCodigo) Then
            txtDescripcion1.Text = Fenix_Datos_GT.oTABLA_CUENTAS_TESORERIA.SELECT_DESCRIPCION(iCodigo)
        Else
            txtDescripcion1.Text = ""
        End If

    End Sub

    Private Sub txtCodigo2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodigo2.GotFocus
        txtCodigo2.SelectAll()
    End Sub
    Private Sub txtCodigo2_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodigo2.LostFocus

        Dim iCodigo As Short
        If Not Short.TryParse(txtCodigo2.Text, iCodigo) Then
            Exit Sub
        End If

        If Fenix_Datos_GT.oTABLA_CUENTAS_TESORERIA.EXISTE(iCodigo) Then
            ' This only warns and returns focus. The typed value stays in the box, and
            ' cmdAceptar_Click rejects it again.
            Fenix_Mensajes_Pantalla.oMessageBox.MostrarError("El código ya está siendo usado.", "HERRAMIENTAS > TESORERIA > CODIGO MEDIO DE PAGO", "", Nothing)
            txtCodigo2.Focus()
            Exit Sub
        End If

    End Sub

    Private Sub cmdAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAceptar.Click

        ' Both codes are parsed and checked again here because focus events can be skipped. The
        ' old code must exist and the new one must not.
        Dim iCodigo1 As Short
        If Not Short.TryParse(txtCodigo1.Text, iCodigo1) Then
            Fenix_Mensajes_Pantalla.oMessageBox.MostrarError("El código es inválido.", "HERRAMIENTAS > TESORERIA > CODIGO MEDIO DE PAGO", "", Nothing)
            txtCodigo1.Focus()
            Exit Sub
        End If

        If Not Fenix_Datos_GT.oTABLA_CUENTAS_TESORERIA.EXISTE(iCodigo1) Then
            Fenix_Mensajes_Pantalla.oMessageBox.MostrarError("El código es inexistente.", "HERRAMIENTAS > TESORERIA > CODIGO MEDIO DE PAGO", "", Nothing)
            txtCodigo1.Focus()
            Exit Sub
        End If

        Dim iCodigo2 As Short
        If Not Short.TryParse(txtCodigo2.Text, iCodigo2) Then
            Fenix_Mensajes_Pantalla.oMessageBox.MostrarError("El código es inválido.", "HERRAMIENTAS > TESORERIA > CODIGO MEDIO DE PAGO", "", Nothing)
            txtCodigo2.Focus()
            Exit Sub
        End If

        If Fenix_Datos_GT.oTABLA_CUENTAS_TESORERIA.EXISTE(iCodigo2) Then
            Fenix_Mensajes_Pantalla.oMessageBox.MostrarError("Código nuevo existente.", "HERRAMIENTAS > TESORERIA > CODIGO MEDIO DE PAGO", "", Nothing)
            txtCodigo2.Focus()
            Exit Sub
        End If

        Using oConexion As New Data.SqlClient.SqlConnection(Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            oConexion.Open()
            Dim oTransaction As Data.SqlClient.SqlTransaction = oConexion.BeginTransaction

            ' The tables that reference the account are rewritten before the account row itself,
            ' all inside one transaction. If any call throws, Commit is never reached and
            ' disposing the connection discards the uncommitted changes, so nothing is applied.
            oTABLA_MEDIOS_PAGO.UPDATE_CODIGO_CUENTA_TESORERIA(oTransaction, iCodigo1, iCodigo2)
            oASIENTOS_TESORERIA_IMPUTACIONES.UPDATE_CODIGO_CUENTA(oTransaction, iCodigo1, iCodigo2)
            oENVIANDO_ASIENTOS_TESORERIA_IMPUTACIONES.UPDATE_CODIGO_CUENTA(oTransaction, iCodigo1, iCodigo2)

            oTABLA_CUENTAS_TESORERIA.UPDATE_CODIGO(oTransaction, iCodigo1, iCodigo2)

            oTransaction.Commit()
        End Using

        MessageBox.Show("Proceso concluido.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)

        ' The fields are cleared after success so the next renumbering starts empty, with focus on
        ' the old-code box.
        txtCodigo1.Text = ""
        txtCodigo2.Text = ""
        txtDescripcion1.Text = ""
        txtCodigo1.Focus()

    End Sub

End Class
