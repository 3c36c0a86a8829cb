' Shows and maintains the destinations of one cost concept entry, which is chosen by the two
' public fields the caller sets before showing the form. Load reads the concept's cost account for
' display, fills dtREGISTROS with that concept's destinations and binds the table through
' bsREGISTROS to the grid. New, Modify and Delete each write inside a transaction that also
' recounts the concept's destined quantity. After the write they patch dtREGISTROS in place
' instead of reloading it. TOTALIZA runs after every change to sum quantity and amount over the
' table.
Imports Fenix_Datos_GT
Imports Fenix_Mensajes_Pantalla

Public Class frmMovimientos_asientos_costos_destinos
    ''' <summary>
    ''' Both keys must be set before the form loads. Load and every save use them to pick the
    ''' concept, and they are copied into the edit dialog.
    ''' </summary>
    Public PARAMETRO_NUMERO_LOCAL_ASIENTOS_COSTOS_CONCEPTOS As Byte
    Public PARAMETRO_REGISTRO_ASIENTOS_COSTOS_CONCEPTOS As Integer


    ''' <summary>
    ''' Local copy of the concept's destinations. Rows imported after each save land here, and
    ''' TOTALIZA sums this table.
    ''' </summary>
    Private dtREGISTROS As New DataTable
    ''' <summary>
    ''' Sits between the table and the grid so the rows stay sorted and a saved row can be located
    ''' by CLAVE_UNICA.
    ''' </summary>
    Private bsREGISTROS As New BindingSource

    Private Sub frmMovimientos_asientos_costos_destinos_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' Escape goes through the Exit button handler, so both ways of leaving close the form the
        ' same way.
        If e.KeyCode = Keys.Escape Then Call SalirToolStripButton1_Click(sender, e)
    End Sub
    Private Sub frmMovimientos_asientos_costos_destinos_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim SQL As String

        Using cn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()

            ' Only REGISTRO_CUENTA_COSTO is used from this query. Its description comes from a
            ' separate lookup, not from the joined columns.
            Using cm As New SqlClient.SqlCommand("SELECT ASIENTOS_COSTOS_CONCEPTOS.*, RIGHT('000' + LTRIM(STR(ASIENTOS_COSTOS_CONCEPTOS.NUMERO_LOCAL)), 3) + LTRIM(STR(ASIENTOS_COSTOS_CONCEPTOS.REGISTRO)) AS CLAVE_UNICA, ASIENTOS_COSTOS_CONCEPTOS.CANTIDAD - ASIENTOS_COSTOS_CONCEPTOS.CANTIDAD_DESTINADOS_ORDENES_COMPRA - ASIENTOS_COSTOS_CONCEPTOS.CANTIDAD_DESTINADOS_MANUAL - ASIENTOS_COSTOS_CONCEPTOS.CANTIDAD_DESTINADOS_RESUMEN_VENTAS AS EXCEDENTE, TABLA_CUENTAS_COSTOS.CODIGO AS CODIGO_CUENTA_COSTO, TABLA_CUENTAS_COSTOS.DESCRIPCION AS DESCRIPCION_CUENTA_COSTO, TIPOS_CONCEPTO_COSTO.DESCRIPCION AS DESCRIPCION_TIPO_CONCEPTO FROM ASIENTOS_COSTOS_CONCEPTOS LEFT JOIN TABLA_CUENTAS_COSTOS ON TABLA_CUENTAS_COSTOS.REGISTRO_CUIT = ASIENTOS_COSTOS_CONCEPTOS.REGISTRO_CUIT AND TABLA_CUENTAS_COSTOS.REGISTRO = ASIENTOS_COSTOS_CONCEPTOS.REGISTRO_CUENTA_COSTO LEFT JOIN TIPOS_CONCEPTO_COSTO ON TIPOS_CONCEPTO_COSTO.TIPO = ASIENTOS_COSTOS_CONCEPTOS.TIPO_CONCEPTO WHERE ASIENTOS_COSTOS_CONCEPTOS.REGISTRO_CUIT = @REGISTRO_CUIT AND ASIENTOS_COSTOS_CONCEPTOS.NUMERO_LOCAL = @NUMERO_LOCAL AND ASIENTOS_COSTOS_CONCEPTOS.REGISTRO = @REGISTRO", cn)
                cm.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                cm.Parameters.AddWithValue("@NUMERO_LOCAL", PARAMETRO_NUMERO_LOCAL_ASIENTOS_COSTOS_CONCEPTOS)
                cm.Parameters.AddWithValue("@REGISTRO", PARAMETRO_REGISTRO_ASIENTOS_COSTOS_CONCEPTOS)

                Dim dr As SqlClient.SqlDataReader = cm.ExecuteReader

                ' Reads only the first row returned. The three key parameters select the concept
                ' passed in.
                dr.Read()

                Me.txtCuenta_costos.Text = oTABLA_CUENTAS_COSTOS.SELECT_DESCRIPCION(CInt(dr.Item("REGISTRO_CUENTA_COSTO")))

                dr.Close()
            End Using
        End Using

        ' Appends the filter to the shared base query, so that query must end where a WHERE clause
        ' can follow.
        SQL = oASIENTOS_COSTOS_DESTINOS.SQL & " WHERE ASIENTOS_COSTOS_DESTINOS.REGISTRO_CUIT = @REGISTRO_CUIT AND ASIENTOS_COSTOS_DESTINOS.NUMERO_LOCAL_ASIENTOS_COSTOS_CONCEPTOS = @NUMERO_LOCAL_ASIENTOS_COSTOS_CONCEPTOS AND ASIENTOS_COSTOS_DESTINOS.REGISTRO_ASIENTOS_COSTOS_CONCEPTOS = @REGISTRO_ASIENTOS_COSTOS_CONCEPTOS"

        Using da As New SqlClient.SqlDataAdapter(SQL, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
            da.SelectCommand.Parameters.AddWithValue("@NUMERO_LOCAL_ASIENTOS_COSTOS_CONCEPTOS", PARAMETRO_NUMERO_LOCAL_ASIENTOS_COSTOS_CONCEPTOS)
            da.SelectCommand.Parameters.AddWithValue("@REGISTRO_ASIENTOS_COSTOS_CONCEPTOS", PARAMETRO_REGISTRO_ASIENTOS_COSTOS_CONCEPTOS)

            da.Fill(dtREGISTROS)

            bsREGISTROS.DataSource = dtREGISTROS
            ' Rows imported later are placed by this same sort: by date, then by registro.
            bsREGISTROS.Sort = "FECHA, REGISTRO"
        End Using

        ' Only the designer's columns show. dgcNumero_local and dgcRegistro must stay bound to the
        ' key columns, because Modify and Delete read the keys from them.
        dg.AutoGenerateColumns = False
        dg.DataSource = bsREGISTROS

        Call TOTALIZA()
    End Sub


    Private Sub NuevoToolStripButton1_Click(sender As Object, e As EventArgs) Handles NuevoToolStripButton1.Click
        ' Uses the dialog's default instance, and registro 0 asks it for a new destination. The
        ' instance is disposed at the end, so the next use gets a fresh one.
        With frmMovimientos_gastos_destino_grabar
            .PARAMETRO_REGISTRO_ASIENTOS_COSTOS_DESTINOS = 0
            .PARAMETRO_NUMERO_LOCAL_ASIENTOS_COSTOS_CONCEPTOS = Me.PARAMETRO_NUMERO_LOCAL_ASIENTOS_COSTOS_CONCEPTOS
            .PARAMETRO_REGISTRO_ASIENTOS_COSTOS_CONCEPTOS = Me.PARAMETRO_REGISTRO_ASIENTOS_COSTOS_CONCEPTOS
            .ShowDialog()

            If Not .CANCELADO Then
                Using cn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                    cn.Open()

                    ' The insert and the recount of destined quantity share this transaction. If
                    ' an exception leaves it uncommitted, disposing the connection rolls both
                    ' back.
                    Dim cx As SqlClient.SqlTransaction = cn.BeginTransaction
                    Dim REGISTRO_TABLA_CENTROS_COSTO As Integer = oTABLA_CENTROS_COSTO.get_SELECT_REGISTRO(.txtCodigo_centro_costos.Text)
                    Dim FECHA As Date

                    ' A blank or unreadable date becomes Nothing, which for Date is its minimum
                    ' value.
                    If Date.TryParse(.txtFecha.Text, FECHA) = False Then FECHA = Nothing

                    Dim NUMERO1_COMPROBANTE As Integer

                    ' A blank or non-numeric receipt number becomes Integer.MinValue, and the same
                    ' applies to the second number below.
                    If Integer.TryParse(.txtNumero1_comprobante.Text, NUMERO1_COMPROBANTE) = False Then NUMERO1_COMPROBANTE = Integer.MinValue

                    Dim NUMERO2_COMPROBANTE As Integer

                    If Integer.TryParse(.txtNumero2_comprobante.Text, NUMERO2_COMPROBANTE) = False Then NUMERO2_COMPROBANTE = Integer.MinValue

                    Dim PRECIO As Decimal = oASIENTOS_COSTOS_CONCEPTOS.SELECT_PRECIO(PARAMETRO_NUMERO_LOCAL_ASIENTOS_COSTOS_CONCEPTOS, PARAMETRO_REGISTRO_ASIENTOS_COSTOS_CONCEPTOS)
                    Dim IMPORTE As Decimal

                    ' The amount is the dialog's quantity times the concept's unit price, e.g. 2.5
                    ' × 40.00 = 100.00. The quantity text must convert with CDec.
                    IMPORTE = CDec(.txtCantidad.Text) * PRECIO
                    Dim REGISTRO_ASIENTOS_COSTOS_DESTINOS As Integer = oASIENTOS_COSTOS_DESTINOS.INSERT(cx, PARAMETRO_NUMERO_LOCAL_ASIENTOS_COSTOS_CONCEPTOS, PARAMETRO_REGISTRO_ASIENTOS_COSTOS_CONCEPTOS, TiposMovimientosAsientosCostosDestinosENUM.Manuales, FECHA, NUMERO1_COMPROBANTE, NUMERO2_COMPROBANTE, .txtDescripcion_comprobante.Text, REGISTRO_TABLA_CENTROS_COSTO, CDec(.txtCantidad.Text), IMPORTE)

                    ' Runs after the insert, so the concept's destined totals include the new row.
                    Call oASIENTOS_COSTOS_CONCEPTOS.UPDATE_CANTIDAD_DESTINADOS(cx, PARAMETRO_NUMERO_LOCAL_ASIENTOS_COSTOS_CONCEPTOS, PARAMETRO_REGISTRO_ASIENTOS_COSTOS_CONCEPTOS)

                    cx.Commit()

                    ' Fetches the saved row with the same query as the list, so it can be appended
                    ' without a full reload. The filter uses mDB.P_NUMERO_LOCAL and the registro
                    ' returned by the insert.
                    Using daASIENTOS_COSTOS_DESTINOS As New SqlClient.SqlDataAdapter(oASIENTOS_COSTOS_DESTINOS.SQL & " WHERE ASIENTOS_COSTOS_DESTINOS.REGISTRO_CUIT = @REGISTRO_CUIT AND ASIENTOS_COSTOS_DESTINOS.NUMERO_LOCAL = @NUMERO_LOCAL AND ASIENTOS_COSTOS_DESTINOS.REGISTRO = @REGISTRO", mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                        daASIENTOS_COSTOS_DESTINOS.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                        daASIENTOS_COSTOS_DESTINOS.SelectCommand.Parameters.AddWithValue("@NUMERO_LOCAL", mDB.P_NUMERO_LOCAL)
                        daASIENTOS_COSTOS_DESTINOS.SelectCommand.Parameters.AddWithValue("@REGISTRO", REGISTRO_ASIENTOS_COSTOS_DESTINOS)

                        Dim dtASIENTOS_COSTOS_DESTINOS As New DataTable

                        daASIENTOS_COSTOS_DESTINOS.Fill(dtASIENTOS_COSTOS_DESTINOS)
                        ' Rows(0) expects the fetch to return the row just committed.
                        dtREGISTROS.ImportRow(dtASIENTOS_COSTOS_DESTINOS.Rows(0))
                        ' The key is the local number padded to three digits followed by the
                        ' registro. For example, local 5 and registro 123 give "005123", which is
                        ' matched against CLAVE_UNICA.
                        bsREGISTROS.Position = bsREGISTROS.Find("CLAVE_UNICA", Format(mDB.P_NUMERO_LOCAL, "000") & REGISTRO_ASIENTOS_COSTOS_DESTINOS)
                    End Using

                    Call TOTALIZA()

                    MessageBox.Show("El registro ha sido grabado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End Using
            End If

            ' Runs whether or not the dialog was cancelled.
            .Dispose()
        End With
    End Sub
    ''' <summary>
    ''' Edits the selected destination. It follows the same flow as New, but updates the existing
    ''' row and then swaps the grid row for a fresh copy from the database.
    ''' </summary>
    Private Sub ModificarToolStripButton_Click(sender As Object, e As EventArgs) Handles ModificarToolStripButton.Click
        If dg.CurrentRow Is Nothing Then
            oMessageBox.MostrarError("No selecciono un registro.", "MOVIMIENTOS > ASIENTOS DE COSTOS > ESTABLECER DESTINOS > Modificar", "", Nothing)

            Exit Sub
        End If

        ' The keys come from the grid cells, not from the dialog, so the update and the refetch
        ' target the row that was selected.
        Dim NUMERO_LOCAL As Byte = CByte(dg.CurrentRow.Cells(Me.dgcNumero_local.Name).Value)
        Dim REGISTRO As Integer = CInt(dg.CurrentRow.Cells(Me.dgcRegistro.Name).Value)

        With frmMovimientos_gastos_destino_grabar
            .PARAMETRO_NUMERO_LOCAL_ASIENTOS_COSTOS_DESTINOS = NUMERO_LOCAL
            .PARAMETRO_REGISTRO_ASIENTOS_COSTOS_DESTINOS = REGISTRO
            .PARAMETRO_NUMERO_LOCAL_ASIENTOS_COSTOS_CONCEPTOS = Me.PARAMETRO_NUMERO_LOCAL_ASIENTOS_COSTOS_CONCEPTOS
            .PARAMETRO_REGISTRO_ASIENTOS_COSTOS_CONCEPTOS = Me.PARAMETRO_REGISTRO_ASIENTOS_COSTOS_CONCEPTOS
            .ShowDialog()

            If Not .CANCELADO Then
                Using cn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                    cn.Open()

                    Dim cx As SqlClient.SqlTransaction = cn.BeginTransaction
                    Dim REGISTRO_TABLA_CENTROS_COSTO As Integer = oTABLA_CENTROS_COSTO.get_SELECT_REGISTRO(.txtCodigo_centro_costos.Text)
                    Dim FECHA As Date

                    If Date.TryParse(.txtFecha.Text, FECHA) = False Then FECHA = Nothing

                    Dim NUMERO1_COMPROBANTE As Integer

                    If Integer.TryParse(.txtNumero1_comprobante.Text, NUMERO1_COMPROBANTE) = False Then NUMERO1_COMPROBANTE = Integer.MinValue

                    Dim NUMERO2_COMPROBANTE As Integer

                    If Integer.TryParse(.txtNumero2_comprobante.Text, NUMERO2_COMPROBANTE) = False Then NUMERO2_COMPROBANTE = Integer.MinValue

                    Dim PRECIO As Decimal = oASIENTOS_COSTOS_CONCEPTOS.SELECT_PRECIO(PARAMETRO_NUMERO_LOCAL_ASIENTOS_COSTOS_CONCEPTOS, PARAMETRO_REGISTRO_ASIENTOS_COSTOS_CONCEPTOS)
                    Dim IMPORTE As Decimal

                    IMPORTE = CDec(.txtCantidad.Text) * PRECIO

                    ' Passes Manuales as the movement type regardless of the type the row had,
                    ' followed by the same converted fields as New.
                    Call oASIENTOS_COSTOS_DESTINOS.UPDATE(cx, NUMERO_LOCAL, REGISTRO, Me.PARAMETRO_NUMERO_LOCAL_ASIENTOS_COSTOS_CONCEPTOS, Me.PARAMETRO_REGISTRO_ASIENTOS_COSTOS_CONCEPTOS, TiposMovimientosAsientosCostosDestinosENUM.Manuales, Integer.MinValue, FECHA, NUMERO1_COMPROBANTE, NUMERO2_COMPROBANTE, .txtDescripcion_comprobante.Text, REGISTRO_TABLA_CENTROS_COSTO, CDec(.txtCantidad.Text), IMPORTE)
                    Call oASIENTOS_COSTOS_CONCEPTOS.UPDATE_CANTIDAD_DESTINADOS(cx, PARAMETRO_NUMERO_LOCAL_ASIENTOS_COSTOS_CONCEPTOS, PARAMETRO_REGISTRO_ASIENTOS_COSTOS_CONCEPTOS)

                    cx.Commit()

                    ' Removing the bound row marks its DataRow deleted. AcceptChanges then drops
                    ' it from dtREGISTROS.Rows, so TOTALIZA never reads a deleted row (doing so
                    ' throws) and the fresh copy below does not sit beside the old one.
                    dg.Rows.Remove(dg.CurrentRow)

                    dtREGISTROS.AcceptChanges()

                    Using daASIENTOS_COSTOS_DESTINOS As New SqlClient.SqlDataAdapter(oASIENTOS_COSTOS_DESTINOS.SQL & " WHERE ASIENTOS_COSTOS_DESTINOS.REGISTRO_CUIT = @REGISTRO_CUIT AND ASIENTOS_COSTOS_DESTINOS.NUMERO_LOCAL = @NUMERO_LOCAL AND ASIENTOS_COSTOS_DESTINOS.REGISTRO = @REGISTRO", mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                        daASIENTOS_COSTOS_DESTINOS.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                        daASIENTOS_COSTOS_DESTINOS.SelectCommand.Parameters.AddWithValue("@NUMERO_LOCAL", NUMERO_LOCAL)
                        daASIENTOS_COSTOS_DESTINOS.SelectCommand.Parameters.AddWithValue("@REGISTRO", REGISTRO)

                        Dim dtASIENTOS_COSTOS_DESTINOS As New DataTable

                        daASIENTOS_COSTOS_DESTINOS.Fill(dtASIENTOS_COSTOS_DESTINOS)
                        dtREGISTROS.ImportRow(dtASIENTOS_COSTOS_DESTINOS.Rows(0))
                        ' Same three-digit key as in New, built here from the edited row's own
                        ' local number.
                        bsREGISTROS.Position = bsREGISTROS.Find("CLAVE_UNICA", Format(NUMERO_LOCAL, "000") & REGISTRO)
                    End Using

                    Call TOTALIZA()

                    MessageBox.Show("El registro ha sido grabado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End Using
            End If

            .Dispose()
        End With
    End Sub

    Private Sub SalirToolStripButton1_Click(sender As Object, e As EventArgs) Handles SalirToolStripButton1.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Deletes the selected destination after confirmation. No is the default button, so pressing
    ''' Enter keeps the row.
    ''' </summary>
    Private Sub QuitarToolStripButton_Click(sender As Object, e As EventArgs) Handles QuitarToolStripButton.Click
        If dg.CurrentRow Is Nothing Then
            oMessageBox.MostrarError("No selecciono un registro.", "MOVIMIENTOS > ASIENTOS DE COSTOS > DESTINOS > Modificar", "", Nothing)

            Exit Sub
        End If

        Dim NUMERO_LOCAL As Byte = CByte(dg.CurrentRow.Cells(Me.dgcNumero_local.Name).Value)
        Dim REGISTRO As Integer = CInt(dg.CurrentRow.Cells(Me.dgcRegistro.Name).Value)

        If MessageBox.Show("Ha seleccionado Borrar el registro. Está seguro?", "ATENCION", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.No Then Exit Sub

        ' The delete and the recount commit together, and the grid is changed only after the
        ' commit succeeds.
        Using cn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            cn.Open()

            Dim cx As SqlClient.SqlTransaction = cn.BeginTransaction

            Call oASIENTOS_COSTOS_DESTINOS.DELETE(cx, NUMERO_LOCAL, REGISTRO)
            Call oASIENTOS_COSTOS_CONCEPTOS.UPDATE_CANTIDAD_DESTINADOS(cx, PARAMETRO_NUMERO_LOCAL_ASIENTOS_COSTOS_CONCEPTOS, PARAMETRO_REGISTRO_ASIENTOS_COSTOS_CONCEPTOS)

            cx.Commit()
        End Using

        ' Same removal pattern as Modify: AcceptChanges drops the deleted row before the totals
        ' are recalculated.
        dg.Rows.Remove(dg.CurrentRow)

        dtREGISTROS.AcceptChanges()

        Call Me.TOTALIZA()

        MessageBox.Show("El registro ha sido borrado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    ''' <summary>
    ''' Sums CANTIDAD and IMPORTE over every row in dtREGISTROS, independent of the grid's sort.
    ''' Every row must hold a numeric value in both columns.
    ''' </summary>
    Private Sub TOTALIZA()
        Dim CANTIDAD As Decimal = 0
        Dim IMPORTE As Decimal = 0

        For Each dr As DataRow In dtREGISTROS.Rows
            CANTIDAD += CDec(dr.Item("CANTIDAD"))
            IMPORTE += CDec(dr.Item("IMPORTE"))
        Next

        ' For example, 1234.5 is shown as 1,234.50 and zero as 0.00, with the current culture's
        ' separators.
        Me.txtTotal_cantidad.Text = Format(CANTIDAD, "###,###,##0.00")
        Me.txtTotal_importe.Text = Format(IMPORTE, "###,###,##0.00")
    End Sub
End Class
