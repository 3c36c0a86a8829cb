' Handles menu actions on the sales-invoice grid: assigning a seller commission, listing invoices
' by commissioner, changing the emission type, annulling and restoring an annulment, free-text
' filtering and totals. Each editing action reads NUMERO_LOCAL and REGISTRO from the current grid
' row and runs guard checks that exit early. It then writes inside a SqlTransaction and refreshes
' the grid, either by rereading the row with oVENTAS_FACTURAS.get_SQL or by setting a cell
' directly. dtREGISTROS holds the rows and bsREGISTROS filters and positions them; TOTALIZA must
' run after the rows change to refresh the summary boxes. Annul and revert update the local and
' central databases in two transactions, committing the central one first.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mTiposGeneral
Imports Fenix_Datos_GT.mDB
Imports Fenix_Datos_GT.oVENTAS_FACTURAS
Imports Fenix_Datos_GT.oProveedor
Imports Fenix_Datos_GT.oPROVEEDOR_ESTABLECIMIENTO.mTiposProveedor_establecimiento
Imports Fenix_Datos_GT.oArticulos
Imports Fenix_Datos_GT.oDBCentral
Imports Fenix_Datos_GT.mVariablesGlobales
Imports Fenix_Seguridad_SQLServer_GT
Imports Fenix_Datos_GT.oASIENTOS_TESORERIA
Imports Fenix_Datos_GT.oRECIBOS_FACTURAS
Imports Fenix_Datos_GT.oVENTAS_REMITOS_FACTURAS
Imports Fenix_Datos_GT.oVENTAS_FACTURAS_REMITOS
Imports Fenix_Mensajes_Pantalla
Imports Fenix_Datos_GT.mTablas_del_sistema
Imports Fenix_Datos_GT.oClientes
Imports Fenix_Datos_GT.oUsuario
Imports Fenix_Datos_GT.oTabla_politicas
Imports Fenix_Datos_GT.oTABLA_POLITICAS_PRODUCTOS
Imports Fenix_Datos_GT.oTABLA_POLITICAS_PROVEEDORES
Imports Fenix_Datos_GT.oTABLA_POLITICAS_USUARIOS


