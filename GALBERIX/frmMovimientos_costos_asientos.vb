' Shows cost entries as a grid, with one extra numeric column per chargeable cost center holding
' the quantity assigned to it, and lets the user create, edit, delete and assign them. SQL_PIVOT
' builds the common query, and every loader appends its own WHERE clause to it before filling the
' shared dtREGISTROS table, which reaches the grid through bsREGISTROS. The constructor must run
' first: it adds the cost center columns, loads an empty result to fix the table schema and
' primary key, and binds the grid. The new, edit and assign handlers then save through the data
' objects inside a transaction, re-query the single affected row and import it into the table.
' TOTALIZA refreshes the record count after each reload.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT
Imports Fenix_Mensajes_Pantalla
Imports Fenix_Seguridad_SQLServer_GT
Public Class frmMovimientos_costos_asientos


    ''' <summary>
    ''' Holds the pivoted rows shown in the grid. Every filter clears and refills it, and its key of
    ''' NUMERO_LOCAL plus REGISTRO is set once in the constructor.
    ''' </summary>
    Dim dtREGISTROS As New DataTable
    ''' <summary>
    ''' Sits between dtREGISTROS and the grid and keeps rows ordered by FECHA and then F_ALTA. Its
    ''' Find on CLAVE_UNICA is used to move the cursor to a freshly imported row.
    ''' </summary>
    Dim bsREGISTROS As New BindingSource
    ''' <summary>
    ''' Key under which the grid layout is saved and restored per user by the view menu handlers.
    ''' </summary>
    Dim NOMBRE_VISTA As String = "Movimientos_costos_asientos"

    Public Sub New()
        ' Llamada necesaria para el diseñador.
        InitializeComponent()
        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        If oSEGURIDAD_USUARIOS_GRUPOS.EXISTE(mDB.USUARIO, "SUPERVISORES") = True Then
            dgcF_alta.Visible = True
            dgcF_modi.Visible = True
            dgcUsuario.Visible = True
        Else
            dgcF_alta.Visible = False
            dgcF_modi.Visible = False
            dgcUsuario.Visible = False
        End If

        Using cn As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER)
            cn.Open()
            ' Each chargeable cost center gets a grid column named CODIGO_DESCRIPCION, the same
            ' text SQL_PIVOT uses for its pivot column names, so the column binds to the matching
            ' pivot output by name. The columns are created only here, so a cost center added
            ' while the form is open has no visible column until the form is created again.
            Using cmm As New SqlCommand("SELECT * FROM TABLA_CENTROS_COSTO WHERE REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND IMPUTABLE = 1 ORDER BY CODIGO", cn)
                Dim dtr As SqlDataReader = cmm.ExecuteReader
                While dtr.Read
                    Dim dgc As New DataGridViewTextBoxColumn
                    dgc.HeaderText = dtr.Item("CODIGO").ToString & "_" & dtr.Item("DESCRIPCION").ToString
                    dgc.DataPropertyName = dtr.Item("CODIGO").ToString & "_" & dtr.Item("DESCRIPCION").ToString
                    dgc.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    ' Pivot cells are sums of assigned quantities, shown right-aligned with two
                    ' decimals.
                    dgc.DefaultCellStyle.Format = "0.00"
                    Me.dg.Columns.Add(dgc)
                End While
                dtr.Close()
            End Using
        End Using
        Using cn As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER)
            cn.Open()
            ' The "1 = 0" condition returns no rows but gives the full column set, so the table's
            ' schema exists before any real load.
            Dim SQL As String = SQL_PIVOT() & " WHERE ASIENTOS_COSTOS_CONCEPTOS.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND 1 = 0"
            Using da As New SqlDataAdapter(SQL, cn)
                da.Fill(dtREGISTROS)
                ' The composite key is what makes the edit and assign handlers remove the old row
                ' before importing its refreshed copy, because ImportRow with a key that is
                ' already present raises a constraint error.
                dtREGISTROS.PrimaryKey = New DataColumn() {dtREGISTROS.Columns("NUMERO_LOCAL"), dtREGISTROS.Columns("REGISTRO")}
                bsREGISTROS.DataSource = dtREGISTROS
                bsREGISTROS.Sort = "FECHA, F_ALTA"
                ' Automatic columns stay off so only the designer columns and the cost center
                ' columns added above are shown. Pivot columns without a matching grid column are
                ' loaded but not displayed.
                Me.dg.AutoGenerateColumns = False
                Me.dg.DataSource = bsREGISTROS
            End Using
        End Using
        Call TOTALIZA()

    End Sub
    ''' <summary>
    ''' Positions the window either at the MDI origin (maximized if configured) or at a fixed size
    ''' just below the main menu form. It then loads the entries dated today.
    ''' </summary>
    Private Sub frmIVAMomimientosComprasFacturas1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Si es interface MDI aquí hay que hacer el posicionamiento MDI
        If ZenlaNix.oConfiguracionLocal.INTERFAZ_MDI = True Then
            '----------------------------------------------------------------
            ' Ajusto la forma para que cumpla con la interface MDI
            '----------------------------------------------------------------
            Me.Top = 0
            Me.Left = 0
            If ZenlaNix.oConfiguracionLocal.FORMS_MAXIMIZED = True Then
                Me.WindowState = FormWindowState.Maximized
            End If
        Else
            Me.Height = mCONSTANTES._HEIGHT_VENTANA
            Me.Width = mCONSTANTES._WIDTH_VENTANA
            Me.Top = frmMenu.Top + 110
            Me.Left = frmMenu.Left
        End If
        Using cn As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER)
            cn.Open()
            ' FECHA is compared with a yyyyMMdd literal, for example "20240115" style text, which
            ' SQL Server reads as a date regardless of language settings.
            Dim SQL As String = SQL_PIVOT() & " WHERE ASIENTOS_COSTOS_CONCEPTOS.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT _
                & " AND ASIENTOS_COSTOS_CONCEPTOS.FECHA = '" & Format(Date.Today, "yyyyMMdd") & "'"
            Using da As New SqlDataAdapter(SQL, cn)
                dtREGISTROS.Rows.Clear()
                da.Fill(dtREGISTROS)
                Call TOTALIZA()
            End Using
        End Using
    End Sub

    Private Sub cmdSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSalir.Click
        Me.Close()
    End Sub

    Private Sub SalirToolStripButton_Click(sender As Object, e As EventArgs) Handles SalirToolStripButton.Click
        Call cmdSalir_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Opens the entry dialog and, unless it was cancelled, inserts a new entry of type Preasiento
    ''' and then shows just that entry in the grid without reloading everything.
    ''' </summary>
    Private Sub NuevoToolStripButton2_Click(sender As Object, e As EventArgs) Handles NuevoFEToolStripButton1.Click
        Dim REGISTRO As Integer
        With frmMovimientos_asientos_costos_grabar
            .ShowDialog()
            If .CANCELADO = False Then
                Dim NUMERO1_COMPROBANTE As Integer
                ' An empty voucher number box is sent as Integer.MinValue, the same marker used
                ' for the missing supplier number in the insert call below.
                If .txtNumero1_comprobante.Text <> "" Then
                    NUMERO1_COMPROBANTE = Integer.Parse(.txtNumero1_comprobante.Text)
                Else
                    NUMERO1_COMPROBANTE = Integer.MinValue
                End If
                Dim NUMERO2_COMPROBANTE As Integer
                If .txtNumero2_comprobante.Text <> "" Then
                    NUMERO2_COMPROBANTE = Integer.Parse(.txtNumero2_comprobante.Text)
                Else
                    NUMERO2_COMPROBANTE = Integer.MinValue
                End If
                Dim REGISTRO_CUENTA_COSTO As Integer = oTABLA_CUENTAS_COSTOS.get_REGISTRO(.txtCodigo_cuenta_costos.Text)
                Dim TIPO_CONCEPTO As mTiposGeneral.TiposConceptoCostoENUM
                ' The concept type is Gastos only when an expense concept code was typed;
                ' otherwise it is Sin_concepto.
                If .txtCodigo_concepto_gasto.Text <> "" Then
                    TIPO_CONCEPTO = mTiposGeneral.TiposConceptoCostoENUM.Gastos
                Else
                    TIPO_CONCEPTO = mTiposGeneral.TiposConceptoCostoENUM.Sin_concepto
                End If
                Using cn As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER)
                    cn.Open()
                    ' The insert runs in a transaction that is committed right after. If INSERT
                    ' throws, the commit is skipped and disposing the connection rolls the work
                    ' back.
                    Dim tr As SqlClient.SqlTransaction = cn.BeginTransaction
                    ' INSERT returns the new REGISTRO number, which is used below to re-query the
                    ' row under the current local number P_NUMERO_LOCAL.
                    REGISTRO = oASIENTOS_COSTOS_CONCEPTOS.INSERT(tr,
                                                    mTiposGeneral.TiposMovimientosAsientosCostosConceptosENUM.Preasiento,
                                                    Date.Parse(.txtFecha.Text),
                                                    .txtLetra_comprobante.Text,
                                                    NUMERO1_COMPROBANTE,
                                                    NUMERO2_COMPROBANTE,
                                                    "",
                                                    Integer.MinValue,
                                                    .txtNombre_proveedor.Text,
                                                    REGISTRO_CUENTA_COSTO,
                                                    TIPO_CONCEPTO,
                                                    .txtCodigo_concepto_gasto.Text,
                                                    .txtDescripcion_concepto_gasto.Text,
                                                    .txtUnidad_medida.Text,
                                                    Decimal.Parse(.txtCantidad.Text),
                                                    Decimal.Parse(.txtImporte.Text))
                    tr.Commit()
                End Using
            Else
                ' On cancel the dialog is disposed and the handler ends before any query, so
                ' nothing in the grid changes.
                .Dispose()
                Exit Sub
            End If
            .Dispose()
        End With
        ' The connection is left closed on purpose here, because SqlDataAdapter.Fill opens and
        ' closes it itself.
        Using cn As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER)
            Dim SQL As String = SQL_PIVOT() & " WHERE ASIENTOS_COSTOS_CONCEPTOS.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT _
                & " AND ASIENTOS_COSTOS_CONCEPTOS.NUMERO_LOCAL = " & mDB.P_NUMERO_LOCAL _
                & " AND ASIENTOS_COSTOS_CONCEPTOS.REGISTRO = " & REGISTRO

            Using da As New SqlDataAdapter(SQL, cn)
                Dim dt As New DataTable
                da.Fill(dt)
                ' Only the single re-queried row is added to the already loaded table. Its pivot
                ' columns follow from the same SQL_PIVOT query, so they line up with the table's
                ' columns.
                dtREGISTROS.ImportRow(dt.Rows(0))
                ' CLAVE_UNICA is the local number padded to three digits followed by the registro.
                ' For example, local 5 and registro 1234 give "0051234" both in SQL and in this
                ' Format call, so Find locates the imported row.
                bsREGISTROS.Position = bsREGISTROS.Find("CLAVE_UNICA", Format(mDB.P_NUMERO_LOCAL, "000") & REGISTRO)
                Call TOTALIZA()
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' The filter handlers below all follow one pattern: clear the table, fill it with SQL_PIVOT
    ''' plus a date or search condition, update the count, and warn when nothing was found.
    ''' </summary>
    Private Sub FiltroHoyToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FiltroHoyToolStripMenuItem.Click
        Using cn As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER)
            cn.Open()
            Dim SQL As String = SQL_PIVOT() & " WHERE ASIENTOS_COSTOS_CONCEPTOS.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT _
                & " AND ASIENTOS_COSTOS_CONCEPTOS.FECHA = '" & Format(Date.Today, "yyyyMMdd") & "'"
            Using da As New SqlDataAdapter(SQL, cn)
                dtREGISTROS.Rows.Clear()
                da.Fill(dtREGISTROS)
                Call TOTALIZA()
                If dg.Rows.Count = 0 Then
                    MessageBox.Show("No se encontraron registros.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            End Using
        End Using
    End Sub

    Private Sub FiltroEstaSemanaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FiltroEstaSemanaToolStripMenuItem.Click
        dtREGISTROS.Rows.Clear()
        Using cn As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER)
            cn.Open()
            Dim SQL As String = SQL_PIVOT() & " WHERE ASIENTOS_COSTOS_CONCEPTOS.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT _
                & " AND FECHA >= '" & Format(DateSerial(Date.Today.Year, Date.Today.Month, Date.Today.Day - Date.Today.DayOfWeek), "yyyyMMdd") & "'" _
                & " AND FECHA <= '" & Format(DateSerial(Date.Today.Year, Date.Today.Month, Date.Today.Day - Date.Today.DayOfWeek + 6), "yyyyMMdd") & "'"
            Using da As New SqlDataAdapter(SQL, cn)
                ' The table was already cleared before the connection was opened, so this second
                ' clear finds it empty.
                dtREGISTROS.Rows.Clear()
                da.Fill(dtREGISTROS)
                Call TOTALIZA()
                If dg.Rows.Count = 0 Then
                    MessageBox.Show("No se encontraron registros.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            End Using
        End Using
    End Sub

    Private Sub FiltroEsteMesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FiltroEsteMesToolStripMenuItem.Click
        dtREGISTROS.Rows.Clear()
        Using cn As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER)
            cn.Open()
            Dim SQL As String = SQL_PIVOT() & " WHERE ASIENTOS_COSTOS_CONCEPTOS.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT _
                & " AND ASIENTOS_COSTOS_CONCEPTOS.FECHA >= '" & Format(DateSerial(Date.Today.Year, Date.Today.Month, 1), "yyyyMMdd") & "'" _
                & " AND ASIENTOS_COSTOS_CONCEPTOS.FECHA <= '" & Format(DateSerial(Date.Today.Year, Date.Today.Month + 1, 0), "yyyyMMdd") & "'"
            Using da As New SqlDataAdapter(SQL, cn)
                dtREGISTROS.Rows.Clear()
                da.Fill(dtREGISTROS)
                Call TOTALIZA()
                If dg.Rows.Count = 0 Then
                    MessageBox.Show("No se encontraron registros.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            End Using
        End Using
    End Sub

    Private Sub FiltroEsteAñoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FiltroEsteAñoToolStripMenuItem.Click
        dtREGISTROS.Rows.Clear()
        Using cn As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER)
            cn.Open()
            Dim SQL As String = SQL_PIVOT() & " WHERE ASIENTOS_COSTOS_CONCEPTOS.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT _
                & " AND FECHA >= '" & Format(DateSerial(Date.Today.Year, 1, 1), "yyyyMMdd") & "'" _
                & " AND FECHA <= '" & Format(DateSerial(Date.Today.Year, 12, 31), "yyyyMMdd") & "'"
            Using da As New SqlDataAdapter(SQL, cn)
                dtREGISTROS.Rows.Clear()
                da.Fill(dtREGISTROS)
                Call TOTALIZA()
                If dg.Rows.Count = 0 Then
                    MessageBox.Show("No se encontraron registros.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' Opens the search dialog and, if confirmed, appends the condition text it builds (SQL_WHERE)
    ''' after the REGISTRO_CUIT filter with AND.
    ''' </summary>
    Private Sub EstablecerFiltroToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BuscarParametrizadoToolStripMenuItem.Click
        With frmBuscar_asientos_costos_conceptos
            .ShowDialog()
            If .CANCELADO = False Then
                dtREGISTROS.Rows.Clear()
                Using cn As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER)
                    cn.Open()
                    Dim SQL As String = SQL_PIVOT() & " WHERE ASIENTOS_COSTOS_CONCEPTOS.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT _
                        & " AND " & .SQL_WHERE
                    Using da As New SqlDataAdapter(SQL, cn)
                        dtREGISTROS.Rows.Clear()
                        da.Fill(dtREGISTROS)
                        Call TOTALIZA()
                        If dg.Rows.Count = 0 Then
                            MessageBox.Show("No se encontraron registros.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If
                    End Using
                End Using
            End If
            .Dispose()
        End With
    End Sub

    ''' <summary>
    ''' Shows how many rows the grid currently holds, which reflects the table as filtered and
    ''' sorted through bsREGISTROS.
    ''' </summary>
    Private Sub TOTALIZA()
        RegistrosToolStripStatusLabel.Text = "REGISTROS: " & dg.Rows.Count.ToString
    End Sub

    Private Sub NuevoFEToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles NuevoFEToolStripMenuItem2.Click
        Call NuevoToolStripButton2_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Edits the selected entry through the same dialog as the new entry handler, preloaded with
    ''' its key, and then replaces the grid row with a freshly queried copy.
    ''' </summary>
    Private Sub ModificarToolStripButton1_Click(sender As Object, e As EventArgs) Handles ModificarToolStripButton1.Click
        If IsNothing(dg.CurrentRow) = True Then
            MessageBox.Show("Seleccione un registro.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        Dim NUMERO_LOCAL As Byte = dg.CurrentRow.Cells(Me.dgcNumero_local.Name).Value
        Dim REGISTRO As Integer = dg.CurrentRow.Cells(Me.dgcRegistro.Name).Value
        ' The check runs only when the local number from the metadata is not 0. In that case an
        ' entry whose archive flag is False has already been sent to the central server, and
        ' editing is refused.
        If oGT_META_DATOS.SELECT_NUMERO_LOCAL <> 0 AndAlso oASIENTOS_COSTOS_CONCEPTOS.SELECT_FLAG_ARCHIVAR(NUMERO_LOCAL, REGISTRO) = False Then
            oMessageBox.MostrarError("Operación inválida. El registro ya fue enviado al Servidor central.",
                                     "MOVIMIENTOS > ASIENTOS DE COSTO > Modificar",
                                     "Una vez transmitido los movimientos al Servidor central, cualquier modificación sobre los mismos deberá ser realizada con GT Central.",
                                     Nothing)
            Exit Sub
        End If
        Dim TIPO_MOVIMIENTO As mTiposGeneral.TiposMovimientosAsientosCostosConceptosENUM
        Dim TIPO_CONCEPTO As mTiposGeneral.TiposConceptoCostoENUM
        Dim NUMERO_PROVEEDOR As Integer
        Using cn As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER)
            cn.Open()
            ' Movement type, concept type and supplier number are read from the stored row, not
            ' from the dialog, so the update writes them back unchanged.
            Using cmm As New SqlCommand("SELECT * FROM ASIENTOS_COSTOS_CONCEPTOS WHERE REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND NUMERO_LOCAL = " & NUMERO_LOCAL & " AND REGISTRO = " & REGISTRO, cn)
                Dim dtr As SqlDataReader = cmm.ExecuteReader
                dtr.Read()
                TIPO_MOVIMIENTO = dtr.Item("TIPO_MOVIMIENTO")
                TIPO_CONCEPTO = dtr.Item("TIPO_CONCEPTO")
                If dtr.Item("NUMERO_PROVEEDOR") IsNot DBNull.Value Then
                    NUMERO_PROVEEDOR = dtr.Item("NUMERO_PROVEEDOR")
                Else
                    ' A database NULL supplier is carried as Integer.MinValue, the same marker the
                    ' insert path uses.
                    NUMERO_PROVEEDOR = Integer.MinValue
                End If
                dtr.Close()
            End Using
        End Using
        With frmMovimientos_asientos_costos_grabar
            .PARAMETRO_NUMERO_LOCAL = NUMERO_LOCAL
            .PARAMETRO_REGISTRO = REGISTRO
            .ShowDialog()
            If .CANCELADO = False Then
                ' Removing the bound grid row deletes its DataRow, and AcceptChanges detaches it,
                ' so ImportRow below does not clash with the primary key. This happens before the
                ' update, so if the update fails the row is gone from the grid until the next
                ' reload.
                dg.Rows.Remove(dg.CurrentRow)
                dtREGISTROS.AcceptChanges()
                Dim NUMERO1_COMPROBANTE As Integer
                If .txtNumero1_comprobante.Text <> "" Then
                    NUMERO1_COMPROBANTE = Integer.Parse(.txtNumero1_comprobante.Text)
                Else
                    NUMERO1_COMPROBANTE = Integer.MinValue
                End If
                Dim NUMERO2_COMPROBANTE As Integer
                If .txtNumero2_comprobante.Text <> "" Then
                    NUMERO2_COMPROBANTE = Integer.Parse(.txtNumero2_comprobante.Text)
                Else
                    NUMERO2_COMPROBANTE = Integer.MinValue
                End If
                Using cn As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER)
                    cn.Open()
                    Dim tr As SqlClient.SqlTransaction = cn.BeginTransaction
                    ' The edited fields replace the stored ones within one transaction. The cost
                    ' account is looked up again from the code typed in the dialog.
                    Call oASIENTOS_COSTOS_CONCEPTOS.UPDATE(tr,
                                                           NUMERO_LOCAL,
                                                           REGISTRO,
                                                           TIPO_MOVIMIENTO,
                                                           Date.Parse(.txtFecha.Text),
                                                           .txtLetra_comprobante.Text,
                                                           NUMERO1_COMPROBANTE,
                                                           NUMERO2_COMPROBANTE,
                                                           "",
                                                           NUMERO_PROVEEDOR,
                                                           .txtNombre_proveedor.Text,
                                                           oTABLA_CUENTAS_COSTOS.get_REGISTRO(.txtCodigo_cuenta_costos.Text),
                                                           TIPO_CONCEPTO,
                                                           .txtCodigo_concepto_gasto.Text,
                                                           .txtDescripcion_concepto_gasto.Text,
                                                           .txtUnidad_medida.Text,
                                                           Decimal.Parse(.txtCantidad.Text),
                                                           Decimal.Parse(.txtImporte.Text))
                    tr.Commit()
                End Using
                Dim SQL As String = SQL_PIVOT() & " WHERE ASIENTOS_COSTOS_CONCEPTOS.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT _
                    & " AND ASIENTOS_COSTOS_CONCEPTOS.NUMERO_LOCAL = " & NUMERO_LOCAL _
                    & " AND ASIENTOS_COSTOS_CONCEPTOS.REGISTRO = " & REGISTRO
                ' This adapter gets a connection string instead of a connection, so it opens and
                ' closes its own connection for the fill.
                Using da As New SqlDataAdapter(SQL, mDB.CADENA_CONEXION_SQLSERVER)
                    Dim dt As New DataTable
                    da.Fill(dt)
                    dtREGISTROS.ImportRow(dt.Rows(0))
                    bsREGISTROS.Position = bsREGISTROS.Find("CLAVE_UNICA", Format(NUMERO_LOCAL, "000") & REGISTRO)
                    Call TOTALIZA()
                End Using
                MessageBox.Show("El registro ha sido grabado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
            .Dispose()
        End With
    End Sub

    ''' <summary>
    ''' Deletes the selected entries after a permission check and a confirmation, and refuses the
    ''' whole batch if any selected entry may not be deleted.
    ''' </summary>
    Private Sub BorrarToolStripButton1_Click(sender As Object, e As EventArgs) Handles BorrarToolStripButton1.Click
        If oSeguridad.BORRAR(mDB.USUARIO, "GESTION", "MOVIMIENTOS", "RECEPCION DE COMPRA") = True Then
            ' With nothing selected, the current row is selected so the loops below have exactly
            ' one row to process.
            If dg.SelectedRows.Count = 0 Then
                If dg.CurrentRow Is Nothing Then
                    MessageBox.Show("Seleccione un comprobante.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                Else
                    dg.CurrentRow.Selected = True
                End If
            End If
            If MessageBox.Show("Está seguro que desea borrar los registros?",
                               "ATENCION",
                               MessageBoxButtons.YesNo,
                               MessageBoxIcon.Question,
                               MessageBoxDefaultButton.Button2) <> Windows.Forms.DialogResult.No Then
                ' The first pass only validates. An entry created from a purchase invoice or a
                ' consumption delivery note, or a Preasiento that still has cost center
                ' assignments, stops the handler before any deletion happens.
                For Fila As Integer = 0 To dg.SelectedRows.Count - 1
                    Dim NUMERO_LOCAL As Byte = dg.SelectedRows(Fila).Cells(Me.dgcNumero_local.Name).Value
                    Dim REGISTRO As Integer = dg.SelectedRows(Fila).Cells(Me.dgcRegistro.Name).Value
                    If oASIENTOS_COSTOS_CONCEPTOS.SELECT_TIPO_MOVIMIENTO(NUMERO_LOCAL, REGISTRO) = mTiposGeneral.TiposMovimientosAsientosCostosConceptosENUM.Factura_compras Then
                        oMessageBox.MostrarError("No puede eliminar un asiento generado desde un comprobante de compra.",
                                                 "MOVIMIENTOS > ASIENTOS DE COSTO > Borrar",
                                                 "Este tipo de asientos puede eliminarse únicamente eliminando el comprobante que le da origen.",
                                                 Nothing)
                        Exit Sub
                    End If
                    If oASIENTOS_COSTOS_CONCEPTOS.SELECT_TIPO_MOVIMIENTO(NUMERO_LOCAL, REGISTRO) = mTiposGeneral.TiposMovimientosAsientosCostosConceptosENUM.Remito_consumo_producto Then
                        oMessageBox.MostrarError("No puede eliminar un asiento generado desde un remito de consumo.",
                                                 "MOVIMIENTOS > ASIENTOS DE COSTO > Borrar",
                                                 "Este tipo de asientos puede eliminarse únicamente eliminando o anulando el comprobante que le da origen.",
                                                 Nothing)
                        Exit Sub
                    End If
                    If oASIENTOS_COSTOS_CONCEPTOS.SELECT_TIPO_MOVIMIENTO(NUMERO_LOCAL, REGISTRO) = mTiposGeneral.TiposMovimientosAsientosCostosConceptosENUM.Preasiento AndAlso
                        oASIENTOS_COSTOS_DESTINOS.EXISTE_REGISTRO_ASIENTOS_COSTOS_CONCEPTOS(NUMERO_LOCAL, REGISTRO) Then
                        oMessageBox.MostrarError("El asiento contine afectación de centros de costos.",
                                                 "MOVIMIENTOS > ASIENTOS DE COSTO > Borrar",
                                                 "Elimine todos los registros de afectación de costos por centro de costo y reintente.",
                                                 Nothing)
                        Exit Sub
                    End If
                Next
                ' The second pass deletes each entry in its own transaction, so an error on one
                ' row leaves the earlier rows already deleted in the database.
                For Fila As Integer = 0 To dg.SelectedRows.Count - 1
                    Dim NUMERO_LOCAL As Byte = dg.SelectedRows(Fila).Cells(Me.dgcNumero_local.Name).Value
                    Dim REGISTRO As Integer = dg.SelectedRows(Fila).Cells(Me.dgcRegistro.Name).Value
                    Using cn As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER)
                        cn.Open()
                        Dim tr As SqlClient.SqlTransaction = cn.BeginTransaction
                        Call oASIENTOS_COSTOS_CONCEPTOS.DELETE(tr, NUMERO_LOCAL, REGISTRO)
                        tr.Commit()
                    End Using
                Next
                For Each dgr As DataGridViewRow In dg.SelectedRows
                    dg.Rows.Remove(dgr)
                Next
                ' Commits the deletions in the table so the removed rows are detached and cannot
                ' be confused with new ones.
                dtREGISTROS.AcceptChanges()
                Call TOTALIZA()
                MessageBox.Show("El registro ha sido borrado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End If
    End Sub

    Private Sub UpdateFacturadoToolStripButton1_Click(sender As Object, e As EventArgs)
        If oSeguridad.MODIFICAR(mDB.USUARIO, "GESTION", "MOVIMIENTOS", "RECEPCION DE COMPRA") = True Then
            If dg.CurrentRow Is Nothing Then
                MessageBox.Show("Seleccione un comprobante.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            Dim REGISTRO As Integer = dg.CurrentRow.Cells(Me.dgcRegistro.Name).Value
            If oCOMPRAS_RECEPCION.SELECT_COMPRAS_RECEPCION_TIPO_COMPROBANTE(REGISTRO) = mTiposGeneral.TiposComprobanteRecepcionEnum.Factura Then
                oMessageBox.MostrarError("El comprobante de recepción de origen es Factura.",
                                         "Actualizar estado facturado en Recepción de compras.",
                                         "Esta opción está habilitada únicamente para registros de recepción de compras cuyo orígen no es factura.",
                                         Nothing)
                Exit Sub
            End If
            With frmMovimientos_compras_recepcion_control_facturacion
                .PARAMETRO_REGISTRO = REGISTRO
                .ShowDialog()
                .Dispose()
            End With
        End If
    End Sub

    ''' <summary>
    ''' Opens the cost center assignment dialog for the selected entry. The same archive check as
    ''' editing applies, because assignments change the entry.
    ''' </summary>
    Private Sub ActualizarToolStripButton1_Click(sender As Object, e As EventArgs) Handles EstablecerDestinosToolStripButton1.Click
        If IsNothing(dg.CurrentRow) = True Then
            MessageBox.Show("Seleccione un registro.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        Dim NUMERO_LOCAL As Byte = dg.CurrentRow.Cells(Me.dgcNumero_local.Name).Value
        Dim REGISTRO As Integer = dg.CurrentRow.Cells(Me.dgcRegistro.Name).Value
        If oGT_META_DATOS.SELECT_NUMERO_LOCAL <> 0 AndAlso oASIENTOS_COSTOS_CONCEPTOS.SELECT_FLAG_ARCHIVAR(NUMERO_LOCAL, REGISTRO) = False Then
            oMessageBox.MostrarError("Operación inválida. El registro ya fue enviado al Servidor central.",
                                     "MOVIMIENTOS > ASIENTOS DE COSTO > Modificar",
                                     "Una vez transmitido los movimientos al Servidor central, cualquier modificación sobre los mismos deberá ser realizada con GT Central.",
                                     Nothing)
            Exit Sub
        End If
        With frmMovimientos_asientos_costos_destinos
            .PARAMETRO_NUMERO_LOCAL_ASIENTOS_COSTOS_CONCEPTOS = NUMERO_LOCAL
            .PARAMETRO_REGISTRO_ASIENTOS_COSTOS_CONCEPTOS = REGISTRO
            .ShowDialog()
            ' The row is refreshed whatever the dialog's result, since the pivot columns depend on
            ' the assignment rows the dialog may have changed. The old row is removed and
            ' committed first so the import does not clash with the primary key.
            dg.Rows.Remove(dg.CurrentRow)
            dtREGISTROS.AcceptChanges()
            Using cn As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER)
                cn.Open()
                Dim SQL As String = SQL_PIVOT() & " WHERE ASIENTOS_COSTOS_CONCEPTOS.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT _
                        & " AND ASIENTOS_COSTOS_CONCEPTOS.NUMERO_LOCAL = " & NUMERO_LOCAL _
                        & " AND ASIENTOS_COSTOS_CONCEPTOS.REGISTRO = " & REGISTRO
                Using da As New SqlDataAdapter(SQL, cn)
                    Dim dt As New DataTable
                    da.Fill(dt)
                    dtREGISTROS.ImportRow(dt.Rows(0))
                    bsREGISTROS.Position = bsREGISTROS.Find("CLAVE_UNICA", Format(NUMERO_LOCAL, "000") & REGISTRO)
                End Using
            End Using
            .Dispose()
        End With
    End Sub

    ''' <summary>
    ''' Returns a SELECT whose rows are the cost entries, with one column per chargeable cost center
    ''' summing the quantities assigned to it. Callers must append a WHERE clause that starts with "
    ''' WHERE ".
    ''' </summary>
    Private Function SQL_PIVOT() As String
        Dim CENTROS_COSTO As String = "("
        Using cn As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER)
            cn.Open()
            Using cmm As New SqlCommand("SELECT * FROM TABLA_CENTROS_COSTO WHERE REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND IMPUTABLE = 1", cn)
                Dim dtr As SqlDataReader = cmm.ExecuteReader
                While dtr.Read
                    ' Each column name is bracket-quoted, with any "]" in the text doubled so it
                    ' cannot end the quoted name early. For example, code 01 and description
                    ' Ventas produce [01_Ventas], matching the grid column name.
                    CENTROS_COSTO = CENTROS_COSTO & "[" & (dtr.Item("CODIGO").ToString & "_" & dtr.Item("DESCRIPCION").ToString).Replace("]", "]]") & "], "
                End While
                ' Stripping the last ", " closes the list. With no chargeable cost centers the
                ' list would be "(" alone, so "([0])" stands in for it and keeps the PIVOT clause
                ' valid.
                If CENTROS_COSTO.Length > 1 Then
                    CENTROS_COSTO = CENTROS_COSTO.Substring(0, CENTROS_COSTO.Length - 2) & ")"
                Else
                    CENTROS_COSTO = "([0])"
                End If
                dtr.Close()
            End Using
        End Using
        ' The inner query joins each entry with its assignment rows and lookup descriptions. PIVOT
        ' then groups on every other column, so an entry with several assignments becomes one row.
        ' Entries without assignments still appear through the LEFT JOIN, with NULL in every pivot
        ' column.
        SQL_PIVOT = "SELECT * FROM (" _
            & "SELECT RIGHT('000' + LTRIM(STR(ASIENTOS_COSTOS_CONCEPTOS.NUMERO_LOCAL)), 3) + LTRIM(STR(ASIENTOS_COSTOS_CONCEPTOS.REGISTRO)) AS CLAVE_UNICA, " _
            & "ASIENTOS_COSTOS_CONCEPTOS.*, " _
            & "CANTIDAD_DESTINADOS_ORDENES_COMPRA + CANTIDAD_DESTINADOS_MANUAL + CANTIDAD_DESTINADOS_RESUMEN_VENTAS AS CANTIDAD_DESTINADO, " _
            & "ASIENTOS_COSTOS_CONCEPTOS.CANTIDAD - ASIENTOS_COSTOS_CONCEPTOS.CANTIDAD_DESTINADOS_ORDENES_COMPRA - ASIENTOS_COSTOS_CONCEPTOS.CANTIDAD_DESTINADOS_MANUAL - ASIENTOS_COSTOS_CONCEPTOS.CANTIDAD_DESTINADOS_RESUMEN_VENTAS AS EXCEDENTE, " _
            & "TABLA_CUENTAS_COSTOS.CODIGO AS CODIGO_CUENTA_COSTO, " _
            & "TABLA_CUENTAS_COSTOS.DESCRIPCION AS DESCRIPCION_CUENTA_COSTO, " _
            & "TIPOS_CONCEPTO_COSTO.DESCRIPCION AS DESCRIPCION_TIPO_CONCEPTO, " _
            & "TABLA_CENTROS_COSTO.CODIGO + '_' + TABLA_CENTROS_COSTO.DESCRIPCION AS CODIGO_DESCRIPCION_CENTRO_COSTO, " _
            & "TIPOS_MOVIMIENTO_ASIENTOS_COSTOS_CONCEPTOS.DESCRIPCION AS DESCRIPCION_TIPO_MOVIMIENTO, " _
            & "ASIENTOS_COSTOS_DESTINOS.CANTIDAD AS PIVOTE " _
            & "FROM ASIENTOS_COSTOS_CONCEPTOS " _
            & "LEFT JOIN ASIENTOS_COSTOS_DESTINOS ON ASIENTOS_COSTOS_DESTINOS.REGISTRO_CUIT = ASIENTOS_COSTOS_CONCEPTOS.REGISTRO_CUIT AND ASIENTOS_COSTOS_DESTINOS.NUMERO_LOCAL = ASIENTOS_COSTOS_CONCEPTOS.NUMERO_LOCAL AND ASIENTOS_COSTOS_DESTINOS.REGISTRO_ASIENTOS_COSTOS_CONCEPTOS = ASIENTOS_COSTOS_CONCEPTOS.REGISTRO " _
            & "LEFT JOIN TABLA_CENTROS_COSTO ON TABLA_CENTROS_COSTO.REGISTRO_CUIT = ASIENTOS_COSTOS_DESTINOS.REGISTRO_CUIT AND TABLA_CENTROS_COSTO.REGISTRO = ASIENTOS_COSTOS_DESTINOS.REGISTRO_CENTRO_COSTO " _
            & "LEFT JOIN TABLA_CUENTAS_COSTOS ON TABLA_CUENTAS_COSTOS.REGISTRO_CUIT = ASIENTOS_COSTOS_CONCEPTOS.REGISTRO_CUIT AND TABLA_CUENTAS_COSTOS.REGISTRO = ASIENTOS_COSTOS_CONCEPTOS.REGISTRO_CUENTA_COSTO " _
            & "LEFT JOIN TIPOS_CONCEPTO_COSTO ON TIPOS_CONCEPTO_COSTO.TIPO = ASIENTOS_COSTOS_CONCEPTOS.TIPO_CONCEPTO " _
            & "LEFT JOIN TIPOS_MOVIMIENTO_ASIENTOS_COSTOS_CONCEPTOS ON TIPOS_MOVIMIENTO_ASIENTOS_COSTOS_CONCEPTOS.TIPO = ASIENTOS_COSTOS_CONCEPTOS.TIPO_MOVIMIENTO " _
            & ") AS P " _
            & "PIVOT (SUM(PIVOTE) FOR CODIGO_DESCRIPCION_CENTRO_COSTO IN  " & CENTROS_COSTO & ") AS ASIENTOS_COSTOS_CONCEPTOS"
    End Function

    ''' <summary>
    ''' Regenerates the cost of goods sold entries for a chosen period and for each checked point of
    ''' sale. The cost of goods sold account must be configured first.
    ''' </summary>
    Private Sub RegistroCostoMercaderiaToolStripButton1_Click(sender As Object, e As EventArgs) Handles RegistroCostoMercaderiaToolStripButton1.Click
        ' Integer.MinValue is what SELECT_REGISTRO_CUENTA_COSTO_MERCADERIA_VENDIDA returns when no
        ' cost of goods sold account is configured, and in that case the process is refused.
        If oTABLA_CUITS.SELECT_REGISTRO_CUENTA_COSTO_MERCADERIA_VENDIDA(mDB.REGISTRO_CUIT) = Integer.MinValue Then
            oMessageBox.MostrarError("Falta configurar la cuenta de costos para el costo de mercadería vendida.",
                                     "MOVIMIENTOS > ASIENTOS DE COSTOS > Registro automático de costo de mercadería vendida.",
                                     "",
                                     Nothing)
            Exit Sub
        End If
        With frmMovimientos_costos_asientos_mercderia_vendida
            .ShowDialog()
            If .CANCELADO = False Then
                Using cn As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER)
                    cn.Open()
                    Dim tr As SqlTransaction = cn.BeginTransaction
                    ' Each checked point of sale first has its entries for the period deleted and
                    ' then inserted again, so running the process twice for the same period does
                    ' not duplicate them. All points of sale share one transaction, so an error
                    ' before the commit leaves none of them changed.
                    For Each dtrPUNTOS_VENTA As DataSetMovimientos_costos_asientos_costos_mercaderia.TABLA_PUNTOS_VENTARow In .ds.TABLA_PUNTOS_VENTA
                        If dtrPUNTOS_VENTA.CHECKED = True Then
                            oVENTAS_FACTURAS.DELETE_ASIENTOS_COSTOS(tr,
                                                                    dtrPUNTOS_VENTA.NUMERO,
                                                                    GetAnioPeriodo(.txtPeriodo.Text),
                                                                    GetMesPeriodo(.txtPeriodo.Text))
                            oVENTAS_FACTURAS.INSERT_ASIENTOS_COSTOS(tr,
                                                                    dtrPUNTOS_VENTA.NUMERO,
                                                                    GetAnioPeriodo(.txtPeriodo.Text),
                                                                    GetMesPeriodo(.txtPeriodo.Text),
                                                                    oTABLA_CUITS.SELECT_REGISTRO_CUENTA_COSTO_MERCADERIA_VENDIDA(mDB.REGISTRO_CUIT))
                        End If
                    Next
                    tr.Commit()
                    MessageBox.Show("Proceso concluido.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End Using
            End If
            .Dispose()
        End With
    End Sub

    Private Sub MesPasadoToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles MesPasadoToolStripMenuItem1.Click
        dtREGISTROS.Rows.Clear()
        Using cn As New SqlConnection(mDB.CADENA_CONEXION_SQLSERVER)
            cn.Open()
            Dim SQL As String = SQL_PIVOT() & " WHERE ASIENTOS_COSTOS_CONCEPTOS.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT _
                & " AND ASIENTOS_COSTOS_CONCEPTOS.FECHA >= '" & Format(DateSerial(Date.Today.Year, Date.Today.Month - 1, 1), "yyyyMMdd") & "'" _
                & " AND ASIENTOS_COSTOS_CONCEPTOS.FECHA <= '" & Format(DateSerial(Date.Today.Year, Date.Today.Month, 0), "yyyyMMdd") & "'"
            Using da As New SqlDataAdapter(SQL, cn)
                dtREGISTROS.Rows.Clear()
                da.Fill(dtREGISTROS)
                Call TOTALIZA()
                If dg.Rows.Count = 0 Then
                    MessageBox.Show("No se encontraron registros.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            End Using
        End Using
    End Sub

    Private Sub VerGuardarCuadriculaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VerGuardarCuadriculaToolStripMenuItem.Click
        ' Stores the grid's current layout under NOMBRE_VISTA for the logged-in user.
        Call Module1.GuardarVista(dg, NOMBRE_VISTA, mDB.USUARIO)
    End Sub

    Private Sub VerCuadricualaUsuarioToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VerCuadricualaUsuarioToolStripMenuItem.Click
        ' Reloads the layout this user saved earlier.
        Call Module1.RestablecerVista(dg, NOMBRE_VISTA, mDB.USUARIO)
    End Sub

    Private Sub VerCuadriculaPredeterminadaToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles VerCuadriculaPredeterminadaToolStripMenuItem2.Click
        ' Reloads the layout stored under the name "DEFAULT" rather than under the user's own
        ' name.
        Call Module1.RestablecerVista(dg, NOMBRE_VISTA, "DEFAULT")
    End Sub

End Class
