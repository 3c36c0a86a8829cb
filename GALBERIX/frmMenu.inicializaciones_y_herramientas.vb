' Menu handlers on the main form for maintenance tools and for some listing and movement screens.
' Most handlers follow one of two patterns. The first checks a permission (INGRESO, IMPRIMIR or
' BORRAR with the current USUARIO) and then opens a form: either modally with ShowDialog and
' Dispose, or modelessly with Show and Focus, becoming an MDI child when
' oConfiguracionLocal.INTERFAZ_MDI is set. The second runs a bulk SQL Server operation on a
' connection built from CADENA_CONEXION_SQLSERVER. The bulk tools that rewrite several rows run
' guard checks, read rows into a DataTable and send the changes through one SqlTransaction that is
' committed once at the end; most of them are scoped to the current company through REGISTRO_CUIT.
Option Explicit On
Imports Fenix_Datos_GT.mDB
Imports Fenix_Seguridad_SQLServer_GT.oSeguridad
Imports Fenix_Generador_Listados.oEmpresa_Crystal
Imports ZenlaNix
Imports Fenix_Generador_Listados.oListadoImprimir
Imports Fenix_Generacion_Factuas_Borrador_GT
Imports Fenix_Generador_Listados.oListadoCrystalReports
Imports System.Data.SqlClient
Imports Fenix_Mensajes_Pantalla.oMessageBox
Imports CrystalDecisions.CrystalReports.Engine
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mTiposGeneral
Imports Gma.QrCodeNet.Encoding
Imports Gma.QrCodeNet.Encoding.Windows.Forms
Imports CrystalDecisions.Shared
Imports System.Drawing.Printing
Imports FendeZa
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Serialization
Imports Fenix_Facturacion_Electronica
Imports AlsaTro

