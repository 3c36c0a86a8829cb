' Command handlers for the sales remito list form. Each acts on the remito selected in grid dg,
' identified by the local number and REGISTRO read from its dgcNumero_local and dgcRegistro cells.
' Printing picks either an XML page format sent to a chosen printer or a plain-sheet routine,
' depending on the remito type. Edit commands check permissions through oSeguridad, refuse rows
' already transmitted when running at a non-central local, open a modal dialog or picker, and
' write through oVENTAS_REMITOS inside a SqlTransaction. After a change, the row is re-read from
' VENTAS_REMITOS, imported into dtREGISTROS and reselected in bsREGISTROS by CLAVE_UNICA.
Imports System.Data.SqlClient
Imports Microsoft.VisualBasic.PowerPacks.Printing.Compatibility.VB6
Imports Fenix_Seguridad_SQLServer_GT
Imports Fenix_Seguridad_SQLServer_GT.oSeguridad
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mDB
Imports Fenix_Datos_GT.mTiposGeneral
Imports Fenix_Datos_GT.oVENTAS_REMITOS
Imports Fenix_Datos_GT.oGT_META_DATOS
Imports ZenlaNix.oConfiguracionLocalEmpresa
Imports Fenix_Mensajes_Pantalla.oMessageBox


Partial Public Class frmMovimientos_ventas_remitos
    Inherits System.Windows.Forms.Form

