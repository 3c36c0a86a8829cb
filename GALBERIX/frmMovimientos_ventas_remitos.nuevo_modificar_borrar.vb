' Lists sales delivery notes from the VENTAS_REMITOS query and lets the user create, modify,
' delete or inspect them. Every query is limited to the current REGISTRO_CUIT, and the results go
' into dtREGISTROS. Create and modify both hand the work to the
' frmMovimientos_ventas_remitos_grabar dialog and then re-read only the affected row, so the grid
' is not reloaded. CLAVE_UNICA (the local number as three digits plus the record number) is used
' to reselect that row through bsREGISTROS. TOTALIZA is called after each change to keep the
' status-bar count in step with the rows of dg.
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mTiposGeneral
Imports Fenix_Seguridad_SQLServer_GT
Imports ZenlaNix
Imports Fenix_Mensajes_Pantalla

Partial Public Class frmMovimientos_ventas_remitos
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Replaces the listed rows with the notes whose FECHA falls in the current calendar month. No
    ''' ORDER BY is added here, so rows arrive in whatever order the server returns them.
    ''' </summary>
    Private Sub FiltroEsteMesToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles FiltroEsteMesToolStripMenuItem.Click

        dtREGISTROS.Rows.Clear()

        Using cn As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()

            ' FECHA is compared with yyyyMMdd text. Day 0 of the next month is the last day of
            ' this month: in a leap-year February it gives the 29th. In month 12, month 13 rolls
            ' over into the next year and day 0 steps back to December 31.
            Dim sSQL As String = oVENTAS_REMITOS.SQL _
                & " WHERE VENTAS_REMITOS.REGISTRO_CUIT = " & REGISTRO_CUIT _
                   & " AND VENTAS_REMITOS.FECHA >= '" & Format(DateSerial(Date.Today.Year, Date.Today.Month, 1), "yyyyMMdd") & "'" _
                   & " AND VENTAS_REMITOS.FECHA <= '" & Format(DateSerial(Date.Today.Year, Date.Today.Month + 1, 0), "yyyyMMdd") & "'"

            Using da As New SqlDataAdapter(sSQL, cn)

                dtREGISTROS.Rows.Clear()
                da.Fill(dtREGISTROS)

                TOTALIZA()
                If dg.Rows.Count = 0 Then MessageBox.Show("No se encontraron registros.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)

            End Using

        End Using
    End Sub

    ''' <summary>
    ''' Same as the month filter, but for the whole current year, ordered by FECHA and then
    ''' REGISTRO.
    ''' </summary>
    Private Sub FiltroEsteAñoToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles FiltroEsteAñoToolStripMenuItem.Click

        dtREGISTROS.Rows.Clear()

        Using cn As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()

            Dim sSQL As String = oVENTAS_REMITOS.SQL _
                & " WHERE VENTAS_REMITOS.REGISTRO_CUIT = " & REGISTRO_CUIT _
                & " AND FECHA >= '" & Format(DateSerial(Date.Today.Year, 1, 1), "yyyyMMdd") & "'" _
                 & " AND FECHA <= '" & Format(DateSerial(Date.Today.Year, 12, 31), "yyyyMMdd") & "'" _
                & " ORDER BY VENTAS_REMITOS.FECHA, VENTAS_REMITOS.REGISTRO"
            Using da As New SqlDataAdapter(sSQL, cn)

                dtREGISTROS.Rows.Clear()
                da.Fill(dtREGISTROS)

                TOTALIZA()
                If dg.Rows.Count = 0 Then MessageBox.Show("No se encontraron registros.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)

            End Using
        End Using

    End Sub

    ''' <summary>
    ''' Runs the search dialog. On confirmation, its SQL_WHERE text is ANDed onto the REGISTRO_CUIT
    ''' filter. The dialog is disposed whether or not it was cancelled.
    ''' </summary>
    Private Sub BuscarParametrizadoToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles BuscarParametrizadoToolStripMenuItem.Click

        With frmBuscar_ventas_remitos1
            .ShowDialog()

            If Not .CANCELADO Then

                dtREGISTROS.Rows.Clear()

                Using cn As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                    cn.Open()

                    ' SQL_WHERE is pasted in as raw SQL after AND, so it must be a complete
                    ' boolean expression.
                    Dim sSQL As String = oVENTAS_REMITOS.SQL _
                    & " WHERE VENTAS_REMITOS.REGISTRO_CUIT = " & REGISTRO_CUIT _
                    & " AND " & .SQL_WHERE

                    Using da As New SqlDataAdapter(sSQL, cn)
                        dtREGISTROS.Rows.Clear()
                        da.Fill(dtREGISTROS)

                        TOTALIZA()
                        If dg.Rows.Count = 0 Then MessageBox.Show("No se encontraron registros.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)

                    End Using
                End Using

            End If

            .Dispose()

        End With

    End Sub

    ''' <summary>
    ''' Writes the current row count of dg to the status bar; every path that adds, removes or
    ''' reloads rows calls it afterwards.
    ''' </summary>
    Private Sub TOTALIZA()

        RegistrosToolStripStatusLabel.Text = "REGISTROS: " & dg.Rows.Count.ToString

    End Sub

    ''' <summary>
    ''' The menu entry only forwards to the toolbar handler, so both go through the same permission
    ''' check and steps.
    ''' </summary>
    Private Sub NuevoFEToolStripMenuItem2_Click(sender As System.Object, e As System.EventArgs) Handles NuevoFEToolStripMenuItem2.Click
        NuevoToolStripButton2_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Gathers every value the save dialog needs, one step at a time, and stops at the first step
    ''' that fails or is cancelled. Each lookup treats MinValue (or 0 for the business unit) as "not
    ''' configured" and then asks the user. A picker that returns 0 counts as a cancel.
    ''' </summary>
    Private Sub NuevoToolStripButton2_Click(sender As System.Object, e As System.EventArgs) Handles NuevoFEToolStripButton1.Click
        If Not oSeguridad.AGREGAR(USUARIO, "GESTION", "MOVIMIENTOS", "REMITOS DE VENTA") Then Exit Sub

        Dim TIPO_REMITO_VENTA As TiposRemitoVentaENUM

        With frmMovimientos_ventas_remitos_dialogo_tipo_remito_venta
            ' Setting this to False appears to stop the dialog from offering a "preguntar" choice,
            ' so only a concrete type comes back.
            .parametro_admite_tipo_preguntar = False
            .ShowDialog()

            Dim CANCELAR As Boolean

            If Not .cancelado Then
                TIPO_REMITO_VENTA = .tipo_remito_venta
                CANCELAR = False
            Else
                CANCELAR = True
            End If

            .Dispose()

            If CANCELAR Then Exit Sub
        End With

        Dim PUNTO_VENTA As Integer
        Dim TIPO_FORMA_EMISION As Short
        Dim NUMERO_UNIDAD_NEGOCIO As Byte
        Dim NUMERO_ESTABLECIMIENTO As Short
        Dim NUMERO_VENDEDOR As Integer
        Dim TIPO_CONTROL_FACTURACION_REMITO As TiposControlFacturacionRemitoENUM

        ' R notes read their point of sale and emission form from the R settings; any other type
        ' reads the X settings.
        If TIPO_REMITO_VENTA = TiposRemitoVentaENUM.R Then
            PUNTO_VENTA = oConfiguracionLocalEmpresa.PUNTO_VENTA_REMITOS_R
            TIPO_FORMA_EMISION = oConfiguracionLocalEmpresa.TIPO_FORMA_EMISION_REMITOS_R
            ' Pre-printed computer emission cannot go ahead without a print format stored for this
            ' CUIT; an empty format ends the operation.
            If TIPO_FORMA_EMISION = TiposFormaEmisionRemitosENUM.COMPUTARIZADO_PREIMPRESO Then
                If oTABLA_CUITS.SELECT_FORMATO_REMITOS_R(REGISTRO_CUIT) = "" Then
                    'Ya no preguntamos si tiene o no definido el formato impresion ya que es fundamental para impresoras
                    'matriciales. Se obliga a definir y punto.
                    oMessageBox.MostrarError("No ha definido el formato de impresión de remitos R.", _
                                        "Nuevo remito en Remitos", _
                                                "Ingrese por formato de Remitos R en Parámetros.", Nothing)
                    Exit Sub
                End If
            End If

        Else
            PUNTO_VENTA = oConfiguracionLocalEmpresa.PUNTO_VENTA_REMITOS_X
            TIPO_FORMA_EMISION = oConfiguracionLocalEmpresa.TIPO_FORMA_EMISION_REMITOS_X
            If TIPO_FORMA_EMISION = TiposFormaEmisionRemitosENUM.COMPUTARIZADO_PREIMPRESO Then
                If oTABLA_CUITS.SELECT_FORMATO_REMITOS_X(REGISTRO_CUIT) = "" Then
                    'Ya no preguntamos si tiene o no definido el formato impresion ya que es fundamental para impresoras
                    'matriciales. Se obliga a definir y punto.
                    oMessageBox.MostrarError("No ha definido el formato de impresión de remitos X.", _
                                        "Nuevo remito en Remitos", _
                                                "Ingrese por formato de Remitos X en Parámetros.", Nothing)
                    Exit Sub
                End If
            End If
        End If


        ' Integer.MinValue means no point of sale is set locally, so the user is asked to pick
        ' one.
        If PUNTO_VENTA = Integer.MinValue Then
            'PIDE EL PUNTO DE VENTA
            oBuscar_punto_venta.Buscar(True, False, 0)

            ' Picking nothing (0) ends the operation only if the user also answers No. If they
            ' continue, 0 becomes the point of sale and the EXISTE check below rejects it.
            If oBuscar_punto_venta.NUMERO = 0 AndAlso _
                    oMessageBox.MostrarPregunta("No ha definido el punto de venta para el Remitos " & _
                                                oTIPOS_REMITO_VENTA.SELECT_DESCRIPCION(TIPO_REMITO_VENTA) & _
                                                ". Ingrese a Parámetros locales para definirlo.", _
                        "MOVIMIENTOS > ORDENES DE PAGO > Nuevo", MessageBoxDefaultButton.Button2, _
                        MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub
            PUNTO_VENTA = oBuscar_punto_venta.NUMERO
        End If

        ' Every path to this point must pass this check, including a point of sale that came from
        ' configuration.
        If Not oTABLA_PUNTOS_VENTA.EXISTE(PUNTO_VENTA) Then
            oMessageBox.MostrarError("El punto de venta " & PUNTO_VENTA & " para Remitos no existe.", _
                                "Nuevo Remito.", _
                                        "Ingrese por Parámetros e indique un punto de venta para Remitos válido.", Nothing)
            Exit Sub
        End If

        ' The point of sale's establishment is used when set (not Short.MinValue). Otherwise the
        ' user picks one, and 0 cancels.
        If Not oTABLA_PUNTOS_VENTA.SELECT_NUMERO_ESTABLECIMIENTO(PUNTO_VENTA) = Short.MinValue Then
            NUMERO_ESTABLECIMIENTO = oTABLA_PUNTOS_VENTA.SELECT_NUMERO_ESTABLECIMIENTO(PUNTO_VENTA)
        Else
            If oBuscar_numero_establecimiento.Buscar(Short.MinValue) = 0 Then Exit Sub
            NUMERO_ESTABLECIMIENTO = oBuscar_numero_establecimiento.NUMERO
        End If

        ' For the business unit, 0 marks "unset" instead of MinValue; a pick of 0 cancels.
        If Not oTABLA_PUNTOS_VENTA.SELECT_NUMERO_UNIDAD_NEGOCIO(PUNTO_VENTA) = 0 Then
            NUMERO_UNIDAD_NEGOCIO = oTABLA_PUNTOS_VENTA.SELECT_NUMERO_UNIDAD_NEGOCIO(PUNTO_VENTA)
        Else
            If oBuscar_numero_unidad_negocio.Buscar(0) = 0 Then Exit Sub
            NUMERO_UNIDAD_NEGOCIO = oBuscar_numero_unidad_negocio.NUMERO
        End If

        'PIDE EL Nº DEL VENDEDOR
        NUMERO_VENDEDOR = oTABLA_VENDEDORES.SELECT_NUMERO(USUARIO)
        ' A user who is not linked to a seller must choose one by hand; a choice of 0 cancels.
        If NUMERO_VENDEDOR = Integer.MinValue Then
            oMessageBox.MostrarError("El usuario " & USUARIO & " no está vinculado a un Vendedor.", _
                                    "Nuevo comprobante de venta.", _
                                            "Pulse aceptar y luego seleccione el vendedor.", Nothing)
            NUMERO_VENDEDOR = oBuscar_tabla_vendedores.Buscar(Short.MinValue, True, False)
            If NUMERO_VENDEDOR = 0 Then Exit Sub

        End If

        ' When the CUIT is set to PREGUNTAR, the user must choose a concrete billing-control type.
        ' Getting PREGUNTAR back means the picker was cancelled.
        If oTABLA_CUITS.SELECT_TIPO_CONTROL_FACTURACION_REMITO(REGISTRO_CUIT) = TiposControlFacturacionRemitoENUM.PREGUNTAR Then
            oBuscar_tipo_control_facturacion_remito.Buscar(TiposControlFacturacionRemitoENUM.PREGUNTAR, True)
            If oBuscar_tipo_control_facturacion_remito.tipo = TiposControlFacturacionRemitoENUM.PREGUNTAR Then
                Exit Sub
            Else
                TIPO_CONTROL_FACTURACION_REMITO = oBuscar_tipo_control_facturacion_remito.tipo
            End If
        Else
            TIPO_CONTROL_FACTURACION_REMITO = oTABLA_CUITS.SELECT_TIPO_CONTROL_FACTURACION_REMITO(REGISTRO_CUIT)
        End If


        'SI EL COMPROBANTE NO ES MANUAL, DEBE SER INFORMADO EN LA VARIABLE GLOBAL TIPO_FORMA_EMISION_REMITOS
        'QUE ES SETEADO AL INICIO, EN EL MODULO DE REQUISITOS

        If TIPO_FORMA_EMISION = TiposFormaEmisionRemitosENUM.NO_DEFINIDO Then
            ' These checks run after all the lookups above, so an unset emission form is only
            ' reported once everything else is valid. Fiscal emission also needs a printer model.
            MessageBox.Show("No ha definido el tipo de emisión Remitos. Ingrese a Parámetros locales para definirlo.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub

        ElseIf TIPO_FORMA_EMISION = TiposFormaEmisionRemitosENUM.COMPUTARIZADO_FISCAL Then
            If oConfiguracionLocalEmpresa.TIPO_IMPRESORA_FISCAL = Short.MinValue Then
                MessageBox.Show("No ha definido el modelo de impresora fiscal instalada. Ingrese a Parámetros locales para definirlo.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
        End If

        'PIDE EL Nº DEL ALMACEN QUE PROVEE LOS PRODUCTOS
        Dim NUMERO_ALMACEN As Short

        ' A warehouse set locally is used as is; otherwise the user is told to pick one, and 0
        ' cancels.
        If Not oConfiguracionLocalEmpresa.NUMERO_ALMACEN = Short.MinValue Then
            NUMERO_ALMACEN = oConfiguracionLocalEmpresa.NUMERO_ALMACEN
        Else
            MessageBox.Show("A continuación seleccione el almacén que provee los productos.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
            oBuscar_numero_almacen.Buscar(Short.MinValue)
            If oBuscar_numero_almacen.NUMERO = 0 Then Exit Sub
            NUMERO_ALMACEN = oBuscar_numero_almacen.NUMERO

        End If

        Dim REGISTRO As Integer


        'pide el Nº de pedido correspondiente al numero de local
        With frmMovimientos_ventas_remitos_grabar
            .PARAMETRO_NUMERO_LOCAL = P_NUMERO_LOCAL
            ' Registro 0 tells the save dialog to create a new note. After a save,
            ' PARAMETRO_REGISTRO holds the number that was assigned.
            .PARAMETRO_REGISTRO = 0
            .PARAMETRO_PUNTO_VENTA = PUNTO_VENTA
            .PARAMETRO_NUMERO_ALMACEN = NUMERO_ALMACEN
            .PARAMETRO_TIPO_REMITO_VENTA = TIPO_REMITO_VENTA
            .PARAMETRO_NUMERO_VENDEDOR = NUMERO_VENDEDOR
            ' TIPO_FORMA_EMISION was kept as a Short so it could be compared with enum values
            ' above; here it is cast back to the enum type.
            .PARAMETRO_TIPO_FORMA_EMISION = CType(TIPO_FORMA_EMISION, TiposFormaEmisionRemitosENUM)
            .PARAMETRO_TIPO_CONTROL_FACTURACION = TIPO_CONTROL_FACTURACION_REMITO

            .PARAMETRO_NUMERO_ESTABLECIMIENTO = NUMERO_ESTABLECIMIENTO
            .PARAMETRO_NUMERO_UNIDAD_NEGOCIO = NUMERO_UNIDAD_NEGOCIO

            .ShowDialog()

            If Not .CANCELADO Then
                Dim NL As Byte = .PARAMETRO_NUMERO_LOCAL
                REGISTRO = .PARAMETRO_REGISTRO
            Else
                ' Integer.MinValue marks a cancelled save, so the re-read below is skipped.
                REGISTRO = Integer.MinValue
            End If

            .Dispose()

        End With

        If Not REGISTRO = Integer.MinValue Then

            ' The connection is not opened here, because SqlDataAdapter.Fill opens a closed
            ' connection itself and closes it again afterwards.
            Using cn As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))

                ' The filter uses P_NUMERO_LOCAL because the new note was created under this
                ' form's own local number.
                Dim sSQL As String = oVENTAS_REMITOS.SQL _
                                & " WHERE VENTAS_REMITOS.REGISTRO_CUIT = " & REGISTRO_CUIT _
                               & " AND VENTAS_REMITOS.NUMERO_LOCAL = " & P_NUMERO_LOCAL _
                               & " AND VENTAS_REMITOS.REGISTRO = " & REGISTRO

                Using da As New SqlDataAdapter(sSQL, cn)
                    Dim dt As New DataTable
                    da.Fill(dt)

                    ' Only the saved row is appended to the list already shown. dt.Rows(0) relies
                    ' on the save having stored that row; an empty result would make it throw.
                    dtREGISTROS.ImportRow(dt.Rows(0))

                    ' CLAVE_UNICA is the local number as three digits followed by the record
                    ' number: local 2, registro 145 gives "002145". Moving Position to it selects
                    ' the new row.
                    bsREGISTROS.Position = bsREGISTROS.Find("CLAVE_UNICA", Format(P_NUMERO_LOCAL, "000") & REGISTRO)

                    TOTALIZA()

                End Using

            End Using

        End If

    End Sub


    ''' <summary>
    ''' Edits the selected note through the same save dialog, then replaces the grid row with a
    ''' fresh copy read from the database.
    ''' </summary>
    Private Sub ModificarToolStripButton1_Click(sender As System.Object, e As System.EventArgs) Handles ModificarToolStripButton1.Click

        If Not oSeguridad.MODIFICAR(USUARIO, "GESTION", "MOVIMIENTOS", "REMITOS DE VENTA") Then Exit Sub

        If dg.CurrentRow Is Nothing Then MessageBox.Show("Seleccione un comprobante.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error) : Exit Sub

        ' The key comes from the selected row's cells, not from bsREGISTROS.
        Dim NUMERO_LOCAL As Byte = CByte(dg.CurrentRow.Cells.Item(dgcNumero_local.Name).Value)
        Dim REGISTRO As Integer = CInt(dg.CurrentRow.Cells.Item(dgcRegistro.Name).Value)

        ' When P_NUMERO_LOCAL is non-zero, a note can only be edited while its FLAG_ARCHIVAR is
        ' set. A cleared flag is reported as already sent to the central server. When
        ' P_NUMERO_LOCAL is 0, this check is skipped.
        If Not P_NUMERO_LOCAL = 0 AndAlso Not oVENTAS_REMITOS.SELECT_FLAG_ARCHIVAR(NUMERO_LOCAL, REGISTRO) Then
            oMessageBox.MostrarError("El registro ya fue transmitido al Servidor Central.", _
                                "MOVIMIENTOS > REMITOS > Modificar", "", Nothing)
            Exit Sub
        End If

        If oVENTAS_REMITOS.SELECT_ANULADO(NUMERO_LOCAL, REGISTRO) Then
            oMessageBox.MostrarError("No puede modificar un registro anulado.", _
                                "MOVIMIENTOS > REMITOS", "", Nothing)
            Exit Sub
        End If

        ' OrElse short-circuits, so manual notes go ahead with no prompt. A non-manual note goes
        ' ahead unless the user answers No, and No is the default button.
        If oVENTAS_REMITOS.SELECT_TIPO_FORMA_EMISION(NUMERO_LOCAL, REGISTRO) = TiposFormaEmisionRemitosENUM.MANUAL OrElse _
        MessageBox.Show("El registro es no manual y no debería modificarse." & vbCrLf & vbCrLf & _
                            "Ignorar y continuar?", "ATENCION", MessageBoxButtons.YesNo, MessageBoxIcon.Question, _
                            MessageBoxDefaultButton.Button2) <> Windows.Forms.DialogResult.No Then

            ' Editing still needs the emission form for the note's type (X or R) to be configured
            ' locally.
            Select Case oVENTAS_REMITOS.SELECT_TIPO_REMITO(NUMERO_LOCAL, REGISTRO)

                Case TiposRemitoVentaENUM.X
                    If oConfiguracionLocalEmpresa.TIPO_FORMA_EMISION_REMITOS_X = TiposFormaEmisionRemitosENUM.NO_DEFINIDO Then
                        oMessageBox.MostrarError("No se estableció el tipo de emisión de remitos X.", _
                                            "MOVIMIENTOS > REMITOS > Modificar", "", Nothing)
                        Exit Sub
                    End If

                Case TiposRemitoVentaENUM.R
                    If oConfiguracionLocalEmpresa.TIPO_FORMA_EMISION_REMITOS_R = TiposFormaEmisionRemitosENUM.NO_DEFINIDO Then
                        oMessageBox.MostrarError("No se estableció el tipo de emisión de remitos R.", _
                                            "MOVIMIENTOS > REMITOS > Modificar", "", Nothing)
                        Exit Sub
                    End If

            End Select


            With frmMovimientos_ventas_remitos_grabar
                ' The dialog always receives MANUAL as the emission form when editing, whatever
                ' form the note was stored with. A non-zero registro makes it load the existing
                ' note.
                .PARAMETRO_TIPO_FORMA_EMISION = TiposFormaEmisionRemitosENUM.MANUAL
                .PARAMETRO_NUMERO_LOCAL = NUMERO_LOCAL
                .PARAMETRO_REGISTRO = REGISTRO
                .ShowDialog()

                Dim CANCELAR As Boolean

                If Not .CANCELADO Then
                    CANCELAR = False
                Else
                    CANCELAR = True
                End If

                .Dispose()

                If CANCELAR Then Exit Sub
            End With

            ' The old row is removed only after a confirmed save, then re-read and imported, so
            ' the list shows the values as saved.
            dg.Rows.Remove(dg.CurrentRow)

            Using cn As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))

                ' This re-read filters on the note's own NUMERO_LOCAL, which may differ from
                ' P_NUMERO_LOCAL.
                Dim sSQL As String = oVENTAS_REMITOS.SQL _
                                & " WHERE VENTAS_REMITOS.REGISTRO_CUIT = " & REGISTRO_CUIT _
                               & " AND VENTAS_REMITOS.NUMERO_LOCAL = " & NUMERO_LOCAL _
                               & " AND VENTAS_REMITOS.REGISTRO = " & REGISTRO

                Using da As New SqlDataAdapter(sSQL, cn)
                    Dim dt As New DataTable
                    da.Fill(dt)

                    dtREGISTROS.ImportRow(dt.Rows(0))

                    bsREGISTROS.Position = bsREGISTROS.Find("CLAVE_UNICA", Format(NUMERO_LOCAL, "000") & REGISTRO)

                    TOTALIZA()

                End Using

            End Using


        End If


    End Sub

    ''' <summary>
    ''' Deletes the selected note after permission, transmission, emission-form and reference
    ''' checks, and then a final confirmation.
    ''' </summary>
    Private Sub BorrarToolStripButton1_Click(sender As System.Object, e As System.EventArgs) Handles BorrarToolStripButton1.Click

        If Not oSeguridad.BORRAR(USUARIO, "GESTION", "MOVIMIENTOS", "REMITOS DE VENTA") Then Exit Sub

        If dg.CurrentRow Is Nothing Then MessageBox.Show("Seleccione un comprobante.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error) : Exit Sub

        Dim NUMERO_LOCAL As Byte = CByte(dg.CurrentRow.Cells.Item(dgcNumero_local.Name).Value)
        Dim REGISTRO As Integer = CInt(dg.CurrentRow.Cells.Item(dgcRegistro.Name).Value)

        ' Same transmission check as in modify; the error title text is shared with it.
        If Not P_NUMERO_LOCAL = 0 AndAlso Not oVENTAS_REMITOS.SELECT_FLAG_ARCHIVAR(NUMERO_LOCAL, REGISTRO) Then
            oMessageBox.MostrarError("El registro ya fue transmitido al Servidor Central.", _
                                "MOVIMIENTOS > REMITOS > Modificar", "", Nothing)
            Exit Sub
        End If


        ' Non-manual notes can only be deleted by members of the SUPERVISORES group, and even they
        ' must confirm.
        If Not oVENTAS_REMITOS.SELECT_TIPO_FORMA_EMISION(NUMERO_LOCAL, REGISTRO) = TiposFormaEmisionRemitosENUM.MANUAL Then
            If Not oSEGURIDAD_USUARIOS_GRUPOS.EXISTE(USUARIO, "SUPERVISORES") Then
                oMessageBox.MostrarError("Denegado." & vbCrLf & "No puede borrar un comprobante no manual.", _
                                              "Borrar en Comprobantes de venta.", _
                                              "Ingrese como usuario SUPERVISOR si lo que desea el borrar comprobantes no manuales.", Nothing)
                Exit Sub
            Else
                If MessageBox.Show("El comprobante no es Manual." & vbCrLf & vbCrLf & _
                                    "Ignorar y continuar?", "ATENCION", MessageBoxButtons.YesNo, MessageBoxIcon.Question, _
                                    MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.No Then Exit Sub

            End If
        End If

        ''VERIFICA REFERENCIAS

        If Not oVENTAS_FACTURAS_REMITOS.SELECT_COUNT_REGISTRO_REMITO(NUMERO_LOCAL, REGISTRO, True) = 0 Then
            ' A note that is still counted by oVENTAS_FACTURAS_REMITOS, or that has a
            ' cost-destination entry, is not deleted.
            MessageBox.Show("Existen referencias en facturas de remito." & vbCrLf & vbCrLf, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub

        End If

        If oASIENTOS_COSTOS_DESTINOS.EXISTE_REMITO(NUMERO_LOCAL, REGISTRO) Then
            MessageBox.Show("Existen referencias en destino de costos." & vbCrLf & vbCrLf, "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ''GRABA
        If Not MessageBox.Show("Está seguro que desea borrar el registro?", "ATENCION", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.No Then

            ' The delete runs inside a transaction. If DELETE throws, Commit is never reached, and
            ' disposing the connection rolls the uncommitted transaction back.
            Using cn As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                cn.Open()
                Dim tr As SqlTransaction = cn.BeginTransaction

                oVENTAS_REMITOS.DELETE(tr, NUMERO_LOCAL, REGISTRO)

                tr.Commit()
            End Using

            ' The grid row is removed only after the commit. AcceptChanges then finalises the
            ' pending deletion in dtREGISTROS, so the table stops holding it as a change.
            dg.Rows.Remove(dg.CurrentRow)
            dtREGISTROS.AcceptChanges()

            TOTALIZA()

            MessageBox.Show("El registro ha sido borrado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)

        End If

    End Sub

    ''' <summary>
    ''' Opens the linked-documents view for the selected note, keyed by the same local number and
    ''' record number used elsewhere, and disposes it when it closes.
    ''' </summary>
    Private Sub VinculacionesToolStripDropDownButton1_Click(sender As System.Object, e As System.EventArgs) Handles VinculacionesToolStripDropDownButton1.Click
        If dg.CurrentRow Is Nothing Then MessageBox.Show("Seleccione un comprobante.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error) : Exit Sub

        Dim NUMERO_LOCAL As Byte = CByte(dg.CurrentRow.Cells.Item(dgcNumero_local.Name).Value)
        Dim REGISTRO As Integer = CInt(dg.CurrentRow.Cells.Item(dgcRegistro.Name).Value)

        With frmGlobalConsultaComprobantesVinculadosVENTAS
            .VinculacionesVENTAS_REMITOS(NUMERO_LOCAL, REGISTRO)
            .ShowDialog()
            .Dispose()

        End With

    End Sub


End Class
