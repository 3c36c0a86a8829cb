''' <summary>
''' Renames a payment-method code. It moves the code in its own table and in the two treasury-entry
''' imputation tables that refer to it, all in one transaction. The lookup button and the focus
''' events fill and check the two code boxes as the user types. cmdAceptar repeats every check
''' before writing, so the earlier checks only give feedback. After a successful change the form
''' clears itself for the next one.
''' </summary>
Public Class frmHerramientasTesoreriaCambiarCodigoMedioPago

    Private Sub cmdBuscarConceptoGasto1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBuscarConceptoGasto1.Click
        Call oBuscar_medio_pago.Buscar(0)

        ' A CODIGO of 0 is taken to mean that nothing was chosen, so the box is left as it was.
        If oBuscar_medio_pago.CODIGO <> 0 Then
            txtCodigo1.Text = oBuscar_medio_pago.CODIGO.ToString
            txtCodigo1.Focus()
            ' Sending TAB moves focus on, which raises txtCodigo1_LostFocus and fills in the
            ' description for the chosen code.
            SendKeys.Send("{TAB}")
        End If
    End Sub
    
    Private Sub cmdBuscarConceptoGasto2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim sCodigo As String

        sCodigo = mBuscar_items_gastos.BuscarConceptoGasto
        If sCodigo <> "" Then
            txtCodigo2.Text = sCodigo
            txtCodigo2.Focus()
            SendKeys.Send("{TAB}")
        End If
    End Sub

    Private Sub txtCodigo1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodigo1.GotFocus
        txtCodigo1.SelectAll()
    End Sub

    Private Sub txtCodigo1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodigo1.LostFocus
        Dim Codigo As Short

        ' A value outside Short's range, such as "40000", or any non-numeric text fails to parse
        ' and just blanks the description.
        If Not Short.TryParse(txtCodigo1.Text, Codigo) Then
            txtDescripcion1.Text = ""
            Exit Sub
        End If

        ' A well-formed code that is not in the catalogue clears the description.
        If Fenix_Datos_GT.oTABLA_MEDIOS_PAGO.EXISTE(Codigo) Then
            txtDescripcion1.Text = Fenix_Datos_GT.oTABLA_MEDIOS_PAGO.SELECT_DESCRIPCION(Codigo)
        Else
            txtDescripcion1.Text = ""
        End If
    End Sub

    Private Sub txtCodigo2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodigo2.GotFocus
        txtCodigo2.SelectAll()
    End Sub

    Private Sub txtCodigo2_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCodigo2.LostFocus
        Dim Codigo As Short

        ' Bad input is left alone here without a message, because cmdAceptar rejects it later.
        If Not Short.TryParse(txtCodigo2.Text, Codigo) Then
            Exit Sub
        End If

        ' The new code must be free, so a code already in the table is flagged at once and focus
        ' is sent back to the box.
        If Fenix_Datos_GT.oTABLA_MEDIOS_PAGO.EXISTE(Codigo) Then
            Fenix_Mensajes_Pantalla.oMessageBox.MostrarError("El código ya está siendo usado.",
            "HERRAMIENTAS > TESORERIA > CODIGO MEDIO DE PAGO", "", Nothing)
            txtCodigo2.Focus()
        End If
    End Sub

    Private Sub cmdAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAceptar.Click
        Dim Codigo_actual As Short
        Dim Codigo_nuevo As Short

        ' The checks run in this order: current code parses, current code exists, new code parses,
        ' new code is free. Each failure stops at the first bad field and focuses it.
        If Not Short.TryParse(txtCodigo1.Text, Codigo_actual) Then
            Fenix_Mensajes_Pantalla.oMessageBox.MostrarError("El código es inválido.",
            "HERRAMIENTAS > TESORERIA > CODIGO MEDIO DE PAGO", "", Nothing)
            txtCodigo1.Focus()
            Exit Sub
        End If

        If Not Fenix_Datos_GT.oTABLA_MEDIOS_PAGO.EXISTE(Codigo_actual) Then
            Fenix_Mensajes_Pantalla.oMessageBox.MostrarError("El código es inexistente.",
            "HERRAMIENTAS > TESORERIA > CODIGO MEDIO DE PAGO", "", Nothing)
            txtCodigo1.Focus()
            Exit Sub
        End If

        If Not Short.TryParse(txtCodigo2.Text, Codigo_nuevo) Then
            Fenix_Mensajes_Pantalla.oMessageBox.MostrarError("El código es inválido.",
            "HERRAMIENTAS > TESORERIA > CODIGO MEDIO DE PAGO", "", Nothing)
            txtCodigo2.Focus()
            Exit Sub
        End If

        ' This also rejects renaming a code to itself: with 5 in both boxes, 5 exists, so "Código
        ' nuevo existente." is shown.
        If Fenix_Datos_GT.oTABLA_MEDIOS_PAGO.EXISTE(Codigo_nuevo) Then
            Fenix_Mensajes_Pantalla.oMessageBox.MostrarError("Código nuevo existente.",
            "HERRAMIENTAS > TESORERIA > CODIGO MEDIO DE PAGO", "", Nothing)
            txtCodigo2.Focus()
            Exit Sub
        End If

        Using oSQL_con As New System.Data.SqlClient.SqlConnection(Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            oSQL_con.Open()
            ' All three updates share this one transaction. If any of them throws, Commit is never
            ' reached, and closing the connection at End Using discards the uncommitted changes.
            Dim oSQL_tran As SqlClient.SqlTransaction = oSQL_con.BeginTransaction
            Fenix_Datos_GT.oTABLA_MEDIOS_PAGO.UPDATE_CODIGO(oSQL_tran, Codigo_actual, Codigo_nuevo)
            Fenix_Datos_GT.oASIENTOS_TESORERIA_IMPUTACIONES.UPDATE_CODIGO(oSQL_tran, Codigo_actual, Codigo_nuevo)
            Fenix_Datos_GT.oENVIANDO_ASIENTOS_TESORERIA_IMPUTACIONES.UPDATE_CODIGO(oSQL_tran, Codigo_actual, Codigo_nuevo)

            oSQL_tran.Commit()
        End Using


        ' This is reached only after Commit, so the message confirms that all three tables were
        ' changed together.
        MessageBox.Show("Proceso concluido.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)

        txtCodigo1.Text = ""
        txtCodigo2.Text = ""
        txtDescripcion1.Text = ""

        txtCodigo1.Focus()
    End Sub
End Class