Partial Public Class frmMovimientos_ventas_facturacion
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Assigns or clears the seller commission of the selected invoice through the commission
    ''' dialog. Annulled invoices are refused before the dialog opens.
    ''' </summary>
    Private Sub LiquidaciónDeComisiónPorVentaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LiquidaciónDeComisiónPorVentaToolStripMenuItem.Click

        Dim NUMERO_LOCAL As Byte
        Dim REGISTRO As Integer
        Dim PARAMETRO_IMPORTE_TOTAL As Decimal
        Dim PARAMETRO_NUMERO_PROVEEDOR As Integer

        If oSeguridad.MODIFICAR(USUARIO, "GESTION", "MOVIMIENTOS", "FACTURAS DE VENTA") = False Then
            Exit Sub
        End If

        If dg.CurrentRow Is Nothing Then
            oMessageBox.MostrarError("Seleccione un comprobante.", "MOVIMIENTOS > FACTURACION > Modificar número de Unidad de negocio", "", Nothing)
            Exit Sub
        End If

        ' NUMERO_LOCAL and REGISTRO together identify the invoice in every lookup and update
        ' below.
        NUMERO_LOCAL = dg.CurrentRow.Cells(dgcNumero_local.Name).Value
        REGISTRO = dg.CurrentRow.Cells(dgcRegistro.Name).Value

        ' VERIFICA SI EL REGISTRO ESTA ANULADO
        If oVENTAS_FACTURAS.SELECT_ANULADO(NUMERO_LOCAL, REGISTRO) = True Then
            oMessageBox.MostrarError("El reigstro está anulado. La operación no está admitida.", "MOVIMIENTOS > FACTURACION > Modificar número de Unidad de negocio", "", Nothing)
            Exit Sub
        End If

        PARAMETRO_IMPORTE_TOTAL = oVENTAS_FACTURAS.SELECT_VENDEDOR_IMPORTE_TOTAL(NUMERO_LOCAL, REGISTRO)
        PARAMETRO_NUMERO_PROVEEDOR = oVENTAS_FACTURAS.SELECT_VENDEDOR_NUMERO_PROVEEDOR(NUMERO_LOCAL, REGISTRO)

        ' This uses the dialog's default form instance. The Dispose at the end makes the next
        ' access create a fresh dialog, so values from one run don't carry into the next.
        With frmMovimientos_ventas_facturacion_comision_venta

            ' 19/11/2021
            .PARAMETRO_TOTAL_FACTURA = oVENTAS_FACTURAS.SELECT_IMPORTE_TOTAL(NUMERO_LOCAL, REGISTRO)

            ' Integer.MinValue marks "no seller", the same value written below when the commission
            ' is zero. With no seller, the seller and commission boxes keep whatever the dialog
            ' itself sets.
            If PARAMETRO_NUMERO_PROVEEDOR <> Integer.MinValue Then
                .txtNumero_proveedor.Text = PARAMETRO_NUMERO_PROVEEDOR.ToString
                .txtImporte_comision.Text = Format(PARAMETRO_IMPORTE_TOTAL, "###,###,##0.00")
            End If
            ' The net amount is taxed plus untaxed plus exempt. For example, 1000 + 200 + 50 is
            ' shown as 1,250.00, with separators from the current culture.
            .txtImporte_neto.Text = Format(oVENTAS_FACTURAS.SELECT_IMPORTE_GRAVADO(NUMERO_LOCAL, REGISTRO) + oVENTAS_FACTURAS.SELECT_IMPORTE_NO_GRAVADO(NUMERO_LOCAL, REGISTRO) + oVENTAS_FACTURAS.SELECT_IMPORTE_EXENTO(NUMERO_LOCAL, REGISTRO), "###,###,##0.00")

            .ShowDialog()

            ' CANCELADO False means the user accepted the dialog. Otherwise nothing is written,
            ' but the dialog is still disposed.
            If .CANCELADO = False Then
                Using oCon1 As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                    oCon1.Open()

                    Dim oTrans1 As SqlTransaction
                    oTrans1 = oCon1.BeginTransaction

                    ' A zero commission clears the assignment: the seller is reset to the
                    ' Integer.MinValue marker and the amount to 0, so the next open shows no
                    ' seller. Decimal.Parse reads the box with the current culture, matching how
                    ' Format wrote it.
                    If Decimal.Parse(.txtImporte_comision.Text) <> 0 Then
                        oVENTAS_FACTURAS.UPDATE_VENDEDOR_NUMERO_PROVEEDOR(oTrans1, NUMERO_LOCAL, REGISTRO, Integer.Parse(.txtNumero_proveedor.Text))
                        oVENTAS_FACTURAS.UPDATE_VENDEDOR_IMPORTE_TOTAL(oTrans1, NUMERO_LOCAL, REGISTRO, Decimal.Parse(.txtImporte_comision.Text))
                    Else
                        oVENTAS_FACTURAS.UPDATE_VENDEDOR_NUMERO_PROVEEDOR(oTrans1, NUMERO_LOCAL, REGISTRO, Integer.MinValue)
                        oVENTAS_FACTURAS.UPDATE_VENDEDOR_IMPORTE_TOTAL(oTrans1, NUMERO_LOCAL, REGISTRO, 0)
                    End If

                    ' Both updates commit together. If either throws, the Using disposes the
                    ' connection and the uncommitted transaction is rolled back.
                    oTrans1.Commit()

                    ' The stale row is removed from the grid, and AcceptChanges drops it from
                    ' dtREGISTROS. This keeps the reread copy imported below from sitting beside a
                    ' deleted duplicate.
                    dg.Rows.Remove(dg.CurrentRow)
                    dtREGISTROS.AcceptChanges()

                    Dim SQL As String
                    ' Rereads only this invoice with the same projection used to load the grid, so
                    ' the imported row has the columns dtREGISTROS expects.
                    SQL = oVENTAS_FACTURAS.get_SQL(TiposConversionMonetariaENUM.A_PESOS) & " WHERE VENTAS_FACTURAS.REGISTRO_CUIT = @REGISTRO_CUIT AND VENTAS_FACTURAS.NUMERO_LOCAL = @NUMERO_LOCAL AND VENTAS_FACTURAS.REGISTRO = @REGISTRO"

                    Using oDA As New SqlDataAdapter(SQL, oCon1)
                        oDA.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                        oDA.SelectCommand.Parameters.AddWithValue("@NUMERO_LOCAL", NUMERO_LOCAL)
                        oDA.SelectCommand.Parameters.AddWithValue("@REGISTRO", REGISTRO)
                        Dim dtREGISTROS_NEW As New DataTable
                        oDA.Fill(dtREGISTROS_NEW)
                        ' Rows(0) requires the invoice to still exist after the commit. ImportRow
                        ' appends it, and Find on CLAVE_UNICA moves the binding source back onto
                        ' it, so the current row stays the edited invoice.
                        dtREGISTROS.ImportRow(dtREGISTROS_NEW.Rows(0))
                        bsREGISTROS.Position = bsREGISTROS.Find("CLAVE_UNICA", dtREGISTROS_NEW.Rows(0).Item("CLAVE_UNICA"))
                        ' Totals are recomputed because the row was replaced.
                        TOTALIZA()
                    End Using
                End Using


                oMessageBox.MostrarInformacion("El registro ha sido grabado.")

            End If

            .Dispose()
        End With

    End Sub

    ''' <summary>
    ''' Reloads the grid with the invoices assigned to one commissioner.
    ''' </summary>
    Private Sub PorComisionistaToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles PorComisionistaToolStripMenuItem1.Click

        ' Clearing the search box fires txtBuscar_TextChanged, which resets the filter to LIKE
        ' '%%'. Without this, the reloaded rows could stay hidden by an earlier search.
        txtBuscar.Text = ""

        ' A returned 0 is taken as no selection, and the grid is left as it was.
        Dim NUMERO_PROVEEDOR As Integer = oBuscar_proveedor.Buscar
        If NUMERO_PROVEEDOR = 0 Then
            Exit Sub
        End If

        ' Fill appends to the table, so the table is cleared first to hold only this
        ' commissioner's rows.
        dtREGISTROS.Rows.Clear()

        Using oCON As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            oCON.Open()

            Dim SQL As String
            ' The flag is embedded as a literal. When PUBLIC_FLAG_COMPROBANTES_1001 is True, the
            ' clause becomes "TIPO_COMPROBANTE <> 1001 OR 1 = 1", which keeps type 1001. When
            ' False, it becomes "OR 0 = 1", which excludes it. Only rows with HOJA = 1 are loaded.
            SQL = oVENTAS_FACTURAS.get_SQL(TiposConversionMonetariaENUM.A_PESOS) & " WHERE VENTAS_FACTURAS.REGISTRO_CUIT = @REGISTRO_CUIT" & " AND (VENTAS_FACTURAS.TIPO_COMPROBANTE <> " & 1001 & " OR " & IIf(PUBLIC_FLAG_COMPROBANTES_1001 = True, 1, 0).ToString & " = 1)" & " AND VENTAS_FACTURAS.HOJA = 1" & " AND VENTAS_FACTURAS.VENDEDOR_NUMERO_PROVEEDOR = @VENDEDOR_NUMERO_PROVEEDOR"

            Using oDA As New SqlDataAdapter(SQL, oCON)
                oDA.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                oDA.SelectCommand.Parameters.AddWithValue("@VENDEDOR_NUMERO_PROVEEDOR", NUMERO_PROVEEDOR)
                oDA.Fill(dtREGISTROS)
            End Using
        End Using

        TOTALIZA()

        ' dg.Rows.Count follows the binding, so an empty fill shows this message.
        If dg.Rows.Count = 0 Then
            MessageBox.Show("No se encontraron registros.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub

    ''' <summary>
    ''' Sums the amount columns of dtREGISTROS into the summary boxes. It walks the table, not the
    ''' grid, so the sums ignore the txtBuscar filter, while the record count comes from dg and
    ''' follows it. Annulled rows are left out of the sums but still counted. Example: rows with
    ''' totals 100, 200 and 50, the 200 one annulled, give a total of 150.00.
    ''' </summary>
    Private Sub TOTALIZA()

        Dim txtImporte_gravado As Decimal = 0
        Dim txtImporte_no_gravado As Decimal = 0
        Dim txtImporte_exento As Decimal = 0

        Dim txtImporte_iva As Decimal = 0
        Dim txtImporte_percepcion_iibb As Decimal = 0
        Dim txtImporte_percepcion_iva As Decimal = 0
        Dim txtImporte_percepcion_municipal As Decimal = 0
        Dim txtImporte_impuestos_internos As Decimal = 0
        Dim txtImporte_impuesto_iclygn As Decimal = 0
        Dim txtImporte_impuesto_th As Decimal = 0
        Dim txtImporte_tasa_forestal As Decimal = 0
        Dim txtImporte_otros_tributos As Decimal = 0
        Dim txtImporte_total As Decimal = 0

        Dim ROW As DataRow
        For Each ROW In dtREGISTROS.Rows
            ' Rows in the Deleted state must be skipped, because reading Item on them throws
            ' DeletedRowInaccessibleException.
            If ROW.RowState <> DataRowState.Deleted Then

                ' CType requires ANULADO and every amount column to hold a value; a DBNull would
                ' throw InvalidCastException.
                If CType(ROW.Item("ANULADO"), Boolean) = False Then

                    txtImporte_gravado += CType(ROW.Item("IMPORTE_GRAVADO"), Decimal)
                    txtImporte_no_gravado += CType(ROW.Item("IMPORTE_NO_GRAVADO"), Decimal)
                    txtImporte_exento += CType(ROW.Item("IMPORTE_EXENTO"), Decimal)

                    txtImporte_iva += CType(ROW.Item("IMPORTE_IVA"), Decimal)
                    txtImporte_percepcion_iibb += CType(ROW.Item("IMPORTE_PERCEPCION_IIBB"), Decimal)
                    txtImporte_percepcion_iva += CType(ROW.Item("IMPORTE_PERCEPCION_IVA"), Decimal)
                    txtImporte_percepcion_municipal += CType(ROW.Item("IMPORTE_PERCEPCION_MUNICIPAL"), Decimal)
                    txtImporte_impuestos_internos += CType(ROW.Item("IMPORTE_IMPUESTOS_INTERNOS"), Decimal)
                    txtImporte_impuesto_iclygn += CType(ROW.Item("IMPORTE_IMPUESTO_ICLYGN"), Decimal)
                    txtImporte_impuesto_th += CType(ROW.Item("IMPORTE_IMPUESTO_TH"), Decimal)
                    txtImporte_tasa_forestal += CType(ROW.Item("IMPORTE_TASA_FORESTAL"), Decimal)
                    txtImporte_otros_tributos += CType(ROW.Item("IMPORTE_OTROS_TRIBUTOS"), Decimal)
                    txtImporte_total += CType(ROW.Item("IMPORTE_TOTAL"), Decimal)

                End If

            End If
        Next

        ' The pattern ###,###,##0.00 always shows at least one integer digit and two decimals. For
        ' example, 0 gives 0.00 and 1234567.5 gives 1,234,567.50, using the current culture's
        ' separators.
        Me.txtImporte_gravado.Text = Format(txtImporte_gravado, "###,###,##0.00")
        Me.txtImporte_no_gravado.Text = Format(txtImporte_no_gravado, "###,###,##0.00")
        Me.txtImporte_exento.Text = Format(txtImporte_exento, "###,###,##0.00")


        Me.txtImporte_iva.Text = Format(txtImporte_iva, "###,###,##0.00")
        Me.txtImporte_percepcion_iibb.Text = Format(txtImporte_percepcion_iibb, "###,###,##0.00")
        Me.txtImporte_percepcion_iva.Text = Format(txtImporte_percepcion_iva, "###,###,##0.00")
        Me.txtImporte_percepcion_municipal.Text = Format(txtImporte_percepcion_municipal, "###,###,##0.00")
        Me.txtImporte_impuestos_internos.Text = Format(txtImporte_impuestos_internos, "###,###,##0.00")
        Me.txtImporte_impuesto_iclygn.Text = Format(txtImporte_impuesto_iclygn, "###,###,##0.00")
        Me.txtImporte_impuesto_th.Text = Format(txtImporte_impuesto_th, "###,###,##0.00")
        Me.txtImporte_tasa_forestal.Text = Format(txtImporte_tasa_forestal, "###,###,##0.00")
        Me.txtImporte_otros_tributos.Text = Format(txtImporte_otros_tributos, "###,###,##0.00")
        Me.txtImporte_total.Text = Format(txtImporte_total, "###,###,##0.00")

        Me.txtCantidad_registros.Text = dg.Rows.Count.ToString

    End Sub

    ''' <summary>
    ''' Builds a DataView filter on TEXTO_BUSCAR from the typed text. Quotes are doubled, and [, *
    ''' and % are bracketed so they match literally. Each space starts a new LIKE term joined with
    ''' AND, so words match in any order: "ana 12" gives TEXTO_BUSCAR LIKE '%ana%' AND TEXTO_BUSCAR
    ''' LIKE '%12%'. "[" is escaped first so the brackets added later aren't escaped again, and
    ''' spaces go last so their % survives.
    ''' </summary>
    Private Sub txtBuscar_TextChanged(sender As Object, e As EventArgs) Handles txtBuscar.TextChanged
        Dim FILTRO As String
        FILTRO = "TEXTO_BUSCAR LIKE '%" & txtBuscar.Text.Replace("'", "''").Replace("[", "[[]").Replace("*", "[*]").Replace("%", "[%]").Replace(" ", "%' AND TEXTO_BUSCAR LIKE '%") & "%'"
        bsREGISTROS.Filter = FILTRO
    End Sub

    Private Sub txtBuscar_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtBuscar.KeyPress
        ' Key filtering is delegated to the shared KeyPressed helper with the
        ' Numeros_Letras_oControles mode.
        KeyPressed(e, KeyPressedENUM.Numeros_Letras_oControles)
    End Sub

    ''' <summary>
    ''' Changes the emission type of the selected invoice. It uses the same transmission check as
    ''' annulment and refuses while any remito link exists.
    ''' </summary>
    Private Sub FormaEmisionToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles FormaEmisionToolStripMenuItem1.Click

        Dim NUMERO_LOCAL As Byte
        Dim REGISTRO As Integer

        If oSeguridad.MODIFICAR(USUARIO, "GESTION", "MOVIMIENTOS", "FACTURAS DE VENTA") = False Then
            Exit Sub
        End If

        If dg.CurrentRow Is Nothing Then
            MessageBox.Show("Seleccione un comprobante.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        NUMERO_LOCAL = dg.CurrentRow.Cells(dgcNumero_local.Name).Value
        REGISTRO = dg.CurrentRow.Cells(dgcRegistro.Name).Value

        ' VERIFICA SI EL REGISTRO YA SE TRANSMITIO AL SERVIDOR CENTRALIZADO
        If P_NUMERO_LOCAL <> TiposNUMERO_LOCALVAR._Todas_las_bases_de_datos_ Then
            ' This check applies only when the form isn't set to all databases. A False
            ' SELECT_FLAG_ARCHIVAR is treated as already sent to the central server, and the
            ' change is refused.
            If SELECT_FLAG_ARCHIVAR(NUMERO_LOCAL, REGISTRO) = False Then
                oMessageBox.MostrarError("El registro ya fue transmitido al Servidor Central.", "MOVIMIENTOS > REMITOS > Modificar", "", Nothing)
                Exit Sub
            End If
        End If


        ' Two link directions are checked, remitos that point at this invoice and this invoice
        ' pointing at remitos; either one blocks the change.
        If oVENTAS_FACTURAS.SELECT_VENTAS_REMITOS_FACTURAS_COUNT(NUMERO_LOCAL, REGISTRO) > 0 Then
            oMessageBox.MostrarError("No podrá rectificar porque existen remitos que se vinculan con este comprobante.", "Rectificar tipo de control de entrega de factura.", "Ingrese a los remitos y elimine la vinculación.", Nothing)
            Exit Sub
        End If

        If oVENTAS_FACTURAS_REMITOS.SELECT_COUNT(NUMERO_LOCAL, REGISTRO) > 0 Then
            oMessageBox.MostrarError("No podrá rectificar porque está vinculado a uno o más remitos.", "Rectificar tipo de control de entrega de factura.", "Ingrese a rectificar imputación a remitos y elimine la vinculación.", Nothing)
            Exit Sub
        End If

        Dim TIPO_FORMA_EMISION_FACTURA As TiposFormaEmisionFacturaENUM
        TIPO_FORMA_EMISION_FACTURA = oBuscar_tipo_forma_emision.Buscar

        ' Comparing an enum with Nothing compares it with zero, so a selection returning 0 leaves
        ' the invoice unchanged.
        If TIPO_FORMA_EMISION_FACTURA <> Nothing Then

            Using oCon As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                oCon.Open()

                Dim oTrans As SqlTransaction
                oTrans = oCon.BeginTransaction

                ' The transaction holds a single update; if it throws, disposing the connection
                ' rolls it back.
                oVENTAS_FACTURAS.UPDATE_TIPO_FORMA_EMISION(oTrans, NUMERO_LOCAL, REGISTRO, TIPO_FORMA_EMISION_FACTURA)

                oTrans.Commit()
            End Using

            dg.Rows.Remove(dg.CurrentRow)

            Dim SQL As String = oVENTAS_FACTURAS.get_SQL(TiposConversionMonetariaENUM.A_PESOS) & " WHERE VENTAS_FACTURAS.REGISTRO_CUIT = @REGISTRO_CUIT AND VENTAS_FACTURAS.NUMERO_LOCAL = @NUMERO_LOCAL AND VENTAS_FACTURAS.REGISTRO = @REGISTRO"

            ' The adapter receives a connection string, so it opens and closes its own connection
            ' for the reread. The imported row is then selected again by CLAVE_UNICA.
            Using oDA As New SqlDataAdapter(SQL, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                oDA.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                oDA.SelectCommand.Parameters.AddWithValue("@NUMERO_LOCAL", NUMERO_LOCAL)
                oDA.SelectCommand.Parameters.AddWithValue("@REGISTRO", REGISTRO)
                Dim oDT As New DataTable
                oDA.Fill(oDT)

                dtREGISTROS.ImportRow(oDT.Rows(0))
                bsREGISTROS.Position = bsREGISTROS.Find("CLAVE_UNICA", oDT.Rows(0).Item("CLAVE_UNICA"))

            End Using

            oMessageBox.MostrarInformacion("El registro ha sido grabado.", "MOVIMIENTOS > FACTURACION > Rectificar control entrega")


        End If

    End Sub

    ''' <summary>
    ''' Without Ctrl held, Insert, F2 and Delete call NuevoToolStripButton1_Click,
    ''' ModificarToolStripButton1_Click and BorrarToolStripButton1_Click. With Ctrl held, none of
    ''' them fire.
    ''' </summary>
    Private Sub dg_KeyDown(sender As Object, e As KeyEventArgs) Handles dg.KeyDown
        If e.Control = False Then

            Select Case e.KeyCode
                Case Keys.Insert
                    NuevoToolStripButton1_Click(sender, e)
                Case Keys.F2
                    ModificarToolStripButton1_Click(sender, e)
                Case Keys.Delete
                    BorrarToolStripButton1_Click(sender, e)
            End Select

        End If
    End Sub

    ''' <summary>
    ''' Annuls the selected invoice and each of its sheets in both the local and central databases.
    ''' Any failing check exits before the confirmation prompt. Fiscal-printer and electronic
    ''' invoices are refused with a hint to issue a credit note instead. Remito references only ask
    ''' for confirmation.
    ''' </summary>
    Private Sub AnularToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AnularToolStripMenuItem.Click

        Dim NUMERO_LOCAL As Byte
        Dim REGISTRO As Integer

        If oSeguridad.MODIFICAR(USUARIO, "GESTION", "MOVIMIENTOS", "FACTURAS DE VENTA") = False Then
            Exit Sub
        End If

        ' A user policy can forbid annulment even when the MODIFICAR permission passes.
        If oTABLA_POLITICAS_USUARIOS.SELECT_FACTURACION_IMPEDIR_ANULAR_COMPROBANTES(USUARIO) = True Then
            oMessageBox.MostrarPoliticasUsuario("Impedir anular comprobantes de venta.", "Facturación")
            Exit Sub
        End If


        If dg.CurrentRow Is Nothing Then
            MessageBox.Show("Seleccione un comprobante.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        NUMERO_LOCAL = dg.CurrentRow.Cells(dgcNumero_local.Name).Value
        REGISTRO = dg.CurrentRow.Cells(dgcRegistro.Name).Value


        ' VERIFICA SI EL REGISTRO YA SE TRANSMITIO AL SERVIDOR CENTRALIZADO
        If P_NUMERO_LOCAL <> TiposNUMERO_LOCALVAR._Todas_las_bases_de_datos_ Then
            If SELECT_FLAG_ARCHIVAR(NUMERO_LOCAL, REGISTRO) = False Then
                oMessageBox.MostrarError("El registro ya fue transmitido al Servidor Central.", "MOVIMIENTOS > FACTURACION > Anular", "", Nothing)
                Exit Sub
            End If
        End If

        Dim TIPO_FORMA_EMISION_FACTURA As TiposFormaEmisionFacturaENUM
        TIPO_FORMA_EMISION_FACTURA = oVENTAS_FACTURAS.SELECT_TIPO_FORMA_EMISION(NUMERO_LOCAL, REGISTRO)

        If TIPO_FORMA_EMISION_FACTURA = TiposFormaEmisionFacturaENUM.Impresora_Fiscal Then
            oMessageBox.MostrarError("No puede anular comprobantes emitidos por impresora fiscal.", "MOVIMIENTOS > FACTURACION > Anular", "Puede en su lugar emitir una nota de crédito.", Nothing)
            Exit Sub
        End If

        If TIPO_FORMA_EMISION_FACTURA = TiposFormaEmisionFacturaENUM.Factura_Electrónica Then
            oMessageBox.MostrarError("No puede anular comprobantes de tipo factura electrónica.", "MOVIMIENTOS > FACTURACION > Anular", "Peden en su lugar emitir una nota de crédito.", Nothing)
            Exit Sub
        End If

        ' VERIFICA SI EL REGISTRO ESTA ANULADO
        If oVENTAS_FACTURAS.SELECT_ANULADO(NUMERO_LOCAL, REGISTRO) = True Then
            oMessageBox.MostrarError("La factura ya había sido anulada.", "MOVIMIENTOS > FACTURACION > Anular", "", Nothing)
            Exit Sub
        End If

        '30/01/2016
        If oRECIBOS_FACTURAS.SELECT_COUNT_REGISTRO_FACTURA(NUMERO_LOCAL, REGISTRO, False) > 0 Then
            MessageBox.Show("No se pueden anular porque se encontraron referencias en recibos de facturas.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        '06/05/2016
        If oVENTAS_FACTURAS.SELECT_REGISTRO_FACTURA_COUNT(NUMERO_LOCAL, REGISTRO, False) > 0 Then
            MessageBox.Show("No puede anular porque se encontraron referencias en notas de crédito.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        '06/05/2016
        If oVENTAS_REMITOS_FACTURAS.SELECT_FACTURA_COUNT(NUMERO_LOCAL, REGISTRO, False) > 0 Then
            If MessageBox.Show("Se encontraron referencias en remitos de factura." & vbCrLf & vbCrLf & "Ignorar y continuar?", "ATENCION", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.No Then
                Exit Sub
            End If
        End If

        ' Only cash sales get this check. If SELECT_EXISTE_CHEQUES_TERCEROS_USADOS reports cheques
        ' for the sale's treasury record, annulment is refused.
        If oVENTAS_FACTURAS.SELECT_CONDICION_VENTA(NUMERO_LOCAL, REGISTRO) = TiposCondicionVentaENUM._Contado_ Then
            Dim REGISTRO_TESORERIA As Integer
            REGISTRO_TESORERIA = oASIENTOS_TESORERIA.SELECT_REGISTRO(TiposMovimientosTesoreriaENUM.Venta, NUMERO_LOCAL, REGISTRO)
            If oAsientos_tesoreria_cheques_terceros_pasados.SELECT_EXISTE_CHEQUES_TERCEROS_USADOS(NUMERO_LOCAL, REGISTRO_TESORERIA) = True Then
                MessageBox.Show("No se puede anular el comprobante porque se encontraron cheques de terceros endosados.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

        End If

        If MessageBox.Show("Está seguro que desea anular el registro?", "ATENCION", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        ' obtiene la cantidad de registros(hoja)
        Dim CANTIDAD_REGISTROS As Integer
        ' SELECT_HOJAS gives the sheet count. The sheets are taken as consecutive REGISTRO values
        ' starting at the selected one.
        CANTIDAD_REGISTROS = oVENTAS_FACTURAS.SELECT_HOJAS(NUMERO_LOCAL, REGISTRO)

        ' The central connection is opened outside the Using block and is closed explicitly in
        ' the Finally block.
        Dim oCon2 As New SqlConnection(oDBCentral.CADENA_CONEXION_SQLSERVER_CENTRAL)
        oCon2.Open()
        Try


        Using oCon1 As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            oCon1.Open()

            Dim oTrans1 As SqlTransaction
            oTrans1 = oCon1.BeginTransaction

            Dim oTrans2 As SqlTransaction
            oTrans2 = oCon2.BeginTransaction


            Dim SECUENCIA As Integer

            ' Example: REGISTRO 500 with 3 sheets annuls 500, 501 and 502. Each UPDATE_ANULAR call
            ' receives both transactions, so the local and central rows change together.
            For SECUENCIA = 0 To CANTIDAD_REGISTROS - 1

                oVENTAS_FACTURAS.UPDATE_ANULAR(oTrans1, oTrans2, NUMERO_LOCAL, REGISTRO + SECUENCIA)
            Next

            ' The central transaction commits before the local one. An exception before the
            ' commits leaves both uncommitted; disposing oCon1 and closing oCon2 in Finally rolls
            ' them back.
            oTrans2.Commit()
            oTrans1.Commit()

        End Using
        Finally
        oCon2.Close()
        oCon2 = Nothing
        End Try


        ' The grid cell is set directly instead of rereading the row. TOTALIZA, which skips rows
        ' whose ANULADO is True, then recomputes the totals.
        dg.CurrentRow.Cells("dgcAnulado").Value = True
        TOTALIZA()

        MessageBox.Show("El registro ha sido anulado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)


    End Sub

    ''' <summary>
    ''' Reverses an annulment with the same sheet loop and two-transaction pattern as the annul
    ''' handler, calling UPDATE_REVERTIR_ANULAR instead. It runs fewer guards: there are no
    ''' user-policy, emission-type, receipt or cheque checks.
    ''' </summary>
    Private Sub RevertirAnuladoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RevertirAnuladoToolStripMenuItem.Click

        Dim NUMERO_LOCAL As Byte
        Dim REGISTRO As Integer


        If oSeguridad.MODIFICAR(USUARIO, "GESTION", "MOVIMIENTOS", "FACTURAS DE VENTA") = False Then
            Exit Sub
        End If

        If dg.CurrentRow Is Nothing Then
            MessageBox.Show("Seleccione un comprobante.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        NUMERO_LOCAL = dg.CurrentRow.Cells(dgcNumero_local.Name).Value
        REGISTRO = dg.CurrentRow.Cells(dgcRegistro.Name).Value

        ' VERIFICA SI EL REGISTRO YA SE TRANSMITIO AL SERVIDOR CENTRALIZADO
        If P_NUMERO_LOCAL <> TiposNUMERO_LOCALVAR._Todas_las_bases_de_datos_ Then
            If SELECT_FLAG_ARCHIVAR(NUMERO_LOCAL, REGISTRO) = False Then
                oMessageBox.MostrarError("El registro ya fue transmitido al Servidor Central.", "MOVIMIENTOS > REMITOS > Modificar", "", Nothing)
                Exit Sub
            End If
        End If


        ' VERIFICA SI EL REGISTRO ESTA ANULADO
        If oVENTAS_FACTURAS.SELECT_ANULADO(NUMERO_LOCAL, REGISTRO) = False Then
            MessageBox.Show("El no esta anulado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        '06/05/2016
        If oVENTAS_FACTURAS_REMITOS.SELECT_COUNT_ANULADOS(NUMERO_LOCAL, REGISTRO) > 0 Then
            ' Links to annulled remitos only warn. No is the default button and cancels.
            If MessageBox.Show("Existen referencias en facturas de remito a remitos anulados." & vbCrLf & vbCrLf & "Ignorar y continuar?", "ATENCION", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.No Then
                Exit Sub
            End If
        End If

        If MessageBox.Show("Está seguro que desea revertir la anulación del registro?", "ATENCION", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        ' obtiene la cantidad de registros(hoja)
        Dim CANTIDAD_REGISTROS As Integer
        ' Uses the same sheet count as annulment: REGISTRO 500 with 2 sheets restores 500 and 501.
        CANTIDAD_REGISTROS = oVENTAS_FACTURAS.SELECT_HOJAS(NUMERO_LOCAL, REGISTRO)


        Dim oCon2 As New SqlConnection(oDBCentral.CADENA_CONEXION_SQLSERVER_CENTRAL)
        oCon2.Open()
        Try


        Using oCon1 As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            oCon1.Open()

            Dim oTrans1 As SqlTransaction
            oTrans1 = oCon1.BeginTransaction

            Dim oTrans2 As SqlTransaction
            oTrans2 = oCon2.BeginTransaction


            Dim SECUENCIA As Integer

            For SECUENCIA = 0 To CANTIDAD_REGISTROS - 1

                oVENTAS_FACTURAS.UPDATE_REVERTIR_ANULAR(oTrans1, oTrans2, NUMERO_LOCAL, REGISTRO + SECUENCIA)
            Next

            ' Commit order and rollback behaviour match the annul path.
            oTrans2.Commit()
            oTrans1.Commit()

        End Using
        Finally
        oCon2.Close()
        oCon2 = Nothing
        End Try


        ' Setting the cell to False lets TOTALIZA add the row back into the sums.
        dg.CurrentRow.Cells("dgcAnulado").Value = False
        TOTALIZA()

        MessageBox.Show("El comprobante ha sido recuperado igual que los registros en los archivos de Tesorería.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)

    End Sub

    ''' <summary>
    ''' Saves the grid layout under NOMBRE_VISTA for the current user. The next two handlers restore
    ''' it, either for the user or from the DEFAULT entry.
    ''' </summary>
    Private Sub GuardarVistaUsuarioToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles GuardarCuadriculaUsuarioToolStripMenuItem.Click
        GuardarVista(dg, NOMBRE_VISTA, USUARIO)
    End Sub

    Private Sub VistaUsuarioToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CuadriculaUsuarioToolStripMenuItem.Click
        RestablecerVista(dg, NOMBRE_VISTA, USUARIO)
    End Sub

    Private Sub VistaPredeterminadaToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles CuadriculaPredeterminadaToolStripMenuItem2.Click
        RestablecerVista(dg, NOMBRE_VISTA, "DEFAULT")
    End Sub

    Private Sub NotaDeDebitPorDiferenciaDePreciosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NotaDeDebitPorDiferenciaDePreciosToolStripMenuItem.Click

    End Sub

End Class
