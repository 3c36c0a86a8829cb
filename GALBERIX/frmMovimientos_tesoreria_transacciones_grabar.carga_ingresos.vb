' Loads one treasury transaction into the form for editing and lets the user add income lines to
' its accounting entry. On load, a blank record (no PARAMETRO_REGISTRO) only gets zeroed totals;
' an existing one has its header read from TRANSACCIONES_TESORERIA, then its entry registro is
' found and its imputation lines and cheque tables are filled into dsASIENTOS_TESORERIA over one
' shared connection. Ingresos opens a modal dialog for the chosen payment type and appends a debit
' line (plus a cheque row for third-party cheques), numbering lines by table size. Both load and
' Ingresos call TOTALIZA once the imputation table has changed, and the status bar always ends up
' showing PARAMETRO_NUMERO_CAJA.
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mTiposGeneral

Partial Public Class frmMovimientos_tesoreria_transacciones_grabar
    Inherits System.Windows.Forms.Form

    Private Sub frmMovimientosTesoreria_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Start all three totals at zero with thousands grouping and two decimals; a value of
        ' 1234567.5 would show as 1,234,567.50, with separators taken from the current culture.
        txtImporte_ingreso.Text = Format(0, "###,###,##0.00")
        txtImporte_egreso.Text = Format(0, "###,###,##0.00")
        txtImporte_saldo.Text = Format(0, "###,###,##0.00")
        'según sea alta o mod.
        If PARAMETRO_REGISTRO = Nothing Then
            'alta
        Else
            'mod.
            Using cn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER)
                ' This one open connection serves the header reader and every adapter below, and
                ' the outer Using closes it after the last Fill.
                cn.Open()
                ' The header is matched on both REGISTRO_CUIT and the registro being edited.
                Using cms As New SqlClient.SqlCommand("SELECT * FROM TRANSACCIONES_TESORERIA " &
                                                      "WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND " &
                                                      "REGISTRO = @REGISTRO", cn)
                    cms.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                    cms.Parameters.AddWithValue("@REGISTRO", PARAMETRO_REGISTRO)
                    Dim dr As SqlClient.SqlDataReader
                    dr = cms.ExecuteReader
                    ' Only the first row is read, and every field below assumes that a row was
                    ' found.
                    dr.Read()
                    ' Day and month are padded to two digits and the year has four.
                    txtFecha.Text = Format(dr.Item("FECHA"), "dd/MM/yyyy")
                    txtNombre_comprobante.Text = dr.Item("NOMBRE_COMPROBANTE").ToString
                    txtComprobante_numero1.Text = dr.Item("comprobante_numero1").ToString
                    txtComprobante_numero2.Text = dr.Item("comprobante_numero2").ToString
                    ' A client number wins over a provider number if both are set. With neither,
                    ' the counterpart is treated as eventual and the number box is cleared.
                    If Not IsDBNull(dr.Item("NUMERO_CLIENTE")) Then
                        txtNumero_cliente_proveedor.Text = dr.Item("NUMERO_CLIENTE").ToString
                        opClienteRegistrado.Checked = True
                    ElseIf Not IsDBNull(dr.Item("NUMERO_PROVEEDOR")) Then
                        txtNumero_cliente_proveedor.Text = dr.Item("NUMERO_PROVEEDOR").ToString
                        opProveedorRegistrado.Checked = True
                    Else
                        txtNumero_cliente_proveedor.Text = ""
                        opEventual.Checked = True
                    End If
                    txtNumero_documento.Text = dr.Item("NUMERO_DOCUMENTO").ToString
                    ' CShort needs TIPO_DOCUMENTO to be non-null here, because converting DBNull
                    ' throws.
                    txtTipo_documento.SelectedValue = CShort(dr.Item("TIPO_DOCUMENTO"))
                    txtNombre.Text = dr.Item("NOMBRE").ToString
                    txtDescripcion.Text = dr.Item("descripcion").ToString
                    txtCodigo_imputacion.Text = dr.Item("CODIGO_IMPUTACION").ToString
                    ' The account description comes from the accounting chart lookup, not from the
                    ' transaction row.
                    txtDescripcion_imputacion.Text = oTABLA_CUENTAS_CONTABLES.SELECT_DESCRIPCION(dr.Item("CODIGO_IMPUTACION").ToString)
                    ' This replaces any caja number held before, so the status bar set at the end
                    ' of Load shows the caja stored with this transaction.
                    PARAMETRO_NUMERO_CAJA = dr.Item("NUMERO_CAJA")
                    ' The reader must be closed before the adapters below run on the same
                    ' connection, since a connection normally allows only one open reader at a
                    ' time.
                    dr.Close()
                End Using

                ' The transaction registro is mapped to the registro of its treasury entry. Every
                ' query below filters on this value, not on PARAMETRO_REGISTRO.
                REGISTRO_ASIENTOS_TESORERIA = oASIENTOS_TESORERIA.SELECT_REGISTRO(TiposMovimientosTesoreriaENUM.INGRESO_EGRESO_CAJA, mDB.P_NUMERO_LOCAL, PARAMETRO_REGISTRO)

                ' Imputation lines are joined to TIPOS_MEDIO_PAGO only to get the payment-type
                ' description under its own alias. Because the join is inner, a line whose
                ' TIPO_MEDIO_PAGO has no match in that table is not loaded. Rows come ordered by
                ' RENGLON, the line number that cheques refer to.
                Using DataAdapter As New SqlClient.SqlDataAdapter("SELECT *, " &
                                                                  "TIPOS_MEDIO_PAGO.DESCRIPCION AS DESCRIPCION_TIPO_MEDIO_PAGO " &
                                                                  "FROM " &
                                                                  "ASIENTOS_TESORERIA_IMPUTACIONES INNER JOIN " &
                                                                  "TIPOS_MEDIO_PAGO ON TIPOS_MEDIO_PAGO.TIPO = ASIENTOS_TESORERIA_IMPUTACIONES.TIPO_MEDIO_PAGO " &
                                                                  "WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND " &
                                                                  "NUMERO_LOCAL = @NUMERO_LOCAL AND " &
                                                                  "REGISTRO = @REGISTRO " &
                                                                  "ORDER BY RENGLON", cn)
                    DataAdapter.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                    DataAdapter.SelectCommand.Parameters.AddWithValue("@NUMERO_LOCAL", P_NUMERO_LOCAL)
                    DataAdapter.SelectCommand.Parameters.AddWithValue("@REGISTRO", REGISTRO_ASIENTOS_TESORERIA)
                    ' Fill adds the rows to the typed table that the imputation binding source
                    ' sits on.
                    DataAdapter.Fill(dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES)
                End Using

                ' TOTALIZA runs right after the imputation rows arrive and before any cheque table
                ' is filled, so it sees the loaded lines.
                TOTALIZA()

                ' Third-party cheques are filtered by cuit and entry registro only, and are
                ' ordered by the imputation line each one belongs to.
                Using DataAdapter As New SqlClient.SqlDataAdapter("SELECT * " &
                                                                  "FROM ASIENTOS_TESORERIA_CHEQUES_TERCEROS " &
                                                                  "WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND " &
                                                                  "REGISTRO = @REGISTRO " &
                                                                  "ORDER BY RENGLON_IMPUTACION", cn)
                    DataAdapter.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                    DataAdapter.SelectCommand.Parameters.AddWithValue("@REGISTRO", REGISTRO_ASIENTOS_TESORERIA)
                    ' Each cheque table gets its own adapter, but all of them share the same cuit
                    ' and registro parameters.
                    DataAdapter.Fill(dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_CHEQUES_TERCEROS)
                End Using

                ' Same shape as the third-party cheque query, here for the table of cheques
                ' already passed on.
                Using DataAdapter As New SqlClient.SqlDataAdapter("SELECT * " &
                                                                  "FROM ASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOS " &
                                                                  "WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND " &
                                                                  "REGISTRO = @REGISTRO " &
                                                                  "ORDER BY RENGLON_IMPUTACION", cn)
                    DataAdapter.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                    DataAdapter.SelectCommand.Parameters.AddWithValue("@REGISTRO", REGISTRO_ASIENTOS_TESORERIA)
                    DataAdapter.Fill(dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOS)
                End Using

                ' Own cheques issued in this entry, again keyed by cuit and registro and ordered
                ' by imputation line.
                Using DataAdapter As New SqlClient.SqlDataAdapter("SELECT * " &
                                                                  "FROM ASIENTOS_TESORERIA_CHEQUES_PROPIOS " &
                                                                  "WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND " &
                                                                  "REGISTRO = @REGISTRO " &
                                                                  "ORDER BY RENGLON_IMPUTACION", cn)
                    DataAdapter.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                    DataAdapter.SelectCommand.Parameters.AddWithValue("@REGISTRO", REGISTRO_ASIENTOS_TESORERIA)
                    DataAdapter.Fill(dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_CHEQUES_PROPIOS)
                End Using

                'CON SALDO
                Using DataAdapter As New SqlClient.SqlDataAdapter("SELECT ASIENTOS_TESORERIA_CHEQUES_PROPIOS_COBRADOS.*, " &
                                                                  "ASIENTOS_TESORERIA.NOMBRE AS NOMBRE_COMPROBANTE, " &
                                                                  "ASIENTOS_TESORERIA.DESCRIPCION AS DESCRIPCION_COMPROBANTE, " &
                                                                  "ASIENTOS_TESORERIA.ANULADO, " &
                                                                  "CASE WHEN ASIENTOS_TESORERIA.ANULADO = 0 THEN ASIENTOS_TESORERIA_CHEQUES_PROPIOS_COBRADOS.IMPORTE ELSE 0 END AS MONTO, " &
                                                                  "ASIENTOS_TESORERIA.TIPO_MOVIMIENTO, " &
                                                                  "TIPOS_MOVIMIENTO_TESORERIA.DESCRIPCION AS DESCRIPCION_TIPO_MOVIMIENTO, " &
                                                                  "ASIENTOS_TESORERIA.COMPROBANTE_TIPO, " &
                                                                  "ASIENTOS_TESORERIA.COMPROBANTE_LETRA, " &
                                                                  "ASIENTOS_TESORERIA.COMPROBANTE_NUMERO1, " &
                                                                  "ASIENTOS_TESORERIA.COMPROBANTE_NUMERO2, " &
                                                                  "ASIENTOS_TESORERIA.NOMBRE, " &
                                                                  "ASIENTOS_TESORERIA.DESCRIPCION " &
                                                                  "FROM " &
                                                                  "ASIENTOS_TESORERIA_CHEQUES_PROPIOS_COBRADOS INNER JOIN " &
                                                                  "ASIENTOS_TESORERIA ON ASIENTOS_TESORERIA.REGISTRO_CUIT = ASIENTOS_TESORERIA_CHEQUES_PROPIOS_COBRADOS.REGISTRO_CUIT AND ASIENTOS_TESORERIA.NUMERO_LOCAL = ASIENTOS_TESORERIA_CHEQUES_PROPIOS_COBRADOS.NUMERO_LOCAL AND ASIENTOS_TESORERIA.REGISTRO = ASIENTOS_TESORERIA_CHEQUES_PROPIOS_COBRADOS.REGISTRO LEFT JOIN " &
                                                                  "TIPOS_MOVIMIENTO_TESORERIA ON TIPOS_MOVIMIENTO_TESORERIA.TIPO = ASIENTOS_TESORERIA.TIPO_MOVIMIENTO " &
                                                                  "WHERE " &
                                                                  "ASIENTOS_TESORERIA_CHEQUES_PROPIOS_COBRADOS.REGISTRO_CUIT = @REGISTRO_CUIT AND " &
                                                                  "ASIENTOS_TESORERIA_CHEQUES_PROPIOS_COBRADOS.REGISTRO = @REGISTRO", cn)
                    ' In the query above, MONTO equals the cheque IMPORTE only when the owning
                    ' entry is not annulled and is 0 otherwise, so an annulled entry with IMPORTE
                    ' 500 gives MONTO 0. The left join keeps cheques whose movement type has no
                    ' description.
                    DataAdapter.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                    DataAdapter.SelectCommand.Parameters.AddWithValue("@REGISTRO", REGISTRO_ASIENTOS_TESORERIA)
                    DataAdapter.Fill(dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_CHEQUES_PROPIOS_COBRADOS)
                End Using

                ' This mirrors the cashed-cheque query for annulled own cheques, with the same
                ' MONTO rule and the same entry columns.
                Using DataAdapter As New SqlClient.SqlDataAdapter("SELECT ASIENTOS_TESORERIA_CHEQUES_PROPIOS_ANULADOS.*, " &
                                                                  "ASIENTOS_TESORERIA.NOMBRE AS NOMBRE_COMPROBANTE, " &
                                                                  "ASIENTOS_TESORERIA.DESCRIPCION AS DESCRIPCION_COMPROBANTE, " &
                                                                  "ASIENTOS_TESORERIA.ANULADO, " &
                                                                  "CASE WHEN ASIENTOS_TESORERIA.ANULADO = 0 THEN ASIENTOS_TESORERIA_CHEQUES_PROPIOS_ANULADOS.IMPORTE ELSE 0 END AS MONTO, " &
                                                                  "ASIENTOS_TESORERIA.TIPO_MOVIMIENTO, " &
                                                                  "TIPOS_MOVIMIENTO_TESORERIA.DESCRIPCION AS DESCRIPCION_TIPO_MOVIMIENTO, " &
                                                                  "ASIENTOS_TESORERIA.COMPROBANTE_TIPO, " &
                                                                  "ASIENTOS_TESORERIA.COMPROBANTE_LETRA, " &
                                                                  "ASIENTOS_TESORERIA.COMPROBANTE_NUMERO1, " &
                                                                  "ASIENTOS_TESORERIA.COMPROBANTE_NUMERO2, " &
                                                                  "ASIENTOS_TESORERIA.NOMBRE, " &
                                                                  "ASIENTOS_TESORERIA.DESCRIPCION " &
                                                                  "FROM " &
                                                                  "ASIENTOS_TESORERIA_CHEQUES_PROPIOS_ANULADOS INNER JOIN " &
                                                                  "ASIENTOS_TESORERIA ON ASIENTOS_TESORERIA.REGISTRO_CUIT = ASIENTOS_TESORERIA_CHEQUES_PROPIOS_ANULADOS.REGISTRO_CUIT AND ASIENTOS_TESORERIA.NUMERO_LOCAL = ASIENTOS_TESORERIA_CHEQUES_PROPIOS_ANULADOS.NUMERO_LOCAL AND ASIENTOS_TESORERIA.REGISTRO = ASIENTOS_TESORERIA_CHEQUES_PROPIOS_ANULADOS.REGISTRO LEFT JOIN " &
                                                                  "TIPOS_MOVIMIENTO_TESORERIA ON TIPOS_MOVIMIENTO_TESORERIA.TIPO = ASIENTOS_TESORERIA.TIPO_MOVIMIENTO " &
                                                                  "WHERE " &
                                                                  "ASIENTOS_TESORERIA_CHEQUES_PROPIOS_ANULADOS.REGISTRO_CUIT = @REGISTRO_CUIT AND " &
                                                                  "ASIENTOS_TESORERIA_CHEQUES_PROPIOS_ANULADOS.REGISTRO = @REGISTRO", cn)
                    DataAdapter.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                    DataAdapter.SelectCommand.Parameters.AddWithValue("@REGISTRO", REGISTRO_ASIENTOS_TESORERIA)
                    DataAdapter.Fill(dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_CHEQUES_PROPIOS_ANULADOS)
                End Using
            End Using

        End If
        ' This runs for both new and existing records. The "0000" format pads the number, so caja
        ' 7 shows as 0007.
        NumeroCajaToolStripStatusLabel7.Text = Format(PARAMETRO_NUMERO_CAJA, "0000")
    End Sub

    ''' <summary>
    ''' F12 and Escape reuse the save and cancel button handlers, passing on the key event
    ''' arguments. Keys pressed while a child control has focus reach the form only when KeyPreview
    ''' is on.
    ''' </summary>
    Private Sub frmMovimientos_tesoreria_transacciones_editar_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        ' F12 triggers the same save path as the save button.
        If e.KeyCode = Keys.F12 Then
            cmdGrabar_Click(sender, e)
        ElseIf e.KeyCode = Keys.Escape Then
            cmdCancelar_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Selecting the whole date on focus lets typing replace it instead of inserting into it.
    ''' </summary>
    Private Sub txtFecha_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFecha.GotFocus

        txtFecha.SelectAll()

    End Sub

    Private Sub txtFecha_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFecha.KeyPress

        ' Character filtering is left to the shared KeyPressed routine in its date mode.
        KeyPressed(e, KeyPressedENUM.esFECHA)

    End Sub

    ''' <summary>
    ''' Same select-on-focus behaviour as the date box, so a new name overwrites the old one.
    ''' </summary>
    Private Sub txtNombre_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNombre.GotFocus

        txtNombre.SelectAll()

    End Sub

    Private Sub txtNombre_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNombre.KeyPress

        ' The name box uses KeyPressed in string mode.
        KeyPressed(e, KeyPressedENUM.esSTRING)

    End Sub

    ''' <summary>
    ''' This applies the same string-mode filtering as the name box.
    ''' </summary>
    Private Sub txtNumero_comprobante_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)


        KeyPressed(e, KeyPressedENUM.esSTRING)

    End Sub

    ''' <summary>
    ''' The bank credit menu item adds an income line of type real-time bank transfer.
    ''' </summary>
    Private Sub IngresoBancosToolStripMenuItem1_Click_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles CreditoBancarioToolStripMenuItem1.Click

        Ingresos(TiposMedioPagoENUM.TRANSFERENCIA_BANCARIA_TIEMPO_REAL)

    End Sub

    Private Sub IngresoChequePropioToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        ' The payment type goes to Ingresos, which only acts on the types it has a case for.
        Ingresos(TiposMedioPagoENUM.CHEQUE_PROPIO)

    End Sub

    ''' <summary>
    ''' Own-cheque outgoings are handled by Egresos.
    ''' </summary>
    Private Sub EgresoChequePropioToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles EgresoChequePropioToolStripMenuItem1.Click

        Egresos(TiposMedioPagoENUM.CHEQUE_PROPIO)

    End Sub

    ''' <summary>
    ''' Each handled payment type shows its own modal dialog. If the dialog is accepted, a new
    ''' imputation row is built with the amount as debit and zero credit, the next line number, and
    ''' a currency and conciliation state, and is added to the dataset. The binding source and
    ''' totals are then refreshed only if a row was actually added.
    ''' </summary>
    Private Sub Ingresos(ByVal tipo_medio_pago As Fenix_Datos_GT.mTiposGeneral.TiposMedioPagoENUM)

        ' The flag starts True and is cleared only when a row is added, so a cancelled dialog or a
        ' payment type with no case below skips the repositioning and TOTALIZA.
        Dim reimputar_importe_total_pendiente As Boolean = True

        Select Case tipo_medio_pago
            Case TiposMedioPagoENUM.EFECTIVO
                ' The dialog is used through its default form instance. Because it is disposed at
                ' the end, the next access creates a fresh instance, so values from an earlier
                ' entry do not carry over.
                With frmMovimientos_valores_efectivo_con_codigo_cuenta

                    .ShowDialog()

                    ' CANCELADO is read after ShowDialog returns, and only an accepted dialog
                    ' produces a line.
                    If Not .CANCELADO Then

                        Dim renglon As DataSetASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONESRow
                        renglon = dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES.NewASIENTOS_TESORERIA_IMPUTACIONESRow

                        ' The treasury account comes from the dialog combo's selected value, and
                        ' the same value drives the description, currency and rate lookups below.
                        renglon.CODIGO_CUENTA = .txtCodigo_cuenta.SelectedValue

                        renglon.DESCRIPCION_CUENTA = oTABLA_CUENTAS_TESORERIA.SELECT_DESCRIPCION(.txtCodigo_cuenta.SelectedValue)
                        renglon.TIPO_MEDIO_PAGO = tipo_medio_pago
                        renglon.DESCRIPCION_TIPO_MEDIO_PAGO = oTIPOS_MEDIO_PAGO.SELECT_DESCRIPCION(tipo_medio_pago)
                        renglon.DESCRIPCION_MEDIO_PAGO = ""
                        renglon.DETALLE = "EFECTIVO"

                        'SET IMPORTE -----------------------------------------
                        renglon.IMPORTE_DEBE = .txtImporte.Text
                        ' Income is posted on the debit side only. The amount text above is
                        ' converted implicitly to the column type using the current culture.
                        renglon.IMPORTE_HABER = 0
                        '-------------------------------------------------


                        renglon.TIPO_MONEDA = oTABLA_MEDIOS_PAGO.SELECT_TIPO_MONEDA(.txtCodigo_cuenta.SelectedValue)
                        ' The rate is found in two steps: first the account's currency, then that
                        ' currency's quote. The currency lookup is repeated instead of reusing
                        ' TIPO_MONEDA.
                        renglon.TIPO_CAMBIO = oTIPOS_MONEDA.SELECT_COTIZACION(oTABLA_MEDIOS_PAGO.SELECT_TIPO_MONEDA(.txtCodigo_cuenta.SelectedValue))
                        ' Cash lines are stored as already conciliated, unlike bank transfers,
                        ' which start pending.
                        renglon.ESTADO_CONCILIACION = ESTADOS_CONCILIACIONENUM.CONCILIADO
                        ' Lines are numbered by table size, so with 3 rows present the new one
                        ' gets RENGLON 4.
                        renglon.RENGLON = (dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES.Rows.Count + 1)

                        ' The row only becomes visible to the binding source and to TOTALIZA once
                        ' it is added to the table.
                        dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES.Rows.Add(renglon)

                        ' Clearing the flag lets the refresh at the end of Ingresos run.
                        reimputar_importe_total_pendiente = False

                    End If

                    ' The dialog is disposed here so the default instance is rebuilt on its next
                    ' use.
                    .Dispose()
                    .Close()

                End With

            Case TiposMedioPagoENUM.OTROS_VALORES
                With frmMovimientos_valores_otros_valores

                    .ShowDialog()

                    ' This dialog exposes its cancel state as cancelado, and it is checked the
                    ' same way as in the cash case.
                    If Not .cancelado Then

                        Dim renglon As DataSetASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONESRow
                        renglon = dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES.NewASIENTOS_TESORERIA_IMPUTACIONESRow

                        renglon.CODIGO_CUENTA = .txtCodigo_cuenta.SelectedValue


                        renglon.DESCRIPCION_CUENTA = oTABLA_CUENTAS_TESORERIA.SELECT_DESCRIPCION(.txtCodigo_cuenta.SelectedValue)


                        renglon.TIPO_MEDIO_PAGO = tipo_medio_pago
                        renglon.DESCRIPCION_TIPO_MEDIO_PAGO = oTIPOS_MEDIO_PAGO.SELECT_DESCRIPCION(tipo_medio_pago)
                        renglon.DESCRIPCION_MEDIO_PAGO = ""
                        ' Unlike cash, whose detail is fixed as EFECTIVO, other values take the
                        ' detail the user typed.
                        renglon.DETALLE = .txtDetalle.Text

                        'SET IMPORTE -----------------------------------------
                        renglon.IMPORTE_DEBE = .txtImporte.Text
                        renglon.IMPORTE_HABER = 0
                        '-------------------------------------------------

                        renglon.TIPO_MONEDA = oTABLA_MEDIOS_PAGO.SELECT_TIPO_MONEDA(.txtCodigo_cuenta.SelectedValue)
                        ' Currency and rate are derived from the chosen account, exactly as for
                        ' cash.
                        renglon.TIPO_CAMBIO = oTIPOS_MONEDA.SELECT_COTIZACION(oTABLA_MEDIOS_PAGO.SELECT_TIPO_MONEDA(.txtCodigo_cuenta.SelectedValue))
                        renglon.ESTADO_CONCILIACION = ESTADOS_CONCILIACIONENUM.CONCILIADO

                        ' The line number uses the same count-plus-one rule, so it depends on how
                        ' many rows are already in the table.
                        renglon.RENGLON = (dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES.Rows.Count + 1)

                        dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES.Rows.Add(renglon)

                        reimputar_importe_total_pendiente = False

                    End If

                    .Dispose()
                    .Close()

                End With

            Case TiposMedioPagoENUM.CHEQUE_TERCERO
                With frmMovimientos_valores_ingresos_cheque_tercero

                    ' The cheque dialog receives the whole dataset along with this local number
                    ' and entry registro. It resolves the registro with its own SELECT_REGISTRO
                    ' call instead of reusing the value found during Load.
                    .PARAMETRO_ASIENTOS_TESORERIA = dsASIENTOS_TESORERIA
                    .PARAMETRO_NUMERO_LOCAL_ASIENTO_TESORERIA = P_NUMERO_LOCAL
                    .PARAMETRO_REGISTRO_ASIENTO_TESORERIA =
                        oASIENTOS_TESORERIA.SELECT_REGISTRO(TiposMovimientosTesoreriaENUM.INGRESO_EGRESO_CAJA, mDB.P_NUMERO_LOCAL, PARAMETRO_REGISTRO)

                    .ShowDialog()


                    ' Only an accepted cheque dialog adds both the imputation line and the cheque
                    ' row.
                    If Not .cancelado Then

                        Dim renglon As DataSetASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONESRow
                        renglon = dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES.NewASIENTOS_TESORERIA_IMPUTACIONESRow

                        renglon.CODIGO_CUENTA = .txtCodigo_cuenta.SelectedValue


                        renglon.DESCRIPCION_CUENTA = oTABLA_CUENTAS_TESORERIA.SELECT_DESCRIPCION(.txtCodigo_cuenta.SelectedValue)


                        renglon.TIPO_MEDIO_PAGO = tipo_medio_pago
                        renglon.DESCRIPCION_TIPO_MEDIO_PAGO = oTIPOS_MEDIO_PAGO.SELECT_DESCRIPCION(tipo_medio_pago)
                        renglon.DESCRIPCION_MEDIO_PAGO = ""
                        ' The detail is built from the dialog fields, for example bank B, cheque
                        ' 123 and its issue date give "CHEQUE B Nº 123 DEL " followed by that date
                        ' text.
                        renglon.DETALLE = "CHEQUE " & .txtCodigo_banco.Text & " Nº " & .txtNumero_cheque.Text & " DEL " & .txtFecha_emision.Text

                        'SET IMPORTE -----------------------------------------
                        renglon.IMPORTE_DEBE = .txtImporte.Text
                        renglon.IMPORTE_HABER = 0

                        ' Third-party cheques are fixed at currency type 1 with rate 1 instead of
                        ' being looked up from the account.
                        renglon.TIPO_MONEDA = 1
                        renglon.TIPO_CAMBIO = 1

                        renglon.ESTADO_CONCILIACION = ESTADOS_CONCILIACIONENUM.CONCILIADO

                        renglon.RENGLON = (dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES.Rows.Count + 1)

                        ' The imputation row is added before the cheque row is built, so its
                        ' RENGLON is already set when the cheque copies it.
                        dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES.Rows.Add(renglon)


                        'graba cheque
                        Dim cheque As DataSetASIENTOS_TESORERIA.ASIENTOS_TESORERIA_CHEQUES_TERCEROSRow
                        cheque =
                    dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_CHEQUES_TERCEROS.NewASIENTOS_TESORERIA_CHEQUES_TERCEROSRow

                        ' The cheque holder name comes from this form's name box, not from the
                        ' dialog.
                        cheque.NOMBRE = txtNombre.Text
                        cheque.BANCO = .txtCodigo_banco.Text
                        ' When the typed bank matches no list entry, SelectedValue is Nothing and
                        ' the bank code is stored empty.
                        If .txtCodigo_banco.SelectedValue IsNot Nothing Then
                            cheque.CODIGO_BANCO = .txtCodigo_banco.SelectedValue.ToString
                        Else
                            cheque.CODIGO_BANCO = ""
                        End If

                        cheque.CODIGO_SUCURSAL = .txtCodigo_sucursal.Text
                        cheque.NUMERO_CUENTA = .txtNumero_cuenta.Text
                        cheque.NUMERO_CHEQUE = .txtNumero_cheque.Text
                        cheque.TIPO_CLAUSULA = .txtTipo_clausula.SelectedValue
                        cheque.FECHA_EMISION = .txtFecha_emision.Text
                        ' The literal is what the masked date box holds when no digit has been
                        ' typed. In that case the collection date is stored as DBNull; otherwise
                        ' the text is parsed with the current culture.
                        If .txtFecha_cobro.Text <> "  /  /" Then
                            cheque.FECHA_COBRO = Date.Parse(.txtFecha_cobro.Text)
                        Else
                            cheque.FECHA_COBRO = DBNull.Value
                        End If
                        cheque.IMPORTE = .txtImporte.Text
                        cheque.HABILITADO_PARA_PAGO = .chkHabilitado_para_pago.Checked
                        ' This line number ties the cheque to its imputation line, the same key
                        ' the Load queries sort cheques by.
                        cheque.RENGLON_IMPUTACION = renglon.RENGLON

                        dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_CHEQUES_TERCEROS.AddASIENTOS_TESORERIA_CHEQUES_TERCEROSRow(
                            cheque)

                        ' The flag is cleared only after both rows are in the dataset.
                        reimputar_importe_total_pendiente = False

                    End If

                    .Dispose()
                    .Close()

                End With

            Case TiposMedioPagoENUM.TRANSFERENCIA_BANCARIA_TIEMPO_REAL
                With frmMovimientos_valores_partidas_bancarias

                    ' Real-time transfers use the bank item dialog, whose cancel state is read as
                    ' CANCELADO.
                    .ShowDialog()

                    If Not .CANCELADO Then

                        Dim renglon As DataSetASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONESRow
                        renglon = dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES.NewASIENTOS_TESORERIA_IMPUTACIONESRow

                        renglon.CODIGO_CUENTA = .txtCodigo_cuenta.SelectedValue


                        renglon.DESCRIPCION_CUENTA = oTABLA_CUENTAS_TESORERIA.SELECT_DESCRIPCION(.txtCodigo_cuenta.SelectedValue)


                        renglon.TIPO_MEDIO_PAGO = tipo_medio_pago
                        renglon.DESCRIPCION_TIPO_MEDIO_PAGO = oTIPOS_MEDIO_PAGO.SELECT_DESCRIPCION(tipo_medio_pago)
                        renglon.DESCRIPCION_MEDIO_PAGO = ""
                        ' The transfer detail comes from the dialog's detail box.
                        renglon.DETALLE = .txtDetalle.Text
                        'SET IMPORTE -----------------------------------------
                        renglon.IMPORTE_DEBE = .txtImporte.Text
                        renglon.IMPORTE_HABER = 0
                        '-------------------------------------------------


                        renglon.TIPO_MONEDA = oTABLA_MEDIOS_PAGO.SELECT_TIPO_MONEDA(.txtCodigo_cuenta.SelectedValue)
                        ' Currency and rate are derived from the chosen account, as for cash and
                        ' other values.
                        renglon.TIPO_CAMBIO = oTIPOS_MONEDA.SELECT_COTIZACION(oTABLA_MEDIOS_PAGO.SELECT_TIPO_MONEDA(.txtCodigo_cuenta.SelectedValue))
                        ' Transfers start pending conciliation, while every other line added here
                        ' is stored as conciliated.
                        renglon.ESTADO_CONCILIACION = ESTADOS_CONCILIACIONENUM.PENDIENTE_DE_CONCILIAR

                        ' The same count-plus-one numbering applies here.
                        renglon.RENGLON = (dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES.Rows.Count + 1)

                        dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES.Rows.Add(renglon)

                        ' Every handled case clears the flag in the same way once its row is in
                        ' the table.
                        reimputar_importe_total_pendiente = False

                    End If

                    .Dispose()
                    .Close()

                End With
        End Select

        ' The last row by index is the one just added, and its RENGLON is looked up in the binding
        ' source so the grid moves to it before TOTALIZA recomputes.
        If Not reimputar_importe_total_pendiente Then
            'redispone puntero
            bsASIENTOS_TESORERIA_IMPUTACIONES.Position =
                bsASIENTOS_TESORERIA_IMPUTACIONES.Find(
                    "RENGLON", dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES(dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES.Rows.Count - 1).RENGLON)

            ' TOTALIZA recomputes from the imputation table, which now includes the new line.
            TOTALIZA()

        End If

    End Sub

End Class
