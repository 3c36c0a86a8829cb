' Event handlers for a treasury transaction entry form. They validate and save the header together
' with its imputation lines and cheque detail tables, remove a detail line, and handle a few small
' input tasks. cmdGrabar_Click checks the fields in a fixed order and copies every detail table of
' dsASIENTOS_TESORERIA into a fresh dataset. It then inserts or updates inside one SQL
' transaction, depending on whether PARAMETRO_REGISTRO is still 0. QuitarToolStripButton_Click
' deletes one imputation line and its linked cheque row, then shifts every later RENGLON and
' RENGLON_IMPUTACION down by one so the tables stay in step. Saving sets CANCELADO to False and
' cancelling sets it to True, and both only hide the form.
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mTiposGeneral
Imports System.Data
Imports System.Data.SqlClient
Imports Fenix_Mensajes_Pantalla.oMessageBox

Partial Public Class frmMovimientos_tesoreria_transacciones_grabar
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Checks run in a fixed order, and each failure shows a message and exits before any database
    ''' work starts. Optional numeric fields that are left empty are sent as Integer.MinValue.
    ''' </summary>
    Private Sub cmdGrabar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdGrabar.Click
        Dim fecha_correcta As Date

        ' Date.TryParse uses the current culture; dtpFecha_CloseUp fills this box in dd/MM/yyyy
        ' form.
        If Not Date.TryParse(txtFecha.Text, fecha_correcta) Then
            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtFecha.Focus()
            Exit Sub
        End If

        ' An empty account code is accepted; only a non-empty code must exist in the chart of
        ' accounts.
        If txtCodigo_imputacion.Text <> "" Then
            If Not Fenix_Datos_GT.oTABLA_CUENTAS_CONTABLES.EXISTE(txtCodigo_imputacion.Text) Then
                MostrarError("Código de cuenta inexistente.", "MOVIMIENTOS > ASIENTOS DE TESORERIA > Grabar.", "", Nothing)
                txtCodigo_imputacion.Focus()
                Exit Sub
            End If
        End If

        Dim NUMERO_COMPROBANTE1 As Integer
        If txtComprobante_numero1.Text <> "" Then
            If Not Integer.TryParse(txtComprobante_numero1.Text, NUMERO_COMPROBANTE1) Then
                MostrarError("Número de comprobante incorrecto.", "MOVIMIENTOS > ASIENTOS DE TESORERIA > Grabar.", "", Nothing)
                txtComprobante_numero1.Focus()
                Exit Sub
            End If
        Else
            ' The value set here on empty text is replaced by the re-parse further down before it
            ' reaches the data layer.
            NUMERO_COMPROBANTE1 = Short.MinValue
        End If

        Dim NUMERO_COMPROBANTE2 As Integer
        If txtComprobante_numero2.Text <> "" Then
            If Not Integer.TryParse(txtComprobante_numero2.Text, NUMERO_COMPROBANTE2) Then
                MostrarError("Número de comprobante incorrecto.", "MOVIMIENTOS > ASIENTOS DE TESORERIA > Grabar.", "", Nothing)
                txtComprobante_numero2.Focus()
                Exit Sub
            End If
        Else
            NUMERO_COMPROBANTE2 = Integer.MinValue
        End If

        ' A document type must always be chosen; per the message, code 99 is the SIN IDENTIFICAR
        ' choice.
        If IsNothing(txtTipo_documento.SelectedValue) Then
            MostrarError("Seleccione el tipo de documento o bien seleccione el tipo SIN IDENTIFICAR.", "MOVIMIENTOS > ASIENTOS DE TESORERIA > Grabar", "", Nothing)
            txtTipo_documento.Focus()
            Exit Sub
        End If

        Dim numero_cliente As Integer
        Dim numero_proveedor As Integer

        ' Three mutually exclusive modes: registered client, registered supplier, or neither. In
        ' each registered mode the unused party number becomes Integer.MinValue, and the document
        ' fields are overwritten from the master record.
        If opClienteRegistrado.Checked Then
            numero_proveedor = Integer.MinValue

            If Not Integer.TryParse(txtNumero_cliente_proveedor.Text, numero_cliente) Then
                MostrarError("Número de cliente inválido.", "MOVIMIENTOS > ASIENTOS DE TESORERIA > Grabar.", "", Nothing)
                txtNumero_cliente_proveedor.Focus()
                Exit Sub
            End If

            If Not Fenix_Datos_GT.oTABLA_CLIENTES.EXISTE(numero_cliente) Then
                MostrarError("Número de cliente inexistente.", "MOVIMIENTOS > ASIENTOS DE TESORERIA > Grabar.", "", Nothing)
                Exit Sub
            Else
                ' Whatever document type and number the user typed are replaced by the client's
                ' stored values, so those values are what get saved.
                txtTipo_documento.SelectedValue = Fenix_Datos_GT.oTABLA_CLIENTES.SELECT_TIPO_DOCUMENTO(numero_cliente)
                txtNumero_documento.Text = Fenix_Datos_GT.oTABLA_CLIENTES.SELECT_NUMERO_DOCUMENTO(numero_cliente)
            End If

        ElseIf opProveedorRegistrado.Checked Then
            numero_cliente = Integer.MinValue

            If Not Integer.TryParse(txtNumero_cliente_proveedor.Text, numero_proveedor) Then
                MostrarError("Número de proveedor incorrecto.", "MOVIMIENTOS > ASIENTOS DE TESORERIA > Grabar.", "", Nothing)
                txtNumero_cliente_proveedor.Focus()
                Exit Sub
            End If

            If Not Fenix_Datos_GT.oTABLA_PROVEEDORES.EXISTE(numero_proveedor) Then
                MostrarError("Número de proveedor inexistente.", "MOVIMIENTOS > ASIENTOS DE TESORERIA > Grabar.", "", Nothing)
                Exit Sub
            Else
                txtTipo_documento.SelectedValue = Fenix_Datos_GT.oTABLA_PROVEEDORES.SELECT_TIPO_DOCUMENTO(numero_proveedor)
                txtNumero_documento.Text = Fenix_Datos_GT.oTABLA_PROVEEDORES.SELECT_NUMERO_DOCUMENTO(numero_proveedor)
            End If
        Else
            ' With no registered party, both numbers are Integer.MinValue and the typed document
            ' must not belong to an existing client or supplier. The only exception is type 99.
            ' Because And evaluates both operands, the lookup still runs for type 99, but its
            ' result is then ignored.
            numero_cliente = Integer.MinValue
            numero_proveedor = Integer.MinValue
            If Not (CShort(txtTipo_documento.SelectedValue) = 99) And
               Fenix_Datos_GT.oTABLA_CLIENTES.EXISTE_DOCUMENTO(CShort(txtTipo_documento.SelectedValue), txtNumero_documento.Text) Then
                MostrarError("El número de documento indicado corresponde al cliente registrado número " & Fenix_Datos_GT.oTABLA_CLIENTES.SELECT_NUMERO(CShort(txtTipo_documento.SelectedValue), txtNumero_documento.Text), "MOVIMIENTOS > ASIENTOS DE TESORERIA > Grabar.", "", Nothing)
                Exit Sub
            End If

            If Not (CShort(txtTipo_documento.SelectedValue) = 99) And
                Fenix_Datos_GT.oTABLA_PROVEEDORES.EXISTE_DOCUMENTO(CShort(txtTipo_documento.SelectedValue), txtNumero_documento.Text) Then
                MostrarError("El número de documento indicado corresponde al proveedor registrado Número " & Fenix_Datos_GT.oTABLA_PROVEEDORES.SELECT_NUMERO(CShort(txtTipo_documento.SelectedValue), txtNumero_documento.Text), "MOVIMIENTOS > ASIENTOS DE TESORERIA > Grabar.", "", Nothing)
                Exit Sub
            End If
        End If

        ' The name is required in all three modes; it is not loaded from the master record.
        If txtNombre.Text = "" Then
            MostrarError("Falta el nombre.", "MOVIMIENTOS > ASIENTOS DE TESORERIA > Grabar", "", Nothing)
            txtNombre.Focus()
            Exit Sub
        End If

        ' Type 99 must come with a blank document number. For a registered party this can fail if
        ' the stored record pairs type 99 with a number.
        If CType(txtTipo_documento.SelectedValue, Short) = 99 And txtNumero_documento.Text <> "" Then
            MostrarError("Indicó el número de documento y al mismo tiempo estableción el tipo de documento SIN IDENTIFICAR.", "MOVIMIENTOS > ASIENTOS DE TESORERIA > Grabar", "", Nothing)
            Exit Sub
        End If

        If CType(txtTipo_documento.SelectedValue, Short) = 99 Then
            txtNumero_documento.Text = ""
        End If

        ' Integer.Parse cannot throw here, because any non-empty text already passed TryParse
        ' above. For example, "15" becomes 15 and "" becomes Integer.MinValue.
        If txtComprobante_numero1.Text <> "" Then
            NUMERO_COMPROBANTE1 = Integer.Parse(txtComprobante_numero1.Text)
        Else
            NUMERO_COMPROBANTE1 = Integer.MinValue
        End If

        If txtComprobante_numero2.Text <> "" Then
            NUMERO_COMPROBANTE2 = Integer.Parse(txtComprobante_numero2.Text)
        Else
            NUMERO_COMPROBANTE2 = Integer.MinValue
        End If

        ' A separate dataset receives copies of all six detail tables. ImportRow keeps each row's
        ' RowState and its original and current values, so the data layer can tell added, modified
        ' and deleted rows apart.
        Dim dsMOVIMIENTOS_IMPUTACIONES_Resumido As New DataSetASIENTOS_TESORERIA
        With dsASIENTOS_TESORERIA

            For Each REG As DataRow In .ASIENTOS_TESORERIA_CHEQUES_PROPIOS.Rows
                dsMOVIMIENTOS_IMPUTACIONES_Resumido.ASIENTOS_TESORERIA_CHEQUES_PROPIOS.ImportRow(REG)
            Next

            For Each REG As DataRow In .ASIENTOS_TESORERIA_CHEQUES_TERCEROS.Rows
                dsMOVIMIENTOS_IMPUTACIONES_Resumido.ASIENTOS_TESORERIA_CHEQUES_TERCEROS.ImportRow(REG)
            Next

            ' This loop walks the typed table directly instead of .Rows; the effect is the same
            ' row-by-row import.
            For Each REG As DataSetASIENTOS_TESORERIA.ASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOSRow In .ASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOS
                dsMOVIMIENTOS_IMPUTACIONES_Resumido.ASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOS.ImportRow(REG)
            Next

            For Each REG As DataRow In .ASIENTOS_TESORERIA_CHEQUES_PROPIOS_COBRADOS.Rows
                dsMOVIMIENTOS_IMPUTACIONES_Resumido.ASIENTOS_TESORERIA_CHEQUES_PROPIOS_COBRADOS.ImportRow(REG)
            Next

            For Each REG As DataRow In .ASIENTOS_TESORERIA_CHEQUES_PROPIOS_ANULADOS.Rows
                dsMOVIMIENTOS_IMPUTACIONES_Resumido.ASIENTOS_TESORERIA_CHEQUES_PROPIOS_ANULADOS.ImportRow(REG)
            Next

            For Each REG As DataRow In .ASIENTOS_TESORERIA_IMPUTACIONES.Rows
                dsMOVIMIENTOS_IMPUTACIONES_Resumido.ASIENTOS_TESORERIA_IMPUTACIONES.ImportRow(REG)
            Next

        End With

        ' Everything written below shares one connection and one transaction. If INSERT or UPDATE
        ' throws, Commit is never reached, and disposing the connection rolls the pending
        ' transaction back.
        Using oConn As New SqlConnection(Fenix_Datos_GT.mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            oConn.Open()

            Dim TRANSACCION As SqlTransaction = oConn.BeginTransaction
            ' PARAMETRO_REGISTRO 0 means a new transaction. Storing INSERT's return value means a
            ' later save on the same form instance goes to UPDATE instead of inserting twice.
            If PARAMETRO_REGISTRO = 0 Then
                PARAMETRO_REGISTRO = Fenix_Datos_GT.oTRANSACCIONES_TESORERIA.INSERT(TRANSACCION,
                         fecha_correcta,
                         txtNombre_comprobante.Text,
                         txtCodigo_imputacion.Text,
                         "",
                         NUMERO_COMPROBANTE1,
                         NUMERO_COMPROBANTE2,
                         numero_cliente,
                         numero_proveedor,
                         CShort(txtTipo_documento.SelectedValue),
                         txtNumero_documento.Text,
                         txtNombre.Text,
                         txtDescripcion.Text,
                         Decimal.Parse(txtImporte_ingreso.Text),
                         Decimal.Parse(txtImporte_egreso.Text),
                         Fenix_Datos_GT.mTiposGeneral.TiposMonedaENUM.PESOS,
                         Decimal.One,
                         PARAMETRO_NUMERO_CAJA,
                         dsMOVIMIENTOS_IMPUTACIONES_Resumido,
                         Nothing)
            Else
                Fenix_Datos_GT.oTRANSACCIONES_TESORERIA.UPDATE(TRANSACCION,
                         PARAMETRO_REGISTRO,
                         fecha_correcta,
                         txtNombre_comprobante.Text,
                         txtCodigo_imputacion.Text,
                         "",
                         NUMERO_COMPROBANTE1,
                         NUMERO_COMPROBANTE2,
                         numero_cliente,
                         numero_proveedor,
                         CShort(txtTipo_documento.SelectedValue),
                         txtNumero_documento.Text,
                         txtNombre.Text,
                         txtDescripcion.Text,
                         Decimal.Parse(txtImporte_ingreso.Text),
                         Decimal.Parse(txtImporte_egreso.Text),
                         Fenix_Datos_GT.mTiposGeneral.TiposMonedaENUM.PESOS,
                         Decimal.One,
                         dsMOVIMIENTOS_IMPUTACIONES_Resumido)
            End If
            ' The commit runs only after the header and the detail dataset were both written
            ' without an exception.
            TRANSACCION.Commit()
        End Using

        ' CANCELADO False plus Hide hands control back with the saved state; the form is not
        ' disposed.
        CANCELADO = False
        Hide()
    End Sub

    ''' <summary>
    ''' Surrounding spaces are trimmed when focus leaves, so a name of only spaces becomes "" and
    ''' the empty-name check in cmdGrabar_Click rejects it.
    ''' </summary>
    Private Sub txtNombre_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNombre.LostFocus
        txtNombre.Text = txtNombre.Text.Trim
    End Sub

    ''' <summary>
    ''' Keystrokes go through KeyPressed in SoloLetras mode, which decides whether the key is kept.
    ''' </summary>
    Private Sub txtDescripcion_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        KeyPressed(e, KeyPressedENUM.SoloLetras)
    End Sub

    Private Sub txtDescripcion_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs)
        txtDescripcion.Text = txtDescripcion.Text.Trim
    End Sub

    ''' <summary>
    ''' Setting CANCELADO True without saving tells the caller nothing was written; the form is only
    ''' hidden.
    ''' </summary>
    Private Sub cmdCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click
        CANCELADO = True
        Me.Hide()
    End Sub

    ''' <summary>
    ''' Runs when DebitoBancarioToolStripMenuItem1 is clicked and adds an expense line with the bank
    ''' debit payment type through Egresos.
    ''' </summary>
    Private Sub EgresoBancosToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DebitoBancarioToolStripMenuItem1.Click
        Egresos(TiposMedioPagoENUM.DEBITO_BANCARIO)
    End Sub

    ''' <summary>
    ''' Removes the selected imputation line. The line's payment type picks which cheque table, if
    ''' any, also loses its linked row. Later line numbers are then shifted down by one and TOTALIZA
    ''' runs on the result. The confirmation defaults to No (Button2).
    ''' </summary>
    Private Sub QuitarToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles QuitarToolStripButton.Click
        If dg.CurrentRow Is Nothing Then
            MostrarError("Seleccione un renglón.", "MOVIMIENTOS > ASIENTOS DE TESORERIA > Quitar", "", Nothing)
            Exit Sub
        End If
        If MessageBox.Show("Está seguro que desea borrar el renglón?",
                           "ATENCION",
                           MessageBoxButtons.YesNo,
                           MessageBoxIcon.Question,
                           MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        Dim REGISTRO_IMPUTACION As DataSetASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONESRow
        ' The first grid cell holds the RENGLON key used to find the imputation row.
        REGISTRO_IMPUTACION = dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES.FindByRENGLON(CShort(dg.CurrentRow.Cells(0).Value))

        ' RENGLON is captured before any row is removed, because the renumbering below needs the
        ' deleted line's number.
        Dim TIPO_MOVIMIENTO As TiposMedioPagoENUM = REGISTRO_IMPUTACION.TIPO_MEDIO_PAGO
        Dim RENGLON As Integer = REGISTRO_IMPUTACION.RENGLON

        Select Case TIPO_MOVIMIENTO
            ' Transfers, bank debits, cash, other values, notes and withholdings have no cheque
            ' detail row, so only the grid row is removed.
            Case TiposMedioPagoENUM.TRANSFERENCIA, TiposMedioPagoENUM.DEBITO_BANCARIO
                dg.Rows.Remove(dg.CurrentRow)
            Case TiposMedioPagoENUM.SIN_ESPECIFICAR, TiposMedioPagoENUM.EFECTIVO, TiposMedioPagoENUM.OTROS_VALORES
                dg.Rows.Remove(dg.CurrentRow)
            Case TiposMedioPagoENUM.CHEQUES_TERCEROS
                Dim CHEQUE_TERCEROS As DataSetASIENTOS_TESORERIA.ASIENTOS_TESORERIA_CHEQUES_TERCEROSRow
                ' Select(...)(0) takes the single third-party cheque linked to this line; the code
                ' expects exactly one to exist.
                CHEQUE_TERCEROS = dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_CHEQUES_TERCEROS.Select("RENGLON_IMPUTACION = " & REGISTRO_IMPUTACION.RENGLON)(0)
                ' A third-party cheque already recorded as passed or deposited, matched by
                ' NUMERO_LOCAL and REGISTRO_INTERNO, blocks the removal so it cannot leave
                ' treasury while still in use.
                If oASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOS.EXISTE(CHEQUE_TERCEROS.NUMERO_LOCAL,
                                          CHEQUE_TERCEROS.REGISTRO_INTERNO) Then
                    MostrarError("El cheque ya no está en cartera, fue pasado o depositado. No se pueden realizar la operación.", "MOVIMIENTOS > ASIENTOS TESORERIA > Quitar", "", Nothing)
                    Exit Sub
                End If
                dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_CHEQUES_TERCEROS.RemoveASIENTOS_TESORERIA_CHEQUES_TERCEROSRow(CHEQUE_TERCEROS)
                dg.Rows.Remove(dg.CurrentRow)
            ' Passed third-party cheques are removed from the dataset with no database check.
            Case TiposMedioPagoENUM.CHEQUES_TERCEROS_PASADOS, TiposMedioPagoENUM.Cheques_de_terceros
                Dim CHEQUE_TERCEROS_PASADO As DataSetASIENTOS_TESORERIA.ASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOSRow
                CHEQUE_TERCEROS_PASADO = dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOS.Select("RENGLON_IMPUTACION = " & RENGLON)(0)
                dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOS.RemoveASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOSRow(CHEQUE_TERCEROS_PASADO)
                dg.Rows.Remove(dg.CurrentRow)
            Case TiposMedioPagoENUM.CHEQUES_PROPIOS
                Dim CHEQUE_PROPIO As DataSetASIENTOS_TESORERIA.ASIENTOS_TESORERIA_CHEQUES_PROPIOSRow
                CHEQUE_PROPIO = dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_CHEQUES_PROPIOS.Select("RENGLON_IMPUTACION = " & RENGLON)(0)
                'Si tiene registro interno, esto significa que ya tiene baja el cheque entonces es haria falta verificar si existe la baja.
                If Not CHEQUE_PROPIO.IsREGISTRO_INTERNONull Then
                    ' A cheque propio that already appears among cancelled or cashed records
                    ' cannot be removed. The cancelled check comes first, so if the cheque is in
                    ' both, the cancelled message is the one shown.
                    If Fenix_Datos_GT.oASIENTOS_TESORERIA_CHEQUES_PROPIOS_ANULADOS.EXISTE(CHEQUE_PROPIO.REGISTRO_INTERNO) Then
                        MostrarError(
                            "No puede quitar el registro de cheque porque se lo encontró un movimiento en cheques anulados.",
                            "MOVIMIENTOS > TESORERIA > TRANSACCIONES > Quitar cheque propio", "", Nothing)
                        Exit Sub
                    End If
                    If Fenix_Datos_GT.oASIENTOS_TESORERIA_CHEQUES_PROPIOS_COBRADOS.EXISTE(CHEQUE_PROPIO.REGISTRO_INTERNO) Then
                        MostrarError(
                            "No puede quitar el registro de cheque porque se lo encontró un movimiento en cheques cobrados.",
                            "MOVIMIENTOS > TESORERIA > TRANSACCIONES > Quitar cheque propio", "", Nothing)
                        Exit Sub
                    End If
                End If
                dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_CHEQUES_PROPIOS.RemoveASIENTOS_TESORERIA_CHEQUES_PROPIOSRow(CHEQUE_PROPIO)
                dg.Rows.Remove(dg.CurrentRow)
                ' AcceptChanges marks all imputation rows unchanged, so a removed row becomes
                ' invisible to the save.
                dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES.AcceptChanges()
            Case TiposMedioPagoENUM.CHEQUES_PROPIOS_COBRADOS
                ' Delete followed by AcceptChanges on the table drops the row from memory
                ' completely. A later save therefore sees no deleted row from this table to send.
                dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_CHEQUES_PROPIOS_COBRADOS.Select("RENGLON_IMPUTACION = " & RENGLON)(0).Delete()
                dg.Rows.Remove(dg.CurrentRow)
                dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_CHEQUES_PROPIOS_COBRADOS.AcceptChanges()
            Case TiposMedioPagoENUM.CHEQUES_PROPIOS_ANULADOS
                ' Same pattern as cashed cheques: delete the linked row and accept, so it leaves
                ' the table instead of staying marked Deleted.
                dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_CHEQUES_PROPIOS_ANULADOS.Select("RENGLON_IMPUTACION = " & RENGLON)(0).Delete()
                dg.Rows.Remove(dg.CurrentRow)
                dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_CHEQUES_PROPIOS_ANULADOS.AcceptChanges()
            Case TiposMedioPagoENUM.NOTA_CREDITO, TiposMedioPagoENUM.NOTA_DEBITO, TiposMedioPagoENUM.RETENCION_IVA, TiposMedioPagoENUM.RETENCION_GANANCIAS
                dg.Rows.Remove(dg.CurrentRow)
        End Select

        Dim RENG() As DataRow
        RENG = dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES.Select("RENGLON > " & RENGLON)
        For x As Integer = 0 To RENG.Length - 1
            RENG(x).Item("RENGLON") = CShort(RENG(x).Item("RENGLON")) - 1
        Next

        ' The same shift is applied to RENGLON_IMPUTACION in three of the cheque tables. This
        ' keeps their links pointing at the renumbered imputation lines.
        RENG = dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_CHEQUES_TERCEROS.Select("RENGLON_IMPUTACION > " & RENGLON)
        For x As Integer = 0 To RENG.Length - 1
            RENG(x).Item("RENGLON_IMPUTACION") = CShort(RENG(x).Item("RENGLON_IMPUTACION")) - 1
        Next

        RENG = dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_CHEQUES_PROPIOS.Select("RENGLON_IMPUTACION > " & RENGLON)
        For x As Integer = 0 To RENG.Length - 1
            RENG(x).Item("RENGLON_IMPUTACION") = CShort(RENG(x).Item("RENGLON_IMPUTACION")) - 1
        Next

        RENG = dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_CHEQUES_PROPIOS_COBRADOS.Select("RENGLON_IMPUTACION > " & RENGLON)
        For x As Integer = 0 To RENG.Length - 1
            RENG(x).Item("RENGLON_IMPUTACION") = CShort(RENG(x).Item("RENGLON_IMPUTACION")) - 1
        Next

        RENG = dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_CHEQUES_PROPIOS_ANULADOS.Select("RENGLON_IMPUTACION > " & RENGLON)
        For x As Integer = 0 To RENG.Length - 1
            RENG(x).Item("RENGLON_IMPUTACION") = CShort(RENG(x).Item("RENGLON_IMPUTACION")) - 1
        Next

        ' Accepting after the renumber means the new RENGLON values become the rows' original
        ' values. TOTALIZA then runs on the final set of lines.
        dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES.AcceptChanges()
        TOTALIZA()
    End Sub

    ''' <summary>
    ''' The picked date is written in dd/MM/yyyy form, which Date.TryParse reads back when saving.
    ''' The sent TAB moves focus on to the next control.
    ''' </summary>
    Private Sub dtpFecha_CloseUp(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpFecha.CloseUp
        txtFecha.Text = Format(dtpFecha.Value, "dd/MM/yyyy")
        txtFecha.Focus()
        SendKeys.Send("{TAB}")
    End Sub

    ''' <summary>
    ''' Clicking this menu item only opens AgregarToolStripButton's drop-down, where the actual
    ''' expense choices are.
    ''' </summary>
    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AgregarEgresoToolStripMenuItem1.Click
        AgregarToolStripButton.ShowDropDown()
    End Sub

    ''' <summary>
    ''' Opens ToolStripDropDownButton1's drop-down, which holds the income choices.
    ''' </summary>
    Private Sub AgregarIngresoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AgregarIngresoToolStripMenuItem.Click
        ToolStripDropDownButton1.ShowDropDown()
    End Sub

    ''' <summary>
    ''' Menu and toolbar share one handler, so any change to modifying amounts belongs in
    ''' ModificarToolStripButton_Click.
    ''' </summary>
    Private Sub ModificarImporteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ModificarImporteToolStripMenuItem.Click
        ModificarToolStripButton_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Forwards to QuitarToolStripButton_Click, so the confirmation, cheque checks and renumbering
    ''' run the same way from the menu.
    ''' </summary>
    Private Sub QuitarToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles QuitarToolStripMenuItem.Click
        QuitarToolStripButton_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Selecting all text on focus lets a new number simply overwrite the old one.
    ''' </summary>
    Private Sub txtNumero_cliente_proveedor_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNumero_cliente_proveedor.GotFocus
        txtNumero_cliente_proveedor.SelectAll()
    End Sub

    ''' <summary>
    ''' F3 opens the client or supplier search through the same handler as the search button.
    ''' </summary>
    Private Sub txtNumero_cliente_proveedor_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNumero_cliente_proveedor.KeyDown
        If e.KeyCode = Keys.F3 Then
            cmdBuscarClienteProveedor_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Only digits get through, which keeps the later Integer.TryParse of this box from failing on
    ''' letters.
    ''' </summary>
    Private Sub txtNumero_cliente_proveedor_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumero_cliente_proveedor.KeyPress
        KeyPressed(e, KeyPressedENUM.SoloNumeros)
    End Sub

    ''' <summary>
    ''' Keystrokes in the receipt name box are filtered in SoloLetras mode by the shared KeyPressed
    ''' routine.
    ''' </summary>
    Private Sub txtNombre_comprobante_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNombre_comprobante.KeyPress
        KeyPressed(e, KeyPressedENUM.SoloLetras)
    End Sub

End Class