#Region "Comandos de la forma"
    ''' <summary>
    ''' Prints the selected remito, but manual remitos are refused. Type R remitos use the CUIT's
    ''' stored XML layout and a printer chosen by the user. Any other type goes to a plain-sheet
    ''' routine chosen by the local configuration.
    ''' </summary>
    Private Sub ImprimirToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImprimirToolStripButton.Click

        Dim NUMERO_LOCAL As Byte
        Dim REGISTRO As Integer

        If dg.CurrentRow Is Nothing Then

            MessageBox.Show("Seleccione un comprobante.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)

            Exit Sub

        End If

        ' The cell values are converted implicitly to Byte and Integer, so a local number above
        ' 255 raises OverflowException here.
        NUMERO_LOCAL = dg.CurrentRow.Cells(dgcNumero_local.Name).Value
        REGISTRO = dg.CurrentRow.Cells(dgcRegistro.Name).Value

        ' The emission form and the remito type are looked up in the database from the key, not
        ' taken from grid columns.
        If SELECT_TIPO_FORMA_EMISION(NUMERO_LOCAL, REGISTRO) = TiposFormaEmisionRemitosENUM.MANUAL Then

            MostrarError("No puede imprimir comprobantes manuales.", "Comando Imprimir en Remitos.")

            Exit Sub

        End If

        'Verifico el tipo de remito.

        If SELECT_TIPO_REMITO(NUMERO_LOCAL, REGISTRO) = TiposRemitoVentaENUM.R Then

            ' The layout object is filled from the XML string stored for the current CUIT. An
            ' empty string means no layout has been set, and the handler stops with a hint
            ' pointing to Parámetros.
            Dim oFormatoComprobanteXML_R As New ClassFormatoComprobanteXML

            If SELECT_TIPO_REMITO(NUMERO_LOCAL, REGISTRO) = TiposRemitoVentaENUM.R Then
                If oTABLA_CUITS.SELECT_FORMATO_REMITOS_R(mDB.REGISTRO_CUIT) = "" Then

                    MostrarError("No ha definido el formato de impresión de remitos R.", "Comando imprimir en Remitos", "Ingrese por formato de Remitos R en Parámetros.")

                    Exit Sub

                Else
                    oFormatoComprobanteXML_R.CadenaXML = oTABLA_CUITS.SELECT_FORMATO_REMITOS_R(mDB.REGISTRO_CUIT)

                End If


            Else
                If oTABLA_CUITS.SELECT_FORMATO_REMITOS_X(mDB.REGISTRO_CUIT) = "" Then

                    MostrarError("No ha definido el formato de impresión de remitos X.", "Comando imprimir en Remitos", "Ingrese por formato de Remitos X en Parámetros.")

                    Exit Sub

                Else

                    oFormatoComprobanteXML_R.CadenaXML = oTABLA_CUITS.SELECT_FORMATO_REMITOS_X(mDB.REGISTRO_CUIT)

                End If

            End If

            ' Page ranges, current page and selection are disabled, so the dialog is used only to
            ' pick a printer.
            Dim dlgPrintDialog As New PrintDialog

            dlgPrintDialog.AllowCurrentPage = False
            dlgPrintDialog.AllowSomePages = False
            dlgPrintDialog.AllowSelection = False

            ' Anything other than Cancel proceeds, and only the chosen printer name is carried
            ' forward.
            If dlgPrintDialog.ShowDialog <> DialogResult.Cancel Then

                Dim _PRINTER_NAME As String = dlgPrintDialog.PrinterSettings.PrinterName
                Dim oPrinter As Printer = Nothing

                ' The dialog's printer name is matched against the VB6-compatibility Printers
                ' collection by DeviceName. oPrinter stays Nothing when no device name matches.
                For Each PRN As Printer In Printers

                    If PRN.DeviceName = _PRINTER_NAME Then

                        ' The height is pagina_altura times 567, truncated by Fix. For example,
                        ' 14.8 gives Fix(8391.6) = 8391. ScaleHeight is then set to pagina_altura
                        ' so that vertical coordinates run in the layout's own units.
                        PRN.Height = Fix(oFormatoComprobanteXML_R.pagina_altura * 567)
                        PRN.ScaleMode = 7
                        PRN.ScaleHeight = oFormatoComprobanteXML_R.pagina_altura

                        oPrinter = PRN

                    End If

                Next

                ' The printer, the remito key and the parsed layout all go to the preprinted-form
                ' printer.
                oMovimientos_ventas_remito_imprimir_preimpreso.Imprimir(oPrinter, NUMERO_LOCAL, REGISTRO, oFormatoComprobanteXML_R)

            End If

        Else

            ' Plain-sheet printing depends on the local setting TIPO_TAMANO_REMITO_X_HOJA_LISA. A
            ' value matching neither branch prints nothing.
            If ZenlaNix.oConfiguracionLocalEmpresa.TIPO_TAMANO_REMITO_X_HOJA_LISA = TiposTamanoRemitosHojaLisaENUM.FORMATO_MEDIA_HOJA_A4 Then

                oMovimientos_ventas_remitos_X_printer_object_media_hojaA4.Imprimir(NUMERO_LOCAL, REGISTRO)

            ElseIf ZenlaNix.oConfiguracionLocalEmpresa.TIPO_TAMANO_REMITO_X_HOJA_LISA = TiposTamanoRemitosHojaLisaENUM.FORMATO_HOJA_COMPLETA_HABITUAL Then

                Call oMovimientos_ventas_remitos_X_hoja_completa.ImprimirHojaLisa(NUMERO_LOCAL, REGISTRO)

            End If

        End If

    End Sub
    ''' <summary>
    ''' Creates a manual remito through the grabar dialog and, if it is saved, adds the new row to
    ''' the list without reloading the whole grid.
    ''' </summary>
    Private Sub ManualToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ManualToolStripButton1.Click

        Dim REGISTRO As Integer
        ' This is the form's VB default instance. Disposing it afterwards makes the next access
        ' build a fresh form, so parameters from an earlier run do not carry over.
        Dim frm As frmMovimientos_ventas_remitos_grabar = frmMovimientos_ventas_remitos_grabar

        With frm

            .PARAMETRO_TIPO_FORMA_EMISION = TiposFormaEmisionRemitosENUM.MANUAL
            .PARAMETRO_NUMERO_LOCAL = mDB.P_NUMERO_LOCAL
            ' A REGISTRO of 0 asks the dialog for a new remito. On save, the dialog writes the
            ' assigned REGISTRO back into this property.
            .PARAMETRO_REGISTRO = 0

            .ShowDialog()

            If .CANCELADO = False Then

                REGISTRO = .PARAMETRO_REGISTRO

            Else

                ' Int32.MinValue is the marker for a cancelled dialog, and it is tested below to
                ' skip the refresh.
                REGISTRO = Int32.MinValue

            End If

        End With

        frm.Dispose()
        frm = Nothing

        If REGISTRO <> Int32.MinValue Then

            Dim SQL As String

            Using CONEXION As New System.Data.SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER)

                ' oVENTAS_REMITOS.SQL supplies the column list the grid expects, narrowed here to
                ' the one key just saved at the workstation's own local.
                SQL = oVENTAS_REMITOS.SQL & " WHERE VENTAS_REMITOS.REGISTRO_CUIT = @REGISTRO_CUIT AND VENTAS_REMITOS.NUMERO_LOCAL = @NUMERO_LOCAL AND VENTAS_REMITOS.REGISTRO = @REGISTRO"

                Using DA As New SqlClient.SqlDataAdapter(SQL, CONEXION)

                    DA.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                    DA.SelectCommand.Parameters.AddWithValue("@NUMERO_LOCAL", mDB.P_NUMERO_LOCAL)
                    DA.SelectCommand.Parameters.AddWithValue("@REGISTRO", REGISTRO)

                    Dim dt As New DataTable

                    DA.Fill(dt)

                    ' The fetched row is copied into dtREGISTROS so it shows in the grid.
                    dtREGISTROS.ImportRow(dt.Rows(0))
                    ' The lookup key is the local number padded to three digits followed by
                    ' REGISTRO. For example, local 2 and registro 145 give "002145".
                    bsREGISTROS.Position = bsREGISTROS.Find("CLAVE_UNICA", Format(mDB.P_NUMERO_LOCAL, "000") & REGISTRO)

                    ' TOTALIZA runs after the import, so it sees the new row.
                    TOTALIZA()

                End Using

            End Using

        End If

    End Sub
    ''' <summary>
    ''' Opens the dialog that rectifies which invoices the selected remito is imputed to. This is
    ''' allowed only at the central database and only for remitos with a registered client.
    ''' </summary>
    Private Sub ModificarImputaciónDeFacturasToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ModificarImputaciónDeFacturasToolStripMenuItem.Click

        If SELECT_NUMERO_LOCAL() <> 0 Then '=0 significa que está parado en el central

            MostrarError("Solo en la base de datos central se pueden realizar imputaciones.", "MOVIMIENTOS > REMITOS > Rectificar imputación de facturas.")

            Exit Sub

        End If

        ' A failed permission check exits silently; any message is left to oSeguridad.MODIFICAR.
        If oSeguridad.MODIFICAR(mDB.USUARIO, "GESTION", "MOVIMIENTOS", "REMITOS DE VENTA") = False Then Exit Sub

        If dg.CurrentRow Is Nothing Then
            MessageBox.Show("Seleccione un comprobante.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        Dim NUMERO_LOCAL As Byte
        Dim REGISTRO As Integer

        NUMERO_LOCAL = dg.CurrentRow.Cells(dgcNumero_local.Name).Value
        REGISTRO = dg.CurrentRow.Cells(dgcRegistro.Name).Value

        ' At a non-central local, SELECT_FLAG_ARCHIVAR = False is read as "already sent to the
        ' central server", and such rows are locked from editing.
        If mDB.P_NUMERO_LOCAL <> 0 Then

            If oVENTAS_REMITOS.SELECT_FLAG_ARCHIVAR(NUMERO_LOCAL, REGISTRO) = False Then

                MostrarError("El registro ya fue transmitido al Servidor Central.", "MOVIMIENTOS > REMITOS > Modificar")

                Exit Sub

            End If

        End If

        ' A client number of Int32.MinValue marks a remito for an eventual client, and those
        ' cannot take invoice imputations.
        If oVENTAS_REMITOS.SELECT_NUMERO_CLIENTE(NUMERO_LOCAL, REGISTRO) = Int32.MinValue Then

            MostrarError("No puede imputar y/o rectificar imputaciones a Remitos de clientes eventuales.", "Rectificar imputación de Remitos en Comprobantes de venta.")

            Exit Sub

        End If

        ' The dialog receives only the key and does its own loading and saving. The grid is not
        ' refreshed afterwards.
        Dim frm As frmMovimientos_ventas_remitos_rectificar_imputacion_facturas = frmMovimientos_ventas_remitos_rectificar_imputacion_facturas

        With frm
            .PARAMETRO_NUMERO_LOCAL = NUMERO_LOCAL
            .PARAMETRO_REGISTRO = REGISTRO
            .ShowDialog()
        End With

        frm.Dispose()

    End Sub
    ''' <summary>
    ''' Opens the cancel-quantity dialog for the selected remito, after the same permission and
    ''' transmitted-row checks used by the other edit commands.
    ''' </summary>
    Private Sub RectificarRemitosSinFacturarToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AnularCantidadToolStripMenuItem.Click

        If oSeguridad.MODIFICAR(mDB.USUARIO, "GESTION", "MOVIMIENTOS", "REMITOS DE VENTA") = False Then Exit Sub

        If dg.CurrentRow Is Nothing Then
            MessageBox.Show("Seleccione un comprobante.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        Dim NUMERO_LOCAL As Byte
        Dim REGISTRO As Integer


        NUMERO_LOCAL = dg.CurrentRow.Cells(dgcNumero_local.Name).Value
        REGISTRO = dg.CurrentRow.Cells(dgcRegistro.Name).Value

        If mDB.P_NUMERO_LOCAL <> 0 Then

            If oVENTAS_REMITOS.SELECT_FLAG_ARCHIVAR(NUMERO_LOCAL, REGISTRO) = False Then

                MostrarError("El registro ya fue transmitido al Servidor Central.", "MOVIMIENTOS > REMITOS > Modificar")

                Exit Sub

            End If

        End If

        Dim frm As frmMovimientos_ventas_remitos_anular_cantidad = frmMovimientos_ventas_remitos_anular_cantidad

        With frm
            .PARAMETRO_NUMERO_LOCAL = NUMERO_LOCAL
            .PARAMETRO_REGISTRO = REGISTRO
            .ShowDialog()
        End With

        frm.Dispose()

    End Sub
    Private Sub AnularToolStripMenuItem1_Click(sender As System.Object, e As System.EventArgs)
    End Sub
    Private Sub ToolStripMenuItem1_Click(sender As System.Object, e As System.EventArgs)
    End Sub
    ''' <summary>
    ''' Lets the user pick a new billing-control type for the selected remito, saves it, and
    ''' replaces the grid row with a fresh copy from the database.
    ''' </summary>
    Private Sub ModificarTipoControlFactruacionToolStripMenuItem1_Click(sender As System.Object, e As System.EventArgs) Handles ModificarTipoControlFactruacionToolStripMenuItem1.Click

        If oSeguridad.MODIFICAR(mDB.USUARIO, "GESTION", "MOVIMIENTOS", "REMITOS DE VENTA") = False Then Exit Sub

        If dg.CurrentRow Is Nothing Then
            MessageBox.Show("Seleccione un comprobante.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        Dim NUMERO_LOCAL As Byte
        Dim REGISTRO As Integer


        NUMERO_LOCAL = dg.CurrentRow.Cells(dgcNumero_local.Name).Value
        REGISTRO = dg.CurrentRow.Cells(dgcRegistro.Name).Value

        If mDB.P_NUMERO_LOCAL <> 0 Then

            If oVENTAS_REMITOS.SELECT_FLAG_ARCHIVAR(NUMERO_LOCAL, REGISTRO) = False Then

                MostrarError("El registro ya fue transmitido al Servidor Central.", "MOVIMIENTOS > REMITOS > Modificar")


                Exit Sub

            End If

        End If

        If oVENTAS_REMITOS.SELECT_NUMERO_CLIENTE(NUMERO_LOCAL, REGISTRO) = Int32.MinValue Then

            MostrarError("No puede imputar y/o rectificar imputaciones a Remitos de clientes eventuales.", "Rectificar imputación de Remitos en Comprobantes de venta.")

            Exit Sub

        End If

        ' The picker opens preselected on the remito's current type. A result of NO_DEFINIDO means
        ' nothing was chosen, and that branch does nothing.
        oBuscar_tipo_control_facturacion_remito.Buscar(oVENTAS_REMITOS.SELECT_TIPO_CONTROL_FACTURACION(NUMERO_LOCAL, REGISTRO), True)

        If oBuscar_tipo_control_facturacion_remito.tipo = TiposControlFacturacionRemitoENUM.NO_DEFINIDO Then

        Else

            Dim TIPO As TiposControlFacturacionRemitoENUM = oBuscar_tipo_control_facturacion_remito.tipo

            Using CONEXION As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER)

                Dim TRANSACCION As SqlTransaction

                CONEXION.Open()
                ' The single UPDATE runs inside its own transaction. The Using block closes the
                ' connection as soon as the commit is done.
                TRANSACCION = CONEXION.BeginTransaction()

                oVENTAS_REMITOS.UPDATE_TIPO_CONTROL_FACTURACION(TRANSACCION, NUMERO_LOCAL, REGISTRO, TIPO)

                TRANSACCION.Commit()

            End Using

            MostrarInformacion("El registro ha sido grabado.", "MOVIMIENTOS > REMITOS > Rectificar tipo control de facturación.")

            ' The stale grid row is removed before the refreshed copy is imported, so the remito
            ' does not appear twice.
            dg.Rows.Remove(dg.CurrentRow)

            Using CONEXION As New System.Data.SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER)

                Dim SQL As String

                SQL = oVENTAS_REMITOS.SQL & " WHERE VENTAS_REMITOS.REGISTRO_CUIT = @REGISTRO_CUIT AND VENTAS_REMITOS.NUMERO_LOCAL = @NUMERO_LOCAL AND VENTAS_REMITOS.REGISTRO = @REGISTRO"

                Using DA As New SqlClient.SqlDataAdapter(SQL, CONEXION)

                    DA.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                    DA.SelectCommand.Parameters.AddWithValue("@NUMERO_LOCAL", NUMERO_LOCAL)
                    DA.SelectCommand.Parameters.AddWithValue("@REGISTRO", REGISTRO)

                    Dim dt As New DataTable

                    DA.Fill(dt)
                    dtREGISTROS.ImportRow(dt.Rows(0))

                    ' The key is built as in the manual-remito handler: the three-digit local
                    ' number followed by REGISTRO.
                    bsREGISTROS.Position = bsREGISTROS.Find("CLAVE_UNICA", Format(NUMERO_LOCAL, "000") & REGISTRO)

                    TOTALIZA()

                End Using

            End Using

            Exit Sub

        End If

    End Sub
    ''' <summary>
    ''' Prints the route sheet for the selected remito after an IMPRIMIR permission check.
    ''' </summary>
    Private Sub HojaRutaYerbateraToolStripButton1_Click_1(sender As System.Object, e As System.EventArgs) Handles HojaRutaYerbateraToolStripButton1.Click

        If oSeguridad.IMPRIMIR(mDB.USUARIO, "GESTION", "MOVIMIENTOS", "REMITOS DE VENTA") = False Then Exit Sub

        If IsNothing(dg.CurrentRow) Then

            MessageBox.Show("Seleccione el registro que desea imprimir.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)

            Exit Sub

        End If

        ' Only REGISTRO is passed, not the local number.
        mMovimientos_ventas_remitos_hora_de_ruta.ImprimirHojaDeRutaYerbatera(dg.CurrentRow.Cells(dgcRegistro.Name).Value)

    End Sub
    ''' <summary>
    ''' Loads the transport data of the selected remito into the transport dialog, then writes the
    ''' edited values back in one transaction. Cancelled remitos and, at non-central locals,
    ''' already-transmitted rows are refused.
    ''' </summary>
    Private Sub ModificarDatosDelTrasporteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ModificarDatosDelTrasporteToolStripMenuItem.Click

        If oSeguridad.MODIFICAR(mDB.USUARIO, "GESTION", "MOVIMIENTOS", "REMITOS DE VENTA") = False Then Exit Sub

        If dg.CurrentRow Is Nothing Then

            MessageBox.Show("Seleccione un comprobante.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)

            Exit Sub

        End If

        Dim NUMERO_LOCAL As Byte
        Dim REGISTRO As Integer

        NUMERO_LOCAL = dg.CurrentRow.Cells(dgcNumero_local.Name).Value
        REGISTRO = dg.CurrentRow.Cells(dgcRegistro.Name).Value

        If mDB.P_NUMERO_LOCAL <> 0 Then

            If oVENTAS_REMITOS.SELECT_FLAG_ARCHIVAR(NUMERO_LOCAL, REGISTRO) = False Then

                MostrarError("El registro ya fue transmitido al Servidor Central.", "MOVIMIENTOS > REMITOS > Modificar")

                Exit Sub
            End If

        End If

        If oVENTAS_REMITOS.SELECT_ANULADO(NUMERO_LOCAL, REGISTRO) = True Then

            MessageBox.Show("El registro estaba anulado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)

            Exit Sub

        End If

        ' One opened connection serves both the initial read and the later transaction.
        Using CONEXION As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER)

            CONEXION.Open()

            Dim frm As frmMovimientos_ventas_remitos_grabar_transporte = frmMovimientos_ventas_remitos_grabar_transporte

            Dim NOMBRE_CONDUCTOR As String
            Dim TIPO_DOCUMENTO_CONDUCTOR As TiposDocumentoENUM
            Dim NUMERO_DOCUMENTO_CONDUCTOR As String
            Dim PATENTE_CAMION As String
            Dim PATENTE_ACOPLADO As String
            Dim PROVINCIA_CAMION As Short
            Dim PROVINCIA_ACOPLADO As Short
            Dim PESO_BRUTO As Decimal
            Dim PESO_TARA As Decimal
            Dim TIPO_PRODUCTO_INYM As String
            Dim BULTOS As Decimal

            With frm

                Using CMD As New SqlCommand("SELECT * FROM VENTAS_REMITOS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO", CONEXION)

                    CMD.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                    CMD.Parameters.AddWithValue("@NUMERO_LOCAL", NUMERO_LOCAL)
                    CMD.Parameters.AddWithValue("@REGISTRO", REGISTRO)

                    Dim RST As SqlDataReader = CMD.ExecuteReader

                    RST.Read()

                    .txtNombre_conductor.Text = RST.Item("NOMBRE_CONDUCTOR").ToString
                    ' Combo values are set only when the column is not NULL, so a NULL column
                    ' leaves the dialog's default selection in place.
                    If RST.Item("TIPO_DOCUMENTO_CONDUCTOR") IsNot DBNull.Value Then
                        .txtTipo_documento_conductor.SelectedValue = RST.Item("TIPO_DOCUMENTO_CONDUCTOR")
                    End If

                    .txtNumero_documento_conductor.Text = RST.Item("NUMERO_DOCUMENTO_CONDUCTOR").ToString
                    .txtPatente_camion.Text = RST.Item("PATENTE_CAMION").ToString
                    .txtPatente_acoplado.Text = RST.Item("PATENTE_ACOPLADO").ToString

                    If RST.Item("PROVINCIA_CAMION") IsNot DBNull.Value Then
                        .txtProvincia_dominio_camion.SelectedValue = RST.Item("PROVINCIA_CAMION")
                    End If

                    If RST.Item("PROVINCIA_ACOPLADO") IsNot DBNull.Value Then
                        .txtProvincia_dominio_acoplado.SelectedValue = RST.Item("PROVINCIA_ACOPLADO")
                    End If

                    If RST.Item("PESO_BRUTO") IsNot DBNull.Value Then
                        ' Weights are shown with thousands grouping and two decimals in the
                        ' current culture. For example, 12345.5 becomes 12,345.50 under a
                        ' comma-grouping culture.
                        .txtPeso_bruto.Text = Format(CDec(RST.Item("PESO_BRUTO")), "###,###,##0.00")
                    Else
                        ' Decimal.MinValue is the local marker for a NULL weight or bulto count.
                        PESO_BRUTO = Decimal.MinValue
                    End If

                    If RST.Item("PESO_TARA") IsNot DBNull.Value Then
                        .txtPeso_tara.Text = Format(CDec(RST.Item("PESO_TARA")), "###,###,##0.00")
                    Else
                        PESO_TARA = Decimal.MinValue
                    End If

                    If RST.Item("BULTOS") IsNot DBNull.Value Then
                        .txtBultos.Text = RST.Item("BULTOS").ToString
                    Else
                        BULTOS = Decimal.MinValue
                    End If

                    .txtTipo_producto_inym.Text = RST.Item("TIPO_PRODUCTO_INYM").ToString

                    ' The reader is closed before ShowDialog and before BeginTransaction. The same
                    ' connection cannot start another command while a reader is open on it.
                    RST.Close()

                End Using

                .ShowDialog()

                If .CANCELADO = False Then

                    NOMBRE_CONDUCTOR = .txtNombre_conductor.Text
                    ' CShort of an empty SelectedValue (Nothing) yields 0.
                    TIPO_DOCUMENTO_CONDUCTOR = CShort(.txtTipo_documento_conductor.SelectedValue)

                    NUMERO_DOCUMENTO_CONDUCTOR = .txtNumero_documento_conductor.Text
                    PATENTE_CAMION = .txtPatente_camion.Text
                    PATENTE_ACOPLADO = .txtPatente_acoplado.Text
                    PROVINCIA_CAMION = .txtProvincia_dominio_camion.SelectedValue
                    PROVINCIA_ACOPLADO = .txtProvincia_dominio_acoplado.SelectedValue
                    ' Decimal.Parse uses NumberStyles.Number in the current culture, so the
                    ' grouped text written above parses back. An empty box throws FormatException
                    ' before any transaction starts.
                    PESO_BRUTO = Decimal.Parse(.txtPeso_bruto.Text)
                    PESO_TARA = Decimal.Parse(.txtPeso_tara.Text)
                    TIPO_PRODUCTO_INYM = .txtTipo_producto_inym.Text
                    BULTOS = Decimal.Parse(.txtBultos.Text)

                    Dim TRANSACCION As SqlTransaction

                    TRANSACCION = CONEXION.BeginTransaction()

                    ' Every transport field is written in one call, whether or not the user
                    ' changed it.
                    oVENTAS_REMITOS.UPDATE_TRANSPORTE(TRANSACCION, NUMERO_LOCAL, REGISTRO, NOMBRE_CONDUCTOR, TIPO_DOCUMENTO_CONDUCTOR, NUMERO_DOCUMENTO_CONDUCTOR, PATENTE_CAMION, PATENTE_ACOPLADO, PROVINCIA_CAMION, PROVINCIA_ACOPLADO, PESO_BRUTO, PESO_TARA, BULTOS, TIPO_PRODUCTO_INYM)

                    TRANSACCION.Commit()

                    MostrarInformacion("El registro ha sido grabado.", "MOVIMIENTOS > VENTAS > REMITOS > Rectificar datos del transporte.")

                End If

            End With

            frm.Dispose()
            frm = Nothing

        End Using

    End Sub
    ''' <summary>
    ''' Read-only view of the selected remito's detail. It needs no permission check and does not
    ''' touch the grid.
    ''' </summary>
    Private Sub DetalleDeFacturaToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles DetalleDeFacturaToolStripMenuItem.Click

        If IsNothing(dg.CurrentRow) Then

            MessageBox.Show("Seleccione un registro.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub

        End If

        Dim NUMERO_LOCAL As Byte
        Dim REGISTRO As Integer

        NUMERO_LOCAL = dg.CurrentRow.Cells(dgcNumero_local.Name).Value
        REGISTRO = dg.CurrentRow.Cells(dgcRegistro.Name).Value

        Dim frm As frmMovimientos_ventas_remitos_ver_detalle_remito = frmMovimientos_ventas_remitos_ver_detalle_remito

        With frm
            .PARAMETRO_NUMERO_LOCAL = NUMERO_LOCAL
            .PARAMETRO_REGISTRO = REGISTRO
            .ShowDialog()
        End With

        frm.Dispose()

    End Sub
    ''' <summary>
    ''' Lets the user choose a new business-unit number for the selected remito, saves it, and
    ''' refreshes that row in the grid. Cancelled remitos and, at non-central locals,
    ''' already-transmitted rows are refused.
    ''' </summary>
    Private Sub ModificarNúmeroDeUnidadDeNegocioToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ModificarNúmeroDeUnidadDeNegocioToolStripMenuItem.Click


        If oSeguridad.MODIFICAR(mDB.USUARIO, "GESTION", "MOVIMIENTOS", "REMITOS DE VENTA") = False Then Exit Sub

        If dg.CurrentRow Is Nothing Then
            MostrarError("Seleccione un comprobante.", "MOVIMIENTOS > REMITOS DE VENTA > Modificar número de Unidad de negocio")
            Exit Sub
        End If

        Dim NUMERO_LOCAL As Byte
        Dim REGISTRO As Integer


        NUMERO_LOCAL = dg.CurrentRow.Cells(dgcNumero_local.Name).Value
        REGISTRO = dg.CurrentRow.Cells(dgcRegistro.Name).Value

        If oVENTAS_REMITOS.SELECT_ANULADO(NUMERO_LOCAL, REGISTRO) = True Then

            MostrarError("El remito está anulado.", "MOVIMIENTOS > REMITOS DE VENTA > Modificar número de Unidad de negocio")

            Exit Sub

        End If

        If mDB.P_NUMERO_LOCAL <> 0 Then

            If oVENTAS_REMITOS.SELECT_FLAG_ARCHIVAR(NUMERO_LOCAL, REGISTRO) = False Then

                MostrarError("El registro ya fue transmitido al Servidor Central.", "MOVIMIENTOS > REMITOS DE VENTA > Modificar número de Unidad de negocio")


                Exit Sub

            End If

        End If

        ' The current unit number preselects the picker. NUMERO = 0 afterwards means no unit was
        ' chosen, and nothing is saved.
        Dim NUMERO_UNIDAD_NEGOCIO As Byte = oVENTAS_REMITOS.SELECT_NUMERO_UNIDAD_NEGOCIO(NUMERO_LOCAL, REGISTRO)

        oBuscar_numero_unidad_negocio.Buscar(NUMERO_UNIDAD_NEGOCIO)

        If oBuscar_numero_unidad_negocio.NUMERO <> 0 Then

            NUMERO_UNIDAD_NEGOCIO = oBuscar_numero_unidad_negocio.NUMERO

            Using CONEXION As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER)

                Dim TRANSACCION As SqlTransaction
                CONEXION.Open()
                TRANSACCION = CONEXION.BeginTransaction()

                oVENTAS_REMITOS.UPDATE_NUMERO_UNIDAD_NEGOCIO(TRANSACCION, NUMERO_LOCAL, REGISTRO, NUMERO_UNIDAD_NEGOCIO)

                TRANSACCION.Commit()

            End Using

            Dim SQL As String
            Dim DT As DataTable

            SQL = oVENTAS_REMITOS.SQL
            SQL = SQL & " WHERE VENTAS_REMITOS.REGISTRO_CUIT = @REGISTRO_CUIT AND VENTAS_REMITOS.NUMERO_LOCAL = @NUMERO_LOCAL AND VENTAS_REMITOS.REGISTRO = @REGISTRO"

            ' Given a connection string, the adapter opens and closes its own connection inside
            ' Fill.
            Using DA As New SqlDataAdapter(SQL, mDB.CADENA_CONEXION_SQLSERVER)

                DA.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                DA.SelectCommand.Parameters.AddWithValue("@NUMERO_LOCAL", NUMERO_LOCAL)
                DA.SelectCommand.Parameters.AddWithValue("@REGISTRO", REGISTRO)

                DT = New DataTable
                DA.Fill(DT)

                dg.Rows.Remove(dg.CurrentRow)
                ' AcceptChanges settles the pending removal in dtREGISTROS before the refreshed
                ' row is imported.
                dtREGISTROS.AcceptChanges()
                dtREGISTROS.ImportRow(DT.Rows(0))
                ' Here the key is taken from the fetched row's own CLAVE_UNICA column instead of
                ' being built from the local number and REGISTRO.
                bsREGISTROS.Position = bsREGISTROS.Find("CLAVE_UNICA", DT.Rows(0).Item("CLAVE_UNICA"))

            End Using

            MostrarInformacion("El registro ha sido actualizado.", "MOVIMIENTOS > REMITOS DE VENTA > Modificar número de Unidad de negocio")


        End If

    End Sub


#End Region
End Class