Partial Public Class frmMenu
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Turns every sale item code of the current CUIT into a sequential number and rewrites that
    ''' code in every table that refers to it. Renaming an item straight to its final number could
    ''' hit a code another item still holds. The work therefore runs in two passes inside one
    ''' transaction: each item first gets a provisional number far above the final range, then the
    ''' items are read again and given their final numbers.
    ''' </summary>
    Private Sub PasarCódigosAlfanumericoANuméricoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PasarCódigosAlfanumericoANuméricoToolStripMenuItem.Click

        ' Only the SUPERVISOR user may go on; any other user sees the same wrong-password message
        ' that a bad password produces.
        If USUARIO <> "SUPERVISOR" Then
            MessageBox.Show("Password incorrecta.", "ATENCION", MessageBoxButtons.OK)
            Exit Sub
        End If

        ' Second gate: the typed text must equal the fixed password. Cancelling the InputBox
        ' returns an empty string, which is rejected the same way.
        If InputBox("Introduzca la contraseña...", "RESTRINGIDO") <> "<CONTRASEÑA_SUPERVISOR>" Then
            MessageBox.Show("Password incorrecta.", "ATENCION", MessageBoxButtons.OK)
            Exit Sub
        End If

        ' Local number 0 marks the central database; on a branch database the conversion is
        ' refused before anything is written.
        If oGT_META_DATOS.SELECT_NUMERO_LOCAL <> 0 Then
            MessageBox.Show("Esta opción corresponde únicamente a la base de datos central.", "ATENCION", MessageBoxButtons.OK)
            Exit Sub
        End If

        Using oConexion As New SqlConnection(CADENA_CONEXION_SQLSERVER())

            oConexion.Open()

            ' Marks the CUIT as using numeric item codes of length 5. This runs on its own
            ' connection, outside the transaction opened below, so it stays saved even if the
            ' conversion fails later.
            Using oComando As New SqlCommand("UPDATE TABLA_CUITS SET" & _
                                                " CODIGO_ITEM_NUMERICO = 1," & _
                                                " LONGITUD_CODIGO_ITEM_NUMERICO = 5" & _
                                                " WHERE REGISTRO = @REGISTRO", oConexion)
                oComando.Parameters.AddWithValue("@REGISTRO", REGISTRO_CUIT)
                oComando.ExecuteNonQuery()
            End Using

        End Using

        ' First number with the configured length, read back from TABLA_CUITS. With the length of
        ' 5 stored above, 10 ^ (5 - 1) gives 10000, so final codes start at 10001.
        Dim lnPrimerNumeroCodigo As Long = CLng(10 ^ (oTABLA_CUITS.SELECT_LONGITUD_CODIGO_ITEM_NUMERICO(REGISTRO_CUIT) - 1))

        'Primera vuelta para dejar todos los códigos ya convertidos en números provisoriamente,
        'aumentando en cien veces para no "pisar" ningún código
        Dim dtItems As New DataTable

        Using oConexion As New SqlConnection(CADENA_CONEXION_SQLSERVER())

            oConexion.Open()

            ' This first read happens before the transaction starts, so its command needs no
            ' Transaction. Ordering by family and then code fixes the order in which numbers are
            ' handed out.
            Using oDataAdapter As New SqlDataAdapter("SELECT * FROM TABLA_ITEMS_VENTA WHERE REGISTRO_CUIT = @REGISTRO_CUIT ORDER BY CODIGO_FAMILIA, CODIGO", oConexion)

                oDataAdapter.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                oDataAdapter.Fill(dtItems)

            End Using

            ' Every write from here on goes through this transaction. While it is open, SqlClient
            ' requires each command on this connection to carry it.
            Dim oTransaccion As SqlTransaction = oConexion.BeginTransaction

            'Guardar el valor anterior de CODIGO en la columna CODIGO_VIEJO
            Using oComando As New SqlCommand("UPDATE TABLA_ITEMS_VENTA SET CODIGO_VIEJO = CODIGO WHERE REGISTRO_CUIT = @REGISTRO_CUIT", oTransaccion.Connection, oTransaccion)
                oComando.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                oComando.ExecuteNonQuery()
            End Using

            ' First pass: each item moves to a provisional code. CODIGO_VIEJO, filled just above,
            ' still holds the original code for later reference.
            For lnCont As Integer = 0 To dtItems.Rows.Count - 1

                Dim lcCodigo As String = dtItems.Rows(lnCont).Item("CODIGO").ToString
                ' Provisional code for zero-based row n is lnPrimerNumeroCodigo * 100 + n + 1;
                ' with 10000 that gives 1000001, 1000002 and so on. Str puts a leading space
                ' before positive numbers, and LTrim strips it.
                Dim lcCodigoNumeroProvisorio As String = LTrim(Str(lnPrimerNumeroCodigo * 100 + (lnCont + 1)))

                'codigo de producto en sus diferentes tablas
                oTABLA_ITEMS_VENTA.UPDATE_CODIGO(oTransaccion, lcCodigo, lcCodigoNumeroProvisorio)
                ' Each related table is updated with the same old and new code in the same
                ' transaction, so references keep matching the item row.
                oTABLA_ITEMS_VENTA_PROVEEDORES.UPDATE_CODIGO_ITEM(oTransaccion, lcCodigo, lcCodigoNumeroProvisorio)
                oTABLA_ITEMS_VENTA_PRECIOS.UPDATE_CODIGO_ITEM(oTransaccion, lcCodigo, lcCodigoNumeroProvisorio)
                oVENTAS_PRESUPUESTOS_ITEMS.UPDATE_CODIGO_ITEM(oTransaccion, lcCodigo, lcCodigoNumeroProvisorio)
                oVENTAS_PEDIDOS_ITEMS.UPDATE_CODIGO_ITEM(oTransaccion, lcCodigo, lcCodigoNumeroProvisorio)
                oVENTAS_REMITOS_ITEMS.UPDATE_CODIGO_ITEM(oTransaccion, lcCodigo, lcCodigoNumeroProvisorio)
                oVENTAS_FACTURAS_ITEMS.UPDATE_CODIGO_ITEM(oTransaccion, lcCodigo, lcCodigoNumeroProvisorio)
                oTABLA_LISTAS_FACTURACION_COMPROBANTES_ITEMS.UPDATE_CODIGO_ITEM(oTransaccion, lcCodigo, lcCodigoNumeroProvisorio)
                oASIENTOS_STOCK_ITEMS.UPDATE_CODIGO_ITEM(oTransaccion, lcCodigo, lcCodigoNumeroProvisorio)
                oPRODUCCION_INFORMES_PRODUCCION_ITEMS.UPDATE_CODIGO(oTransaccion, lcCodigo, lcCodigoNumeroProvisorio)
                oPRODUCCION_INFORMES_DESPERDICIOS_ITEMS.UPDATE_CODIGO_ITEM(oTransaccion, lcCodigo, lcCodigoNumeroProvisorio)
                ' The production raw-material table is rewritten twice, once through its code
                ' column and once through its item column, because both can hold an item code.
                oPRODUCCION_INFORMES_PRODUCCION_MATERIA_PRIMA.UPDATE_CODIGO(oTransaccion, lcCodigo, lcCodigoNumeroProvisorio)
                oPRODUCCION_INFORMES_PRODUCCION_MATERIA_PRIMA.UPDATE_CODIGO_ITEM(oTransaccion, lcCodigo, lcCodigoNumeroProvisorio)
                ' On the purchasing side only rows of the raw-material concept type are renamed,
                ' so lines of other concept types that share the same code text are left alone.
                oCOMPRAS_RECEPCION_ITEMS.UPDATE_CODIGO_ITEM(oTransaccion, Fenix_Datos_GT.mTiposGeneral.TiposConceptoCompraENUM.MATERIA_PRIMA, lcCodigo, lcCodigoNumeroProvisorio)
                oCOMPRAS_ORDENES_COMPRA_ITEMS.UPDATE_CODIGO(oTransaccion, Fenix_Datos_GT.mTiposGeneral.TiposConceptoCompraENUM.MATERIA_PRIMA, lcCodigo, lcCodigoNumeroProvisorio)
                oCOMPRAS_FACTURAS_ITEMS.UPDATE_CODIGO_ITEM(oTransaccion, lcCodigo, lcCodigoNumeroProvisorio)
                oTIQUES_BASCULA_BRUTO.UPDATE_CODIGO_ITEM(oTransaccion, lcCodigo, lcCodigoNumeroProvisorio)
                oTIQUES_BASCULA.UPDATE_CODIGO_ITEM(oTransaccion, lcCodigo, lcCodigoNumeroProvisorio)

            Next lnCont

            'Segunda vuelta para dejar definitivamente todos los códigos representados en números
            dtItems = New DataTable

            ' Re-reads the items inside the transaction so it sees the provisional codes;
            ' SelectCommand.Transaction must be set because the connection has an open
            ' transaction. All provisional codes have the same digit count and were assigned in
            ' first-pass order, so this ordering gives the rows back in the same sequence.
            Using oDataAdapter As New SqlDataAdapter("SELECT * FROM TABLA_ITEMS_VENTA WHERE REGISTRO_CUIT = @REGISTRO_CUIT ORDER BY CODIGO_FAMILIA, CODIGO", oConexion)

                oDataAdapter.SelectCommand.Transaction = oTransaccion
                oDataAdapter.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                oDataAdapter.Fill(dtItems)

            End Using

            For lnCont As Integer = 0 To dtItems.Rows.Count - 1

                Dim lcCodigoProvisorio As String = dtItems.Rows(lnCont).Item("CODIGO").ToString
                ' Final code for row n is lnPrimerNumeroCodigo + n + 1: 10001, 10002 and so on.
                ' These cannot collide with the provisional values, which start one hundred times
                ' higher.
                Dim lcCodigoNumero As String = LTrim(Str(lnPrimerNumeroCodigo + (lnCont + 1)))

                'codigo de producto en sus diferentes tablas
                oTABLA_ITEMS_VENTA.UPDATE_CODIGO(oTransaccion, lcCodigoProvisorio, lcCodigoNumero)
                oTABLA_ITEMS_VENTA_PROVEEDORES.UPDATE_CODIGO_ITEM(oTransaccion, lcCodigoProvisorio, lcCodigoNumero)
                oTABLA_ITEMS_VENTA_PRECIOS.UPDATE_CODIGO_ITEM(oTransaccion, lcCodigoProvisorio, lcCodigoNumero)
                oVENTAS_PRESUPUESTOS_ITEMS.UPDATE_CODIGO_ITEM(oTransaccion, lcCodigoProvisorio, lcCodigoNumero)
                oVENTAS_PEDIDOS_ITEMS.UPDATE_CODIGO_ITEM(oTransaccion, lcCodigoProvisorio, lcCodigoNumero)
                oVENTAS_REMITOS_ITEMS.UPDATE_CODIGO_ITEM(oTransaccion, lcCodigoProvisorio, lcCodigoNumero)
                oVENTAS_FACTURAS_ITEMS.UPDATE_CODIGO_ITEM(oTransaccion, lcCodigoProvisorio, lcCodigoNumero)
                oTABLA_LISTAS_FACTURACION_COMPROBANTES_ITEMS.UPDATE_CODIGO_ITEM(oTransaccion, lcCodigoProvisorio, lcCodigoNumero)
                oASIENTOS_STOCK_ITEMS.UPDATE_CODIGO_ITEM(oTransaccion, lcCodigoProvisorio, lcCodigoNumero)
                oPRODUCCION_INFORMES_PRODUCCION_ITEMS.UPDATE_CODIGO(oTransaccion, lcCodigoProvisorio, lcCodigoNumero)
                oPRODUCCION_INFORMES_DESPERDICIOS_ITEMS.UPDATE_CODIGO_ITEM(oTransaccion, lcCodigoProvisorio, lcCodigoNumero)
                oPRODUCCION_INFORMES_PRODUCCION_MATERIA_PRIMA.UPDATE_CODIGO(oTransaccion, lcCodigoProvisorio, lcCodigoNumero)
                oPRODUCCION_INFORMES_PRODUCCION_MATERIA_PRIMA.UPDATE_CODIGO_ITEM(oTransaccion, lcCodigoProvisorio, lcCodigoNumero)
                oCOMPRAS_RECEPCION_ITEMS.UPDATE_CODIGO_ITEM(oTransaccion, Fenix_Datos_GT.mTiposGeneral.TiposConceptoCompraENUM.MATERIA_PRIMA, lcCodigoProvisorio, lcCodigoNumero)
                oCOMPRAS_ORDENES_COMPRA_ITEMS.UPDATE_CODIGO(oTransaccion, Fenix_Datos_GT.mTiposGeneral.TiposConceptoCompraENUM.MATERIA_PRIMA, lcCodigoProvisorio, lcCodigoNumero)
                oCOMPRAS_FACTURAS_ITEMS.UPDATE_CODIGO_ITEM(oTransaccion, lcCodigoProvisorio, lcCodigoNumero)
                oTIQUES_BASCULA_BRUTO.UPDATE_CODIGO_ITEM(oTransaccion, lcCodigoProvisorio, lcCodigoNumero)
                oTIQUES_BASCULA.UPDATE_CODIGO_ITEM(oTransaccion, lcCodigoProvisorio, lcCodigoNumero)

            Next lnCont

            ' One commit makes both passes visible together. If an exception escapes before this
            ' line, nothing is committed, and disposing the connection rolls the transaction back.
            oTransaccion.Commit()

        End Using

        MessageBox.Show("Proceso concluído.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)

    End Sub

    ''' <summary>
    ''' Opens the stock-movements-by-item listing when the user has print permission for it. Calling
    ''' Focus after Show brings the form forward even if it was already open.
    ''' </summary>
    Private Sub ListadosMovimientosStockPorItemToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ListadosMovimientosStockPorItemToolStripMenuItem.Click

        If IMPRIMIR(USUARIO, "GESTION", "LISTADOS", "LISTADO DE MOVIMIENTOS DE STOCK POR ITEMS") Then

            With frmListados_movimientos_stock_asientos_por_item

                If oConfiguracionLocal.INTERFAZ_MDI Then
                    .MdiParent = Me
                End If

                .Show()
                .Focus()

            End With
        End If

    End Sub

    ''' <summary>
    ''' Rebuilds the treasury diary from the treasury entries: both diary tables are emptied and
    ''' then refilled from entries that are not annulled, all in one transaction, after the same two
    ''' supervisor gates as above.
    ''' </summary>
    Private Sub InicializarDiarioDeTesoreriaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles InicializarDiarioDeTesoreriaToolStripMenuItem.Click

        If USUARIO <> "SUPERVISOR" Then
            MessageBox.Show("Password incorrecta.", "ATENCION", MessageBoxButtons.OK)
            Exit Sub
        End If

        If InputBox("Introduzca la contraseña...", "RESTRINGIDO") <> "<CONTRASEÑA_SUPERVISOR>" Then
            MessageBox.Show("Password incorrecta.", "ATENCION", MessageBoxButtons.OK)
            Exit Sub
        End If

        Using oConexion As New SqlConnection(CADENA_CONEXION_SQLSERVER())

            oConexion.Open()

            Dim oTransaccion As SqlTransaction = oConexion.BeginTransaction

            ' These deletes have no REGISTRO_CUIT filter, so they clear the diary rows of every
            ' company in the database. The headers must be removed together with their detail
            ' lines.
            Using oComando As New SqlCommand("DELETE FROM DIARIO_TESORERIA", oTransaccion.Connection, oTransaccion)
                oComando.ExecuteNonQuery()
            End Using

            Using oComando As New SqlCommand("DELETE FROM DIARIO_TESORERIA_IMPUTACIONES", oTransaccion.Connection, oTransaccion)
                oComando.ExecuteNonQuery()
            End Using

            ' Header rows come from the query text in oASIENTOS_TESORERIA.SQL, used as a derived
            ' table. Only rows with ANULADO = 0 are copied, and their key columns are kept as they
            ' are.
            Dim lcSQL As String = "INSERT INTO DIARIO_TESORERIA (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, FECHA, TIPO_MOVIMIENTO, REGISTRO_MOVIMIENTO, COMPROBANTE_TIPO, COMPROBANTE_LETRA, COMPROBANTE_NUMERO1, COMPROBANTE_NUMERO2, NUMERO_CLIENTE, NUMERO_PROVEEDOR, TIPO_DOCUMENTO, NUMERO_DOCUMENTO, NOMBRE, DESCRIPCION, F_ALTA, F_MODI, USUARIO, FLAG_ARCHIVAR, NUMERO_TRANSMISION) " _
             & "SELECT REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, FECHA, TIPO_MOVIMIENTO, REGISTRO_MOVIMIENTO, COMPROBANTE_TIPO, COMPROBANTE_LETRA, COMPROBANTE_NUMERO1, COMPROBANTE_NUMERO2, NUMERO_CLIENTE, NUMERO_PROVEEDOR, TIPO_DOCUMENTO, NUMERO_DOCUMENTO, NOMBRE, DESCRIPCION, F_ALTA, F_MODI, USUARIO, FLAG_ARCHIVAR, NUMERO_TRANSMISION " _
             & "FROM (" & oASIENTOS_TESORERIA.SQL & ") AS ASIENTOS_TESORERIA " _
             & "WHERE ANULADO = 0"
            Using oComando As New SqlCommand(lcSQL, oTransaccion.Connection, oTransaccion)
                oComando.ExecuteNonQuery()
            End Using

            ' Detail lines are joined to their header on REGISTRO_CUIT, NUMERO_LOCAL and REGISTRO,
            ' so the header's annulled filter also decides which lines are copied. The account
            ' code and description go into CODIGO and DESCRIPCION.
            lcSQL = "INSERT INTO DIARIO_TESORERIA_IMPUTACIONES (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO, RENGLON, CODIGO, DESCRIPCION, ESTADO_CONCILIACION, DETALLE, IMPORTE_DEBE, IMPORTE_HABER, TIPO_CAMBIO) " _
             & "SELECT ASIENTOS_TESORERIA.REGISTRO_CUIT, ASIENTOS_TESORERIA.NUMERO_LOCAL, ASIENTOS_TESORERIA.REGISTRO, RENGLON, CODIGO_CUENTA, DESCRIPCION_CUENTA, ESTADO_CONCILIACION, DETALLE, IMPORTE_DEBE, IMPORTE_HABER, TIPO_CAMBIO " _
             & "FROM ASIENTOS_TESORERIA_IMPUTACIONES " _
             & "INNER JOIN ASIENTOS_TESORERIA " _
             & "ON ASIENTOS_TESORERIA.REGISTRO_CUIT = ASIENTOS_TESORERIA_IMPUTACIONES.REGISTRO_CUIT " _
             & "And ASIENTOS_TESORERIA.NUMERO_LOCAL = ASIENTOS_TESORERIA_IMPUTACIONES.NUMERO_LOCAL " _
             & "And ASIENTOS_TESORERIA.REGISTRO = ASIENTOS_TESORERIA_IMPUTACIONES.REGISTRO " _
             & "WHERE ASIENTOS_TESORERIA.ANULADO = 0"
            Using oComando As New SqlCommand(lcSQL, oTransaccion.Connection, oTransaccion)
                oComando.ExecuteNonQuery()
            End Using

            ' Deletes and inserts are committed together. If an insert throws first, nothing is
            ' committed and the previous diary contents remain.
            oTransaccion.Commit()

        End Using

    End Sub

    ''' <summary>
    ''' Deletes the current CUIT's customers that no document or movement refers to. It needs the
    ''' BORRAR permission and a confirmation whose default button is No.
    ''' </summary>
    Private Sub HerramientasDepurarClientesNoUtilizadosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HerramientasDepurarClientesNoUtilizadosToolStripMenuItem.Click

        ' Allowed only on the central database, where the local number is 0.
        If oGT_META_DATOS.SELECT_NUMERO_LOCAL <> 0 Then
            MostrarError("No puede realizar la operación en una base de datos de local.", "PUNTOS DE VENTA > ARCHIVOS > CLIENTES")
            Exit Sub
        End If

        If BORRAR(USUARIO, "GESTION", "ARCHIVOS", "CLIENTES") Then

            If MessageBox.Show("Está seguro que desea depurar de forma permanete los registros de clientes?", "ATENCION", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = vbNo Then
                Exit Sub
            End If

            Dim lnCantidadBorrados As Integer = 0

            Using oConexion As New SqlConnection(CADENA_CONEXION_SQLSERVER())

                oConexion.Open()

                Dim dtClientes As New DataTable

                ' All customers of the CUIT are loaded before the transaction begins and are then
                ' checked one at a time.
                Using oDataAdapter As New SqlDataAdapter("SELECT * FROM TABLA_CLIENTES WHERE REGISTRO_CUIT = @REGISTRO_CUIT", oConexion)
                    oDataAdapter.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                    oDataAdapter.Fill(dtClientes)
                End Using

                Dim oTransaccion As SqlTransaction = oConexion.BeginTransaction()

                For lnCont As Integer = 0 To dtClientes.Rows.Count - 1

                    Dim lnNumeroCliente As Integer = CInt(dtClientes.Rows(lnCont)("NUMERO"))

                    ' A customer is deleted only when none of the twelve sources reports it.
                    ' AndAlso stops at the first source that does, so a customer that is in use
                    ' needs fewer lookups.
                    If Not oVENTAS_FACTURAS.EXISTE_CLIENTE(lnNumeroCliente) AndAlso _
                            Not oCOLA_VENTAS_FACTURAS.EXISTE_CLIENTE(lnNumeroCliente) AndAlso _
                            Not oBORRADOR_VENTAS_FACTURAS.EXISTE_CLIENTE(lnNumeroCliente) AndAlso _
                            Not oVENTAS_REMITOS.EXISTE_CLIENTE(lnNumeroCliente) AndAlso _
                            Not oRECIBOS.EXISTE_CLIENTE(lnNumeroCliente) AndAlso _
                            Not oVENTAS_PEDIDOS.EXISTE_CLIENTE(lnNumeroCliente) AndAlso _
                            Not oVENTAS_PRESUPUESTOS.EXISTE_CLIENTE(lnNumeroCliente) AndAlso _
                            Not oTABLA_LISTAS_FACTURACION_COMPROBANTES.EXISTE_CLIENTE(lnNumeroCliente) AndAlso _
                            Not oTRANSACCIONES_STOCK.EXISTE_CLIENTE(lnNumeroCliente) AndAlso _
                            Not oTRANSACCIONES_TESORERIA.EXISTE_CLIENTE(lnNumeroCliente) AndAlso _
                            Not oASIENTOS_TESORERIA.EXISTE_CLIENTE(lnNumeroCliente) AndAlso _
                            Not oASIENTOS_STOCK.EXISTE_CLIENTE(lnNumeroCliente) Then
                        oTABLA_CLIENTES.DELETE(lnNumeroCliente)
                        lnCantidadBorrados += 1
                    End If
                Next

                oTransaccion.Commit()

            End Using

            ' The count covers only rows removed in this run. It is zero when every customer is
            ' referenced or the table is empty.
            MessageBox.Show("Proceso concluído." & vbNewLine & vbNewLine & lnCantidadBorrados.ToString & " registros han sido borrados.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)

        End If

    End Sub

    ''' <summary>
    ''' Same purge for suppliers, though no central-database check is made here. The twelve checks
    ''' are split across two nested conditions, which behaves the same as a single AndAlso chain.
    ''' </summary>
    Private Sub HerramientasDepurarProveedoresNoUtilizadosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HerramientasDepurarProveedoresNoUtilizadosToolStripMenuItem.Click

        If BORRAR(USUARIO, "GESTION", "ARCHIVOS", "PROVEEDORES") Then

            If MessageBox.Show("Está seguro que desea depurar de forma permanete los registros de proveedores?", "ATENCION", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = vbNo Then
                Exit Sub
            End If

            Dim lnCantidadBorrados As Integer = 0

            Using oConexion As New SqlConnection(CADENA_CONEXION_SQLSERVER())

                oConexion.Open()

                Dim dtProveedores As New DataTable

                Using oDataAdapter As New SqlDataAdapter("SELECT * FROM TABLA_PROVEEDORES WHERE REGISTRO_CUIT = @REGISTRO_CUIT", oConexion)
                    oDataAdapter.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                    oDataAdapter.Fill(dtProveedores)
                End Using

                Dim oTransaccion As SqlTransaction = oConexion.BeginTransaction()

                For lnCont As Integer = 0 To dtProveedores.Rows.Count - 1

                    Dim lnNumeroProveedor As Integer = CInt(dtProveedores.Rows(lnCont)("NUMERO"))

                    If Not oTABLA_ITEMS_VENTA_PROVEEDORES.EXISTE_PROVEEDOR(lnNumeroProveedor) AndAlso _
                       Not oTABLA_ITEMS_VENTA_CUADRILLEROS.EXISTE_PROVEEDOR(lnNumeroProveedor) AndAlso _
                       Not oCOMPRAS_FACTURAS.EXISTE_PROVEEDOR(lnNumeroProveedor) AndAlso _
                       Not oORDENES_PAGO.EXISTE_PROVEEDOR(lnNumeroProveedor) Then
                        If Not oCOMPRAS_RECEPCION.EXISTE_PROVEEDOR(lnNumeroProveedor) AndAlso _
                           Not oCOMPRAS_ORDENES_COMPRA.EXISTE_PROVEEDOR(lnNumeroProveedor) AndAlso _
                           Not oTIQUES_BASCULA.EXISTE_PROVEEDOR(lnNumeroProveedor) AndAlso _
                           Not oTIQUES_BASCULA_BRUTO.EXISTE_PROVEEDOR(lnNumeroProveedor) AndAlso _
                           Not oTRANSACCIONES_TESORERIA.EXISTE_PROVEEDOR(lnNumeroProveedor) AndAlso _
                           Not oASIENTOS_TESORERIA.EXISTE_PROVEEDOR(lnNumeroProveedor) AndAlso _
                           Not oASIENTOS_COSTOS_CONCEPTOS.EXISTE_PROVEEDOR(lnNumeroProveedor) AndAlso _
                           Not oASIENTOS_STOCK.EXISTE_PROVEEDOR(lnNumeroProveedor) Then
                            ' The delete receives the transaction, so every removal becomes
                            ' permanent only at the single commit below.
                            oTABLA_PROVEEDORES.DELETE(oTransaccion, lnNumeroProveedor)
                            lnCantidadBorrados += 1
                        End If
                    End If
                Next

                oTransaccion.Commit()

            End Using

            MessageBox.Show("Proceso concluído." & vbNewLine & vbNewLine & lnCantidadBorrados.ToString & " registros han sido borrados.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)

        End If

    End Sub

    ''' <summary>
    ''' Opens the global expense-concept reimputation tool as a modal dialog after the access check.
    ''' Calling Dispose after ShowDialog releases the default instance, so the next open starts with
    ''' a fresh form.
    ''' </summary>
    Private Sub ReimputaciónGlobalDeCódigosDeConceptoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ReimputaciónGlobalDeCódigosDeConceptoToolStripMenuItem.Click
        If INGRESO(USUARIO, "GESTION", "HERRAMIENTAS", "REIMPUTACION GLOBAL DE CONCEPTO DE GASTOS") Then
            frmHerramientasComprasReimputacionConceptoGastos.ShowDialog()
            frmHerramientasComprasReimputacionConceptoGastos.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Opens the spreadsheet-generation form without a permission check, as an MDI child when that
    ''' interface is active.
    ''' </summary>
    Private Sub GenerarPlanillaExcelDeImportaciónDePreciossistemaDbfToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles GenerarPlanillaExcelDeImportaciónDePreciosdesdeDbfToolStripMenuItem.Click
        With frmHerramientas_Brimerex_precios_alma_XLS
            If oConfiguracionLocal.INTERFAZ_MDI Then .MdiParent = Me
            .Show()
            .Focus()
        End With
    End Sub

    Private Sub PuntoDeVentaToolStripMenuItem_Click(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' Opens the purchase-voucher treasury movements form for users with access to the VALES DE
    ''' COMPRA entry.
    ''' </summary>
    Private Sub ValesDeCréditoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ValesDeCréditoToolStripMenuItem.Click

        If INGRESO(USUARIO, "GESTION", "MOVIMIENTOS", "VALES DE COMPRA") Then

            With frmMovimientos_tesoreria_vales_compra

                If oConfiguracionLocal.INTERFAZ_MDI Then
                    .MdiParent = Me
                End If

                .Show()
                .Focus()

            End With
        End If

    End Sub

    ''' <summary>
    ''' Opens the product-label listing; it is gated by the same print permission as the sale items
    ''' listing.
    ''' </summary>
    Private Sub ListadosSupermercadosEtiquetasProductoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ListadosSupermercadosEtiquetasProductoToolStripMenuItem.Click

        If IMPRIMIR(USUARIO, "GESTION", "LISTADOS", "LISTADO DE ITEMS DE VENTA") Then

            With frmListados_archivos_items_venta_etiquetas_producto

                If oConfiguracionLocal.INTERFAZ_MDI Then
                    .MdiParent = Me
                End If

                .Show()
                .Focus()

            End With
        End If

    End Sub

    ''' <summary>
    ''' Opens this printer tool as a modal dialog with no permission check. Dispose resets the
    ''' default instance afterwards.
    ''' </summary>
    Private Sub ImpresoraHASARToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ImpresoraHASARToolStripMenuItem.Click

        frmHerramientas_impresoras_hasar.ShowDialog()
        frmHerramientas_impresoras_hasar.Dispose()

    End Sub

    ''' <summary>
    ''' Lets the user pick another database. The cancel flag is read before Dispose, while the form
    ''' still holds it, and lnRetorno is True when the user cancelled. Otherwise a restart notice is
    ''' shown and End terminates the whole application at once, without raising further form events.
    ''' </summary>
    Private Sub HerramientasCambiarLaBaseDeDatosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HerramientasCambiarLaBaseDeDatosToolStripMenuItem.Click

        frmBase_datos.ShowDialog()

        Dim lnRetorno As Boolean

        If frmBase_datos.cancelado Then
            lnRetorno = True
        Else
            lnRetorno = False
        End If

        frmBase_datos.Dispose()

        If Not lnRetorno Then

            MessageBox.Show("Ahora deberá reiniciar GT.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End

        End If

    End Sub

    ''' <summary>
    ''' Opens the item-code unification tool modally; no permission check is made here.
    ''' </summary>
    Private Sub HerramientasUnificarCódigosDeItemToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HerramientasVentasUnificarCódigosDeItemToolStripMenuItem.Click

        frmHerramientasUnificarCodigoItem.ShowDialog()
        frmHerramientasUnificarCodigoItem.Dispose()

    End Sub

    ''' <summary>
    ''' Opens the single item code change tool only for users allowed the CAMBIAR CODIGO DE ITEM
    ''' entry.
    ''' </summary>
    Private Sub CambiarElCódigoDeUnItemDeVentaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HerramientasVentasCambiarElCódigoDeUnItemDeVentaToolStripMenuItem.Click

        If INGRESO(USUARIO, "GESTION", "HERRAMIENTAS", "CAMBIAR CODIGO DE ITEM") Then
            frmHerramientasCambiarCodigoItem.ShowDialog()
            frmHerramientasCambiarCodigoItem.Dispose()
        End If

    End Sub

    ''' <summary>
    ''' After the two supervisor gates, one UPDATE switches every price row of the current CUIT to
    ''' the unattended update mode. It runs without a transaction because it is a single statement.
    ''' </summary>
    Private Sub HerramientasTodosLosPreciosDesatendidosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HerramientasVentasTodosLosPreciosDesatendidosToolStripMenuItem.Click

        If USUARIO <> "SUPERVISOR" Then
            MessageBox.Show("Password incorrecta.", "ATENCION", MessageBoxButtons.OK)
            Exit Sub
        End If

        If InputBox("Introduzca la contraseña...", "RESTRINGIDO") <> "<CONTRASEÑA_SUPERVISOR>" Then
            MessageBox.Show("Password incorrecta.", "ATENCION", MessageBoxButtons.OK)
            Exit Sub
        End If

        Using oConexion As New SqlConnection(CADENA_CONEXION_SQLSERVER())

            oConexion.Open()

            Using oComando As New SqlCommand("UPDATE TABLA_ITEMS_VENTA_PRECIOS SET" & _
                                                " TIPO_ACTUALIZACION_PRECIO = @TIPO_ACTUALIZACION_PRECIO" & _
                                                " WHERE REGISTRO_CUIT = @REGISTRO_CUIT", oConexion)
                oComando.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                oComando.Parameters.AddWithValue("@TIPO_ACTUALIZACION_PRECIO", TiposActualizacionPrecioVentaENUM.DESATENDIDO)
                oComando.ExecuteNonQuery()
            End Using

        End Using

        MessageBox.Show("Proceso concluído.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)

    End Sub

    ''' <summary>
    ''' Opens the other printer tool modally; like the first one, it has no permission check.
    ''' </summary>
    Private Sub ImpresoraEpsonToolStripMenuItem3_Click(sender As Object, e As EventArgs) Handles ImpresoraEpsonToolStripMenuItem3.Click

        frmHerramientas_impresoras_epson.ShowDialog()
        frmHerramientas_impresoras_epson.Dispose()

    End Sub

    Private Sub HerramientasControlDeCorrelatividadDeFacturaciónToolStripMenuItem_Click(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' Opens the comparative monthly sales statistics listing, gated by the statistics access entry
    ''' rather than a print permission.
    ''' </summary>
    Private Sub ToolStripMenuItem6_Click(sender As Object, e As EventArgs) Handles ListadosEstadisticasVentasComparativoMensualToolStripMenuItem6.Click

        If INGRESO(USUARIO, "GESTION", "LISTADOS", "ESTADISTICAS") Then

            With frmListados_movimientos_estadisticas_ventas

                If oConfiguracionLocal.INTERFAZ_MDI Then
                    .MdiParent = Me
                End If

                .Show()
                .Focus()

            End With
        End If

    End Sub

    Private Sub ControlDeCorrelatividadDeFacturasToolStripMenuItem_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub HerramientasVentasCanceladasToolStripMenuItem_Click(sender As Object, e As EventArgs)

    End Sub

End Class
