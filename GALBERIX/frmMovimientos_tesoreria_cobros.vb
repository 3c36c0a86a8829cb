' Records how a treasury document's total is paid. The user picks payment methods linked to one
' cash register and fills a dialog for each; each confirmed dialog adds or edits a row in a
' working copy of the imputation table, plus a detail row for method types that keep one.
' Imputation rows and detail rows are linked only by number (RENGLON and RENGLON_IMPUTACION), and
' RENGLON_IMPUTACION holds the highest number handed out so far. TOTALIZA recomputes payments and
' balances after each change from the working table and the labels it writes. On accept the
' amounts are checked, any change is booked against cash, lines are renumbered from 1 with their
' detail links moved, and the results go back through the PARAMETRO_ fields with CANCELADO False.
' The caller must set the PARAMETRO_ fields before the form loads and reads them after it hides.
Option Strict Off

Imports System.windows.forms
Imports Fenix_Datos_GT
Imports Fenix_Mensajes_Pantalla

''' <summary>
''' The public fields are the whole interface with the caller. Load and the handlers read the
''' PARAMETRO_ inputs, and the outputs are PARAMETRO_ASIENTOS_TESORERIA,
''' PARAMETRO_RETENCION_SUFRIDA_IVA and CANCELADO. Dialog forms for each payment type are used
''' through their default instances and are disposed after each use.
''' </summary>
Public Class frmMovimientos_tesoreria_cobros
    ''' <summary>
    ''' Starts True, so closing the form by any path that does not accept counts as cancelled.
    ''' </summary>
    Public CANCELADO As Boolean = True
    ''' <summary>
    ''' Cash register number. Load uses it to keep only the payment methods linked to this register,
    ''' and it is shown padded in the status bar.
    ''' </summary>
    Public PARAMETRO_NUMERO_CAJA As Int16
    ''' <summary>
    ''' Copied as-is into NOMBRE of every received cheque this form creates. Editing a cheque leaves
    ''' that field alone.
    ''' </summary>
    Public PARAMETRO_NOMBRE As String
    ''' <summary>
    ''' Gate for every withholding method entered through lv_Click: IVA, IIBB and the three other
    ''' kinds. When False, those methods show an error and add nothing. Editing and removing
    ''' existing withholding rows does not check it.
    ''' </summary>
    Public PARAMETRO_ADMITE_RETENCIONES As Boolean
    ''' <summary>
    ''' Document total. Load writes it to the total label, which TOTALIZA parses back.
    ''' cmdAceptar_Click compares the entered amounts with its absolute value, so a negative total
    ''' is checked by its size.
    ''' </summary>
    Public PARAMETRO_TOTAL_COMPROBANTE As Decimal
    ''' <summary>
    ''' Input and output. Load works on a copy of it, and cmdAceptar_Click replaces the reference
    ''' with a new copy of the working dataset. After a cancel it still refers to what the caller
    ''' passed in.
    ''' </summary>
    Public PARAMETRO_ASIENTOS_TESORERIA As Fenix_Datos_GT.DataSetASIENTOS_TESORERIA
    ''' <summary>
    ''' IVA withholding passed in and, on accept only, passed back. lv_Click reads a nonzero importe
    ''' as a withholding already entered.
    ''' </summary>
    Public PARAMETRO_RETENCION_SUFRIDA_IVA As mTiposGeneral.TRetencionSufridaIVA

    ''' <summary>
    ''' Movement kind. With the two fields below, it identifies the treasury entry whose REGISTRO is
    ''' looked up for the cheque dialog. cmdPagoparcial_Click allows a current-account remainder
    ''' only when it is Venta.
    ''' </summary>
    Public PARAMETRO_TIPO_MOVIMIENTO As mTiposGeneral.TiposMovimientosTesoreriaENUM
    ''' <summary>
    ''' Local number of the movement. It is passed straight to the received-cheque dialog and is one
    ''' of the three keys of the REGISTRO lookup.
    ''' </summary>
    Public PARAMETRO_NUMERO_LOCAL_MOVIMIENTO As Byte
    ''' <summary>
    ''' Movement record number, used only as a lookup key together with the type and the local
    ''' number.
    ''' </summary>
    Public PARAMETRO_REGISTRO_MOVIMIENTO As Integer
    ''' <summary>
    ''' Jurisdiction handed to the IIBB withholding dialog when a new withholding is entered. It
    ''' stays at Int16.MinValue when the caller leaves it unset.
    ''' </summary>
    Public PARAMETRO_CODIGO_JURISDICCION As Int16 = Int16.MinValue
    Public PARAMETRO_FECHA As Date

    ''' <summary>
    ''' False puts the form in view-only mode. Load disables the toolbar and Aceptar, and lv_Click
    ''' returns without opening any dialog.
    ''' </summary>
    Public PARAMETRO_FLAG_MODIFICA As Boolean = True

    ''' <summary>
    ''' Connects the working imputation table to the grid. Handlers set its Position from Find on
    ''' RENGLON to select the row they just added or edited.
    ''' </summary>
    Private bsASIENTOS_TESORERIA_IMPUTACIONES As BindingSource
    ''' <summary>
    ''' Working copy that every handler reads and writes. The cheque and voucher dialogs receive
    ''' this same object, so whatever they change in it lands here too.
    ''' </summary>
    Private dsASIENTOS_TESORERIA As Fenix_Datos_GT.DataSetASIENTOS_TESORERIA
    ''' <summary>
    ''' Working IVA withholding. It is filled or updated when that method is entered or edited, its
    ''' importe is cleared to 0 when the row is removed, and it is assigned to
    ''' PARAMETRO_RETENCION_SUFRIDA_IVA on accept.
    ''' </summary>
    Private RetencionSufridaIVA As Fenix_Datos_GT.mTiposGeneral.TRetencionSufridaIVA

    ''' <summary>
    ''' Highest line number in use. Load sets it from the existing rows, and each new row raises it
    ''' by one before taking it.
    ''' </summary>
    Private RENGLON_IMPUTACION As Integer = 0


    ''' <summary>
    ''' Sets the currency fields once at construction, before the caller fills the PARAMETRO_ fields
    ''' and before Load runs.
    ''' </summary>
    Public Sub New()

        InitializeComponent()

        ' The form starts in currency 1 at rate 1.0000. TOTALIZA divides by this rate, so it must
        ' never be 0.
        txtTipo_moneda.Text = 1
        ' The currency symbol comes from the currency-table lookup for code 1.
        txtSigno_moneda.Text = oTIPOS_MONEDA.SELECT_SIGNO(1)
        txtCotizacion_moneda.Text = Format(1, "0.0000")

    End Sub

    ''' <summary>
    ''' Builds the screen from the PARAMETRO_ fields, so they must all be set before the form is
    ''' shown. The working copy and its binding must exist before TOTALIZA and before the first list
    ''' selection, because both read the working table. The counter scan must also finish before any
    ''' row can be added.
    ''' </summary>
    Private Sub frmMovimientosIngresosValores_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim DtMedioPago As New DataTable

        ' Only methods of the current company that are linked to this cash register and flagged
        ' for collections, ordered by code. An empty result leaves the list empty and nothing
        ' selected.
        Dim StrSQL As String = "SELECT * FROM TABLA_MEDIOS_PAGO WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND EXISTS (SELECT * FROM TABLA_CAJAS_MEDIOS_PAGO WHERE REGISTRO_CUIT = TABLA_MEDIOS_PAGO.REGISTRO_CUIT AND NUMERO = @NUMERO_CAJA AND CODIGO = TABLA_MEDIOS_PAGO.CODIGO) AND COBROS = 1 ORDER BY CODIGO"
        ' Parameterised query run through a data adapter, which opens and closes its own
        ' connection during Fill.
        Using DaMedioPago As New SqlClient.SqlDataAdapter(StrSQL, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            DaMedioPago.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
            DaMedioPago.SelectCommand.Parameters.AddWithValue("@NUMERO_CAJA", PARAMETRO_NUMERO_CAJA)
            DaMedioPago.Fill(DtMedioPago)
        End Using

        Dim Indice As Integer = 0
        For Indice = 0 To DtMedioPago.Rows.Count - 1
            ' Item text is empty, subitem 1 is the code, subitem 2 the description. TOTALIZA and
            ' lv_Click read the code at lvcCodigo.Index, so this order must match the columns.
            With lv.Items.Add("", 0)
                .SubItems.Add(DtMedioPago.Rows(Indice).Item("CODIGO").ToString)
                .SubItems.Add(DtMedioPago.Rows(Indice).Item("DESCRIPCION").ToString)
            End With
        Next

        ' All edits go to a copy. Cancelling leaves the caller's dataset as it was, and only
        ' cmdAceptar_Click hands a result back.
        dsASIENTOS_TESORERIA = CType(PARAMETRO_ASIENTOS_TESORERIA.Copy, Fenix_Datos_GT.DataSetASIENTOS_TESORERIA)

        RetencionSufridaIVA = New Fenix_Datos_GT.mTiposGeneral.TRetencionSufridaIVA
        RetencionSufridaIVA = PARAMETRO_RETENCION_SUFRIDA_IVA

        ' TOTALIZA parses this label back, so it must keep a format that Decimal.Parse accepts.
        txtImporte_total.Text = Format(PARAMETRO_TOTAL_COMPROBANTE, "###,###,##0.00")

        ' A new binding source over the copy. The grid never binds to the caller's table.
        bsASIENTOS_TESORERIA_IMPUTACIONES = New BindingSource
        ' The typed table is the data source, so the binding source lists rows through the table's
        ' default view, and Find on RENGLON searches that view.
        bsASIENTOS_TESORERIA_IMPUTACIONES.DataSource = dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES

        ' Only the designer columns appear. The hidden dgcRenglon at position 0 carries RENGLON
        ' for the edit and remove handlers.
        dg.AutoGenerateColumns = False
        dg.DataSource = bsASIENTOS_TESORERIA_IMPUTACIONES

        RENGLON_IMPUTACION = 0
        Dim DrAsientos_tesoreria_imputaciones As Fenix_Datos_GT.DataSetASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONESRow

        ' On an empty table the counter stays 0, so the first new row gets 1.
        For Each DrAsientos_tesoreria_imputaciones In dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES.Rows
            If DrAsientos_tesoreria_imputaciones.RENGLON > RENGLON_IMPUTACION Then RENGLON_IMPUTACION = DrAsientos_tesoreria_imputaciones.RENGLON
        Next

        ' Runs before any method is selected, so the per-method balance is filled in later, when
        ' the selection change calls TOTALIZA again.
        TOTALIZA()

        ' Focus starts on the method list, so Enter there opens a dialog through lv_KeyDown right
        ' away.
        lv.Focus()

        If lv.Items.Count > 0 Then
            ' Selecting the first method raises SelectedIndexChanged, which totals again with a
            ' method selected.
            lv.Items.Item(0).Selected = True
        End If

        ' In view-only mode the toolbar and Aceptar are disabled, and lv_Click exits at once.
        If PARAMETRO_FLAG_MODIFICA = False Then
            ToolStrip2.Enabled = False
            cmdAceptar.Enabled = False
        End If

        ' Register number padded to four digits. Example: 7 shows as 0007.
        NumeroCajaToolStripStatusLabel5.Text = Format(PARAMETRO_NUMERO_CAJA, "0000")

    End Sub

    ''' <summary>
    ''' KeyPreview is on, so these keys reach the form before the focused control. F10 and F12
    ''' accept while Aceptar is enabled, F11 charges the remainder to the account.
    ''' </summary>
    Private Sub frmGlobal_tesoreria_cobros_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' e.Handled marks the key as used once it has been acted on. While Aceptar is disabled,
        ' F10 and F12 fall through and do nothing here.
        If (e.KeyCode = Keys.F12 Or e.KeyCode = Keys.F10) AndAlso cmdAceptar.Enabled Then
            cmdAceptar_Click(sender, e)
            e.Handled = True
            Exit Sub
        End If
        If e.KeyCode = Keys.F11 Then
            e.Handled = True
            cmdPagoparcial_Click(sender, e)
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Validates the amounts, books any change, renumbers lines and hands the working data back. A
    ''' failed check exits with the form still open. The steps run in a fixed order: total checks,
    ''' change booking, a snapshot of the old numbers, negation, then renumbering with detail
    ''' relinking, and finally the handover.
    ''' </summary>
    Private Sub cmdAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAceptar.Click
        oASIENTOS_TESORERIA.SELECT_REGISTRO(PARAMETRO_TIPO_MOVIMIENTO, PARAMETRO_NUMERO_LOCAL_MOVIMIENTO, PARAMETRO_REGISTRO_MOVIMIENTO)
        oASIENTOS_TESORERIA.SELECT_NUMERO_LOCAL(PARAMETRO_TIPO_MOVIMIENTO, PARAMETRO_NUMERO_LOCAL_MOVIMIENTO, PARAMETRO_REGISTRO_MOVIMIENTO)

        ' Multiplying by Math.Sign gives the absolute total, so a negative document total is
        ' compared by its size. Example: total -150.00 needs at least 150.00 between payments and
        ' current account.
        If Decimal.Parse(txtImporte_pagos.Text) + Decimal.Parse(txtImporte_cuenta_corriente.Text) < PARAMETRO_TOTAL_COMPROBANTE * Math.Sign(PARAMETRO_TOTAL_COMPROBANTE) Then
            ' Both labels are parsed as decimals. txtImporte_pagos is written by TOTALIZA and
            ' txtImporte_cuenta_corriente only by cmdPagoparcial_Click, so both must keep a format
            ' Decimal.Parse accepts.
            oMessageBox.MostrarError("El total ingresado es inferior al total del comprobante.", "MOVIMIENTOS > TESORERIA > COBROS", "", Nothing)
            Exit Sub
        End If

        ' When the entered amounts equal the absolute total, both checks are skipped and control
        ' goes straight to the renumbering.
        If Decimal.Parse(txtImporte_pagos.Text) + Decimal.Parse(txtImporte_cuenta_corriente.Text) > PARAMETRO_TOTAL_COMPROBANTE * Math.Sign(PARAMETRO_TOTAL_COMPROBANTE) Then
            ' Answering No leaves the form open with nothing changed.
            If oMessageBox.MostrarPregunta("El total ingresado es superior al total del comprobante." & vbNewLine & vbNewLine & "Desea entregar vuelto en efectivo ?", "MOVIMIENTOS > TESORERIA > COBROS", MessageBoxDefaultButton.Button2, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub
            ' Change is the excess over the absolute total. Example: total 950.00, payments
            ' 1,000.00, current account 0 gives 50.00.
            Dim Importe_vuelto As Decimal = (Decimal.Parse(txtImporte_pagos.Text) + Decimal.Parse(txtImporte_cuenta_corriente.Text)) - PARAMETRO_TOTAL_COMPROBANTE * Math.Sign(PARAMETRO_TOTAL_COMPROBANTE)
            Dim drAsientos_tesoreria_imputaciones As Fenix_Datos_GT.DataSetASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONESRow
            ' The change is taken off the first existing row whose payment-method code equals the
            ' cash enum value. Example: a cash row of 1,000.00 becomes 950.00.
            Dim DrSelectEfectivo = dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES.Select("CODIGO_MEDIO_PAGO = " & mTiposGeneral.TiposMediosPagoCuentas.Efectivo)
            If DrSelectEfectivo.Count > 0 Then
                drAsientos_tesoreria_imputaciones = DrSelectEfectivo(0)
                drAsientos_tesoreria_imputaciones.IMPORTE_DEBE = drAsientos_tesoreria_imputaciones.IMPORTE_DEBE - Importe_vuelto
                ' The credit side is forced to 0, so the row stays a pure debit after the change
                ' is taken off.
                drAsientos_tesoreria_imputaciones.IMPORTE_HABER = 0
            Else
                ' Finds the code of a payment method of cash type, so the new row can be filled
                ' from that method's settings.
                Dim CODIGO_MEDIO_PAGO_EFECTIVO As Int16 = oTABLA_MEDIOS_PAGO.SELECT_CODIGO_TIPO_MEDIO_PAGO(mTiposGeneral.TiposMedioPagoENUM.Efectivo)
                ' The lookup returns 0 when there is no cash method. Then nothing is added and the
                ' form stays open.
                If CODIGO_MEDIO_PAGO_EFECTIVO = 0 Then
                    oMessageBox.MostrarError("Medio de pago en efectivo inexistente.", "MOVIMIENTOS > TESORERIA > COBROS", "Ingrese a la tabla de medios de pago y agregue el medio de pago en efectivo.", Nothing)
                    Exit Sub
                End If
                ' The counter holds the highest number in use, so it is raised before the new row
                ' takes it.
                RENGLON_IMPUTACION += 1
                ' Row created from the typed table's factory. It is filled in full before being
                ' added below.
                drAsientos_tesoreria_imputaciones = dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES.NewASIENTOS_TESORERIA_IMPUTACIONESRow
                ' Account and descriptions come from the cash method's entries, through the same
                ' lookups lv_Click uses for a cash row.
                drAsientos_tesoreria_imputaciones.CODIGO_CUENTA = oTABLA_MEDIOS_PAGO.SELECT_CODIGO_CUENTA_TESORERIA(CODIGO_MEDIO_PAGO_EFECTIVO)
                drAsientos_tesoreria_imputaciones.DESCRIPCION_CUENTA = oTABLA_CUENTAS_TESORERIA.SELECT_DESCRIPCION(oTABLA_MEDIOS_PAGO.SELECT_CODIGO_CUENTA_TESORERIA(CODIGO_MEDIO_PAGO_EFECTIVO))
                drAsientos_tesoreria_imputaciones.TIPO_MEDIO_PAGO = oTABLA_MEDIOS_PAGO.SELECT_TIPO_MEDIO_PAGO(CODIGO_MEDIO_PAGO_EFECTIVO)
                drAsientos_tesoreria_imputaciones.DESCRIPCION_TIPO_MEDIO_PAGO = oTIPOS_MEDIO_PAGO.SELECT_DESCRIPCION(mTiposGeneral.TiposMedioPagoENUM.Efectivo)
                drAsientos_tesoreria_imputaciones.CODIGO_MEDIO_PAGO = CODIGO_MEDIO_PAGO_EFECTIVO
                drAsientos_tesoreria_imputaciones.DESCRIPCION_MEDIO_PAGO = oTABLA_MEDIOS_PAGO.SELECT_DESCRIPCION(CODIGO_MEDIO_PAGO_EFECTIVO)
                ' No detail text is set here. A cash row entered through lv_Click carries the
                ' method description instead.
                drAsientos_tesoreria_imputaciones.DETALLE = ""
                ' With no cash row, the change is booked as a new cash row with a negative amount.
                ' Example: a card for 1,000.00 on a 950.00 total adds a cash row of -50.00.
                drAsientos_tesoreria_imputaciones.IMPORTE_DEBE = -Importe_vuelto
                drAsientos_tesoreria_imputaciones.IMPORTE_HABER = 0
                ' Reconciliation state 1, as for every row entered here except bank items.
                drAsientos_tesoreria_imputaciones.ESTADO_CONCILIACION = 1
                ' Currency comes from the cash method, but the rate is fixed at 1, while rows from
                ' lv_Click take their currency's rate. TOTALIZA therefore counts this row at face
                ' value divided by the form rate. Example: -50.00 at form rate 1.0000 lowers
                ' payments by 50.00.
                drAsientos_tesoreria_imputaciones.TIPO_MONEDA = oTABLA_MEDIOS_PAGO.SELECT_TIPO_MONEDA(CODIGO_MEDIO_PAGO_EFECTIVO)
                drAsientos_tesoreria_imputaciones.TIPO_CAMBIO = 1
                drAsientos_tesoreria_imputaciones.RENGLON = RENGLON_IMPUTACION
                ' Once added, the row appears in the grid and takes part in the renumbering below.
                dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES.AddASIENTOS_TESORERIA_IMPUTACIONESRow(drAsientos_tesoreria_imputaciones)
            End If
        End If

        ' This copy is taken before any renumbering, so it keeps each row's old number at the same
        ' index. The detail rows, still linked by the old RENGLON_IMPUTACION, are found through it
        ' in the loop below.
        Dim asientos_tesoreria_imputaciones As DataSetASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONESDataTable = CType(dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES.Copy, DataSetASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONESDataTable)
        For indice As Integer = 0 To dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES.Count - 1
            ' Every line number is made negative first so the next loop can hand out 1, 2, 3
            ' without hitting a number another row still holds. RENGLON is the key that
            ' FindByRENGLON searches on. Example: rows numbered 3 and 1 become -3 and -1, then 1
            ' and 2.
            dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES(indice).RENGLON = -dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES(indice).RENGLON
        Next
        Dim drSelect As DataRow()
        For indice As Integer = 0 To dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES.Count - 1
            ' Line numbers become consecutive from 1, in the table's row order.
            dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES(indice).RENGLON = indice + 1
            ' Only method types that keep a detail table are relinked. Cash, other values, bank
            ' items, the IVA withholding and the other withholding kinds have none, so their rows
            ' are only renumbered.
            Select Case dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES(indice).TIPO_MEDIO_PAGO
                Case mTiposGeneral.TiposMedioPagoENUM.Cheques_recibidos
                    ' The detail row is looked up by the old number taken from the copy and moved
                    ' to the new number. Only the first match is changed.
                    drSelect = dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_CHEQUES_TERCEROS.Select("RENGLON_IMPUTACION = " & asientos_tesoreria_imputaciones(indice).RENGLON)
                    ' An imputation row with no matching detail row is passed over without error.
                    If drSelect.Count > 0 Then
                        drSelect(0).Item("RENGLON_IMPUTACION") = indice + 1
                    End If
                ' Own-cheque detail rows are relinked the same way. In this form they only come
                ' from the caller's dataset.
                Case mTiposGeneral.TiposMedioPagoENUM.Cheques_propios_pagaderos_ente_local
                    drSelect = dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_CHEQUES_PROPIOS.Select("RENGLON_IMPUTACION = " & asientos_tesoreria_imputaciones(indice).RENGLON)
                    If drSelect.Count > 0 Then
                        drSelect(0).Item("RENGLON_IMPUTACION") = indice + 1
                    End If
                Case mTiposGeneral.TiposMedioPagoENUM.Tarjeta_de_Debito
                    drSelect = dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_TARJETAS_DEBITO.Select("RENGLON_IMPUTACION = " & asientos_tesoreria_imputaciones(indice).RENGLON)
                    If drSelect.Count > 0 Then
                        drSelect(0).Item("RENGLON_IMPUTACION") = indice + 1
                    End If
                Case mTiposGeneral.TiposMedioPagoENUM.Tarjeta_de_Credito
                    drSelect = dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_TARJETAS_CREDITO.Select("RENGLON_IMPUTACION = " & asientos_tesoreria_imputaciones(indice).RENGLON)
                    If drSelect.Count > 0 Then
                        drSelect(0).Item("RENGLON_IMPUTACION") = indice + 1
                    End If
                ' IIBB withholding details are relinked here. The IVA withholding is held outside
                ' the dataset and needs no link.
                Case mTiposGeneral.TiposMedioPagoENUM.Retención_sufrida_II_BB
                    drSelect = dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_RETENCION_SUFRIDA_IIBB.Select("RENGLON_IMPUTACION = " & asientos_tesoreria_imputaciones(indice).RENGLON)
                    If drSelect.Count > 0 Then
                        drSelect(0).Item("RENGLON_IMPUTACION") = indice + 1
                    End If
                ' Voucher detail rows follow the same rule, and their REGISTRO_VALE_COMPRA is left
                ' as it was.
                Case mTiposGeneral.TiposMedioPagoENUM.INT_VALE_D_COMPRA
                    drSelect = dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_VALES_COMPRA.Select("RENGLON_IMPUTACION = " & asientos_tesoreria_imputaciones(indice).RENGLON)
                    If drSelect.Count > 0 Then
                        drSelect(0).Item("RENGLON_IMPUTACION") = indice + 1
                    End If
            End Select
        Next

        ' The caller receives a fresh copy, so later changes inside this form do not reach it.
        PARAMETRO_ASIENTOS_TESORERIA = CType(dsASIENTOS_TESORERIA.Copy, Fenix_Datos_GT.DataSetASIENTOS_TESORERIA)
        ' Handed back as held, including an importe of 0 when the IVA row was removed during this
        ' session.
        PARAMETRO_RETENCION_SUFRIDA_IVA = RetencionSufridaIVA

        ' Set False only here, after every check has passed. Every other exit keeps the initial
        ' True or the True set by Cancelar.
        CANCELADO = False

        ' Hiding ends the modal dialog without disposing the form, so CANCELADO and the PARAMETRO_
        ' fields can still be read afterwards.
        Me.Hide()

        Exit Sub
    End Sub

    ''' <summary>
    ''' Ends the session without handing anything back. The working copy and working IVA withholding
    ''' are never assigned to the PARAMETRO_ fields, so the caller keeps what it passed in.
    ''' </summary>
    Private Sub cmdCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click
        CANCELADO = True

        Me.Hide()

        Exit Sub

    End Sub

    ''' <summary>
    ''' Menu entry that runs the same edit as the toolbar button, including its current-row check.
    ''' </summary>
    Private Sub ModificarImporteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ModificarImporteToolStripMenuItem.Click
        ModificarToolStripButton1_Click(sender, e)

    End Sub

    ''' <summary>
    ''' Recomputes three labels from the working table: total payments in the form currency, the
    ''' balance left against the document total, and that balance in the selected method's currency.
    ''' It runs at the end of Load, after each row added by lv_Click, after every edit and removal,
    ''' and on every list selection change.
    ''' </summary>
    Private Sub TOTALIZA()

        Dim importe_pagos As Decimal = 0
        Dim drAsientos_tesoreria_imputaciones As Fenix_Datos_GT.DataSetASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONESRow
        For Each drAsientos_tesoreria_imputaciones In dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES.Rows
            If DirectCast(drAsientos_tesoreria_imputaciones, DataRow).RowState <> DataRowState.Deleted Then
                ' Each row's amount is converted through its own rate and then divided by the
                ' form's rate. Example: 100.00 at rate 350 with form rate 1.0000 adds 35,000.00.
                ' Deleted rows are skipped because their fields can no longer be read.
                importe_pagos += drAsientos_tesoreria_imputaciones.IMPORTE_DEBE * drAsientos_tesoreria_imputaciones.TIPO_CAMBIO / CType(txtCotizacion_moneda.Text, Decimal)
            End If
        Next
        ' The sum can be negative, because a change row is booked with a negative debit.
        txtImporte_pagos.Text = Format(importe_pagos, "###,###,##0.00")

        ' Balance is the total label read back minus payments. Example: total 1,000.00 and
        ' payments 1,200.00 give -200.00, so the total label must stay in a format Decimal.Parse
        ' accepts.
        txtImporte_saldo.Text = Format(Decimal.Parse(txtImporte_total.Text) - importe_pagos, "###,###,##0.00")

        ' With no method selected, the per-method balance keeps its previous text.
        If lv.SelectedItems.Count = 0 Then
        Else
            Dim codigo_medio_pago As Int16 = Int16.Parse(lv.SelectedItems.Item(0).SubItems.Item(lvcCodigo.Index).Text)
            ' The rate is found from the method's currency code, and the same pair of lookups is
            ' repeated in the formula below.
            If oTIPOS_MONEDA.SELECT_COTIZACION(oTABLA_MEDIOS_PAGO.SELECT_TIPO_MONEDA(codigo_medio_pago)) <> 0 Then
                ' Balance shown in the selected method's currency, cut to two decimals rather than
                ' rounded. Example: 1,000.00 × 1 / 350 = 2.857…, and 285.71 truncated to 285 gives
                ' 2.85.
                txtImporte_saldo_medio_pago.Text = oTIPOS_MONEDA.SELECT_SIGNO(oTABLA_MEDIOS_PAGO.SELECT_TIPO_MONEDA(codigo_medio_pago)) & " " & Format(Fix(Decimal.Parse(txtImporte_saldo.Text) * Decimal.Parse(txtCotizacion_moneda.Text) / oTIPOS_MONEDA.SELECT_COTIZACION(oTABLA_MEDIOS_PAGO.SELECT_TIPO_MONEDA(codigo_medio_pago)) * 100) / 100, "#,###,###,##0.00")
            Else
                ' A method whose currency rate is 0 shows 0.00 instead of dividing by zero.
                txtImporte_saldo_medio_pago.Text = Format(0, "0.00")
            End If
        End If

    End Sub

    ''' <summary>
    ''' Adds a payment for the selected method. The method's type, read from the payment-method
    ''' table, picks the dialog. A confirmed dialog adds one imputation row, plus a detail row where
    ''' the type keeps one, after raising RENGLON_IMPUTACION. For cash it may instead update the
    ''' existing row. A cancelled dialog adds nothing.
    ''' </summary>
    Private Sub lv_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lv.Click
        If PARAMETRO_FLAG_MODIFICA = False Then
            Exit Sub
        End If

        ' A click on empty space leaves nothing selected, so there is nothing to add.
        If lv.SelectedItems.Count = 0 Then
            Exit Sub
        End If

        ' Type and account come from the payment-method table by code. The account pre-selects the
        ' dialog's account list in most cases.
        Dim codigo_medio_pago As Int16 = Int16.Parse(lv.SelectedItems.Item(0).SubItems.Item(lvcCodigo.Index).Text)
        Dim tipo_medio_pago As mTiposGeneral.TiposMedioPagoENUM = oTABLA_MEDIOS_PAGO.SELECT_TIPO_MEDIO_PAGO(codigo_medio_pago)
        Dim codigo_cuenta As Int16 = oTABLA_MEDIOS_PAGO.SELECT_CODIGO_CUENTA_TESORERIA(codigo_medio_pago)

        ' Stays True when the dialog is cancelled or the method has no handler. TOTALIZA runs at
        ' the end only after a row was written, which sets it False.
        Dim actualiza_totales As Boolean = True

        Select Case tipo_medio_pago
            Case mTiposGeneral.TiposMedioPagoENUM.Efectivo
                ' Cash keeps one row per method. An existing row is edited in place, with its
                ' amount preloaded, instead of adding a second one.
                Dim drImputaciones As DataRow() = dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES.Select("CODIGO_MEDIO_PAGO = " & codigo_medio_pago)
                Dim drAsientos_tesoreria_imputaciones As Fenix_Datos_GT.DataSetASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONESRow
                If drImputaciones.Count > 0 Then
                    drAsientos_tesoreria_imputaciones = drImputaciones(0)
                Else
                    drAsientos_tesoreria_imputaciones = Nothing
                End If
                ' The default instance of the dialog form is used. Its CANCELADO flag, read after
                ' ShowDialog, tells whether the entry was confirmed.
                With frmMovimientos_valores_efectivo
                    .Text = oTABLA_MEDIOS_PAGO.SELECT_DESCRIPCION(codigo_medio_pago)
                    .txtTitulo.Text = oTABLA_MEDIOS_PAGO.SELECT_DESCRIPCION(codigo_medio_pago)
                    If Not drAsientos_tesoreria_imputaciones Is Nothing Then
                        .txtImporte.Text = Format(drAsientos_tesoreria_imputaciones.IMPORTE_DEBE, "###,###,##0.00")
                    End If
                    .ShowDialog()
                    If Not .CANCELADO Then
                        If drAsientos_tesoreria_imputaciones Is Nothing Then
                            ' The counter is raised only for a new row. An edited cash row keeps
                            ' its number.
                            RENGLON_IMPUTACION += 1
                            drAsientos_tesoreria_imputaciones = dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES.NewASIENTOS_TESORERIA_IMPUTACIONESRow
                        End If
                        drAsientos_tesoreria_imputaciones.CODIGO_CUENTA = codigo_cuenta
                        drAsientos_tesoreria_imputaciones.DESCRIPCION_CUENTA = oTABLA_CUENTAS_TESORERIA.SELECT_DESCRIPCION(codigo_cuenta)
                        drAsientos_tesoreria_imputaciones.TIPO_MEDIO_PAGO = tipo_medio_pago
                        drAsientos_tesoreria_imputaciones.DESCRIPCION_TIPO_MEDIO_PAGO = oTIPOS_MEDIO_PAGO.SELECT_DESCRIPCION(tipo_medio_pago)
                        drAsientos_tesoreria_imputaciones.CODIGO_MEDIO_PAGO = codigo_medio_pago
                        drAsientos_tesoreria_imputaciones.DESCRIPCION_MEDIO_PAGO = oTABLA_MEDIOS_PAGO.SELECT_DESCRIPCION(codigo_medio_pago)
                        drAsientos_tesoreria_imputaciones.DETALLE = oTABLA_MEDIOS_PAGO.SELECT_DESCRIPCION(codigo_medio_pago)
                        ' The typed amount replaces the old one rather than adding to it. Example:
                        ' an existing 200.00 row with 300.00 typed ends at 300.00.
                        drAsientos_tesoreria_imputaciones.IMPORTE_DEBE = Decimal.Parse(.txtImporte.Text)
                        drAsientos_tesoreria_imputaciones.IMPORTE_HABER = 0
                        drAsientos_tesoreria_imputaciones.ESTADO_CONCILIACION = 1
                        drAsientos_tesoreria_imputaciones.TIPO_MONEDA = oTABLA_MEDIOS_PAGO.SELECT_TIPO_MONEDA(codigo_medio_pago)
                        ' Rate of the method currency at this moment. TOTALIZA multiplies it into
                        ' the amount.
                        drAsientos_tesoreria_imputaciones.TIPO_CAMBIO = oTIPOS_MONEDA.SELECT_COTIZACION(oTABLA_MEDIOS_PAGO.SELECT_TIPO_MONEDA(codigo_medio_pago))
                        ' Only a row created here is numbered and added. An existing cash row
                        ' already sits in the table.
                        If drImputaciones.Count = 0 Then
                            drAsientos_tesoreria_imputaciones.RENGLON = RENGLON_IMPUTACION
                            dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES.AddASIENTOS_TESORERIA_IMPUTACIONESRow(drAsientos_tesoreria_imputaciones)
                        End If
                        actualiza_totales = False
                        ' Cash sets the grid position itself, because the row it edited may not
                        ' carry the latest number.
                        bsASIENTOS_TESORERIA_IMPUTACIONES.Position = bsASIENTOS_TESORERIA_IMPUTACIONES.Find("RENGLON", drAsientos_tesoreria_imputaciones.RENGLON)
                    End If
                    ' Disposing makes the next use of this default form instance build a fresh
                    ' form, so no values from this entry carry over.
                    .Dispose()
                End With

            Case mTiposGeneral.TiposMedioPagoENUM.Tarjeta_de_Debito
                ' Debit and credit cards share one dialog form; only the detail table differs.
                With frmMovimientos_valores_ingresos_tarjeta
                    .txtCodigo_cuenta.SelectedValue = codigo_cuenta
                    .txtNombre.Text = oTABLA_MEDIOS_PAGO.SELECT_DESCRIPCION(codigo_medio_pago)
                    .txtCodigo_cuenta.SelectedValue = oTABLA_MEDIOS_PAGO.SELECT_CODIGO_CUENTA_TESORERIA(codigo_medio_pago)
                    ' The card name is locked to the method description, so it cannot be typed
                    ' over.
                    .txtNombre.Enabled = False
                    .ShowDialog()
                    If Not .CANCELADO Then
                        RENGLON_IMPUTACION += 1
                        Dim drAsientos_tesoreria_imputaciones As Fenix_Datos_GT.DataSetASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONESRow = dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES.NewASIENTOS_TESORERIA_IMPUTACIONESRow
                        drAsientos_tesoreria_imputaciones.CODIGO_CUENTA = .txtCodigo_cuenta.SelectedValue
                        drAsientos_tesoreria_imputaciones.DESCRIPCION_CUENTA = oTABLA_CUENTAS_TESORERIA.SELECT_DESCRIPCION(.txtCodigo_cuenta.SelectedValue)
                        drAsientos_tesoreria_imputaciones.TIPO_MEDIO_PAGO = tipo_medio_pago
                        drAsientos_tesoreria_imputaciones.DESCRIPCION_TIPO_MEDIO_PAGO = oTIPOS_MEDIO_PAGO.SELECT_DESCRIPCION(tipo_medio_pago)
                        drAsientos_tesoreria_imputaciones.CODIGO_MEDIO_PAGO = codigo_medio_pago
                        drAsientos_tesoreria_imputaciones.DESCRIPCION_MEDIO_PAGO = oTABLA_MEDIOS_PAGO.SELECT_DESCRIPCION(codigo_medio_pago)
                        ' Detail text joins card name and coupon. Example: name DEBITO and coupon
                        ' 4567 give "DEBITO CUPON Nº 4567".
                        drAsientos_tesoreria_imputaciones.DETALLE = .txtNombre.Text & " CUPON Nº " & .txtNumero_cupon.Text
                        drAsientos_tesoreria_imputaciones.IMPORTE_DEBE = Decimal.Parse(.txtImporte.Text)
                        drAsientos_tesoreria_imputaciones.IMPORTE_HABER = 0
                        drAsientos_tesoreria_imputaciones.ESTADO_CONCILIACION = 1
                        drAsientos_tesoreria_imputaciones.TIPO_MONEDA = oTABLA_MEDIOS_PAGO.SELECT_TIPO_MONEDA(codigo_medio_pago)
                        drAsientos_tesoreria_imputaciones.TIPO_CAMBIO = oTIPOS_MONEDA.SELECT_COTIZACION(oTABLA_MEDIOS_PAGO.SELECT_TIPO_MONEDA(codigo_medio_pago))
                        drAsientos_tesoreria_imputaciones.RENGLON = RENGLON_IMPUTACION
                        dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES.AddASIENTOS_TESORERIA_IMPUTACIONESRow(drAsientos_tesoreria_imputaciones)

                        ' Card detail row. Its IMPORTE is parsed from the same text as the
                        ' imputation row's debit, so the two amounts agree.
                        Dim drtarjeta_debito As Fenix_Datos_GT.DataSetASIENTOS_TESORERIA.ASIENTOS_TESORERIA_TARJETAS_DEBITORow = dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_TARJETAS_DEBITO.NewRow
                        drtarjeta_debito.NOMBRE = .txtNombre.Text
                        drtarjeta_debito.NUMERO_CUPON = .txtNumero_cupon.Text
                        drtarjeta_debito.IMPORTE = Decimal.Parse(.txtImporte.Text)
                        ' The detail row is tied to its imputation row only through
                        ' RENGLON_IMPUTACION. The renumbering on accept keeps that link.
                        drtarjeta_debito.RENGLON_IMPUTACION = drAsientos_tesoreria_imputaciones.RENGLON
                        dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_TARJETAS_DEBITO.Rows.Add(drtarjeta_debito)

                        actualiza_totales = False
                    End If
                    .Dispose()
               End With

            Case mTiposGeneral.TiposMedioPagoENUM.Tarjeta_de_Credito
                ' Same flow as the debit case, but the detail row goes to the credit-card table.
                With frmMovimientos_valores_ingresos_tarjeta
                    .txtCodigo_cuenta.SelectedValue = codigo_cuenta
                    .txtNombre.Text = oTABLA_MEDIOS_PAGO.SELECT_DESCRIPCION(codigo_medio_pago)
                    .txtCodigo_cuenta.SelectedValue = oTABLA_MEDIOS_PAGO.SELECT_CODIGO_CUENTA_TESORERIA(codigo_medio_pago)
                    .txtNombre.Enabled = False
                    .ShowDialog()
                    If Not .CANCELADO Then
                        RENGLON_IMPUTACION += 1
                        Dim drAsientos_tesoreria_imputaciones As Fenix_Datos_GT.DataSetASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONESRow = dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES.NewASIENTOS_TESORERIA_IMPUTACIONESRow
                        drAsientos_tesoreria_imputaciones.CODIGO_CUENTA = .txtCodigo_cuenta.SelectedValue
                        drAsientos_tesoreria_imputaciones.DESCRIPCION_CUENTA = oTABLA_CUENTAS_TESORERIA.SELECT_DESCRIPCION(.txtCodigo_cuenta.SelectedValue)
                        drAsientos_tesoreria_imputaciones.TIPO_MEDIO_PAGO = tipo_medio_pago
                        drAsientos_tesoreria_imputaciones.DESCRIPCION_TIPO_MEDIO_PAGO = oTIPOS_MEDIO_PAGO.SELECT_DESCRIPCION(tipo_medio_pago)
                        drAsientos_tesoreria_imputaciones.CODIGO_MEDIO_PAGO = codigo_medio_pago
                        drAsientos_tesoreria_imputaciones.DESCRIPCION_MEDIO_PAGO = oTABLA_MEDIOS_PAGO.SELECT_DESCRIPCION(codigo_medio_pago)
                        drAsientos_tesoreria_imputaciones.DETALLE = .txtNombre.Text & " CUPON Nº " & .txtNumero_cupon.Text
                        drAsientos_tesoreria_imputaciones.IMPORTE_DEBE = Decimal.Parse(.txtImporte.Text)
                        drAsientos_tesoreria_imputaciones.IMPORTE_HABER = 0
                        drAsientos_tesoreria_imputaciones.ESTADO_CONCILIACION = 1
                        drAsientos_tesoreria_imputaciones.TIPO_MONEDA = oTABLA_MEDIOS_PAGO.SELECT_TIPO_MONEDA(codigo_medio_pago)
                        drAsientos_tesoreria_imputaciones.TIPO_CAMBIO = oTIPOS_MONEDA.SELECT_COTIZACION(oTABLA_MEDIOS_PAGO.SELECT_TIPO_MONEDA(codigo_medio_pago))
                        drAsientos_tesoreria_imputaciones.RENGLON = RENGLON_IMPUTACION
                        dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES.AddASIENTOS_TESORERIA_IMPUTACIONESRow(drAsientos_tesoreria_imputaciones)

                        Dim drtarjeta_debito As Fenix_Datos_GT.DataSetASIENTOS_TESORERIA.ASIENTOS_TESORERIA_TARJETAS_CREDITORow = dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_TARJETAS_CREDITO.NewRow
                        drtarjeta_debito.NOMBRE = .txtNombre.Text
                        drtarjeta_debito.NUMERO_CUPON = .txtNumero_cupon.Text
                        drtarjeta_debito.IMPORTE = Decimal.Parse(.txtImporte.Text)
                        drtarjeta_debito.RENGLON_IMPUTACION = drAsientos_tesoreria_imputaciones.RENGLON
                        dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_TARJETAS_CREDITO.Rows.Add(drtarjeta_debito)

                        actualiza_totales = False
                    End If
                    .Dispose()
                End With

            Case mTiposGeneral.TiposMedioPagoENUM.Otros_valores
                ' Other values keep no detail table. The dialog's account, detail and amount go
                ' straight into the imputation row.
                With frmMovimientos_valores_otros_valores
                    .txtCodigo_cuenta.SelectedValue = codigo_cuenta
                    .ShowDialog()
                    If Not .cancelado Then
                        RENGLON_IMPUTACION += 1
                        Dim drAsientos_tesoreria_imputaciones As Fenix_Datos_GT.DataSetASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONESRow = dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES.NewASIENTOS_TESORERIA_IMPUTACIONESRow
                        drAsientos_tesoreria_imputaciones.CODIGO_CUENTA = .txtCodigo_cuenta.SelectedValue
                        drAsientos_tesoreria_imputaciones.DESCRIPCION_CUENTA = oTABLA_CUENTAS_TESORERIA.SELECT_DESCRIPCION(.txtCodigo_cuenta.SelectedValue)
                        drAsientos_tesoreria_imputaciones.TIPO_MEDIO_PAGO = tipo_medio_pago
                        drAsientos_tesoreria_imputaciones.DESCRIPCION_TIPO_MEDIO_PAGO = oTIPOS_MEDIO_PAGO.SELECT_DESCRIPCION(tipo_medio_pago)
                        drAsientos_tesoreria_imputaciones.CODIGO_MEDIO_PAGO = codigo_medio_pago
                        drAsientos_tesoreria_imputaciones.DESCRIPCION_MEDIO_PAGO = oTABLA_MEDIOS_PAGO.SELECT_DESCRIPCION(codigo_medio_pago)
                        ' The detail text is whatever the user typed in the dialog.
                        drAsientos_tesoreria_imputaciones.DETALLE = .txtDetalle.Text
                        drAsientos_tesoreria_imputaciones.IMPORTE_DEBE = Decimal.Parse(.txtImporte.Text)
                        drAsientos_tesoreria_imputaciones.IMPORTE_HABER = 0
                        drAsientos_tesoreria_imputaciones.ESTADO_CONCILIACION = 1
                        drAsientos_tesoreria_imputaciones.TIPO_MONEDA = oTABLA_MEDIOS_PAGO.SELECT_TIPO_MONEDA(codigo_medio_pago)
                        drAsientos_tesoreria_imputaciones.TIPO_CAMBIO = oTIPOS_MONEDA.SELECT_COTIZACION(oTABLA_MEDIOS_PAGO.SELECT_TIPO_MONEDA(codigo_medio_pago))
                        drAsientos_tesoreria_imputaciones.RENGLON = RENGLON_IMPUTACION
                        dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES.AddASIENTOS_TESORERIA_IMPUTACIONESRow(drAsientos_tesoreria_imputaciones)
                        actualiza_totales = False
                    End If
                    .Dispose()
               End With

            Case mTiposGeneral.TiposMedioPagoENUM.Cheques_recibidos
                With frmMovimientos_valores_ingresos_cheque_tercero
                    .txtCodigo_cuenta.SelectedValue = codigo_cuenta
                    ' The cheque dialog gets the working dataset itself, not a copy. The line
                    ' number is 0 here, while an edit passes the row's own number.
                    .PARAMETRO_NUMERO_LOCAL_ASIENTO_TESORERIA = PARAMETRO_NUMERO_LOCAL_MOVIMIENTO
                    ' REGISTRO of the current treasury entry, found from the movement type, local
                    ' number and record number.
                    .PARAMETRO_REGISTRO_ASIENTO_TESORERIA = oASIENTOS_TESORERIA.SELECT_REGISTRO(PARAMETRO_TIPO_MOVIMIENTO, PARAMETRO_NUMERO_LOCAL_MOVIMIENTO, PARAMETRO_REGISTRO_MOVIMIENTO)
                    .PARAMETRO_RENGLON_IMPUTACION = 0
                    .PARAMETRO_ASIENTOS_TESORERIA = dsASIENTOS_TESORERIA
                    .ShowDialog()
                    If Not .cancelado Then
                        RENGLON_IMPUTACION += 1
                        Dim drAsientos_tesoreria_imputaciones As Fenix_Datos_GT.DataSetASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONESRow = dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES.NewASIENTOS_TESORERIA_IMPUTACIONESRow
                        drAsientos_tesoreria_imputaciones.CODIGO_CUENTA = .txtCodigo_cuenta.SelectedValue
                        drAsientos_tesoreria_imputaciones.DESCRIPCION_CUENTA = oTABLA_CUENTAS_TESORERIA.SELECT_DESCRIPCION(.txtCodigo_cuenta.SelectedValue)
                        drAsientos_tesoreria_imputaciones.TIPO_MEDIO_PAGO = tipo_medio_pago
                        drAsientos_tesoreria_imputaciones.DESCRIPCION_TIPO_MEDIO_PAGO = oTIPOS_MEDIO_PAGO.SELECT_DESCRIPCION(tipo_medio_pago)
                        drAsientos_tesoreria_imputaciones.CODIGO_MEDIO_PAGO = codigo_medio_pago
                        drAsientos_tesoreria_imputaciones.DESCRIPCION_MEDIO_PAGO = oTABLA_MEDIOS_PAGO.SELECT_DESCRIPCION(codigo_medio_pago)
                        ' Detail text built from the dialog's bank text, cheque number and
                        ' issue-date text. Example: bank ABC and number 555 give "CHEQUE ABC Nº
                        ' 555 DEL " followed by the date text.
                        drAsientos_tesoreria_imputaciones.DETALLE = "CHEQUE " & .txtCodigo_banco.Text & " Nº " & .txtNumero_cheque.Text & " DEL " & .txtFecha_emision.Text
                        drAsientos_tesoreria_imputaciones.IMPORTE_DEBE = Decimal.Parse(.txtImporte.Text)
                        drAsientos_tesoreria_imputaciones.IMPORTE_HABER = 0
                        drAsientos_tesoreria_imputaciones.ESTADO_CONCILIACION = 1
                        drAsientos_tesoreria_imputaciones.TIPO_MONEDA = oTABLA_MEDIOS_PAGO.SELECT_TIPO_MONEDA(codigo_medio_pago)
                        drAsientos_tesoreria_imputaciones.TIPO_CAMBIO = oTIPOS_MONEDA.SELECT_COTIZACION(oTABLA_MEDIOS_PAGO.SELECT_TIPO_MONEDA(codigo_medio_pago))
                        drAsientos_tesoreria_imputaciones.RENGLON = RENGLON_IMPUTACION
                        dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES.AddASIENTOS_TESORERIA_IMPUTACIONESRow(drAsientos_tesoreria_imputaciones)

                        ' Cheque detail row, filled from the dialog except for NOMBRE.
                        Dim drCheque_tercero As Fenix_Datos_GT.DataSetASIENTOS_TESORERIA.ASIENTOS_TESORERIA_CHEQUES_TERCEROSRow = dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_CHEQUES_TERCEROS.NewASIENTOS_TESORERIA_CHEQUES_TERCEROSRow
                        ' The cheque holder name always comes from the caller's PARAMETRO_NOMBRE.
                        drCheque_tercero.NOMBRE = PARAMETRO_NOMBRE
                        drCheque_tercero.BANCO = .txtCodigo_banco.Text

                        ' A bank picked from the list gives a code. Free text leaves SelectedValue
                        ' empty, so the code is stored as "" and only BANCO keeps the text.
                        If Not .txtCodigo_banco.SelectedValue Is Nothing Then
                            drCheque_tercero.CODIGO_BANCO = .txtCodigo_banco.SelectedValue.ToString
                        Else
                            drCheque_tercero.CODIGO_BANCO = ""
                        End If

                        drCheque_tercero.CODIGO_SUCURSAL = .txtCodigo_sucursal.Text
                        drCheque_tercero.NUMERO_CUENTA = .txtNumero_cuenta.Text
                        drCheque_tercero.NUMERO_CHEQUE = .txtNumero_cheque.Text
                        drCheque_tercero.TIPO_CLAUSULA = .txtTipo_clausula.SelectedValue
                        ' Date.Parse throws if the issue-date text is not a date.
                        drCheque_tercero.FECHA_EMISION = Date.Parse(.txtFecha_emision.Text)
                        ' An unfilled date mask reads as this text, and then no collection date is
                        ' stored.
                        If .txtFecha_cobro.Text <> "  /  /" Then
                            drCheque_tercero.FECHA_COBRO = Date.Parse(.txtFecha_cobro.Text)
                        Else
                            drCheque_tercero("FECHA_COBRO") = DBNull.Value
                        End If
                        ' The flag is read straight from the dialog's checkbox.
                        drCheque_tercero.HABILITADO_PARA_PAGO = .chkHabilitado_para_pago.Checked
                        drCheque_tercero.IMPORTE = Decimal.Parse(.txtImporte.Text)
                        ' Linked by the number the new imputation row has just taken.
                        drCheque_tercero.RENGLON_IMPUTACION = drAsientos_tesoreria_imputaciones.RENGLON
                        dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_CHEQUES_TERCEROS.AddASIENTOS_TESORERIA_CHEQUES_TERCEROSRow(drCheque_tercero)
                        actualiza_totales = False
                    End If
                    .Dispose()
                End With

            Case mTiposGeneral.TiposMedioPagoENUM.Cheques_propios_pagaderos_ente_local
            Case mTiposGeneral.TiposMedioPagoENUM.Partidas_bancarias
                ' Bank items keep no detail table. Only the imputation row is written.
                With frmMovimientos_valores_partidas_bancarias
                    .txtCodigo_cuenta.SelectedValue = codigo_cuenta
                    .ShowDialog()
                    If Not .CANCELADO Then
                        RENGLON_IMPUTACION += 1
                        Dim drAsientos_tesoreria_imputaciones As Fenix_Datos_GT.DataSetASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONESRow = dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES.NewASIENTOS_TESORERIA_IMPUTACIONESRow
                        drAsientos_tesoreria_imputaciones.CODIGO_CUENTA = .txtCodigo_cuenta.SelectedValue
                        drAsientos_tesoreria_imputaciones.DESCRIPCION_CUENTA = oTABLA_CUENTAS_TESORERIA.SELECT_DESCRIPCION(.txtCodigo_cuenta.SelectedValue)
                        drAsientos_tesoreria_imputaciones.TIPO_MEDIO_PAGO = tipo_medio_pago
                        drAsientos_tesoreria_imputaciones.DESCRIPCION_TIPO_MEDIO_PAGO = oTIPOS_MEDIO_PAGO.SELECT_DESCRIPCION(tipo_medio_pago)
                        drAsientos_tesoreria_imputaciones.CODIGO_MEDIO_PAGO = codigo_medio_pago
                        drAsientos_tesoreria_imputaciones.DESCRIPCION_MEDIO_PAGO = oTABLA_MEDIOS_PAGO.SELECT_DESCRIPCION(codigo_medio_pago)
                        drAsientos_tesoreria_imputaciones.DETALLE = .txtDetalle.Text
                        drAsientos_tesoreria_imputaciones.IMPORTE_DEBE = Decimal.Parse(.txtImporte.Text)
                        drAsientos_tesoreria_imputaciones.IMPORTE_HABER = 0
                        ' Bank items are the only rows created with reconciliation state 2. Every
                        ' other row gets 1.
                        drAsientos_tesoreria_imputaciones.ESTADO_CONCILIACION = 2
                        ' Currency and rate come from the method, as in every other case.
                        drAsientos_tesoreria_imputaciones.TIPO_MONEDA = oTABLA_MEDIOS_PAGO.SELECT_TIPO_MONEDA(codigo_medio_pago)
                        drAsientos_tesoreria_imputaciones.TIPO_CAMBIO = oTIPOS_MONEDA.SELECT_COTIZACION(oTABLA_MEDIOS_PAGO.SELECT_TIPO_MONEDA(codigo_medio_pago))
                        drAsientos_tesoreria_imputaciones.RENGLON = RENGLON_IMPUTACION
                        dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES.AddASIENTOS_TESORERIA_IMPUTACIONESRow(drAsientos_tesoreria_imputaciones)
                        actualiza_totales = False
                    End If
                    .Dispose()
                End With

            Case mTiposGeneral.TiposMedioPagoENUM.Retención_sufrida_IVA
                ' Only one IVA withholding is allowed per document. A nonzero importe means one is
                ' already entered.
                If RetencionSufridaIVA.importe <> 0 Then
                    MessageBox.Show("No se admite más de una retención de IVA por comprobante.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If
                ' When the caller sets PARAMETRO_ADMITE_RETENCIONES to False, every withholding
                ' method is refused.
                If PARAMETRO_ADMITE_RETENCIONES Then
                    ' The IVA dialog is reached only when no IVA withholding is held and
                    ' withholdings are allowed.
                    With frmMovimientos_valores_retencion_sufrida_iva
                        .txtCodigo_cuenta.SelectedValue = codigo_cuenta
                        .ShowDialog()
                        If Not .CANCELADO Then
                            RENGLON_IMPUTACION += 1
                            Dim drAsientos_tesoreria_imputaciones As Fenix_Datos_GT.DataSetASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONESRow = dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES.NewASIENTOS_TESORERIA_IMPUTACIONESRow
                            drAsientos_tesoreria_imputaciones.CODIGO_CUENTA = .txtCodigo_cuenta.SelectedValue
                            drAsientos_tesoreria_imputaciones.DESCRIPCION_CUENTA = oTABLA_CUENTAS_TESORERIA.SELECT_DESCRIPCION(.txtCodigo_cuenta.SelectedValue)
                            drAsientos_tesoreria_imputaciones.TIPO_MEDIO_PAGO = tipo_medio_pago
                            drAsientos_tesoreria_imputaciones.DESCRIPCION_TIPO_MEDIO_PAGO = oTIPOS_MEDIO_PAGO.SELECT_DESCRIPCION(tipo_medio_pago)
                            ' Fixed prefix plus certificate number. Example: certificate 1234
                            ' gives "CERTIFICADO DE RETENCION IVA Nº 1234".
                            drAsientos_tesoreria_imputaciones.DETALLE = "CERTIFICADO DE RETENCION IVA Nº " & .txtNumero_certificado.Text
                            drAsientos_tesoreria_imputaciones.CODIGO_MEDIO_PAGO = codigo_medio_pago
                            drAsientos_tesoreria_imputaciones.DESCRIPCION_MEDIO_PAGO = oTABLA_MEDIOS_PAGO.SELECT_DESCRIPCION(codigo_medio_pago)
                            drAsientos_tesoreria_imputaciones.IMPORTE_DEBE = Decimal.Parse(.txtImporte.Text)
                            drAsientos_tesoreria_imputaciones.IMPORTE_HABER = 0
                            drAsientos_tesoreria_imputaciones.ESTADO_CONCILIACION = 1
                            drAsientos_tesoreria_imputaciones.TIPO_MONEDA = oTABLA_MEDIOS_PAGO.SELECT_TIPO_MONEDA(codigo_medio_pago)
                            drAsientos_tesoreria_imputaciones.TIPO_CAMBIO = oTIPOS_MONEDA.SELECT_COTIZACION(oTABLA_MEDIOS_PAGO.SELECT_TIPO_MONEDA(codigo_medio_pago))
                            drAsientos_tesoreria_imputaciones.RENGLON = RENGLON_IMPUTACION
                            dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES.AddASIENTOS_TESORERIA_IMPUTACIONESRow(drAsientos_tesoreria_imputaciones)

                            ' The IVA withholding is kept outside the dataset and handed back
                            ' through PARAMETRO_RETENCION_SUFRIDA_IVA on accept.
                            RetencionSufridaIVA.fecha = Date.Parse(.txtFecha.Text)
                            ' importe is parsed from the same text as the row's debit, so a
                            ' nonzero amount here is what blocks a second IVA entry later.
                            RetencionSufridaIVA.importe = Decimal.Parse(.txtImporte.Text)
                            RetencionSufridaIVA.numero_certificado = .txtNumero_certificado.Text
                            ' Marked as suffered, the only regime this form sets.
                            RetencionSufridaIVA.codigo_regimen = mTiposGeneral.TiposRegimen.Sufrido
                            actualiza_totales = False
                        End If
                        .Dispose()
                    End With
                Else
                    MessageBox.Show("No puede practicar retención en ventas al contado o sin indicar el CUIT en el comprobante.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If

            Case mTiposGeneral.TiposMedioPagoENUM.Retención_sufrida_II_BB
                ' Several IIBB withholdings may be entered. Unlike IVA, there is no
                ' one-per-document check.
                If PARAMETRO_ADMITE_RETENCIONES Then
                    With frmMovimientos_valores_retencion_sufrida_IIBB
                        .txtCodigo_cuenta.SelectedValue = codigo_cuenta
                        ' The caller's jurisdiction is passed on as-is. It is Int16.MinValue when
                        ' the caller never set one.
                        .codigo_jurisdiccion = PARAMETRO_CODIGO_JURISDICCION
                        .ShowDialog()
                        If Not .CANCELADO Then
                            RENGLON_IMPUTACION += 1
                            Dim drAsientos_tesoreria_imputaciones As Fenix_Datos_GT.DataSetASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONESRow = dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES.NewASIENTOS_TESORERIA_IMPUTACIONESRow
                            drAsientos_tesoreria_imputaciones.CODIGO_CUENTA = .txtCodigo_cuenta.SelectedValue
                            drAsientos_tesoreria_imputaciones.DESCRIPCION_CUENTA = oTABLA_CUENTAS_TESORERIA.SELECT_DESCRIPCION(.txtCodigo_cuenta.SelectedValue)
                            drAsientos_tesoreria_imputaciones.TIPO_MEDIO_PAGO = tipo_medio_pago
                            drAsientos_tesoreria_imputaciones.DESCRIPCION_TIPO_MEDIO_PAGO = oTIPOS_MEDIO_PAGO.SELECT_DESCRIPCION(tipo_medio_pago)
                            drAsientos_tesoreria_imputaciones.CODIGO_MEDIO_PAGO = codigo_medio_pago
                            drAsientos_tesoreria_imputaciones.DESCRIPCION_MEDIO_PAGO = oTABLA_MEDIOS_PAGO.SELECT_DESCRIPCION(codigo_medio_pago)
                            ' Example: constancy 88 gives "CONSTANCIA DE RETENCION DE IIBB Nº 88".
                            drAsientos_tesoreria_imputaciones.DETALLE = "CONSTANCIA DE RETENCION DE IIBB Nº " & .txtNumero_constancia.Text
                            drAsientos_tesoreria_imputaciones.IMPORTE_DEBE = Decimal.Parse(.txtImporte.Text)
                            drAsientos_tesoreria_imputaciones.IMPORTE_HABER = 0
                            drAsientos_tesoreria_imputaciones.ESTADO_CONCILIACION = 1
                            drAsientos_tesoreria_imputaciones.TIPO_MONEDA = oTABLA_MEDIOS_PAGO.SELECT_TIPO_MONEDA(codigo_medio_pago)
                            drAsientos_tesoreria_imputaciones.TIPO_CAMBIO = oTIPOS_MONEDA.SELECT_COTIZACION(oTABLA_MEDIOS_PAGO.SELECT_TIPO_MONEDA(codigo_medio_pago))
                            drAsientos_tesoreria_imputaciones.RENGLON = RENGLON_IMPUTACION
                            dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES.AddASIENTOS_TESORERIA_IMPUTACIONESRow(drAsientos_tesoreria_imputaciones)

                            Dim dr_retencion_sufrida_IIBB As Fenix_Datos_GT.DataSetASIENTOS_TESORERIA.ASIENTOS_TESORERIA_RETENCION_SUFRIDA_IIBBRow = dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_RETENCION_SUFRIDA_IIBB.NewASIENTOS_TESORERIA_RETENCION_SUFRIDA_IIBBRow
                            ' Date.Parse throws if the dialog's date text is not a date.
                            dr_retencion_sufrida_IIBB.FECHA = Date.Parse(.txtFecha.Text)
                            dr_retencion_sufrida_IIBB.NUMERO_SUCURSAL = .txtNumero_sucursal.Text
                            ' Integer.Parse throws if the certificate number is not numeric.
                            dr_retencion_sufrida_IIBB.NUMERO_CONSTANCIA = Integer.Parse(.txtNumero_constancia.Text)
                            ' The jurisdiction is whatever the dialog's list holds at
                            ' confirmation, which may differ from the one passed in.
                            dr_retencion_sufrida_IIBB.CODIGO_JURISDICCION = .txtJurisdiccion.SelectedValue
                            dr_retencion_sufrida_IIBB.IMPORTE = Decimal.Parse(.txtImporte.Text)
                            ' RENGLON_IMPUTACION still equals the number the imputation row just
                            ' took, so this links the two rows.
                            dr_retencion_sufrida_IIBB.RENGLON_IMPUTACION = RENGLON_IMPUTACION
                            dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_RETENCION_SUFRIDA_IIBB.AddASIENTOS_TESORERIA_RETENCION_SUFRIDA_IIBBRow(dr_retencion_sufrida_IIBB)
                            actualiza_totales = False
                        End If
                        .Dispose()
                    End With
                Else
                    MessageBox.Show("No puede practicar retención en ventas al contado o sin indicar el CUIT en el comprobante.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If

            ' Three withholding kinds share one dialog and keep no detail table.
            Case mTiposGeneral.TiposMedioPagoENUM.Retención_practicada_GANANCIAS, _
                 mTiposGeneral.TiposMedioPagoENUM.Retención_practicada_OTROS_IMPUESTOS, _
                 mTiposGeneral.TiposMedioPagoENUM.Retención_sufrida_OTROS_IMPUESTOS

                If PARAMETRO_ADMITE_RETENCIONES Then
                    With frmMovimientos_tesoreria_pagos_retencion_practicada_otras_retenciones
                        ' The detail starts as the method description and can be edited in the
                        ' dialog.
                        .txtDetalle.Text = oTABLA_MEDIOS_PAGO.SELECT_DESCRIPCION(codigo_medio_pago)
                        .txtCodigo_cuenta.SelectedValue = codigo_cuenta
                        .ShowDialog()
                        If Not .CANCELADO Then
                            RENGLON_IMPUTACION += 1
                            Dim drAsientos_tesoreria_imputaciones As Fenix_Datos_GT.DataSetASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONESRow = dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES.NewASIENTOS_TESORERIA_IMPUTACIONESRow
                            drAsientos_tesoreria_imputaciones.CODIGO_CUENTA = .txtCodigo_cuenta.SelectedValue
                            drAsientos_tesoreria_imputaciones.DESCRIPCION_CUENTA = oTABLA_CUENTAS_TESORERIA.SELECT_DESCRIPCION(.txtCodigo_cuenta.SelectedValue)
                            drAsientos_tesoreria_imputaciones.TIPO_MEDIO_PAGO = tipo_medio_pago
                            drAsientos_tesoreria_imputaciones.DESCRIPCION_TIPO_MEDIO_PAGO = oTIPOS_MEDIO_PAGO.SELECT_DESCRIPCION(tipo_medio_pago)
                            drAsientos_tesoreria_imputaciones.CODIGO_MEDIO_PAGO = codigo_medio_pago
                            drAsientos_tesoreria_imputaciones.DESCRIPCION_MEDIO_PAGO = oTABLA_MEDIOS_PAGO.SELECT_DESCRIPCION(codigo_medio_pago)
                            drAsientos_tesoreria_imputaciones.DETALLE = .txtDetalle.Text
                            drAsientos_tesoreria_imputaciones.IMPORTE_DEBE = Decimal.Parse(.txtImporte.Text)
                            drAsientos_tesoreria_imputaciones.IMPORTE_HABER = 0
                            drAsientos_tesoreria_imputaciones.ESTADO_CONCILIACION = 1
                            drAsientos_tesoreria_imputaciones.TIPO_MONEDA = oTABLA_MEDIOS_PAGO.SELECT_TIPO_MONEDA(codigo_medio_pago)
                            drAsientos_tesoreria_imputaciones.TIPO_CAMBIO = oTIPOS_MONEDA.SELECT_COTIZACION(oTABLA_MEDIOS_PAGO.SELECT_TIPO_MONEDA(codigo_medio_pago))
                            drAsientos_tesoreria_imputaciones.RENGLON = RENGLON_IMPUTACION
                            dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES.AddASIENTOS_TESORERIA_IMPUTACIONESRow(drAsientos_tesoreria_imputaciones)
                            actualiza_totales = False
                        End If
                        .Dispose()
                    End With
                Else
                    MessageBox.Show("No puede practicar retención en ventas al contado o sin indicar el CUIT en el comprobante.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If

            Case mTiposGeneral.TiposMedioPagoENUM.INT_VALE_D_COMPRA
                ' Vouchers live on the central server. Without a connection, nothing is opened or
                ' added.
                If oSERVIDOR_CENTRAL.TratarDeAbrirConexion = False Then
                    oMessageBox.MostrarError("No se pudo establecer conexión con el Servidor Central.", "MOVIMIENTOS > PUNTO DE VENTA > PAGOS", _
                        "Asegúrese de que el Servidor Central está en operación y existe conectividad.", Nothing)
                    Exit Sub
                End If

                With frmMovimientos_valores_vale_compra
                    ' The voucher dialog gets the working dataset itself, as the cheque dialog
                    ' does.
                    .PARAMETRO_dsASIENTOS_TESORERIA = dsASIENTOS_TESORERIA
                    ' The voucher dialog receives the balance as currently shown on the label.
                    .PARAMETRO_IMPORTE = Decimal.Parse(txtImporte_saldo.Text)
                    .ShowDialog()
                    If Not .CANCELADO Then
                        RENGLON_IMPUTACION += 1
                        Dim drAsientos_tesoreria_imputaciones As Fenix_Datos_GT.DataSetASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONESRow = dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES.NewASIENTOS_TESORERIA_IMPUTACIONESRow
                        ' The account comes from the payment method, not from the dialog.
                        drAsientos_tesoreria_imputaciones.CODIGO_CUENTA = codigo_cuenta
                        drAsientos_tesoreria_imputaciones.DESCRIPCION_CUENTA = oTABLA_CUENTAS_TESORERIA.SELECT_DESCRIPCION(codigo_cuenta)
                        drAsientos_tesoreria_imputaciones.TIPO_MEDIO_PAGO = tipo_medio_pago
                        drAsientos_tesoreria_imputaciones.DESCRIPCION_TIPO_MEDIO_PAGO = oTIPOS_MEDIO_PAGO.SELECT_DESCRIPCION(tipo_medio_pago)
                        drAsientos_tesoreria_imputaciones.CODIGO_MEDIO_PAGO = codigo_medio_pago
                        drAsientos_tesoreria_imputaciones.DESCRIPCION_MEDIO_PAGO = oTABLA_MEDIOS_PAGO.SELECT_DESCRIPCION(codigo_medio_pago)
                        ' Number padded to eight digits. Example: series A, number 123 gives
                        ' "A-00000123".
                        drAsientos_tesoreria_imputaciones.DETALLE = "VALE DE COMPRA Nº " & .txtSerie.Text + "-" + Format(Integer.Parse(.txtNumero.Text), "00000000")
                        drAsientos_tesoreria_imputaciones.IMPORTE_DEBE = Decimal.Parse(.txtImporte.Text)
                        drAsientos_tesoreria_imputaciones.IMPORTE_HABER = 0
                        drAsientos_tesoreria_imputaciones.ESTADO_CONCILIACION = 1
                        drAsientos_tesoreria_imputaciones.TIPO_MONEDA = oTABLA_MEDIOS_PAGO.SELECT_TIPO_MONEDA(codigo_medio_pago)
                        drAsientos_tesoreria_imputaciones.TIPO_CAMBIO = oTIPOS_MONEDA.SELECT_COTIZACION(oTABLA_MEDIOS_PAGO.SELECT_TIPO_MONEDA(codigo_medio_pago))
                        drAsientos_tesoreria_imputaciones.RENGLON = RENGLON_IMPUTACION
                        dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES.AddASIENTOS_TESORERIA_IMPUTACIONESRow(drAsientos_tesoreria_imputaciones)

                        ' A second connection, to the central database, reads the chosen voucher.
                        ' The Using blocks close the command and the connection when done.
                        Using cn As New SqlClient.SqlConnection(oDBCentral.CADENA_CONEXION_SQLSERVER_CENTRAL)
                            cn.Open()
                            ' The voucher chosen in the dialog is read back by its REGISTRO to
                            ' fill the detail row.
                            Using cm As New SqlClient.SqlCommand("SELECT * FROM VALES_COMPRA WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO = @REGISTRO", cn)
                                cm.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                                ' REGISTRO is the voucher record chosen in the dialog.
                                cm.Parameters.AddWithValue("@REGISTRO", .REGISTRO)
                                Dim dr As SqlClient.SqlDataReader = cm.ExecuteReader()
                                ' Fields are taken from the first row the query returns.
                                dr.Read()
                                Dim drRecibo_X_vale_compra As Fenix_Datos_GT.DataSetASIENTOS_TESORERIA.ASIENTOS_TESORERIA_VALES_COMPRARow = dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_VALES_COMPRA.NewASIENTOS_TESORERIA_VALES_COMPRARow
                                drRecibo_X_vale_compra.REGISTRO_VALE_COMPRA = .REGISTRO
                                drRecibo_X_vale_compra.SERIE = dr("SERIE").ToString
                                ' Central values are cast directly, so the detail row copies
                                ' series, number, date, user and full amount as stored there.
                                drRecibo_X_vale_compra.NUMERO = CType(dr("NUMERO"), Integer)
                                drRecibo_X_vale_compra.FECHA = CType(dr("FECHA"), Date)
                                ' The customer name is looked up from the voucher's customer
                                ' number.
                                drRecibo_X_vale_compra.NOMBRE = oTABLA_CLIENTES.SELECT_NOMBRE(CType(dr("NUMERO_CLIENTE"), Integer))
                                drRecibo_X_vale_compra.USUARIO = dr("USUARIO").ToString
                                drRecibo_X_vale_compra.IMPORTE_VALE = CType(dr("IMPORTE"), Decimal)
                                ' IMPORTE is the amount applied to this document. IMPORTE_VALE is
                                ' the voucher's full amount as stored centrally.
                                drRecibo_X_vale_compra.IMPORTE = Decimal.Parse(.txtImporte.Text)
                                drRecibo_X_vale_compra.RENGLON_IMPUTACION = RENGLON_IMPUTACION
                                dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_VALES_COMPRA.AddASIENTOS_TESORERIA_VALES_COMPRARow(drRecibo_X_vale_compra)
                                dr.Close()
                                actualiza_totales = False
                            End Using
                        End Using

                    End If
                    .Dispose()
                End With


            ' Types with no dialog here, own cheques included, add nothing. The flag stays True,
            ' so no totalling follows.
            Case Else
        End Select
        ' For every other method the new row has the latest number. After a cancel, the grid moves
        ' to whichever row holds that number.
        If tipo_medio_pago <> mTiposGeneral.TiposMedioPagoENUM.Efectivo Then bsASIENTOS_TESORERIA_IMPUTACIONES.Position = bsASIENTOS_TESORERIA_IMPUTACIONES.Find("RENGLON", RENGLON_IMPUTACION)

        If Not actualiza_totales Then
            TOTALIZA()
        End If

    End Sub

    ''' <summary>
    ''' Edits the grid's current row. Its RENGLON finds the imputation row, and its type picks the
    ''' dialog. The dialog opens prefilled from that row and from its detail row where one exists,
    ''' and confirming writes the values back to both. The line number never changes here, so detail
    ''' links stay valid.
    ''' </summary>
    Private Sub ModificarToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ModificarToolStripButton1.Click
        If dg.CurrentRow Is Nothing Then
            MessageBox.Show("Seleccione un renglón.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        ' Hidden column 0 holds RENGLON, the key of the imputation row. FindByRENGLON returns
        ' Nothing when no row has it.
        Dim drAsientos_tesoreria_imputaciones As Fenix_Datos_GT.DataSetASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONESRow = Me.dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES.FindByRENGLON(CType(dg.CurrentRow.Cells.Item(0).Value, Int16))
        ' The row's stored type decides the dialog, not the current list selection.
        Dim tipo_medio_pago As mTiposGeneral.TiposMedioPagoENUM = drAsientos_tesoreria_imputaciones.TIPO_MEDIO_PAGO
        Dim codigo_cuenta As Int16 = drAsientos_tesoreria_imputaciones.CODIGO_CUENTA

        Select Case tipo_medio_pago
            Case mTiposGeneral.TiposMedioPagoENUM.Efectivo
                With frmMovimientos_valores_efectivo
                    .Text = oTABLA_MEDIOS_PAGO.SELECT_DESCRIPCION(drAsientos_tesoreria_imputaciones.CODIGO_MEDIO_PAGO)
                    .txtTitulo.Text = oTABLA_MEDIOS_PAGO.SELECT_DESCRIPCION(drAsientos_tesoreria_imputaciones.CODIGO_MEDIO_PAGO)
                    .txtImporte.Text = Format(drAsientos_tesoreria_imputaciones.IMPORTE_DEBE, "###,###,##0.00")
                    .ShowDialog()
                    If Not .CANCELADO Then
                        ' A cash edit keeps the account the row already had; in effect only the
                        ' amount changes.
                        drAsientos_tesoreria_imputaciones.CODIGO_CUENTA = codigo_cuenta
                        drAsientos_tesoreria_imputaciones.DESCRIPCION_CUENTA = oTABLA_CUENTAS_TESORERIA.SELECT_DESCRIPCION(codigo_cuenta)
                        drAsientos_tesoreria_imputaciones.IMPORTE_DEBE = Decimal.Parse(.txtImporte.Text)
                        drAsientos_tesoreria_imputaciones.IMPORTE_HABER = 0
                    End If
                    .Dispose()
                End With

            Case mTiposGeneral.TiposMedioPagoENUM.Tarjeta_de_Debito
                ' The detail row is found by line number. Indexing (0) throws when there is none.
                Dim drtarjeta_debito As Fenix_Datos_GT.DataSetASIENTOS_TESORERIA.ASIENTOS_TESORERIA_TARJETAS_DEBITORow = _
                CType(dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_TARJETAS_DEBITO.Select("RENGLON_IMPUTACION = " & drAsientos_tesoreria_imputaciones.RENGLON)(0), Fenix_Datos_GT.DataSetASIENTOS_TESORERIA.ASIENTOS_TESORERIA_TARJETAS_DEBITORow)
                With frmMovimientos_valores_ingresos_tarjeta
                    .txtCodigo_cuenta.SelectedValue = drAsientos_tesoreria_imputaciones.CODIGO_CUENTA
                    .txtNombre.Text = drtarjeta_debito.NOMBRE
                    .txtNumero_cupon.Text = drtarjeta_debito.NUMERO_CUPON
                    .txtImporte.Text = Format(drtarjeta_debito.IMPORTE, "###,###,##0.00")
                    .txtNombre.Enabled = False

                    .ShowDialog()
                    If Not .CANCELADO Then
                        ' Account, detail and amount are rewritten from the dialog. The card
                        ' detail row gets the same amount text, so both rows stay equal.
                        drAsientos_tesoreria_imputaciones.CODIGO_CUENTA = .txtCodigo_cuenta.SelectedValue
                        drAsientos_tesoreria_imputaciones.DESCRIPCION_CUENTA = oTABLA_CUENTAS_TESORERIA.SELECT_DESCRIPCION(.txtCodigo_cuenta.SelectedValue)
                        drAsientos_tesoreria_imputaciones.DETALLE = .txtNombre.Text & " CUPON Nº " & .txtNumero_cupon.Text
                        drAsientos_tesoreria_imputaciones.IMPORTE_DEBE = Decimal.Parse(.txtImporte.Text)
                        drAsientos_tesoreria_imputaciones.ESTADO_CONCILIACION = 1
                        drtarjeta_debito.NOMBRE = .txtNombre.Text
                        drtarjeta_debito.NUMERO_CUPON = .txtNumero_cupon.Text
                        drtarjeta_debito.IMPORTE = Decimal.Parse(.txtImporte.Text)
                    End If
                    .Dispose()
               End With

            Case mTiposGeneral.TiposMedioPagoENUM.Tarjeta_de_Credito
                ' Same as the debit edit, against the credit-card table.
                Dim drtarjeta_debito As Fenix_Datos_GT.DataSetASIENTOS_TESORERIA.ASIENTOS_TESORERIA_TARJETAS_CREDITORow = _
                CType(dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_TARJETAS_CREDITO.Select("RENGLON_IMPUTACION = " & drAsientos_tesoreria_imputaciones.RENGLON)(0), Fenix_Datos_GT.DataSetASIENTOS_TESORERIA.ASIENTOS_TESORERIA_TARJETAS_CREDITORow)
                With frmMovimientos_valores_ingresos_tarjeta
                    .txtCodigo_cuenta.SelectedValue = drAsientos_tesoreria_imputaciones.CODIGO_CUENTA
                    .txtNombre.Text = drtarjeta_debito.NOMBRE
                    .txtNumero_cupon.Text = drtarjeta_debito.NUMERO_CUPON
                    .txtImporte.Text = Format(drtarjeta_debito.IMPORTE, "###,###,##0.00")
                    .txtNombre.Enabled = False

                    .ShowDialog()
                    If Not .CANCELADO Then
                        drAsientos_tesoreria_imputaciones.CODIGO_CUENTA = .txtCodigo_cuenta.SelectedValue
                        drAsientos_tesoreria_imputaciones.DESCRIPCION_CUENTA = oTABLA_CUENTAS_TESORERIA.SELECT_DESCRIPCION(.txtCodigo_cuenta.SelectedValue)
                        drAsientos_tesoreria_imputaciones.DETALLE = .txtNombre.Text & " CUPON Nº " & .txtNumero_cupon.Text
                        drAsientos_tesoreria_imputaciones.IMPORTE_DEBE = Decimal.Parse(.txtImporte.Text)
                        drAsientos_tesoreria_imputaciones.ESTADO_CONCILIACION = 1
                        drtarjeta_debito.NOMBRE = .txtNombre.Text
                        drtarjeta_debito.NUMERO_CUPON = .txtNumero_cupon.Text
                        drtarjeta_debito.IMPORTE = Decimal.Parse(.txtImporte.Text)
                    End If
                    .Dispose()
                End With

            Case mTiposGeneral.TiposMedioPagoENUM.Otros_valores
                ' Other values: only the imputation row holds the data.
                With frmMovimientos_valores_otros_valores
                    .txtCodigo_cuenta.SelectedValue = drAsientos_tesoreria_imputaciones.CODIGO_CUENTA
                    .txtDetalle.Text = drAsientos_tesoreria_imputaciones.DETALLE
                    .txtImporte.Text = Format(drAsientos_tesoreria_imputaciones.IMPORTE_DEBE, "###,###,##0.00")
                    .ShowDialog()
                    If Not .cancelado Then
                        drAsientos_tesoreria_imputaciones.CODIGO_CUENTA = .txtCodigo_cuenta.SelectedValue
                        drAsientos_tesoreria_imputaciones.DESCRIPCION_CUENTA = oTABLA_CUENTAS_TESORERIA.SELECT_DESCRIPCION(.txtCodigo_cuenta.SelectedValue)
                        drAsientos_tesoreria_imputaciones.DETALLE = .txtDetalle.Text
                        drAsientos_tesoreria_imputaciones.IMPORTE_DEBE = Decimal.Parse(.txtImporte.Text)
                    End If
                    .Dispose()
               End With

            Case mTiposGeneral.TiposMedioPagoENUM.Cheques_recibidos
                Dim drCheque_tercero As Fenix_Datos_GT.DataSetASIENTOS_TESORERIA.ASIENTOS_TESORERIA_CHEQUES_TERCEROSRow = _
                    CType(dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_CHEQUES_TERCEROS.Select("RENGLON_IMPUTACION = " & drAsientos_tesoreria_imputaciones.RENGLON)(0), Fenix_Datos_GT.DataSetASIENTOS_TESORERIA.ASIENTOS_TESORERIA_CHEQUES_TERCEROSRow)
                ' A cheque already passed on or deposited cannot be edited. The check only applies
                ' once it has REGISTRO_INTERNO.
                If Not drCheque_tercero.IsREGISTRO_INTERNONull Then
                    If oASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOS.EXISTE(drCheque_tercero.NUMERO_LOCAL, drCheque_tercero.REGISTRO_INTERNO) Then
                        MessageBox.Show("El cheque ya no está en cartera, fue pasado o depositado. No se pueden realizar la operación.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Sub
                    End If
                End If
                With frmMovimientos_valores_ingresos_cheque_tercero
                    .PARAMETRO_NUMERO_LOCAL_ASIENTO_TESORERIA = PARAMETRO_NUMERO_LOCAL_MOVIMIENTO
                    .PARAMETRO_REGISTRO_ASIENTO_TESORERIA = oASIENTOS_TESORERIA.SELECT_REGISTRO(PARAMETRO_TIPO_MOVIMIENTO, PARAMETRO_NUMERO_LOCAL_MOVIMIENTO, PARAMETRO_REGISTRO_MOVIMIENTO)
                    .PARAMETRO_ASIENTOS_TESORERIA = dsASIENTOS_TESORERIA
                    .PARAMETRO_RENGLON_IMPUTACION = drAsientos_tesoreria_imputaciones.RENGLON
                    ' The reverse of how the row is saved: with no bank code, the free text is
                    ' restored instead.
                    If drCheque_tercero.CODIGO_BANCO <> "" Then
                        .txtCodigo_banco.SelectedValue = drCheque_tercero.CODIGO_BANCO
                    Else
                        .txtCodigo_banco.Text = drCheque_tercero.BANCO
                    End If
                    .txtCodigo_sucursal.Text = drCheque_tercero.CODIGO_SUCURSAL
                    .txtNumero_cuenta.Text = drCheque_tercero.NUMERO_CUENTA
                    .txtCodigo_cuenta.SelectedValue = drAsientos_tesoreria_imputaciones.CODIGO_CUENTA
                    .txtImporte.Text = Format(drAsientos_tesoreria_imputaciones.IMPORTE_DEBE, "###,###,##0.00")
                    .txtNumero_cheque.Text = drCheque_tercero.NUMERO_CHEQUE
                    .txtTipo_clausula.SelectedValue = drCheque_tercero.TIPO_CLAUSULA
                    .txtFecha_emision.Text = Format(drCheque_tercero.FECHA_EMISION, "dd/MM/yyyy")
                    If Not IsDBNull(drCheque_tercero.FECHA_COBRO) Then
                        .txtFecha_cobro.Text = Format(drCheque_tercero.FECHA_COBRO, "dd/MM/yyyy")
                    Else
                        .txtFecha_cobro.Text = "__/__/____"
                    End If
                    .chkHabilitado_para_pago.Checked = drCheque_tercero.HABILITADO_PARA_PAGO
                    .txtImporte.Text = Format(drCheque_tercero("IMPORTE"), "###,###,##0.00")
                    .ShowDialog()
                    If Not .cancelado Then
                        drAsientos_tesoreria_imputaciones.CODIGO_CUENTA = .txtCodigo_cuenta.SelectedValue
                        drAsientos_tesoreria_imputaciones.DESCRIPCION_CUENTA = oTABLA_CUENTAS_TESORERIA.SELECT_DESCRIPCION(.txtCodigo_cuenta.SelectedValue)
                        drAsientos_tesoreria_imputaciones.DETALLE = "CHEQUE " & .txtCodigo_banco.Text & " Nº " & .txtNumero_cheque.Text & " DEL " & .txtFecha_emision.Text
                        drAsientos_tesoreria_imputaciones.IMPORTE_DEBE = Decimal.Parse(.txtImporte.Text)
                        drCheque_tercero.BANCO = .txtCodigo_banco.Text
                        ' Same rule as on entry: a bank typed as free text keeps an empty code.
                        If .txtCodigo_banco.SelectedValue Is Nothing Then
                            drCheque_tercero.CODIGO_BANCO = ""
                        Else
                            drCheque_tercero.CODIGO_BANCO = .txtCodigo_banco.SelectedValue.ToString
                        End If

                        drCheque_tercero.CODIGO_SUCURSAL = .txtCodigo_sucursal.Text
                        drCheque_tercero.NUMERO_CUENTA = .txtNumero_cuenta.Text
                        drCheque_tercero.NUMERO_CHEQUE = .txtNumero_cheque.Text
                        drCheque_tercero.TIPO_CLAUSULA = .txtTipo_clausula.SelectedValue
                        drCheque_tercero.FECHA_EMISION = Date.Parse(.txtFecha_emision.Text)
                        If .txtFecha_cobro.Text <> "  /  /" Then
                            drCheque_tercero.FECHA_COBRO = Date.Parse(.txtFecha_cobro.Text)
                        Else
                            drCheque_tercero("FECHA_COBRO") = DBNull.Value
                        End If
                        drCheque_tercero.HABILITADO_PARA_PAGO = .chkHabilitado_para_pago.Checked
                        drCheque_tercero.IMPORTE = Decimal.Parse(.txtImporte.Text)
                        ' The same number is assigned again, so the link does not change.
                        drCheque_tercero.RENGLON_IMPUTACION = drAsientos_tesoreria_imputaciones.RENGLON
                    End If
                    .Dispose()
                End With

            Case mTiposGeneral.TiposMedioPagoENUM.Cheques_propios_pagaderos_ente_local
            Case mTiposGeneral.TiposMedioPagoENUM.Partidas_bancarias
                With frmMovimientos_valores_partidas_bancarias
                    ' Bank items: only the imputation row is edited.
                    .txtCodigo_cuenta.SelectedValue = drAsientos_tesoreria_imputaciones.CODIGO_CUENTA
                    .txtDetalle.Text = drAsientos_tesoreria_imputaciones.DETALLE
                    .txtImporte.Text = Format(drAsientos_tesoreria_imputaciones.IMPORTE_DEBE, "###,###,##0.00")
                    .ShowDialog()
                    If Not .CANCELADO Then
                        drAsientos_tesoreria_imputaciones.CODIGO_CUENTA = .txtCodigo_cuenta.SelectedValue
                        drAsientos_tesoreria_imputaciones.DESCRIPCION_CUENTA = oTABLA_CUENTAS_TESORERIA.SELECT_DESCRIPCION(.txtCodigo_cuenta.SelectedValue)
                        drAsientos_tesoreria_imputaciones.DETALLE = .txtDetalle.Text
                        drAsientos_tesoreria_imputaciones.IMPORTE_DEBE = Decimal.Parse(.txtImporte.Text)
                    End If
                    .Dispose()
                End With

            Case mTiposGeneral.TiposMedioPagoENUM.Retención_sufrida_IVA
                With frmMovimientos_valores_retencion_sufrida_iva
                    .txtCodigo_cuenta.SelectedValue = drAsientos_tesoreria_imputaciones.CODIGO_CUENTA
                    ' Date and certificate are prefilled from the working IVA withholding, not
                    ' from the row.
                    .txtFecha.Text = Format(RetencionSufridaIVA.fecha, "dd/MM/yyyy")
                    .txtImporte.Text = Format(drAsientos_tesoreria_imputaciones.IMPORTE_DEBE, "###,###,##0.00")
                    .txtNumero_certificado.Text = RetencionSufridaIVA.numero_certificado
                    .txtImporte.Text = Format(RetencionSufridaIVA.importe, "#,###,##0.00")
                    .ShowDialog()
                    If Not .CANCELADO Then
                        drAsientos_tesoreria_imputaciones.CODIGO_CUENTA = .txtCodigo_cuenta.SelectedValue
                        drAsientos_tesoreria_imputaciones.DESCRIPCION_CUENTA = oTABLA_CUENTAS_TESORERIA.SELECT_DESCRIPCION(.txtCodigo_cuenta.SelectedValue)
                        drAsientos_tesoreria_imputaciones.DETALLE = "CERTIFICADO DE RETENCION DE IVA Nº " & .txtNumero_certificado.Text
                        drAsientos_tesoreria_imputaciones.IMPORTE_DEBE = Decimal.Parse(.txtImporte.Text)

                        ' The working withholding is updated together with the row, so the new
                        ' values reach the caller on accept.
                        RetencionSufridaIVA.fecha = Date.Parse(.txtFecha.Text)
                        RetencionSufridaIVA.importe = Decimal.Parse(.txtImporte.Text)
                        RetencionSufridaIVA.numero_certificado = .txtNumero_certificado.Text
                        RetencionSufridaIVA.codigo_regimen = mTiposGeneral.TiposRegimen.Sufrido
                    End If
                    .Dispose()
                End With

            Case mTiposGeneral.TiposMedioPagoENUM.Retención_sufrida_II_BB
                ' Same RENGLON value as column 0, read here by column name.
                Dim renglon As Int16 = CType(dg.CurrentRow.Cells(Me.dgcRenglon.Name).Value, Int16)
                Dim dr_retencion_sufrida_IIBB As Fenix_Datos_GT.DataSetASIENTOS_TESORERIA.ASIENTOS_TESORERIA_RETENCION_SUFRIDA_IIBBRow = CType(Me.dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_RETENCION_SUFRIDA_IIBB.Select("RENGLON_IMPUTACION = " & renglon)(0), Fenix_Datos_GT.DataSetASIENTOS_TESORERIA.ASIENTOS_TESORERIA_RETENCION_SUFRIDA_IIBBRow)
                ' Fields are prefilled from the IIBB detail row found by the current line's
                ' number.
                With frmMovimientos_valores_retencion_sufrida_IIBB
                    .txtFecha.Text = Format(dr_retencion_sufrida_IIBB.FECHA, "dd/MM/yyyy")
                    .txtNumero_sucursal.Text = dr_retencion_sufrida_IIBB.NUMERO_SUCURSAL
                    .txtNumero_constancia.Text = dr_retencion_sufrida_IIBB.NUMERO_CONSTANCIA.ToString
                    .txtJurisdiccion.SelectedValue = dr_retencion_sufrida_IIBB.CODIGO_JURISDICCION
                    .txtImporte.Text = Format(dr_retencion_sufrida_IIBB.IMPORTE, "#,###,##0.00")
                    .txtCodigo_cuenta.SelectedValue = drAsientos_tesoreria_imputaciones.CODIGO_CUENTA
                    .ShowDialog()
                    If Not .CANCELADO Then
                        drAsientos_tesoreria_imputaciones.CODIGO_CUENTA = .txtCodigo_cuenta.SelectedValue
                        drAsientos_tesoreria_imputaciones.DESCRIPCION_CUENTA = oTABLA_CUENTAS_TESORERIA.SELECT_DESCRIPCION(.txtCodigo_cuenta.SelectedValue)
                        drAsientos_tesoreria_imputaciones.DETALLE = "CONSTANCIA DE RETENCION DE IIBB Nº " & .txtNumero_constancia.Text
                        drAsientos_tesoreria_imputaciones.IMPORTE_DEBE = Decimal.Parse(.txtImporte.Text)
                        dr_retencion_sufrida_IIBB.FECHA = Date.Parse(.txtFecha.Text)
                        dr_retencion_sufrida_IIBB.NUMERO_SUCURSAL = .txtNumero_sucursal.Text
                        dr_retencion_sufrida_IIBB.NUMERO_CONSTANCIA = Integer.Parse(.txtNumero_constancia.Text)
                        dr_retencion_sufrida_IIBB.CODIGO_JURISDICCION = .txtJurisdiccion.SelectedValue
                        dr_retencion_sufrida_IIBB.IMPORTE = Decimal.Parse(.txtImporte.Text)
                    End If
                    .Dispose()
                End With

            Case mTiposGeneral.TiposMedioPagoENUM.Retención_practicada_GANANCIAS, _
                 mTiposGeneral.TiposMedioPagoENUM.Retención_practicada_OTROS_IMPUESTOS, _
                 mTiposGeneral.TiposMedioPagoENUM.Retención_sufrida_OTROS_IMPUESTOS

                ' The three other withholding kinds edit only the imputation row.
                With frmMovimientos_tesoreria_pagos_retencion_practicada_otras_retenciones
                    .txtCodigo_cuenta.SelectedValue = drAsientos_tesoreria_imputaciones.CODIGO_CUENTA
                    .txtDetalle.Text = drAsientos_tesoreria_imputaciones.DETALLE
                    .txtImporte.Text = Format(drAsientos_tesoreria_imputaciones.IMPORTE_DEBE, "###,###,##0.00")
                    .ShowDialog()
                    If Not .CANCELADO Then
                        drAsientos_tesoreria_imputaciones.CODIGO_CUENTA = .txtCodigo_cuenta.SelectedValue
                        drAsientos_tesoreria_imputaciones.DESCRIPCION_CUENTA = oTABLA_CUENTAS_TESORERIA.SELECT_DESCRIPCION(.txtCodigo_cuenta.SelectedValue)
                        drAsientos_tesoreria_imputaciones.DETALLE = .txtDetalle.Text
                        drAsientos_tesoreria_imputaciones.IMPORTE_DEBE = Decimal.Parse(.txtImporte.Text)
                    End If
                    .Dispose()
                End With

            Case mTiposGeneral.TiposMedioPagoENUM.INT_VALE_D_COMPRA
                ' The central server must be reachable even to change an amount, because the
                ' voucher is read back from it after confirmation.
                If oSERVIDOR_CENTRAL.TratarDeAbrirConexion = False Then
                    oMessageBox.MostrarError("No se pudo establecer conexión con el Servidor Central.", "MOVIMIENTOS > PUNTO DE VENTA > PAGOS", _
                        "Asegúrese de que el Servidor Central está en operación y existe conectividad.", Nothing)
                    Exit Sub
                End If
                ' Voucher detail row found by line number.
                Dim drRecibo_X_vale_compra As Fenix_Datos_GT.DataSetASIENTOS_TESORERIA.ASIENTOS_TESORERIA_VALES_COMPRARow = CType(Me.dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_VALES_COMPRA.Select("RENGLON_IMPUTACION = " & drAsientos_tesoreria_imputaciones.RENGLON)(0), Fenix_Datos_GT.DataSetASIENTOS_TESORERIA.ASIENTOS_TESORERIA_VALES_COMPRARow)

                With frmMovimientos_valores_vale_compra
                    ' The current balance label is passed, as on entry.
                    .PARAMETRO_IMPORTE = Decimal.Parse(txtImporte_saldo.Text)
                    .PARAMETRO_dsASIENTOS_TESORERIA = dsASIENTOS_TESORERIA
                    .txtSerie.Text = drRecibo_X_vale_compra.SERIE
                    .txtNumero.Text = drRecibo_X_vale_compra.NUMERO.ToString
                    .txtImporte.Text = Format(drAsientos_tesoreria_imputaciones.IMPORTE_DEBE, "###,###,##0.00")
                    ' Series and number are locked while editing, so only the applied amount can
                    ' change, not which voucher is used.
                    .txtSerie.Enabled = False
                    .txtNumero.Enabled = False
                    .ShowDialog()
                    If Not .CANCELADO Then
                        ' Detail text is rebuilt from the locked series and number.
                        drAsientos_tesoreria_imputaciones.DETALLE = "VALE DE COMPRA Nº " & .txtSerie.Text + "-" + Format(Integer.Parse(.txtNumero.Text), "00000000")
                        drAsientos_tesoreria_imputaciones.IMPORTE_DEBE = Decimal.Parse(.txtImporte.Text)

                        Using cn As New SqlClient.SqlConnection(oDBCentral.CADENA_CONEXION_SQLSERVER_CENTRAL)
                            cn.Open()
                            Using cm As New SqlClient.SqlCommand("SELECT * FROM VALES_COMPRA WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO = @REGISTRO", cn)
                                cm.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                                cm.Parameters.AddWithValue("@REGISTRO", .REGISTRO)
                                Dim dr As SqlClient.SqlDataReader = cm.ExecuteReader()
                                dr.Read()
                                ' The detail row is refreshed from the central record, and its
                                ' IMPORTE is set to the new applied amount.
                                drRecibo_X_vale_compra.REGISTRO_VALE_COMPRA = .REGISTRO
                                drRecibo_X_vale_compra.SERIE = dr("SERIE").ToString
                                drRecibo_X_vale_compra.NUMERO = CType(dr("NUMERO"), Integer)
                                drRecibo_X_vale_compra.FECHA = CType(dr("FECHA"), Date)
                                drRecibo_X_vale_compra.NOMBRE = oTABLA_CLIENTES.SELECT_NOMBRE(CType(dr("NUMERO_CLIENTE"), Integer))
                                drRecibo_X_vale_compra.USUARIO = dr("USUARIO").ToString
                                drRecibo_X_vale_compra.IMPORTE_VALE = CType(dr("IMPORTE"), Decimal)
                                drRecibo_X_vale_compra.IMPORTE = Decimal.Parse(.txtImporte.Text)
                                dr.Close()
                            End Using
                        End Using
                    End If
                    .Dispose()
                End With

            ' Types with no edit dialog change nothing, but the position reset and totalling below
            ' still run.
            Case Else
        End Select

        ' The grid is moved back to the edited row before totals are refreshed.
        bsASIENTOS_TESORERIA_IMPUTACIONES.Position = bsASIENTOS_TESORERIA_IMPUTACIONES.Find("RENGLON", drAsientos_tesoreria_imputaciones.RENGLON)

        ' Runs even after a cancelled dialog, recomputing from unchanged data.
        TOTALIZA()

    End Sub

    ''' <summary>
    ''' Removes the grid's current row after a Yes, first deleting its detail row where the type
    ''' keeps one. A received cheque is not removed once it has left the portfolio. Numbers are not
    ''' closed up here; the gap stays until cmdAceptar_Click renumbers.
    ''' </summary>
    Private Sub QuitarToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles QuitarToolStripButton2.Click

        If dg.CurrentRow Is Nothing Then
            MessageBox.Show("Seleccione un renglón.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        ' The default button is No, so pressing Enter on the question keeps the row.
        If MessageBox.Show("Está seguro que desea borrar el renglón?", "ATENCION", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        ' Found by RENGLON from hidden column 0, as in the edit handler.
        Dim drAsientos_tesoreria_imputaciones As Fenix_Datos_GT.DataSetASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONESRow = Me.dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES.FindByRENGLON(CType(dg.CurrentRow.Cells.Item(0).Value, Int16))
        Dim tipo_medio_pago As mTiposGeneral.TiposMedioPagoENUM = drAsientos_tesoreria_imputaciones.TIPO_MEDIO_PAGO
        ' The number is kept before the grid row is removed, because the detail lookups below need
        ' it after the imputation row is gone.
        Dim renglon As Integer = drAsientos_tesoreria_imputaciones.RENGLON

        Select Case tipo_medio_pago
            Case mTiposGeneral.TiposMedioPagoENUM.Efectivo
                ' Removing the row from the bound grid deletes the underlying imputation row
                ' through the binding source.
                dg.Rows.Remove(dg.CurrentRow)

            Case mTiposGeneral.TiposMedioPagoENUM.Tarjeta_de_Debito
                ' Select returns an array, so deleting table rows inside the loop does not disturb
                ' the iteration. Every card detail with this number is removed.
                For Each DrTarjeta As DataRow In dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_TARJETAS_DEBITO.Select("RENGLON_IMPUTACION = " & renglon)
                    dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_TARJETAS_DEBITO.Rows.Remove(DrTarjeta)
                Next
                dg.Rows.Remove(dg.CurrentRow)

            Case mTiposGeneral.TiposMedioPagoENUM.Tarjeta_de_Credito
                For Each DrTarjeta As DataRow In dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_TARJETAS_CREDITO.Select("RENGLON_IMPUTACION = " & renglon)
                    dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_TARJETAS_CREDITO.Rows.Remove(DrTarjeta)
                Next
                dg.Rows.Remove(dg.CurrentRow)

            Case mTiposGeneral.TiposMedioPagoENUM.Otros_valores
                dg.Rows.Remove(dg.CurrentRow)

            Case mTiposGeneral.TiposMedioPagoENUM.Cheques_recibidos
                Dim drCheque_tercero As Fenix_Datos_GT.DataSetASIENTOS_TESORERIA.ASIENTOS_TESORERIA_CHEQUES_TERCEROSRow = _
                    CType(dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_CHEQUES_TERCEROS.Select("RENGLON_IMPUTACION = " & renglon)(0), Fenix_Datos_GT.DataSetASIENTOS_TESORERIA.ASIENTOS_TESORERIA_CHEQUES_TERCEROSRow)
                ' A cheque that was already passed on or deposited cannot be removed. The check
                ' only applies once the cheque has REGISTRO_INTERNO.
                If Not drCheque_tercero.IsREGISTRO_INTERNONull Then
                    If oASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOS.EXISTE(drCheque_tercero.NUMERO_LOCAL, drCheque_tercero.REGISTRO_INTERNO) Then
                        oMessageBox.MostrarError("El cheque ya no está en cartera, fue pasado o depositado. No se pueden quitar en el registro.", "MOVIMIENTOS > RECIBOS X > Modificar", "", Nothing)
                        Exit Sub
                    End If
                End If
                ' The cheque detail row is removed together with its imputation row, so no cheque
                ' stays linked to a missing line.
                dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_CHEQUES_TERCEROS.RemoveASIENTOS_TESORERIA_CHEQUES_TERCEROSRow(drCheque_tercero)
                dg.Rows.Remove(dg.CurrentRow)

            Case mTiposGeneral.TiposMedioPagoENUM.Cheques_propios_pagaderos_ente_local
                ' Own-cheque detail rows are removed without any portfolio check.
                Dim DrCheque_proveedor As DataRow = dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_CHEQUES_PROPIOS.Select("RENGLON_IMPUTACION = " & renglon)(0)
                dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_CHEQUES_PROPIOS.Rows.Remove(DrCheque_proveedor)
                dg.Rows.Remove(dg.CurrentRow)

            Case mTiposGeneral.TiposMedioPagoENUM.Partidas_bancarias
                dg.Rows.Remove(dg.CurrentRow)

            Case mTiposGeneral.TiposMedioPagoENUM.Retención_sufrida_IVA
                ' Clearing the amount lets a new IVA withholding be entered, because lv_Click
                ' refuses a second one while importe is not 0.
                RetencionSufridaIVA.importe = 0

                dg.Rows.Remove(dg.CurrentRow)

            Case mTiposGeneral.TiposMedioPagoENUM.Retención_sufrida_II_BB


                ' Only the first IIBB detail row with this number is removed.
                Dim drRecibo_X_retencion_sufrida_IIBB As DataRow = dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_RETENCION_SUFRIDA_IIBB.Select("RENGLON_IMPUTACION = " & renglon)(0)
                dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_RETENCION_SUFRIDA_IIBB.Rows.Remove(drRecibo_X_retencion_sufrida_IIBB)
                dg.Rows.Remove(dg.CurrentRow)

            Case mTiposGeneral.TiposMedioPagoENUM.Retención_practicada_GANANCIAS, _
                 mTiposGeneral.TiposMedioPagoENUM.Retención_practicada_OTROS_IMPUESTOS, _
                 mTiposGeneral.TiposMedioPagoENUM.Retención_sufrida_OTROS_IMPUESTOS

                dg.Rows.Remove(dg.CurrentRow)

            Case mTiposGeneral.TiposMedioPagoENUM.INT_VALE_D_COMPRA
                ' Only the local link to the voucher is dropped. Nothing is written to the central
                ' server.
                Dim DrRecibo_X_vale_compra As DataRow = dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_VALES_COMPRA.Select("RENGLON_IMPUTACION = " & renglon)(0)
                dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_VALES_COMPRA.Rows.Remove(DrRecibo_X_vale_compra)
                dg.Rows.Remove(dg.CurrentRow)

            ' For other types nothing is removed, but AcceptChanges and totalling still run.
            Case Else
        End Select

        ' Removing a bound grid row deletes its data row. AcceptChanges then drops rows left in
        ' Deleted state, so the renumbering in cmdAceptar_Click never reads a deleted row. It also
        ' marks every remaining row Unchanged.
        dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES.AcceptChanges()

        TOTALIZA()

    End Sub

    ''' <summary>
    ''' Enter in the list acts like a click and adds a payment for the selected method.
    ''' </summary>
    Private Sub lv_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lv.KeyDown
        If e.KeyCode = Keys.Enter Then
            lv_Click(sender, e)
            Exit Sub
        End If
    End Sub

    Private Sub lv_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lv.SelectedIndexChanged
        ' Each selection change recomputes the balance in the selected method's currency.
        TOTALIZA()
    End Sub

    ''' <summary>
    ''' Charges whatever is still unpaid to the current account and then tries to accept. Both the
    ''' button and F11 lead here.
    ''' </summary>
    Private Sub cmdPagoparcial_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdPagoparcial.Click
        ' A current-account remainder is only allowed on a sale.
        If PARAMETRO_TIPO_MOVIMIENTO <> mTiposGeneral.TiposMovimientosTesoreriaENUM.Venta Then
            oMessageBox.MostrarError("No es una venta. No se admite importe en cuenta corriente.", "MOVIMIENTOS > TESORERIA > COBROS", "", Nothing)
            Exit Sub
        End If
        ' A zero or negative balance means nothing is left to charge to the account.
        If Decimal.Parse(Me.txtImporte_saldo.Text) <= 0 Then
            oMessageBox.MostrarError("El pago fue hecho al contado en su totalidad.", "MOVIMIENTOS > PUNTOS DE VENTA > PAGO EN CUENTA CORRIENTE", "", Nothing)
            Exit Sub
        End If
        ' The whole remaining balance goes to the current account. Then the total check in
        ' cmdAceptar_Click passes exactly. Example: total 1,000.00 and payments 600.00 put 400.00
        ' on account, and 600 + 400 = 1,000.
        Me.txtImporte_cuenta_corriente.Text = Format(Decimal.Parse(Me.txtImporte_saldo.Text), "###,###,##0.00")
        ' Acceptance goes through the normal checks. If it stops there, the current-account amount
        ' stays on the label.
        cmdAceptar_Click(sender, e)
    End Sub
End Class
