' Fills the receipt entry form when it loads. A nonzero PARAMETRO_REGISTRO loads the stored
' receipt: the header row goes into fields and form state, and each detail table (invoices,
' purchase vouchers, other concepts, on-account imputations) is read raw into dsRECIBOS and then
' copied into dsMovimientos_recibos with data looked up from related records. The treasury entry
' linked to the receipt is then found, and its imputations, cheques, retentions and vouchers are
' loaded into dsASIENTOS_TESORERIA. A zero registro instead sets up a new receipt with the default
' imputation account. Both paths finish by showing the point of sale and cash box in the status
' bar and calling TOTALIZA, so totals reflect what was loaded.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mTiposGeneral
Imports Fenix_Datos_GT.DataSetASIENTOS_TESORERIA.ASIENTOS_TESORERIA_CHEQUES_TERCEROSDataTable
Imports Fenix_Datos_GT.DataSetASIENTOS_TESORERIA.ASIENTOS_TESORERIA_CHEQUES_TERCEROSRow
Imports Fenix_Datos_GT.DataSetASIENTOS_TESORERIA.ASIENTOS_TESORERIA_CHEQUES_PROPIOSDataTable
Imports Fenix_Datos_GT.DataSetASIENTOS_TESORERIA.ASIENTOS_TESORERIA_CHEQUES_PROPIOSRow
Imports Fenix_Datos_GT.DataSetASIENTOS_TESORERIA.ASIENTOS_TESORERIA_RETENCION_SUFRIDA_IVARow
Imports Fenix_Datos_GT.DataSetASIENTOS_TESORERIA.ASIENTOS_TESORERIA_RETENCION_SUFRIDA_IIBBRow
Imports Fenix_Datos_GT.DataSetASIENTOS_TESORERIA.ASIENTOS_TESORERIA_VALES_COMPRARow
Imports Fenix_Datos_GT.DataSetASIENTOS_TESORERIA.ASIENTOS_TESORERIA_RETENCION_IVARow
Imports Fenix_Datos_GT.DataSetASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONESDataTable
Imports Fenix_Datos_GT.DataSetASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONESRow
Imports Fenix_Datos_GT.DataSetVENTAS_OTROS_CONCEPTOS.OTROS_CONCEPTOSDataTable
Imports Fenix_Datos_GT.DataSetVENTAS_OTROS_CONCEPTOS.OTROS_CONCEPTOSRow

