' Sets up the payment form for a treasury payment. It reads from SQL Server the payment methods
' enabled for the cash box, drops the tax-retention methods for which the supplier holds an
' exclusion in the payment month, and lists the rest in lv, filtered by currency. It works on a
' private copy of the caller's treasury-entry dataset, whose imputation lines are bound to dg
' sorted by RENGLON, and it may add automatic IIBB retentions before totalling. Accept checks that
' payments plus the current-account amount match the voucher total, renumbers the imputation lines
' to 1..n, carries the new numbers into the detail tables, then copies the dataset and retention
' values back to the PARAMETRO_ members. Both buttons set CANCELADO and only hide the form, so the
' caller reads the results after it is hidden.
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mTiposGeneral
Imports Fenix_Datos_GT.mDB
Imports System.Data.SqlClient
Imports System
Imports Fenix_Mensajes_Pantalla.oMessageBox

Partial Public Class frmMovimientos_tesoreria_pagos
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs when the form loads and expects the PARAMETRO_ members and txtTipo_moneda to be filled
    ''' in beforehand, since the queries, the exclusion filters and the dataset copy all read them
    ''' here.
    ''' </summary>
    Private Sub frmGlobal_tesoreria_pagos_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The current-account balance button and amount box are shown only for this movement type;
        ' for other types txtImporte_cuenta_corriente stays hidden, but cmdAceptar_Click still
        ' parses and adds its text.
        If Me.PARAMETRO_TIPO_MOVIMIENTO = Fenix_Datos_GT.mTiposGeneral.TiposMovimientosTesoreriaENUM._ImporteCobroOrdenPago Then
            cmdSaldoCtaCte.Enabled = True
            ToolStripStatusLabel4.Visible = True
            txtImporte_cuenta_corriente.Visible = True
        End If

        Dim dt As New DataTable
        Dim sql As String
        ' First query: methods of this company that are marked for payments and linked to cash box
        ' PARAMETRO_NUMERO_CAJA, leaving out every income-tax retention method, which only the
        ' second query can add.
        sql = "SELECT *           
            FROM TABLA_MEDIOS_PAGO 
            WHERE 
            REGISTRO_CUIT = " & REGISTRO_CUIT & " AND 
            PAGOS = 1 AND
            TIPO_MEDIO_PAGO <> " & TiposMedioPagoENUM._RetencionGanancias & " AND
            EXISTS (
               SELECT * 
               FROM TABLA_CAJAS_MEDIOS_PAGO 
               WHERE 
               REGISTRO_CUIT = TABLA_MEDIOS_PAGO.REGISTRO_CUIT AND 
               NUMERO = " & Me.PARAMETRO_NUMERO_CAJA & " AND 
               CODIGO = TABLA_MEDIOS_PAGO.CODIGO
               ) 
            ORDER BY CODIGO"

        Using da As New SqlClient.SqlDataAdapter(sql, CADENA_CONEXION_SQLSERVER)
            da.Fill(dt)
        End Using

        ' Integer.MinValue means no income-tax regime was passed; when one is, the income-tax
        ' retention methods of that regime that are also linked to the cash box are appended to
        ' the same dt.
        If Me.PARAMETRO_CODIGO_REGIMEN_RETENCION_GANANCIAS <> Integer.MinValue Then
            sql = "SELECT * 
            FROM TABLA_MEDIOS_PAGO 
            WHERE 
            REGISTRO_CUIT = " & REGISTRO_CUIT & " AND 
            PAGOS = 1 AND
            TIPO_MEDIO_PAGO = " & TiposMedioPagoENUM._RetencionGanancias & " AND
            EXISTS (
               SELECT * 
               FROM TABLA_CAJAS_MEDIOS_PAGO 
               WHERE 
               REGISTRO_CUIT = TABLA_MEDIOS_PAGO.REGISTRO_CUIT AND 
               NUMERO = " & Me.PARAMETRO_NUMERO_CAJA & " AND 
               CODIGO = TABLA_MEDIOS_PAGO.CODIGO
               ) AND 
            EXISTS (
               SELECT * 
               FROM TABLA_MEDIOS_PAGO_RETENCION_GANANCIAS 
               WHERE 
               REGISTRO_CUIT = TABLA_MEDIOS_PAGO.REGISTRO_CUIT AND 
               CODIGO = TABLA_MEDIOS_PAGO.CODIGO AND 
               CODIGO_REGIMEN = " & PARAMETRO_CODIGO_REGIMEN_RETENCION_GANANCIAS & " AND 
               CODIGO = TABLA_MEDIOS_PAGO.CODIGO
               ) 
            ORDER BY CODIGO"

            Using da As New SqlClient.SqlDataAdapter(sql, CADENA_CONEXION_SQLSERVER)
                da.Fill(dt)
            End Using
        End If


        '2020-09-01
        ' Cambio de listview por un clon de la tabla cuya estructura es ordenada segun los códigos de cada medio de pago.
        ' Evitando así un error al no poder encontrar un código en la planilla cuando no coincidia la posición del 
        ' Item con el item del listview.
        dt.DefaultView.Sort = "CODIGO"
        ' Clone copies only the columns, so tablaReducida starts empty and then receives the rows
        ' of both queries merged in CODIGO order.
        Dim tablaReducida As DataTable = dt.Clone()

        ' Select with an empty filter returns every row, here ordered by CODIGO, so rows from the
        ' second query fall into place instead of at the end.
        Dim filas() As DataRow = dt.Select("", "CODIGO")

            For f As Integer = 0 To filas.Count - 1
                tablaReducida.ImportRow(filas(f))
            Next

        'Borra las Percepciones de IIBB en pagos de ordenes de pago cuando esta excluido en la zona de incidencia.
        'Borra las Percepciones de IVA en pagos de ordenes de pago cuando esta excluido en el código de regimen.
        'Borra las Percepciones de Ganancias en pagos de ordenes de pago cuando esta excluido en el código de regimen.
        If Me.PARAMETRO_NUMERO_PROVEEDOR <> Integer.MinValue Then

            ' Each of the three passes below uses two counters: the For bound is read once from
            ' the starting row count, and i is the live index, which stays put after a removal
            ' because the next row slides into it. For three rows where the first is removed, f=0
            ' checks and removes index 0, f=1 checks index 0 (the old second row), and f=2 checks
            ' index 1 (the old third row).
            Dim i As Integer

            i = 0
            Dim CODIGO As Short

            For f As Integer = 0 To tablaReducida.Rows.Count - 1
                CODIGO = tablaReducida.Rows(i)("CODIGO")
                ' An IIBB retention method is removed when the supplier has either a general IIBB
                ' exception (empty regime code) or one for this method's regime code, both looked
                ' up for the month of PARAMETRO_FECHA formatted as yyyy/MM; otherwise the row
                ' stays and i advances.
                If oTABLA_MEDIOS_PAGO_RETENCION_IIBB.EXISTE(CODIGO) Then
                    If Not oTABLA_PROVEEDORES_EXCEPCIONES_RETENCION.EXISTE(PARAMETRO_NUMERO_PROVEEDOR, TiposRetencionOrdenesPagoENUM.IIBB, "", Format(PARAMETRO_FECHA, "yyyy/MM")) Then
                        If oTABLA_PROVEEDORES_EXCEPCIONES_RETENCION.EXISTE(PARAMETRO_NUMERO_PROVEEDOR, TiposRetencionOrdenesPagoENUM.IIBB, oTABLA_MEDIOS_PAGO_RETENCION_IIBB.SELECT_CODIGO_REGIMEN(CODIGO), Format(PARAMETRO_FECHA, "yyyy/MM")) Then
                            ' The same warning, naming the method's regime code, is shown
                            ' whichever of the two exceptions matched.
                            tablaReducida.Rows.Remove(tablaReducida.Rows(i))
                            MostrarExclamacion("Persona con exclusión en el código de régimen de retención de Ingreso Brutos " & oTABLA_MEDIOS_PAGO_RETENCION_IIBB.SELECT_CODIGO_REGIMEN(CODIGO) & ".", "MOVIMIENTOS > TESORERIA > PAGOS")
                        Else
                            i += 1
                        End If
                    Else
                        tablaReducida.Rows.Remove(tablaReducida.Rows(i))
                        MostrarExclamacion("Persona con exclusión en el código de régimen de retención de Ingreso Brutos " & oTABLA_MEDIOS_PAGO_RETENCION_IIBB.SELECT_CODIGO_REGIMEN(CODIGO) & ".", "MOVIMIENTOS > TESORERIA > PAGOS")
                    End If
                Else
                    i += 1
                End If
            Next

            i = 0
            Dim CODIGO_IVA As Short

            ' Same pass for IVA retention methods, run only on the rows left by the IIBB pass; the
            ' regime code is trimmed both for the lookup and in the message.
            For f As Integer = 0 To tablaReducida.Rows.Count - 1
                CODIGO_IVA = tablaReducida.Rows(i)("CODIGO")
                If oTABLA_MEDIOS_PAGO_RETENCION_IVA.EXISTE(CODIGO_IVA) Then
                    If Not oTABLA_PROVEEDORES_EXCEPCIONES_RETENCION.EXISTE(PARAMETRO_NUMERO_PROVEEDOR, TiposRetencionOrdenesPagoENUM.IVA, "", Format(PARAMETRO_FECHA, "yyyy/MM")) Then
                        If oTABLA_PROVEEDORES_EXCEPCIONES_RETENCION.EXISTE(PARAMETRO_NUMERO_PROVEEDOR, TiposRetencionOrdenesPagoENUM.IVA, oTABLA_MEDIOS_PAGO_RETENCION_IVA.SELECT_CODIGO_REGIMEN(CODIGO_IVA).ToString.Trim, Format(PARAMETRO_FECHA, "yyyy/MM")) Then
                            tablaReducida.Rows.Remove(tablaReducida.Rows(i))
                            MostrarExclamacion("Persona con exclusión en el código de régimen de retención de IVA " & oTABLA_MEDIOS_PAGO_RETENCION_IVA.SELECT_CODIGO_REGIMEN(CODIGO_IVA).ToString.Trim & ".", "MOVIMIENTOS > TESORERIA > PAGOS")
                        Else
                            i += 1
                        End If
                    Else
                        tablaReducida.Rows.Remove(tablaReducida.Rows(i))
                        MostrarExclamacion("Persona con exclusión en el código de régimen de retención de IVA " & oTABLA_MEDIOS_PAGO_RETENCION_IVA.SELECT_CODIGO_REGIMEN(CODIGO_IVA).ToString.Trim & ".", "MOVIMIENTOS > TESORERIA > PAGOS")
                    End If
                Else
                    i += 1
                End If
            Next

            i = 0
            Dim CODIGO_GANANCIAS As Short

            ' Same pass for income-tax retention methods, which can only be present if the second
            ' query ran.
            For f As Integer = 0 To tablaReducida.Rows.Count - 1
                CODIGO_GANANCIAS = tablaReducida.Rows(i)("CODIGO")
                If oTABLA_MEDIOS_PAGO_RETENCION_GANANCIAS.EXISTE(CODIGO_GANANCIAS) Then
                    If Not oTABLA_PROVEEDORES_EXCEPCIONES_RETENCION.EXISTE(PARAMETRO_NUMERO_PROVEEDOR, TiposRetencionOrdenesPagoENUM.GANANCIAS, "", Format(PARAMETRO_FECHA, "yyyy/MM")) Then
                        If oTABLA_PROVEEDORES_EXCEPCIONES_RETENCION.EXISTE(PARAMETRO_NUMERO_PROVEEDOR, TiposRetencionOrdenesPagoENUM.GANANCIAS, oTABLA_MEDIOS_PAGO_RETENCION_GANANCIAS.SELECT_CODIGO_REGIMEN(CODIGO_GANANCIAS).ToString.Trim, Format(PARAMETRO_FECHA, "yyyy/MM")) Then
                            tablaReducida.Rows.Remove(tablaReducida.Rows(i))
                            MostrarExclamacion("Persona con exclusión en el código de régimen de retención de Ganancias " & oTABLA_MEDIOS_PAGO_RETENCION_GANANCIAS.SELECT_CODIGO_REGIMEN(CODIGO_GANANCIAS).ToString.Trim & ".", "MOVIMIENTOS > TESORERIA > PAGOS")
                        Else
                            i += 1
                        End If
                    Else
                        tablaReducida.Rows.Remove(tablaReducida.Rows(i))
                        MostrarExclamacion("Persona con exclusión en el código de régimen de retención de Ganancias " & oTABLA_MEDIOS_PAGO_RETENCION_GANANCIAS.SELECT_CODIGO_REGIMEN(CODIGO_GANANCIAS).ToString.Trim & ".", "MOVIMIENTOS > TESORERIA > PAGOS")
                    End If
                Else
                    i += 1
                End If
            Next

        End If

        Dim f1 As Integer

        'Recupera todos los medios de pago, es decir, los pases a caja
        If Byte.Parse(txtTipo_moneda.Text) = TiposMonedaENUM._PesosArgentinos Then
            For f1 = 0 To tablaReducida.Rows.Count - 1
                ' Each list item has empty text and image 0, with CODIGO and DESCRIPCION as
                ' subitems, kept in CODIGO order.
                With lv.Items.Add("", 0)
                    .SubItems.Add(tablaReducida.Rows(f1)("CODIGO").ToString)
                    .SubItems.Add(tablaReducida.Rows(f1)("DESCRIPCION").ToString)
                End With
            Next
        Else
            For f1 = 0 To tablaReducida.Rows.Count - 1
                If CByte(tablaReducida.Rows(f1)("TIPO_MONEDA")) = Byte.Parse(txtTipo_moneda.Text) Then
                    With lv.Items.Add("", 0)
                        .SubItems.Add(tablaReducida.Rows(f1)("CODIGO").ToString)
                        .SubItems.Add(tablaReducida.Rows(f1)("DESCRIPCION").ToString)
                    End With
                End If
            Next
        End If

        ' The form edits a copy, so the caller's dataset and retention values change only when
        ' cmdAceptar_Click copies them back; cancelling leaves them as they were.
        Me.dsASIENTOS_TESORERIA = Me.PARAMETRO_DATASET_ASIENTOS_TESORERIA.Copy()
        Me.RetencionPracticadaGanancias = Me.PARAMETRO_RETENCION_PRACTICADA_GANANCIAS
        Me.RetencionPracticadaIVA = Me.PARAMETRO_RETENCION_PRACTICADA_IVA
        Me.RetencionPracticadaSUSS = Me.PARAMETRO_RETENCION_PRACTICADA_SUSS

        ' The total is shown with thousands separators and two decimals and keeps its sign here,
        ' while cmdAceptar_Click compares against its absolute value.
        txtTotal_orden_pago.Text = Format(Me.PARAMETRO_TOTAL_COMPROBANTE, "###,###,##0.00")

        Me.bsASIENTOS_TESORERIA_IMPUTACIONES = New BindingSource
        Me.bsASIENTOS_TESORERIA_IMPUTACIONES.DataSource = dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES
        ' Grid rows follow RENGLON through the BindingSource; AutoGenerateColumns is off, so only
        ' the columns defined on dg appear.
        Me.bsASIENTOS_TESORERIA_IMPUTACIONES.Sort = "RENGLON"

        Me.dg.AutoGenerateColumns = False
        Me.dg.DataSource = Me.bsASIENTOS_TESORERIA_IMPUTACIONES

        ' RENGLON_IMPUTACION ends as the highest RENGLON already in the copied dataset, or 0 when
        ' it has no imputation lines.
        Me.RENGLON_IMPUTACION = 0
        Dim ASIENTOS_TESORERIA_IMPUTACIONESRow As DataSetASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONESRow
        For Each ASIENTOS_TESORERIA_IMPUTACIONESRow In Me.dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES.Rows
            If ASIENTOS_TESORERIA_IMPUTACIONESRow.RENGLON > Me.RENGLON_IMPUTACION Then
                Me.RENGLON_IMPUTACION = ASIENTOS_TESORERIA_IMPUTACIONESRow.RENGLON
            End If
        Next

        ' Only when PARAMETRO_REGISTRO_MOVIMIENTO is 0 does this run. Each IIBB perception method
        ' that has no retention row yet for its jurisdiction and is marked to always retain gets
        ' CalculoAutmaticoRetencionIIBB. Methods already removed by the exclusion passes are
        ' skipped, because tablaReducida no longer holds them.
        If PARAMETRO_REGISTRO_MOVIMIENTO = 0 Then
            For Each row As DataRow In tablaReducida.Rows
                Dim TIPO_MEDIO_PAGO As TiposMedioPagoENUM = CByte(row("TIPO_MEDIO_PAGO"))

                If TIPO_MEDIO_PAGO = TiposMedioPagoENUM._Percepcion_IIBB Then

                    If Me.dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBB.Select("CODIGO_JURISDICCION = " & oTABLA_MEDIOS_PAGO_RETENCION_IIBB.SELECT_CODIGO_JURISDICCION(row("CODIGO"))).Count = 0 Then
                        If oTABLA_MEDIOS_PAGO_RETENCION_IIBB.SELECT_RETENER_SIEMPRE(row("CODIGO")) Then
                            CalculoAutmaticoRetencionIIBB(row("CODIGO"))
                        End If
                    End If
                End If
            Next
        End If

        ' Totals are computed after the automatic retentions, so those retentions are included.
        Me.TOTALIZA()

        lv.Focus()

        If lv.Items.Count > 0 Then
            lv.Items(0).Selected = True
        End If

        'detalle de movimientos de tesorera
        If Not PARAMETRO_FLAG_MODIFICA Then
            ' Without the modify flag the form is view-only; disabling cmdAceptar also stops F12
            ' in the KeyDown handler, leaving only cancel.
            Me.ToolStrip2.Enabled = False
            Me.cmdAceptar.Enabled = False
        End If
    End Sub

    Private Sub frmGlobal_tesoreria_pagos_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' F12 accepts the payment the same way the button does, but only while the button is
        ' enabled.
        If e.KeyCode = Keys.F12 AndAlso cmdAceptar.Enabled Then
            cmdAceptar_Click(sender, e)
            e.Handled = True
        End If
    End Sub
    Private Sub cmdAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAceptar.Click
        ' Payments plus the current-account amount must equal the absolute voucher total, so a
        ' total of -1500,00 needs 1500,00 entered. Decimal.Parse throws if either box is empty or
        ' not a number.
        If Decimal.Parse(txtTotal_pagos.Text) + Decimal.Parse(txtImporte_cuenta_corriente.Text) <> (Me.PARAMETRO_TOTAL_COMPROBANTE * Math.Sign(Me.PARAMETRO_TOTAL_COMPROBANTE)) Then
            MessageBox.Show("El total ingresado no coincide con el total del comprobante.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        Dim clon As DataSetASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONESDataTable

        ' The copy keeps each line's original RENGLON at the same row index, which the detail
        ' lookups below use after the originals are renumbered.
        clon = Me.dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES.Copy

        'SE USA PARA QUE NO SE DESTRUYA LA REGLA DEL PRIMARY KEY
        For f As Integer = 0 To Me.dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES.Count - 1
            Me.dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES(f).RENGLON = -Me.dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES(f).RENGLON
        Next

        For f As Integer = 0 To Me.dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES.Count - 1
            'SE AGREGAN 2 DATASET MAS (ASIENTOS_TESORERIA_DEPOSITOS_EGRESOS Y ASIENTOS_TESORERIA_TRANSFERENCIAS_EGRESOS)
            Me.dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES(f).RENGLON = f + 1
            Dim TIPO_MEDIO_PAGO As TiposMedioPagoENUM = dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES(f).TIPO_MEDIO_PAGO
            ' For each payment type that has a detail table, the first detail row pointing at the
            ' line's old RENGLON, taken from clon, is moved to the new number. Types not listed
            ' here have no detail rows updated.
            Select Case TIPO_MEDIO_PAGO
                Case TiposMedioPagoENUM._ChequeTerceros
                    Dim foundRows() As DataRow = Me.dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOS.Select("RENGLON_IMPUTACION = " & clon(f).RENGLON)
                    If foundRows.Count > 0 Then
                        foundRows(0)("RENGLON_IMPUTACION") = f + 1
                    End If

                Case TiposMedioPagoENUM._ChequePropio
                    Dim foundRows() As DataRow = Me.dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_CHEQUES_PROPIOS.Select("RENGLON_IMPUTACION = " & clon(f).RENGLON)
                    If foundRows.Count > 0 Then
                        foundRows(0)("RENGLON_IMPUTACION") = f + 1
                    End If

                Case TiposMedioPagoENUM._DebitoAutomatico
                    Dim foundRows() As DataRow = Me.dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_TARJETAS_DEBITO.Select("RENGLON_IMPUTACION = " & clon(f).RENGLON)
                    If foundRows.Count > 0 Then
                        foundRows(0)("RENGLON_IMPUTACION") = f + 1
                    End If

                Case TiposMedioPagoENUM._TarjetaCredito
                    Dim foundRows() As DataRow = Me.dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_TARJETAS_CREDITO.Select("RENGLON_IMPUTACION = " & clon(f).RENGLON)
                    If foundRows.Count > 0 Then
                        foundRows(0)("RENGLON_IMPUTACION") = f + 1
                    End If

                Case TiposMedioPagoENUM._TransferenciaBancaria
                    Dim foundRows() As DataRow = Me.dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_TRANSFERENCIAS_EGRESOS.Select("RENGLON_IMPUTACION = " & clon(f).RENGLON)
                    If foundRows.Count > 0 Then
                        foundRows(0)("RENGLON_IMPUTACION") = f + 1
                    End If

                Case TiposMedioPagoENUM._DepositoBancario
                    Dim foundRows() As DataRow = Me.dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_DEPOSITOS_EGRESOS.Select("RENGLON_IMPUTACION = " & clon(f).RENGLON)
                    If foundRows.Count > 0 Then
                        foundRows(0)("RENGLON_IMPUTACION") = f + 1
                    End If

                Case TiposMedioPagoENUM._Percepcion_IIBB
                    Dim foundRows() As DataRow = Me.dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBB.Select("RENGLON_IMPUTACION = " & clon(f).RENGLON)
                    If foundRows.Count > 0 Then
                        foundRows(0)("RENGLON_IMPUTACION") = f + 1
                    End If

                ' Database-based retentions and income-tax retentions share the
                ' ASIENTOS_TESORERIA_RETENCION_PRACTICADA_OTROS detail table.
                Case TiposMedioPagoENUM._Retencion_Basada_En_Base_de_Datos, TiposMedioPagoENUM._RetencionGanancias
                    Dim foundRows() As DataRow = Me.dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_RETENCION_PRACTICADA_OTROS.Select("RENGLON_IMPUTACION = " & clon(f).RENGLON)
                    If foundRows.Count > 0 Then
                        foundRows(0)("RENGLON_IMPUTACION") = f + 1
                    End If
            End Select
        Next

        ' Results are copied back only after validation and renumbering. CANCELADO False and Hide,
        ' rather than Close, let the caller read them from the still-existing form.
        PARAMETRO_DATASET_ASIENTOS_TESORERIA = dsASIENTOS_TESORERIA.Copy
        PARAMETRO_RETENCION_PRACTICADA_GANANCIAS = RetencionPracticadaGanancias
        PARAMETRO_RETENCION_PRACTICADA_IVA = RetencionPracticadaIVA
        PARAMETRO_RETENCION_PRACTICADA_SUSS = RetencionPracticadaSUSS

        CANCELADO = False
        Me.Hide()
    End Sub

    Private Sub cmdCancealar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancealar.Click
        ' Cancel returns nothing new; the PARAMETRO_ members keep the values the caller passed in.
        CANCELADO = True
        Me.Hide()
    End Sub


End Class
