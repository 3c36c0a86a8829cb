' Code-behind for the sales invoicing screen that edits, deletes, creates and rectifies manual
' invoices. Each handler checks permissions and the record's state through the oVENTAS_FACTURAS
' queries, then opens the matching dialog (A, B or C form, type picker or remito imputation).
' After a dialog confirms, the affected row is re-read from SQL Server in local currency and
' merged into dtREGISTROS. bsREGISTROS is then moved to that row and TOTALIZA recomputes the
' totals. Deletion walks the grid's selected rows one at a time and stops the whole batch at the
' first row that fails a check.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT
Imports Fenix_Mensajes_Pantalla
Imports Fenix_Seguridad_SQLServer_GT


Partial Public Class frmMovimientos_ventas_facturacion
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Edits one invoice, identified by the pair (numero_local, registro), which is also
    ''' dtREGISTROS' primary key. The letter of its voucher type picks which of the three manual
    ''' forms to open. When the user confirms, only that row of the grid source is refreshed.
    ''' </summary>
    Private Sub ModificarFacturaManual(ByVal numero_local As Byte, ByVal registro As Integer)

        ' Voided invoices are rejected before any dialog opens.
        If oVENTAS_FACTURAS.SELECT_ANULADO(numero_local, registro) Then
            MessageBox.Show("No puede modificar un registro anulado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        ' VB's And is not short-circuit, so all three queries run even for cash sales. The edit is
        ' blocked only for current-account sales where pagado minus contado is not zero. For
        ' example, pagado 500 and contado 500 gives 0 and the edit is allowed; pagado 800 and
        ' contado 500 gives 300 and it is refused.
        If oVENTAS_FACTURAS.SELECT_CONDICION_VENTA(numero_local, registro) = TiposCondicionVentaENUM.CUENTA_CORRIENTE And _
        oVENTAS_FACTURAS.SELECT_IMPORTE_PAGADO(numero_local, registro) - oVENTAS_FACTURAS.SELECT_IMPORTE_CONTADO(numero_local, registro) <> 0 Then
            MessageBox.Show("No puede modificar este comprobante. Es en cuenta corriente y se le imputaron pagos.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        ' When the company configuration has no activity type (BLANCOS), the user must choose one.
        ' If the chooser still returns BLANCOS, the edit is abandoned.
        Dim TIPO_ACTIVIDAD As TiposActividadENUM
        TIPO_ACTIVIDAD = ZenlaNix.oConfiguracionLocalEmpresa.TIPO_ACTIVIDAD
        If TIPO_ACTIVIDAD = TiposActividadENUM.BLANCOS Then
            oBuscar_tipos_actividad.Buscar(TiposActividadENUM.BLANCOS)
            If oBuscar_tipos_actividad.TIPO = TiposActividadENUM.BLANCOS Then Exit Sub
            TIPO_ACTIVIDAD = oBuscar_tipos_actividad.TIPO
        End If

        ' The voucher type code decides the form. Letters A and M go to form A; B, E, code 1001 or
        ' code 38 go to form B; any other type that does not break out VAT goes to form C. A type
        ' that breaks out VAT and matches none of these opens nothing.
        Dim TIPO_COMPROBANTE As Short
        TIPO_COMPROBANTE = oVENTAS_FACTURAS.SELECT_TIPO_COMPROBANTE(numero_local, registro)

        If oTIPOS_COMPROBANTE.SELECT_LETRA(TIPO_COMPROBANTE) = "A" Or oTIPOS_COMPROBANTE.SELECT_LETRA(TIPO_COMPROBANTE) = "M" Then

            ' The A form is used through its default instance. The number and registro tell it to
            ' load the existing voucher rather than create one.
            With frmMovimientos_ventas_facturas_manual_A
                .PARAMETRO_NUMERO_LOCAL = numero_local
                .PARAMETRO_REGISTRO = registro
                .PARAMETRO_TIPO_ACTIVIDAD = TIPO_ACTIVIDAD
                .ShowDialog()

                ' CANCELADO is read after ShowDialog returns; the grid is touched only when the
                ' user confirmed.
                If Not .CANCELADO Then

                    Using CON As New SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                        Dim SQL As String
                        ' Reuses the entity's base SELECT converted to local currency and narrows
                        ' it by company CUIT, local number and registro. The result has the same
                        ' column layout as dtREGISTROS, so ImportRow can copy the row across.
                        SQL = oVENTAS_FACTURAS.SQL(TiposConversionMonetariaENUM.MONEDA_LOCAL) & " WHERE VENTAS_FACTURAS.REGISTRO_CUIT = @REGISTRO_CUIT AND " & _
                                            "VENTAS_FACTURAS.NUMERO_LOCAL = @NUMERO_LOCAL AND " & _
                                            "VENTAS_FACTURAS.REGISTRO = @REGISTRO"
                        Using cmd As New SqlDataAdapter(SQL, CON)
                            cmd.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                            cmd.SelectCommand.Parameters.AddWithValue("@NUMERO_LOCAL", numero_local)
                            cmd.SelectCommand.Parameters.AddWithValue("@REGISTRO", registro)
                            Dim dt As New DataTable
                            cmd.Fill(dt)
                            ' The stale row is found by its primary key and removed. The fresh
                            ' copy is then imported, so the grid shows the saved values without
                            ' reloading everything.
                            dtREGISTROS.Rows.Remove(dtREGISTROS.Rows.Find(New Object() {numero_local, registro}))
                            dtREGISTROS.ImportRow(dt.Rows(0))
                            ' The binding source is repositioned by CLAVE_UNICA, so the edited row
                            ' stays selected after the remove and import.
                            bsREGISTROS.Position = bsREGISTROS.Find("CLAVE_UNICA", dt.Rows(0)("CLAVE_UNICA"))
                            ' Totals are recomputed because the edited amounts may have changed
                            ' the grid sums.
                            TOTALIZA()
                        End Using
                    End Using

                End If

                ' Disposing the default instance makes the next access build a fresh form instead
                ' of reusing this one's state.
                .Dispose()
            End With

        ElseIf oTIPOS_COMPROBANTE.SELECT_LETRA(TIPO_COMPROBANTE) = "B" Or _
        oTIPOS_COMPROBANTE.SELECT_LETRA(TIPO_COMPROBANTE) = "E" Or _
        (TIPO_COMPROBANTE = 38 And oVENTAS_FACTURAS.SELECT_CONDICION_IVA_EMPRESA(numero_local, registro) = TiposCondicionIvaEmpresasENUM.IVA_NO_DISCRIMINADO) Or _
        TIPO_COMPROBANTE = 1001 Or _
        TIPO_COMPROBANTE = 38 Then


            ' Same flow as the A branch, but through form B, which receives the B, E, 1001 and 38
            ' voucher types.
            With frmMovimientos_ventas_facturas_manual_B
                .PARAMETRO_NUMERO_LOCAL = numero_local
                .PARAMETRO_REGISTRO = registro
                .PARAMETRO_TIPO_ACTIVIDAD = TIPO_ACTIVIDAD
                .ShowDialog()

                If Not .CANCELADO Then

                    Using CON As New SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                        Dim SQL As String
                        SQL = oVENTAS_FACTURAS.SQL(TiposConversionMonetariaENUM.MONEDA_LOCAL) & " WHERE VENTAS_FACTURAS.REGISTRO_CUIT = @REGISTRO_CUIT AND " & _
                                            "VENTAS_FACTURAS.NUMERO_LOCAL = @NUMERO_LOCAL AND " & _
                                            "VENTAS_FACTURAS.REGISTRO = @REGISTRO"
                        Using cmd As New SqlDataAdapter(SQL, CON)
                            cmd.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                            cmd.SelectCommand.Parameters.AddWithValue("@NUMERO_LOCAL", numero_local)
                            cmd.SelectCommand.Parameters.AddWithValue("@REGISTRO", registro)
                            Dim dt As New DataTable
                            cmd.Fill(dt)
                            dtREGISTROS.Rows.Remove(dtREGISTROS.Rows.Find(New Object() {numero_local, registro}))
                            dtREGISTROS.ImportRow(dt.Rows(0))
                            bsREGISTROS.Position = bsREGISTROS.Find("CLAVE_UNICA", dt.Rows(0)("CLAVE_UNICA"))
                            TOTALIZA()
                        End Using
                    End Using

                End If

                .Dispose()
            End With

        ElseIf Not oTIPOS_COMPROBANTE.SELECT_DISCRIMINA_IVA(TIPO_COMPROBANTE) Then

            ' Form C handles the remaining types whose voucher does not break out VAT; its refresh
            ' steps match the other two branches.
            With frmMovimientos_ventas_facturas_manual_C
                .PARAMETRO_NUMERO_LOCAL = numero_local
                .PARAMETRO_REGISTRO = registro
                .PARAMETRO_TIPO_ACTIVIDAD = TIPO_ACTIVIDAD
                .ShowDialog()

                If Not .CANCELADO Then

                    Using CON As New SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                        Dim SQL As String
                        SQL = oVENTAS_FACTURAS.SQL(TiposConversionMonetariaENUM.MONEDA_LOCAL) & " WHERE VENTAS_FACTURAS.REGISTRO_CUIT = @REGISTRO_CUIT AND " & _
                                            "VENTAS_FACTURAS.NUMERO_LOCAL = @NUMERO_LOCAL AND " & _
                                            "VENTAS_FACTURAS.REGISTRO = @REGISTRO"
                        Using cmd As New SqlDataAdapter(SQL, CON)
                            cmd.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                            cmd.SelectCommand.Parameters.AddWithValue("@NUMERO_LOCAL", numero_local)
                            cmd.SelectCommand.Parameters.AddWithValue("@REGISTRO", registro)
                            Dim dt As New DataTable
                            cmd.Fill(dt)
                            dtREGISTROS.Rows.Remove(dtREGISTROS.Rows.Find(New Object() {numero_local, registro}))
                            dtREGISTROS.ImportRow(dt.Rows(0))
                            bsREGISTROS.Position = bsREGISTROS.Find("CLAVE_UNICA", dt.Rows(0)("CLAVE_UNICA"))
                            TOTALIZA()
                        End Using
                    End Using

                End If

                .Dispose()
            End With

        End If


    End Sub

    ''' <summary>
    ''' Deletes every selected invoice, one at a time, after a per-row chain of checks. Any failed
    ''' check shows an error and ends the loop, so rows already deleted stay deleted and later rows
    ''' are left untouched.
    ''' </summary>
    Private Sub BorrarToolStripButton1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BorrarToolStripButton1.Click

        ' The user needs delete rights on sales invoices; without them the handler returns
        ' silently.
        If Not oSeguridad.BORRAR(USUARIO, "GESTION", "MOVIMIENTOS", "FACTURAS DE VENTA") Then Exit Sub

        ' Nothing to delete only when there is neither a current row nor a selection.
        If dg.CurrentRow Is Nothing And dg.SelectedRows.Count = 0 Then
            oMessageBox.MostrarError("Seleccione uno o más comprobantes.", "MOVIMIENTOS > VENTAS > FACTURACION > Borrar", "", Nothing)
            Exit Sub
        End If

        ' With no explicit selection, the current row is selected, so the rest of the handler can
        ' work only with SelectedRows.
        If dg.SelectedRows.Count = 0 Then dg.CurrentRow.Selected = True


        ' The count in the prompt is the selection size, fixed before the loop starts removing
        ' rows.
        If oMessageBox.MostrarPregunta("Está seguro que desea borrar " & dg.SelectedRows.Count & " registros ?", "MOVIMIENTOS > VENTAS > FACTURACION > Borrar", _
                                       MessageBoxDefaultButton.Button2, MessageBoxIcon.Question) = DialogResult.No Then Exit Sub

        ' MAX is captured up front because each successful iteration removes a row from
        ' SelectedRows. The loop therefore always reads index 0, which is the next pending row.
        Dim MAX As Integer
        MAX = dg.SelectedRows.Count
        Dim CANTIDAD As Integer
        Dim ALL_NO_MANUAL As Boolean
        CANTIDAD = 0
        ' ALL_NO_MANUAL stays False until the user chooses to delete all non-manual vouchers.
        ' After that, the continue prompt is skipped for the rest of the batch.
        ALL_NO_MANUAL = False

        Me.Cursor = Cursors.WaitCursor
        For I As Integer = 1 To MAX

            Dim numero_local As Byte
            Dim registro As Integer
            Dim NOMBRE As String
            Dim LACTURA As String
            Dim PV As Integer
            Dim NUMERO As Integer

            ' Reads the key of the first remaining selected row. It is removed at the end of the
            ' iteration, so the next pass sees the following one.
            numero_local = dg.SelectedRows(0).Cells(dgcNumero_local.Name).Value
            registro = dg.SelectedRows(0).Cells(dgcRegistro.Name).Value

            ' Name, letter, point of sale and number are read only to build messages. For example,
            ' letter B, PV 3 and number 1234 show as "B 00003-00001234".
            NOMBRE = oVENTAS_FACTURAS.SELECT_NOMBRE(numero_local, registro)
            LACTURA = oVENTAS_FACTURAS.SELECT_LETRA(numero_local, registro)
            PV = oVENTAS_FACTURAS.SELECT_NUMERO1(numero_local, registro)
            NUMERO = oVENTAS_FACTURAS.SELECT_NUMERO2(numero_local, registro)

            'VALIDACION 1

            If oVENTAS_FACTURAS.EXISTE_REGISTRO_FACTURA(numero_local, registro) Then
                oMessageBox.MostrarError("El comprobante " & LACTURA & " " & Format(PV, "00000") & "-" & Format(NUMERO, "00000000") & " está asociado a una Nota de Crédito. No puede eliminar el registro sin antes eliminar la Nota de Crédito.", "MOVIMIENTOS > REMITOS > Modificar", "", Nothing)
                Exit For
            End If

            'VALIDACION 2

            If P_NUMERO_LOCAL <> 0 Then

                ' These checks run only when P_NUMERO_LOCAL is non-zero. A false FLAG_ARCHIVAR is
                ' treated as already transmitted to the central server, and the batch stops.
                If Not oVENTAS_FACTURAS.SELECT_FLAG_ARCHIVAR(numero_local, registro) Then
                    oMessageBox.MostrarError("El comprobante " & LACTURA & " " & Format(PV, "00000") & "-" & Format(NUMERO, "00000000") & " ya fue transmitido al Servidor Central.", "MOVIMIENTOS > REMITOS > Modificar", "", Nothing)
                    Exit For
                End If

                ' A voucher type with a negative sign is checked against the invoice it
                ' references. That invoice must also not have been transmitted yet.
                If oTIPOS_COMPROBANTE.SELECT_SIGNO(oVENTAS_FACTURAS.SELECT_TIPO_COMPROBANTE(numero_local, registro)) < 0 Then

                    Dim NUMERO_LOCAL_FACTURA As Byte
                    Dim REGISTRO_FACTURA As Integer
                    NUMERO_LOCAL_FACTURA = oVENTAS_FACTURAS.SELECT_NUMERO_LOCAL_FACTURA(numero_local, registro)
                    REGISTRO_FACTURA = oVENTAS_FACTURAS.SELECT_REGISTRO_FACTURA(numero_local, registro)

                    ' Integer.MinValue means no referenced invoice is stored, so the check on it
                    ' is skipped.
                    If REGISTRO_FACTURA <> Integer.MinValue Then
                        If Not oVENTAS_FACTURAS.SELECT_FLAG_ARCHIVAR(NUMERO_LOCAL_FACTURA, REGISTRO_FACTURA) Then
                            oMessageBox.MostrarError("El comprobante NC " & LACTURA & " " & Format(PV, "00000") & "-" & Format(NUMERO, "00000000") & " hace referencia a una factura que ya fue transmitido al Servidor Central.", "MOVIMIENTOS > REMITOS > Modificar", "", Nothing)
                            Exit For
                        End If
                    End If

                End If

            End If


            'VALIDACION 3

            If oVENTAS_FACTURAS.SELECT_TIPO_FORMA_EMISION(numero_local, registro) <> TiposFormaEmisionFacturaENUM.IMPRESORA_FISCAL_MANUAL Then

                Dim PERFIL As String
                PERFIL = "SUPERVISORES"
                ' Vouchers not issued as IMPRESORA_FISCAL_MANUAL can be deleted only by members of
                ' the SUPERVISORES group. This check runs for every such row, even after
                ' ALL_NO_MANUAL is set.
                If Not oSEGURIDAD_USUARIOS_GRUPOS.EXISTE(USUARIO, PERFIL) Then
                    oMessageBox.MostrarError("El comprobante " & LACTURA & " " & Format(PV, "00000") & "-" & Format(NUMERO, "00000000") & " no es un comprobante no manual.", "Borrar en Comprobantes de venta.", "Ingrese como usuario SUPERVISOR si lo que desea el borrar comprobantes no manuales.", Nothing)
                    Exit For
                End If

                ' The first non-manual row asks whether to continue; answering No ends the batch.
                ' A second question can set ALL_NO_MANUAL, so later non-manual rows are deleted
                ' without asking.
                If Not ALL_NO_MANUAL Then
                    If oMessageBox.MostrarPregunta("El comprobante " & LACTURA & " " & Format(PV, "00000") & "-" & Format(NUMERO, "00000000") & " no es manual." & vbCrLf & vbCrLf & "Ignorar y continuar?", "MOVIMIENTOS > VENTAS > FACTURACION > Borrar", _
                                       MessageBoxDefaultButton.Button2, MessageBoxIcon.Question) = DialogResult.No Then Exit For
                    ' Answering No here still deletes the current row. The continue question is
                    ' simply repeated for the next non-manual row.
                    If oMessageBox.MostrarPregunta("Desea eliminar todos los comprobantes no manuales?", "MOVIMIENTOS > VENTAS > FACTURACION > Borrar", _
                                       MessageBoxDefaultButton.Button2, MessageBoxIcon.Question) = DialogResult.Yes Then ALL_NO_MANUAL = True
                End If

            End If

            'VALIDACION 4


            If oRECIBOS_FACTURAS.SELECT_COUNT_REGISTRO_FACTURA(numero_local, registro, True) > 0 Then
                ' Deletion is refused while any receipt, credit note or remito still points at
                ' this invoice. The three counts are checked in that order, and the first match
                ' ends the batch.
                oMessageBox.MostrarError("El comprobante " & LACTURA & " " & Format(PV, "00000") & "-" & Format(NUMERO, "00000000") & " está referenciado en un Recibo X.", "MOVIMIENTOS > VENTAS > FACTURACION > Borrar", "", Nothing)
                Exit For
            End If

            If oVENTAS_FACTURAS_FACTURAS.SELECT_COUNT_REGISTRO_FACTURA(numero_local, registro, True) > 0 Then
                oMessageBox.MostrarError("El comprobante " & LACTURA & " " & Format(PV, "00000") & "-" & Format(NUMERO, "00000000") & " está referenciado en Notas de Crédito.", "MOVIMIENTOS > VENTAS > FACTURACION > Borrar", "", Nothing)
                Exit For
            End If

            If oVENTAS_REMITOS_FACTURAS.SELECT_FACTURA_COUNT(numero_local, registro, True) > 0 Then
                oMessageBox.MostrarError("El comprobante " & LACTURA & " " & Format(PV, "00000") & "-" & Format(NUMERO, "00000000") & " está referenciado en Remitos X/R.", "MOVIMIENTOS > VENTAS > FACTURACION > Borrar", "", Nothing)
                Exit For
            End If

            '--------------------------------------------------------------------------------------------------------
            'VALIDACION O EN EL CASO DE VENTAS CONTADO, VERIFICAR EN LOS CHEQUES DE TERCEROS Q NO SE HAYAN USADO
            '--------------------------------------------------------------------------------------------------------

            If oVENTAS_FACTURAS.SELECT_CONDICION_VENTA(numero_local, registro) = TiposCondicionVentaENUM.CONTADO Then
                ' For cash sales, the treasury entry created for this sale is looked up. If any
                ' third-party cheque received in it has already been endorsed onward, the invoice
                ' cannot be removed.
                Dim REGISTRO_ASIENTOS_TESORERIA As Integer
                REGISTRO_ASIENTOS_TESORERIA = oASIENTOS_TESORERIA.SELECT_REGISTRO(TiposMovimientosTesoreriaENUM.VENTAS, numero_local, registro)
                If oASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOS.SELECT_EXISTE_CHEQUES_TERCEROS_USADOS(numero_local, REGISTRO_ASIENTOS_TESORERIA) Then
                    oMessageBox.MostrarError("El comprobante " & LACTURA & " " & Format(PV, "00000") & "-" & Format(NUMERO, "00000000") & " cancelado con cheques de terceros endosados.", "MOVIMIENTOS > VENTAS > FACTURACION > Borrar", "", Nothing)
                    Exit For
                End If
            End If

            '--------------------------------------------------------------------------------------------------------

            Using CON As New SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))

                ' Each invoice is deleted in its own transaction. If a DELETE throws, Commit is
                ' never reached and disposing the connection rolls back the pending transaction.
                CON.Open()
                Dim TRANSACCION As SqlTransaction
                TRANSACCION = CON.BeginTransaction()

                ' A multi-sheet invoice occupies consecutive registro values. With 3 sheets at
                ' registro 100, rows 100, 101 and 102 are deleted; with 0 sheets no row is
                ' deleted, but the iteration still commits and counts.
                For I2 As Integer = 0 To oVENTAS_FACTURAS.SELECT_HOJAS(numero_local, registro) - 1

                    oVENTAS_FACTURAS.DELETE(TRANSACCION, numero_local, registro + I2)

                Next

                TRANSACCION.Commit()

            End Using

            ' CANTIDAD counts only invoices that reached the commit, so the final message reports
            ' what was actually deleted even when the loop stopped early.
            CANTIDAD += 1

            ' Removing the grid row shifts the next selected row to index 0 for the following
            ' pass.
            dg.Rows.Remove(dg.SelectedRows(0))

        Next
        Me.Cursor = Cursors.Default

        ' AcceptChanges finalises the removals in the underlying table before the totals are
        ' recomputed.
        dtREGISTROS.AcceptChanges()
        TOTALIZA()
        ' The summary is shown whether the loop finished or stopped at a failed check.
        oMessageBox.MostrarInformacion(CANTIDAD.ToString & " registros han sido eliminados.", "MOVIMIENTOS > VENTAS > FACTURACION > Borrar")

    End Sub

    ''' <summary>
    ''' Creates a new manual invoice. It checks the hardware key and add rights, resolves the
    ''' activity type and asks for a price list and a voucher type. It then opens the matching form
    ''' in create mode and appends the saved row to the grid.
    ''' </summary>
    Private Sub ManualToolStripButton1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ManualToolStripButton1.Click

        ' A failed hardware key check aborts before any permission or dialog.
        If Not mHARDKeyGT.VerificarConexionHARDKey() Then Exit Sub

        If Not oSeguridad.AGREGAR(USUARIO, "GESTION", "MOVIMIENTOS", "FACTURAS DE VENTA") Then Exit Sub


        Dim TIPO_ACTIVIDAD As TiposActividadENUM
        TIPO_ACTIVIDAD = ZenlaNix.oConfiguracionLocalEmpresa.TIPO_ACTIVIDAD
        ' Same activity-type resolution as in the edit path: a BLANCOS configuration forces a
        ' choice, and keeping BLANCOS cancels.
        If TIPO_ACTIVIDAD = TiposActividadENUM.BLANCOS Then
            oBuscar_tipos_actividad.Buscar(TiposActividadENUM.BLANCOS)
            If oBuscar_tipos_actividad.TIPO = TiposActividadENUM.BLANCOS Then Exit Sub
            TIPO_ACTIVIDAD = oBuscar_tipos_actividad.TIPO
        End If


        Dim CODIGO As Integer
        Dim REGISTRO As Integer
        Dim CANCELADO As Boolean
        Dim TIPO_COMPROBANTE As String

        ' A returned code of 0 is treated as no price list chosen, and nothing further happens.
        CODIGO = oBuscar_listas_precio.Buscar(Integer.MinValue)

        If CODIGO <> 0 Then

            ' The type picker returns one of the strings matched below. Cancelling it ends the
            ' handler before any invoice form is shown.
            With frmMovimientos_ventas_facturas_manual_dialogo_tipo_comprobante
                .ShowDialog()

                If Not .CANCELADO Then
                    CANCELADO = False
                    TIPO_COMPROBANTE = .PARAMETRO_TIPO_COMPROBANTE
                Else
                    CANCELADO = True
                    TIPO_COMPROBANTE = ""
                End If

                .Dispose()
            End With

            If CANCELADO Then Exit Sub


            ' Each case passes the session's local number, registro 0 to ask for a new voucher,
            ' the activity type and the chosen price list.
            Select Case TIPO_COMPROBANTE

                Case "COMPROBANTE_A"

                    With frmMovimientos_ventas_facturas_manual_A
                        .PARAMETRO_NUMERO_LOCAL = P_NUMERO_LOCAL
                        .PARAMETRO_REGISTRO = 0
                        .PARAMETRO_TIPO_ACTIVIDAD = TIPO_ACTIVIDAD
                        .PARAMETRO_CODIGO_LISTA_PRECIOS = CODIGO
                        .ShowDialog()

                        If Not .CANCELADO Then
                            REGISTRO = .PARAMETRO_REGISTRO
                            CANCELADO = False
                        Else
                            ' On cancel, REGISTRO is set to Integer.MinValue; that sentinel is
                            ' what skips the reload below.
                            REGISTRO = Integer.MinValue
                            CANCELADO = True
                        End If

                        .Dispose()
                    End With

                Case "COMPROBANTE_B"

                    With frmMovimientos_ventas_facturas_manual_B
                        .PARAMETRO_NUMERO_LOCAL = Fenix_Datos_GT.P_NUMERO_LOCAL
                        .PARAMETRO_REGISTRO = 0
                        .PARAMETRO_TIPO_ACTIVIDAD = TIPO_ACTIVIDAD
                        .PARAMETRO_CODIGO_LISTA_PRECIOS = CODIGO
                        .ShowDialog()

                        If Not .CANCELADO Then
                            REGISTRO = .PARAMETRO_REGISTRO
                            CANCELADO = False
                        Else
                            REGISTRO = Integer.MinValue
                            CANCELADO = True
                        End If

                        .Dispose()
                    End With

                Case "COMPROBANTE_C"

                    With frmMovimientos_ventas_facturas_manual_C
                        .PARAMETRO_NUMERO_LOCAL = Fenix_Datos_GT.P_NUMERO_LOCAL
                        .PARAMETRO_REGISTRO = 0
                        .PARAMETRO_TIPO_ACTIVIDAD = TIPO_ACTIVIDAD
                        .PARAMETRO_CODIGO_LISTA_PRECIOS = CODIGO
                        .ShowDialog()

                        If Not .CANCELADO Then
                            REGISTRO = .PARAMETRO_REGISTRO
                            CANCELADO = False
                        Else
                            REGISTRO = Integer.MinValue
                            CANCELADO = True
                        End If

                        .Dispose()
                    End With

            End Select

            ' On a confirmed save, the form reports the new registro, and that row is read back
            ' from the server.
            If REGISTRO <> Integer.MinValue Then

                Using CON As New SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                    Dim SQL As String
                    SQL = oVENTAS_FACTURAS.SQL(TiposConversionMonetariaENUM.MONEDA_LOCAL) & " WHERE VENTAS_FACTURAS.REGISTRO_CUIT = @REGISTRO_CUIT" & _
                                        " AND VENTAS_FACTURAS.NUMERO_LOCAL = @NUMERO_LOCAL" & _
                                        " AND VENTAS_FACTURAS.REGISTRO = @REGISTRO"
                    Using cmd As New SqlDataAdapter(SQL, CON)
                        cmd.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                        cmd.SelectCommand.Parameters.AddWithValue("@NUMERO_LOCAL", P_NUMERO_LOCAL)
                        cmd.SelectCommand.Parameters.AddWithValue("@REGISTRO", REGISTRO)
                        Dim dt As New DataTable
                        cmd.Fill(dt)
                        ' The row is new to the grid, so it is only imported, not swapped for an
                        ' existing one as in the edit path.
                        dtREGISTROS.ImportRow(dt.Rows(0))
                        bsREGISTROS.Position = bsREGISTROS.Find("CLAVE_UNICA", dt.Rows(0)("CLAVE_UNICA"))
                        TOTALIZA()
                    End Using
                End Using

            End If

        End If

    End Sub

    ''' <summary>
    ''' Opens the dialog that rectifies which remitos are imputed to the current invoice. Only the
    ''' current row is used, never a multi-row selection, and it needs modify rights.
    ''' </summary>
    Private Sub RectificarImputaciónDeRemitosToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ImputacionRemitosToolStripMenuItem.Click

        If Not oSeguridad.MODIFICAR(USUARIO, "GESTION", "MOVIMIENTOS", "FACTURAS DE VENTA") Then Exit Sub

        If dg.CurrentRow Is Nothing Then
            MessageBox.Show("Seleccione un comprobante.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If



        Dim numero_local As Byte
        Dim registro As Integer

        numero_local = dg.CurrentRow.Cells(dgcNumero_local.Name).Value
        registro = dg.CurrentRow.Cells(dgcRegistro.Name).Value


        ' With a non-zero P_NUMERO_LOCAL, records already transmitted to the central server, shown
        ' by a false FLAG_ARCHIVAR, cannot be rectified.
        If P_NUMERO_LOCAL <> 0 Then

            If Not oVENTAS_FACTURAS.SELECT_FLAG_ARCHIVAR(numero_local, registro) Then

                oMessageBox.MostrarError("El registro ya fue transmitido al Servidor Central.", "MOVIMIENTOS > REMITOS > Modificar", "", Nothing)
                Exit Sub

            End If

        End If


        ' An invoice whose customer number is Integer.MinValue belongs to an occasional customer.
        ' Imputing remitos to it is refused.
        If oVENTAS_FACTURAS.SELECT_NUMERO_CLIENTE(numero_local, registro) = Integer.MinValue Then
            oMessageBox.MostrarError("No puede imputar y/o rectificar imputaciones a Remitos de clientes eventuales.", "Rectificar imputación de Remitos en Comprobantes de venta.", "", Nothing)
            Exit Sub
        End If


        ' The imputation dialog does its own saving. The grid row and totals are not refreshed
        ' afterwards.
        With frmMovimientos_ventas_facturas_imputacion_remitos
            .PARAMETRO_NUMERO_LOCAL = numero_local
            .PARAMETRO_REGISTRO = registro
            .ShowDialog()
            .Dispose()
        End With


    End Sub

End Class