Partial Public Class frmMovimientos_recibos_grabar
    Inherits System.Windows.Forms.Form

    Private Sub frmMovimientos_recibos_grabar_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' A nonzero registro means an existing receipt is being edited and every stored part is
        ' loaded; zero takes the Else branch, which sets defaults for a new receipt. All queries
        ' below are scoped by both mDB.REGISTRO_CUIT and a registro, so rows from another CUIT are
        ' never read.
        If Me.PARAMETRO_REGISTRO <> 0 Then
            ' One connection is shared by the header reader, the detail adapters and the treasury
            ' queries. Each reader on it is closed before the next command runs, since a
            ' SqlConnection without multiple active result sets allows only one open reader at a
            ' time.
            Using cnSQL As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER)
                cnSQL.Open()

                Using cmdRECIBOS As New SqlClient.SqlCommand("SELECT * FROM RECIBOS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO = @REGISTRO", cnSQL)
                    cmdRECIBOS.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                    cmdRECIBOS.Parameters.AddWithValue("@REGISTRO", Me.PARAMETRO_REGISTRO)
                    ' Only the first row is read. REGISTRO together with REGISTRO_CUIT is expected
                    ' to identify a single receipt.
                    Dim drRECIBOS As SqlDataReader = cmdRECIBOS.ExecuteReader
                    ' A receipt deleted meanwhile finds no row and leaves the fields empty.
                    If drRECIBOS.Read() Then
                    'recibo
                    TIPO_FORMA_EMISION_RECIBO_X = drRECIBOS.Item("TIPO_FORMA_EMISION")
                    ' FECHA, the point of sale and NUMERO2 go into form state rather than
                    ' controls. The status bar at the end formats PARAMETRO_PUNTO_VENTA, so this
                    ' assignment must happen before that.
                    Me.FECHA = drRECIBOS.Item("FECHA")
                    Me.PARAMETRO_PUNTO_VENTA = drRECIBOS.Item("NUMERO1")
                    Me.NUMERO2 = drRECIBOS.Item("NUMERO2")

                    ' A stored customer number marks the receipt as belonging to a registered
                    ' customer. A NULL number selects the walk-in customer option instead, and the
                    ' name and address fields below then carry that customer's data.
                    If Not IsDBNull(drRECIBOS.Item("NUMERO_CLIENTE")) Then
                        txtNumero_cliente.Text = drRECIBOS.Item("NUMERO_CLIENTE").ToString
                        opCliente_registrado.Checked = True
                    Else
                        opClienteEventual.Checked = True
                    End If

                    ' SelectedValue gets the raw column value. It only selects an item when that
                    ' value matches one of the combo's bound values.
                    txtTipo_documento.SelectedValue = drRECIBOS.Item("TIPO_DOCUMENTO")
                    txtNumero_documento.Text = drRECIBOS.Item("numero_documento").ToString
                    txtNombre.Text = drRECIBOS.Item("NOMBRE").ToString
                    txtCalle.Text = drRECIBOS.Item("calle").ToString
                    txtNumero_casa.Text = drRECIBOS.Item("numero_casa").ToString
                    txtPiso.Text = drRECIBOS.Item("piso").ToString
                    txtDpto.Text = drRECIBOS.Item("dpto").ToString
                    txtLocalidad.Text = drRECIBOS.Item("localidad").ToString
                    txtCP.Text = drRECIBOS.Item("cp").ToString
                    txtCodigo_provincia.SelectedValue = drRECIBOS.Item("codigo_provincia")
                    txtDescripcion.Text = drRECIBOS.Item("descripcion").ToString
                    ' The amount already imputed on account is kept in form state, not shown here.
                    ' It is checked again after loading to decide whether the customer may still
                    ' be changed.
                    Me.IMPORTE_PAGO_A_CUENTA_IMPUTADO = drRECIBOS.Item("IMPORTE_PAGO_A_CUENTA_IMPUTADO")
                    ' Format uses the current culture's separators. For example, 1234567.5 becomes
                    ' "1,234,567.50" with a comma group separator, and 0 becomes "0.00" because of
                    ' the trailing 0 placeholders.
                    txtImporte_adelanto_ctacte.Text = Format(drRECIBOS.Item("IMPORTE_ADELANTO_CTACTE"), "###,###,##0.00")
                    txtImporte_adelanto_diferencia_cambio.Text = Format(drRECIBOS.Item("IMPORTE_ADELANTO_DIFERENCIA_CAMBIO"), "###,###,##0.00")
                    txtCodigo_imputacion.Text = drRECIBOS.Item("CODIGO_IMPUTACION").ToString
                    ' The account description is looked up from the stored imputation code, not
                    ' stored on the receipt itself.
                    txtDescripcion_imputacion.Text = oTABLA_CUENTAS_CONTABLES.SELECT_DESCRIPCION(drRECIBOS.Item("CODIGO_IMPUTACION").ToString)
                    Me.PARAMETRO_NUMERO_CAJA = drRECIBOS.Item("NUMERO_CAJA")
                    ' A NULL business unit is turned into 0, so PARAMETRO_NUMERO_UNIDAD_NEGOCIO
                    ' always holds a number after loading.
                    If drRECIBOS.Item("NUMERO_UNIDAD_NEGOCIO") IsNot DBNull.Value Then Me.PARAMETRO_NUMERO_UNIDAD_NEGOCIO = drRECIBOS.Item("NUMERO_UNIDAD_NEGOCIO") Else Me.PARAMETRO_NUMERO_UNIDAD_NEGOCIO = 0
                    txtTipo_moneda.Text = drRECIBOS.Item("TIPO_MONEDA").ToString
                    txtSigno_moneda.Text = oTIPOS_MONEDA.SELECT_SIGNO(drRECIBOS.Item("TIPO_MONEDA"))
                    ' The exchange rate is shown with four decimals. For example, 1 becomes
                    ' "1.0000" and 350.5 becomes "350.5000".
                    txtCotizacion_moneda.Text = Format(drRECIBOS.Item("COTIZACION_MONEDA"), "0.0000")

                    End If

                    drRECIBOS.Close()
                End Using

                ' Stored invoice lines are filled raw into dsRECIBOS. Each one is then copied into
                ' the display table with number, date, currency, description and balance read from
                ' the invoice itself, so those values come from the current invoice and not from
                ' the receipt.
                Using ADRECIBOS_FACTURAS As New SqlDataAdapter("SELECT * FROM RECIBOS_FACTURAS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO = @REGISTRO", cnSQL)
                    ADRECIBOS_FACTURAS.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                    ADRECIBOS_FACTURAS.SelectCommand.Parameters.AddWithValue("@REGISTRO", Me.PARAMETRO_REGISTRO)
                    ADRECIBOS_FACTURAS.Fill(Me.dsRECIBOS.RECIBOS_FACTURAS)
                    For Renglon As Int32 = 0 To Me.dsRECIBOS.RECIBOS_FACTURAS.Rows.Count - 1
                        ' The invoice's local number is held in a Byte. A value outside 0–255
                        ' would make this conversion throw.
                        Dim ultno_local_factura As Byte = Me.dsRECIBOS.RECIBOS_FACTURAS.Rows(Renglon)("NUMERO_LOCAL_FACTURA")
                        Dim ultreg_factura As Int32 = Me.dsRECIBOS.RECIBOS_FACTURAS.Rows(Renglon)("registro_factura")
                        ' The invoice's voucher type is only needed to look up its short
                        ' description further down.
                        Dim ult_tipo_comprobante As Int16 = oVENTAS_FACTURAS.SELECT_TIPO_COMPROBANTE(ultno_local_factura, ultreg_factura)

                        Dim drRC As DataSetMovimientos_ventas_recibos.RECIBOS_FACTURASRow = Me.dsMovimientos_recibos.RECIBOS_FACTURAS.NewRECIBOS_FACTURASRow

                        drRC.RENGLON = Me.dsRECIBOS.RECIBOS_FACTURAS(Renglon).RENGLON
                        drRC.NUMERO_LOCAL_FACTURA = ultno_local_factura
                        drRC.REGISTRO_FACTURA = ultreg_factura
                        drRC.DESCRIPCION_CORTA_TIPO_COMPROBANTE = oTIPOS_COMPROBANTE.SELECT_DESCRIPCION_CORTA(ult_tipo_comprobante)
                        drRC.NUMERO1 = oVENTAS_FACTURAS.SELECT_NUMERO1(ultno_local_factura, ultreg_factura)
                        drRC.NUMERO2 = oVENTAS_FACTURAS.SELECT_NUMERO2(ultno_local_factura, ultreg_factura)
                        drRC.FECHA = oVENTAS_FACTURAS.SELECT_FECHA(ultno_local_factura, ultreg_factura)
                        drRC.TIPO_MONEDA = oVENTAS_FACTURAS.SELECT_TIPO_MONEDA(ultno_local_factura, ultreg_factura)
                        drRC.SIGNO_MONEDA = oTIPOS_MONEDA.SELECT_SIGNO(oVENTAS_FACTURAS.SELECT_TIPO_MONEDA(ultno_local_factura, ultreg_factura))
                        drRC.COTIZACION_MONEDA_RECIBO = Me.dsRECIBOS.RECIBOS_FACTURAS(Renglon).COTIZACION_MONEDA_RECIBO
                        drRC.COTIZACION_MONEDA_FACTURA = Me.dsRECIBOS.RECIBOS_FACTURAS(Renglon).COTIZACION_MONEDA_FACTURA
                        drRC.IMPORTE = Me.dsRECIBOS.RECIBOS_FACTURAS(Renglon).IMPORTE
                        ' The amount in pesos uses the invoice's own exchange rate, not the
                        ' receipt's. For example, an amount of 100 at a rate of 350 gives 35000.
                        drRC.IMPORTE_PESOS = Me.dsRECIBOS.RECIBOS_FACTURAS(Renglon).IMPORTE * Me.dsRECIBOS.RECIBOS_FACTURAS(Renglon).COTIZACION_MONEDA_FACTURA
                        ' SALDO_FACTURA just below adds this line's own IMPORTE back onto total
                        ' minus paid. For example, with a total of 1000 and paid 600 that already
                        ' includes this receipt's 400, the result is 1000 - 600 + 400 = 800, which
                        ' is the balance this receipt may cover while it is being edited.
                        drRC.DESCRIPCION = oVENTAS_FACTURAS.SELECT_DESCRIPCION(ultno_local_factura, ultreg_factura)
                        'Si coexisten dos recibos con la misma factura, el saldo deberia ser el actual mas la suma de la parte imputada de otro recibo
                        '16/02/2016
                        drRC.SALDO_FACTURA = oVENTAS_FACTURAS.SELECT_IMPORTE_TOTAL(ultno_local_factura, ultreg_factura) - oVENTAS_FACTURAS.SELECT_IMPORTE_PAGADO(ultno_local_factura, ultreg_factura) + Me.dsRECIBOS.RECIBOS_FACTURAS(Renglon).IMPORTE
                        ' The key joins the local number padded to three digits with the invoice
                        ' registro. For example, local 3 and registro 125 give "003125", so the
                        ' same registro at two different locals still yields distinct keys.
                        drRC.CLAVE_UNICA = Format(ultno_local_factura, "000") & ultreg_factura.ToString
                        Me.dsMovimientos_recibos.RECIBOS_FACTURAS.Rows.Add(drRC)
                    Next
                End Using
                ' Purchase vouchers applied by the receipt. For each stored line, the voucher row
                ' itself is queried on the shared connection to get its series, number, date and
                ' notes.
                Using ADRECIBOS_VALES_COMPRA As New SqlDataAdapter("SELECT * FROM RECIBOS_VALES_COMPRA WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO = @REGISTRO", cnSQL)
                    ADRECIBOS_VALES_COMPRA.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                    ADRECIBOS_VALES_COMPRA.SelectCommand.Parameters.AddWithValue("@REGISTRO", Me.PARAMETRO_REGISTRO)
                    ADRECIBOS_VALES_COMPRA.Fill(Me.dsRECIBOS.RECIBOS_VALES_COMPRA)
                    For Renglon As Int32 = 0 To Me.dsRECIBOS.RECIBOS_VALES_COMPRA.Rows.Count - 1
                        Dim ult_registro_vales_compra As Int32 = Me.dsRECIBOS.RECIBOS_VALES_COMPRA.Rows(Renglon)("registro_vales_compra")

                        Using CMVALES_COMPRA As New SqlCommand("SELECT * FROM VALES_COMPRA WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO = @REGISTRO", cnSQL)
                            CMVALES_COMPRA.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                            CMVALES_COMPRA.Parameters.AddWithValue("@REGISTRO", ult_registro_vales_compra)
                            ' This reader is opened once per voucher and closed before the Using
                            ' ends. That closing is required, because the next loop iteration
                            ' opens another reader on the same cnSQL.
                            Dim dr_VALES_COMPRA As SqlDataReader = CMVALES_COMPRA.ExecuteReader
                            dr_VALES_COMPRA.Read()
                            Dim drRC As DataSetMovimientos_ventas_recibos.RECIBOS_VALES_COMPRARow = Me.dsMovimientos_recibos.RECIBOS_VALES_COMPRA.NewRECIBOS_VALES_COMPRARow
                            drRC.REGISTRO = ult_registro_vales_compra
                            drRC.SERIE = dr_VALES_COMPRA.Item("SERIE").ToString
                            drRC.NUMERO = dr_VALES_COMPRA.Item("NUMERO")
                            drRC.FECHA = dr_VALES_COMPRA.Item("FECHA")
                            ' The applied amount comes from the receipt line, not from the
                            ' voucher. The voucher's own total is only used for the balance.
                            drRC.IMPORTE = Me.dsRECIBOS.RECIBOS_VALES_COMPRA.Rows(Renglon)("IMPORTE")
                            drRC.OBSERVACIONES = dr_VALES_COMPRA.Item("OBSERVACIONES").ToString
                            'Si coexisten dos recibos con el mismo vale, el saldo deberia ser el actual mas la suma de la parte imputada de otro recibo
                            drRC.IMPORTE_SALDO = oVALES_COMPRA.SELECT_IMPORTE(ult_registro_vales_compra) - oVALES_COMPRA.SELECT_IMPORTE_PAGADO(ult_registro_vales_compra) + oRECIBOS_VALES_COMPRA.SELECT_IMPORTE(Me.PARAMETRO_REGISTRO, ult_registro_vales_compra)
                            ' IMPORTE_SALDO, set just above, is the voucher amount minus what has
                            ' been paid plus this receipt's part. For example, 500 - 300 + 200 =
                            ' 400.
                            Me.dsMovimientos_recibos.RECIBOS_VALES_COMPRA.AddRECIBOS_VALES_COMPRARow(drRC)
                            dr_VALES_COMPRA.Close()
                        End Using
                    Next
                End Using
                ' The display table is cleared and RENGLON is renumbered 1, 2, 3 … in read order;
                ' the stored line numbers are ignored. renglon_otros_conceptos ends equal to the
                ' number of rows loaded.
                Using ADRECIBOS_OTROS_CONCEPTOS As New SqlDataAdapter("SELECT * FROM RECIBOS_OTROS_CONCEPTOS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO = @REGISTRO", cnSQL)
                    ADRECIBOS_OTROS_CONCEPTOS.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                    ADRECIBOS_OTROS_CONCEPTOS.SelectCommand.Parameters.AddWithValue("@REGISTRO", Me.PARAMETRO_REGISTRO)
                    ADRECIBOS_OTROS_CONCEPTOS.Fill(Me.dsRECIBOS.RECIBOS_OTROS_CONCEPTOS)
                    Me.dsMovimientos_recibos.RECIBOS_OTROS_CONCEPTOS.Rows.Clear()
                    Me.renglon_otros_conceptos = 0
                    For Each drOC As DataRow In Me.dsRECIBOS.RECIBOS_OTROS_CONCEPTOS.Rows
                        ' Fill into a typed table creates typed rows, so the plain DataRow can be
                        ' assigned to the typed row type here.
                        Dim drOTROS_CONCEPTOS As Fenix_Datos_GT.DataSetVENTAS_RECIBOS.RECIBOS_OTROS_CONCEPTOSRow = drOC
                        Dim drRC As DataSetMovimientos_ventas_recibos.RECIBOS_OTROS_CONCEPTOSRow
                        renglon_otros_conceptos += 1
                        drRC = Me.dsMovimientos_recibos.RECIBOS_OTROS_CONCEPTOS.NewRECIBOS_OTROS_CONCEPTOSRow()
                        drRC.RENGLON = Me.renglon_otros_conceptos
                        drRC.DETALLE = drOTROS_CONCEPTOS.DETALLE
                        drRC.IMPORTE = drOTROS_CONCEPTOS.IMPORTE
                        Me.dsMovimientos_recibos.RECIBOS_OTROS_CONCEPTOS.Rows.Add(drRC)
                    Next
                End Using
                ' On-account imputations are different from other concepts: each display row keeps
                ' its stored RENGLON. The counter is still incremented, so it ends equal to the
                ' row count.
                Using ADRECIBOS_IMPUTACIONES_PAGOS_A_CUENTA As New SqlDataAdapter("SELECT * FROM RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO = @REGISTRO", cnSQL)
                    ADRECIBOS_IMPUTACIONES_PAGOS_A_CUENTA.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                    ADRECIBOS_IMPUTACIONES_PAGOS_A_CUENTA.SelectCommand.Parameters.AddWithValue("@REGISTRO", Me.PARAMETRO_REGISTRO)
                    ADRECIBOS_IMPUTACIONES_PAGOS_A_CUENTA.Fill(Me.dsRECIBOS.RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA)
                    Me.dsMovimientos_recibos.RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA.Rows.Clear()
                    Me.renglon_imputaciones_pagos_a_cuenta = 0
                    For Each MIC As Fenix_Datos_GT.DataSetVENTAS_RECIBOS.RECIBOS_IMPUTACIONES_PAGOS_A_CUENTARow In Me.dsRECIBOS.RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA
                        Dim drIMPUTACIONES_PAGOS_A_CUENTA As Fenix_Datos_GT.DataSetVENTAS_RECIBOS.RECIBOS_IMPUTACIONES_PAGOS_A_CUENTARow = MIC
                        Dim drRC As DataSetMovimientos_ventas_recibos.RECIBOS_IMPUTACIONES_PAGOS_A_CUENTARow
                        renglon_imputaciones_pagos_a_cuenta += 1
                        drRC = Me.dsMovimientos_recibos.RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA.NewRECIBOS_IMPUTACIONES_PAGOS_A_CUENTARow()
                        drRC.RENGLON = drIMPUTACIONES_PAGOS_A_CUENTA.RENGLON
                        drRC.REGISTRO_RECIBO = drIMPUTACIONES_PAGOS_A_CUENTA.REGISTRO_RECIBO

                        ' Each imputation points at another receipt via REGISTRO_RECIBO. That
                        ' receipt's numbers and description are looked up for display, while the
                        ' amount comes from the imputation row.
                        drRC.NUMERO1 = oRECIBOS.SELECT_NUMERO1(drIMPUTACIONES_PAGOS_A_CUENTA.REGISTRO_RECIBO)
                        drRC.NUMERO2 = oRECIBOS.SELECT_NUMERO2(drIMPUTACIONES_PAGOS_A_CUENTA.REGISTRO_RECIBO)
                        drRC.DESCRIPCION = oRECIBOS.SELECT_DESCRIPCION(drIMPUTACIONES_PAGOS_A_CUENTA.REGISTRO_RECIBO)
                        drRC.IMPORTE = drIMPUTACIONES_PAGOS_A_CUENTA.IMPORTE

                        Me.dsMovimientos_recibos.RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA.Rows.Add(drRC)
                    Next

                    Dim ultreg_asientos_tesoreria As Integer
                    ' The treasury entry of type RECIBOS for this local and receipt is located
                    ' first. Every following treasury query uses its registro together with
                    ' mDB.P_NUMERO_LOCAL, not the receipt's registro.
                    ultreg_asientos_tesoreria = oASIENTOS_TESORERIA.SELECT_REGISTRO(TiposMovimientosTesoreriaENUM.RECIBOS, mDB.P_NUMERO_LOCAL, Me.PARAMETRO_REGISTRO)
                    ' The inner join adds the payment type's description as
                    ' DESCRIPCION_TIPO_MEDIO_PAGO. Imputations whose TIPO_MEDIO_PAGO has no
                    ' matching TIPOS_MEDIO_PAGO row are left out of the result.
                    Using ADASIENTOS_TESORERIA_IMPUTACIONES As New SqlDataAdapter("SELECT *, TIPOS_MEDIO_PAGO.DESCRIPCION AS DESCRIPCION_TIPO_MEDIO_PAGO FROM ASIENTOS_TESORERIA_IMPUTACIONES INNER JOIN TIPOS_MEDIO_PAGO ON TIPOS_MEDIO_PAGO.TIPO = ASIENTOS_TESORERIA_IMPUTACIONES.TIPO_MEDIO_PAGO WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO", cnSQL)
                        ADASIENTOS_TESORERIA_IMPUTACIONES.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                        ADASIENTOS_TESORERIA_IMPUTACIONES.SelectCommand.Parameters.AddWithValue("@NUMERO_LOCAL", mDB.P_NUMERO_LOCAL)
                        ADASIENTOS_TESORERIA_IMPUTACIONES.SelectCommand.Parameters.AddWithValue("@REGISTRO", ultreg_asientos_tesoreria)
                        ADASIENTOS_TESORERIA_IMPUTACIONES.Fill(Me.dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_IMPUTACIONES)
                    End Using
                    ' Third-party and own cheques of the treasury entry are filled straight into
                    ' dsASIENTOS_TESORERIA with no per-row processing.
                    Using ADASIENTOS_TESORERIA_CHEQUES_TERCEROS As New SqlDataAdapter("SELECT * FROM ASIENTOS_TESORERIA_CHEQUES_TERCEROS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO", cnSQL)
                        ADASIENTOS_TESORERIA_CHEQUES_TERCEROS.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                        ADASIENTOS_TESORERIA_CHEQUES_TERCEROS.SelectCommand.Parameters.AddWithValue("@NUMERO_LOCAL", mDB.P_NUMERO_LOCAL)
                        ADASIENTOS_TESORERIA_CHEQUES_TERCEROS.SelectCommand.Parameters.AddWithValue("@REGISTRO", ultreg_asientos_tesoreria)
                        ADASIENTOS_TESORERIA_CHEQUES_TERCEROS.Fill(Me.dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_CHEQUES_TERCEROS)
                    End Using
                    Using ADASIENTOS_TESORERIA_CHEQUES_PROPIOS As New SqlDataAdapter("SELECT * FROM ASIENTOS_TESORERIA_CHEQUES_PROPIOS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO", cnSQL)
                        ADASIENTOS_TESORERIA_CHEQUES_PROPIOS.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                        ADASIENTOS_TESORERIA_CHEQUES_PROPIOS.SelectCommand.Parameters.AddWithValue("@NUMERO_LOCAL", mDB.P_NUMERO_LOCAL)
                        ADASIENTOS_TESORERIA_CHEQUES_PROPIOS.SelectCommand.Parameters.AddWithValue("@REGISTRO", ultreg_asientos_tesoreria)
                        ADASIENTOS_TESORERIA_CHEQUES_PROPIOS.Fill(Me.dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_CHEQUES_PROPIOS)
                    End Using
                    ' Only the first VAT retention row is copied into RetencionIVA. When the entry
                    ' has none, those fields keep whatever values they held before.
                    Using cmdRETENCION_IVA As New SqlCommand("SELECT * FROM ASIENTOS_TESORERIA_RETENCION_IVA WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO", cnSQL)
                        cmdRETENCION_IVA.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                        cmdRETENCION_IVA.Parameters.AddWithValue("@NUMERO_LOCAL", mDB.P_NUMERO_LOCAL)
                        cmdRETENCION_IVA.Parameters.AddWithValue("@REGISTRO", ultreg_asientos_tesoreria)
                        Dim drRETENCION_IVA As SqlDataReader
                        drRETENCION_IVA = cmdRETENCION_IVA.ExecuteReader
                        If drRETENCION_IVA.Read Then
                            Me.RetencionIVA.fecha = drRETENCION_IVA.Item("FECHA")
                            Me.RetencionIVA.codigo_regimen = drRETENCION_IVA.Item("codigo_regimen")
                            Me.RetencionIVA.numero_certificado = drRETENCION_IVA.Item("numero_certificado").ToString
                            Me.RetencionIVA.importe = drRETENCION_IVA.Item("importe")
                        End If
                        drRETENCION_IVA.Close()
                    End Using
                    Dim SQL3 As String = "SELECT * FROM ASIENTOS_TESORERIA_RETENCION_IIBB WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO"
                    ' This adapter gets the connection string instead of cnSQL. Fill therefore
                    ' opens and closes a separate connection of its own, and the rows go into the
                    ' RETENCION_SUFRIDA_IIBB table.
                    Using ADASIENTOS_TESORERIA_RETENCION_IIBB As New SqlDataAdapter(SQL3, mDB.CADENA_CONEXION_SQLSERVER)
                        ADASIENTOS_TESORERIA_RETENCION_IIBB.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                        ADASIENTOS_TESORERIA_RETENCION_IIBB.SelectCommand.Parameters.AddWithValue("@NUMERO_LOCAL", mDB.P_NUMERO_LOCAL)
                        ADASIENTOS_TESORERIA_RETENCION_IIBB.SelectCommand.Parameters.AddWithValue("@REGISTRO", ultreg_asientos_tesoreria)
                        ADASIENTOS_TESORERIA_RETENCION_IIBB.Fill(Me.dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_RETENCION_SUFRIDA_IIBB)
                    End Using
                    ' Treasury vouchers are read the same way as the cheques, back on the shared
                    ' connection.
                    Using ADASIENTOS_TESORERIA_VALES_COMPRA As New SqlDataAdapter("SELECT * FROM ASIENTOS_TESORERIA_VALES_COMPRA WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO", cnSQL)
                        ADASIENTOS_TESORERIA_VALES_COMPRA.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                        ADASIENTOS_TESORERIA_VALES_COMPRA.SelectCommand.Parameters.AddWithValue("@NUMERO_LOCAL", mDB.P_NUMERO_LOCAL)
                        ADASIENTOS_TESORERIA_VALES_COMPRA.SelectCommand.Parameters.AddWithValue("@REGISTRO", ultreg_asientos_tesoreria)
                        ADASIENTOS_TESORERIA_VALES_COMPRA.Fill(Me.dsASIENTOS_TESORERIA.ASIENTOS_TESORERIA_VALES_COMPRA)
                    End Using
                End Using
            End Using

            ' If the receipt already applies invoices, vouchers or on-account imputations, or has
            ' a nonzero imputed amount, the customer fields are locked. The test uses Or, so all
            ' four conditions are evaluated, but any one of them is enough. The header lookups
            ' above must already have run for this test to see their results.
            If Me.dsMovimientos_recibos.RECIBOS_FACTURAS.Count > 0 Or Me.dsMovimientos_recibos.RECIBOS_IMPUTACIONES_PAGOS_A_CUENTA.Count > 0 Or Me.dsMovimientos_recibos.RECIBOS_VALES_COMPRA.Count > 0 Or Me.IMPORTE_PAGO_A_CUENTA_IMPUTADO <> 0 Then
                'A partir del 7 de Noviembre no se permite modificar el cliente para un recibo cuya factura ya tiene asieno de cobranza ingresado, porque impactaria la caja 
                'porque quedaria amarrada la deuda al cliente anterior
                'No podiamos tener saldos a cobrar a nombre de otro cliente distinto al actual, con las auditoria no te permiten amarrar la cobranza posterior
                'Ultima nueva preferencia, solo se podra modificar el cliente de los recibos que no tienen facturas aplicadas, desde las cuentas corrientes de 
                'cobranza yendo a cada movimiento de recibo (no a la factura) y chequear que no este imputado a nada
                '17/09/2014
                Me.txtNumero_cliente.Enabled = False
                Me.cmdBuscarCliente.Enabled = False
                Me.cmdNuevo_cliente.Enabled = False
            End If
        Else
            ' A new receipt starts with nothing imputed on account. It also gets the account
            ' configured for a receipt with imputation, and that account's description is looked
            ' up from the code just set.
            Me.IMPORTE_PAGO_A_CUENTA_IMPUTADO = 0
            Me.txtCodigo_imputacion.Text = oTABLA_IMPUTACIONES_CONTABLES_RECIBOS.CODIGO( _
                                                                                            TiposImputacionContableRecibosENUM.RECIBO_CON_IMPUTACION _
                                                                                            )
            Me.txtDescripcion_imputacion.Text = oTABLA_CUENTAS_CONTABLES.SELECT_DESCRIPCION(txtCodigo_imputacion.Text)
        End If

        ' These labels are set on both paths, from whatever parameters the form holds at this
        ' point. For example, point of sale 3 shows as "00003" and cash box 12 shows as "0012".
        Me.PuntoVentaToolStripStatusLabel2.Text = Format(Me.PARAMETRO_PUNTO_VENTA, "00000")
        Me.NumeroCajaToolStripStatusLabel7.Text = Format(Me.PARAMETRO_NUMERO_CAJA, "0000")
        ' TOTALIZA runs last, after every table and field above has been loaded.
        TOTALIZA()
    End Sub

    ''' <summary>
    ''' Selecting all the text on focus lets typing replace the whole name.
    ''' </summary>
    Private Sub txtNombre_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNombre.GotFocus
        Me.txtNombre.SelectAll()
    End Sub

    ''' <summary>
    ''' Keystrokes in the name are filtered through KeyPressed in its letters, numbers and separator
    ''' mode; the description field below uses the same mode.
    ''' </summary>
    Private Sub txtNombre_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNombre.KeyPress
        KeyPressed(e, KeyPressedENUM.PUNTO_SEPARADOR_MILES_LETRAS_NUMEROS)
    End Sub

    Private Sub txtDescripcion_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDescripcion.KeyPress
        KeyPressed(e, KeyPressedENUM.PUNTO_SEPARADOR_MILES_LETRAS_NUMEROS)
    End Sub
End Class
