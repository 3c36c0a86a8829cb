' Lists the point-of-sale Z closures of the current REGISTRO_CUIT, loading today's closures on
' open and replacing the list from the date-range menus or a parameterized search. Each load
' clears dtRegistros, fills it with the base SQL of oPUNTOS_VENTAS_CIERRES_Z plus a WHERE clause,
' and then calls TOTALIZA. TOTALIZA writes the total and the row count to the status bar and
' paints cells whose amounts disagree with their counterpart columns. After the new and modify
' dialogs, only the affected row is re-read and imported, not the whole list. Delete removes the
' record in a transaction and then drops the grid row.
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mDB
Imports ZenlaNix
Imports Fenix_Mensajes_Pantalla


Public Class frmMovimientos_pv_cierre_z

    ''' <summary>
    ''' Shared by every handler of the form. Its primary key (NUMERO_LOCAL, REGISTRO) is set only in
    ''' Load, and ModificarToolStripButton1_Click relies on that key for Rows.Find.
    ''' </summary>
    Dim dtRegistros As New DataTable
    Dim bsRegistros As New BindingSource
    ''' <summary>
    ''' Key under which the grid layout is saved and restored, either per user or under "DEFAULT".
    ''' </summary>
    Dim NOMBRE_VISTA As String = "Movimientos_pv_cierre_z"

    Private Sub frmMovimientos_pv_tiquesz_Load(sender As Object, e As EventArgs) Handles MyBase.Load


        'CALCULO POSICION_______________________________________
        If oConfiguracionLocal.INTERFAZ_MDI Then
            ' Under the MDI interface the form goes to the top-left corner of the parent and may
            ' open maximized.
            Me.Top = 0
            Me.Left = 0
            If oConfiguracionLocal.FORMS_MAXIMIZED Then
                Me.WindowState = FormWindowState.Maximized
            End If

        Else
            ' Without MDI the window takes a fixed size and sits 110 pixels below the top of the
            ' menu form, aligned with its left edge.
            Me.Height = Fenix_Datos_GT.mCONSTANTES._HEIGHT_VENTANA
            Me.Width = Fenix_Datos_GT.mCONSTANTES._WIDTH_VENTANA
            Me.Top = frmMenu.Top + 110
            Me.Left = frmMenu.Left
        End If


        ' The REGISTRO_CUIT filter begins every query on this screen, so other companies' closures
        ' never enter the list.
        Dim SQL As String = oPUNTOS_VENTAS_CIERRES_Z.SQL & " WHERE PUNTOS_VENTAS_CIERRES_Z.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT


        ' FECHA is compared against a yyyyMMdd text literal. The same format is used by all the
        ' range filters below.
        SQL = SQL & " AND PUNTOS_VENTAS_CIERRES_Z.FECHA = '" & Format(Date.Today, "yyyyMMdd") & "'"


        Using da As New SqlClient.SqlDataAdapter(SQL, mDB.CADENA_CONEXION_SQLSERVER)

            ' Rows are cleared before Fill, so the new result does not append to or merge with the
            ' previous rows.
            dtRegistros.Rows.Clear()
            da.Fill(dtRegistros)
            ' The key is set after Fill because the table starts empty and gets its columns from
            ' the first Fill.
            dtRegistros.PrimaryKey = {dtRegistros.Columns("NUMERO_LOCAL"), dtRegistros.Columns("REGISTRO")}
            bsRegistros.DataSource = dtRegistros
            bsRegistros.Sort = "FECHA, NUMERO1, NUMERO2, F_ALTA"
            ' Only the designer columns are shown. TOTALIZA reads cells by those names, for
            ' example dgcImporte_total_facturado_df.
            dg.AutoGenerateColumns = False
            dg.DataSource = bsRegistros

            TOTALIZA()


        End Using


    End Sub


    Private Sub FiltroHoyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FiltroHoyToolStripMenuItem.Click
        Dim SQL As String = oPUNTOS_VENTAS_CIERRES_Z.SQL & " WHERE PUNTOS_VENTAS_CIERRES_Z.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT
        SQL = SQL & " AND PUNTOS_VENTAS_CIERRES_Z.FECHA = '" & Format(Date.Today, "yyyyMMdd") & "'"

        ' The adapter is given the connection string, so it opens and closes its own connection.
        Using ad As New SqlClient.SqlDataAdapter(SQL, mDB.CADENA_CONEXION_SQLSERVER)


            dtRegistros.Rows.Clear()
            ad.Fill(dtRegistros)

            TOTALIZA()

            ' The count is read after TOTALIZA from the grid, which shows the refilled table
            ' through bsRegistros.
            If dg.Rows.Count = 0 Then
                MessageBox.Show("No se encontraron registros.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            End If

        End Using
    End Sub

    Private Sub frmMovimientos_pv_tiquesz_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape
                cmdSalir_Click(sender, e)
        End Select
    End Sub

    ''' <summary>
    ''' The week runs from Sunday (DayOfWeek 0) to Saturday. On a Wednesday the 15th (DayOfWeek 3)
    ''' the range is the 12th to the 18th. DateSerial carries out-of-range days into the
    ''' neighbouring month, so on a Tuesday the 2nd the day 0 becomes the last day of the previous
    ''' month.
    ''' </summary>
    Private Sub FiltroEstaSemanaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FiltroEstaSemanaToolStripMenuItem.Click

        dtRegistros.Rows.Clear()

        Using cn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER)

            cn.Open()

            Dim SQL As String = oPUNTOS_VENTAS_CIERRES_Z.SQL & " WHERE PUNTOS_VENTAS_CIERRES_Z.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT

            SQL = SQL & " AND PUNTOS_VENTAS_CIERRES_Z.FECHA >= '" &
                Format(DateSerial(Date.Today.Year, Date.Today.Month, Date.Today.Day - Date.Today.DayOfWeek), "yyyyMMdd") &
                "' AND PUNTOS_VENTAS_CIERRES_Z.FECHA <= '" &
                Format(DateSerial(Date.Today.Year, Date.Today.Month, Date.Today.Day - Date.Today.DayOfWeek + 6), "yyyyMMdd") & "'"

            Using da As New SqlClient.SqlDataAdapter(SQL, cn)

                dtRegistros.Rows.Clear()
                da.Fill(dtRegistros)

                TOTALIZA()

                If dg.Rows.Count = 0 Then
                    MessageBox.Show("No se encontraron registros.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                End If

            End Using

        End Using

    End Sub

    ''' <summary>
    ''' Day 0 of the next month is the last day of the current one. In February of a leap year this
    ''' gives the 29th. In December, month 13 rolls into January of the next year, and day 0 gives
    ''' the 31st.
    ''' </summary>
    Private Sub FiltroEsteMesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FiltroEsteMesToolStripMenuItem.Click

        dtRegistros.Rows.Clear()

        Using cn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER)
            cn.Open()


            Dim SQL As String = oPUNTOS_VENTAS_CIERRES_Z.SQL & " WHERE PUNTOS_VENTAS_CIERRES_Z.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT

            SQL = SQL & " AND PUNTOS_VENTAS_CIERRES_Z.FECHA >= '" &
                Format(DateSerial(Date.Today.Year, Date.Today.Month, 1), "yyyyMMdd") &
                "' AND PUNTOS_VENTAS_CIERRES_Z.FECHA <= '" &
                Format(DateSerial(Date.Today.Year, Date.Today.Month + 1, 0), "yyyyMMdd") & "'"

            Using da As New SqlClient.SqlDataAdapter(SQL, cn)

                dtRegistros.Rows.Clear()
                da.Fill(dtRegistros)

                TOTALIZA()

                If dg.Rows.Count = 0 Then
                    MessageBox.Show("No se encontraron registros.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                End If

            End Using


        End Using


    End Sub

    ''' <summary>
    ''' The range covers the whole calendar year, from January 1 to December 31.
    ''' </summary>
    Private Sub FiltroEsteAñoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FiltroEsteAñoToolStripMenuItem.Click
        dtRegistros.Rows.Clear()
        Using cn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER)
            cn.Open()

            Dim SQL As String = oPUNTOS_VENTAS_CIERRES_Z.SQL & " WHERE PUNTOS_VENTAS_CIERRES_Z.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT
            SQL = SQL & " AND PUNTOS_VENTAS_CIERRES_Z.FECHA >= '" & Format(DateSerial(Date.Today.Year, 1, 1), "yyyyMMdd") &
                "' AND PUNTOS_VENTAS_CIERRES_Z.FECHA <= '" & Format(DateSerial(Date.Today.Year, 12, 31), "yyyyMMdd") & "'"

            Using da As New SqlClient.SqlDataAdapter(SQL, cn)

                dtRegistros.Rows.Clear()
                da.Fill(dtRegistros)
                TOTALIZA()

                If dg.Rows.Count = 0 Then
                    MessageBox.Show("No se encontraron registros.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                End If

            End Using

        End Using
    End Sub

    ''' <summary>
    ''' frmBuscar_cierre_z1 builds SQL_WHERE, and this handler appends it after an AND to the
    ''' company filter.
    ''' </summary>
    Private Sub EstablecerFiltroToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BuscarParametrizadoToolStripMenuItem.Click

        Dim f As frmBuscar_cierre_z1 = frmBuscar_cierre_z1

        f.ShowDialog()

        ' The list is replaced only when the dialog was not cancelled. In either case the dialog
        ' is disposed afterwards.
        If Not f.CANCELADO Then


            dtRegistros.Rows.Clear()
            Using cn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER)
                cn.Open()

                Dim SQL As String = oPUNTOS_VENTAS_CIERRES_Z.SQL & " WHERE PUNTOS_VENTAS_CIERRES_Z.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT
                SQL = SQL & " AND " & f.SQL_WHERE

                Using da As New SqlClient.SqlDataAdapter(SQL, cn)

                    dtRegistros.Rows.Clear()
                    da.Fill(dtRegistros)

                    TOTALIZA()

                    If dg.Rows.Count = 0 Then
                        MessageBox.Show("No se encontraron registros.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                    End If

                End Using


            End Using
        End If
        f.Dispose()
        f = Nothing

    End Sub

    ''' <summary>
    ''' Sums importe_total_facturado_df over the table for the status bar, then checks each grid
    ''' row. Each DF and NC amount is compared with its _s counterpart. An empty cell is marked as
    ''' Decimal.MinValue, and any pair holding that marker is skipped.
    ''' </summary>
    Private Sub TOTALIZA()


        Dim importe As Decimal = 0

        For Each dr As DataRow In dtRegistros.Rows
            ' Reading a field of a deleted DataRow throws, so rows pending deletion are left out
            ' of the sum.
            If dr.RowState <> DataRowState.Deleted Then
                importe += CDec(dr("importe_total_facturado_df"))
            End If
        Next


        For Each f As DataGridViewRow In dg.Rows

            Dim a, a1, a2, a3, a4, a5, a6, a7, a8, a9,
                w, w1, w2, w3, w4, w5, w6, w7, w8, w9 As Decimal

            If f.Cells("dgcImporte_total_facturado_df").Value IsNot DBNull.Value Then
                a = f.Cells("dgcImporte_total_facturado_df").Value
            Else
                a = Decimal.MinValue
            End If

            If f.Cells("dgcImporte_total_iva_df").Value IsNot DBNull.Value Then
                a1 = f.Cells("dgcImporte_total_iva_df").Value
            Else
                a1 = Decimal.MinValue
            End If

            If f.Cells("dgcImporte_total_tributos_df").Value IsNot DBNull.Value Then
                a2 = f.Cells("dgcImporte_total_tributos_df").Value
            Else
                a2 = Decimal.MinValue
            End If

            If f.Cells("dgcImporte_total_facturado_nc").Value IsNot DBNull.Value Then
                a3 = f.Cells("dgcImporte_total_facturado_nc").Value
            Else
                a3 = Decimal.MinValue
            End If

            If f.Cells("dgcImporte_total_iva_nc").Value IsNot DBNull.Value Then
                a4 = f.Cells("dgcImporte_total_iva_nc").Value
            Else
                a4 = Decimal.MinValue
            End If

            If f.Cells("dgcImporte_total_tributos_nc").Value IsNot DBNull.Value Then
                a5 = f.Cells("dgcImporte_total_tributos_nc").Value
            Else
                a5 = Decimal.MinValue
            End If

            If f.Cells("dgcImporte_total_facturado_df_s").Value IsNot DBNull.Value Then
                w = f.Cells("dgcImporte_total_facturado_df_s").Value
            Else
                w = Decimal.MinValue
            End If

            If f.Cells("dgcImporte_total_iva_df_s").Value IsNot DBNull.Value Then
                w1 = f.Cells("dgcImporte_total_iva_df_s").Value
            Else
                w1 = Decimal.MinValue
            End If

            ' The _s credit-note values are negated before the comparison. A credit note of 500
            ' against an _s value of -500 gives w3 = 500 and a difference of 0.
            If f.Cells("dgcImporte_total_facturado_nc_s").Value IsNot DBNull.Value Then
                w3 = -CDec(f.Cells("dgcImporte_total_facturado_nc_s").Value)
            Else
                w3 = Decimal.MinValue
            End If

            If f.Cells("dgcImporte_total_iva_nc_s").Value IsNot DBNull.Value Then
                w4 = -CDec(f.Cells("dgcImporte_total_iva_nc_s").Value)
            Else
                w4 = Decimal.MinValue
            End If

            ' A difference of more than 1 paints the cell dark red. For a = 1000.00, w = 1001.50
            ' paints it, and w = 1000.80 does not.
            If a <> Decimal.MinValue And w <> Decimal.MinValue Then
                If Math.Abs(a - w) > 1 Then
                    f.Cells("dgcImporte_total_facturado_df").Style.BackColor = Color.DarkRed
                End If
            End If

            If a1 <> Decimal.MinValue And w1 <> Decimal.MinValue Then
                If Math.Abs(a1 - w1) > 1 Then
                    f.Cells("dgcImporte_total_iva_df").Style.BackColor = Color.DarkRed
                End If
            End If

            If a3 <> Decimal.MinValue And w3 <> Decimal.MinValue Then
                If Math.Abs(a3 - w3) > 1 Then
                    f.Cells("dgcImporte_total_facturado_nc").Style.BackColor = Color.DarkRed
                End If
            End If

            If a4 <> Decimal.MinValue And w4 <> Decimal.MinValue Then
                If Math.Abs(a4 - w4) > 1 Then
                    f.Cells("dgcImporte_total_iva_nc").Style.BackColor = Color.DarkRed
                End If
            End If

        Next

        ' The total is formatted with grouping and two decimals. For example 1234567.5 shows as
        ' 1,234,567.50, with separators that follow the current culture.
        TotalToolStripStatusLabel2.Text = "TOTAL: $ " & Format(importe, "###,###,##0.00")
        RegistrosToolStripStatusLabel.Text = "REGISTROS: " & dg.Rows.Count.ToString


    End Sub

    Private Sub NuevoToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NuevoToolStripButton1.Click

        ' A new closure needs an activity type set in the local company parameters.
        ' TiposActividadENUM.Ninguno stops here.
        If oConfiguracionLocalEmpresa.TIPO_ACTIVIDAD = TiposActividadENUM.Ninguno Then
            oMessageBox.MostrarError("Tipo de actividad inválido.", "MOVIMIENTOS > CIERRES Z > Nuevo",
                                "Ingrese por parámetros locales y establezca el tipo de actividad.", Nothing)
            Return
        End If


        Dim f As frmMovimientos_cierre_z_nuevo = frmMovimientos_cierre_z_nuevo

        ' Both keys are passed as Nothing so the dialog starts a new record. On return, the dialog
        ' holds the keys of the record it saved.
        f.PARAMETRO_NUMERO_LOCAL = Nothing
        f.PARAMETRO_REGISTRO = Nothing
        f.PARAMETRO_TIPO_ACTIVIDAD = oConfiguracionLocalEmpresa.TIPO_ACTIVIDAD

        f.ShowDialog()

        If Not f.cancelado Then

            ' The connection is never opened here. Fill opens it and closes it again.
            Using cn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER)

                Dim SQL As String = oPUNTOS_VENTAS_CIERRES_Z.SQL & " WHERE PUNTOS_VENTAS_CIERRES_Z.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT
                SQL = SQL & " AND PUNTOS_VENTAS_CIERRES_Z.NUMERO_LOCAL = " & f.PARAMETRO_NUMERO_LOCAL
                SQL = SQL & " AND PUNTOS_VENTAS_CIERRES_Z.REGISTRO = " & f.PARAMETRO_REGISTRO

                Using da As New SqlClient.SqlDataAdapter(SQL, cn)

                    Dim dtX As New DataTable
                    da.Fill(dtX)
                    ' Only the saved record is added to the list. It is imported even when its
                    ' date falls outside the current filter.
                    dtRegistros.ImportRow(dtX.Rows(0))

                    ' CLAVE_UNICA is the local number padded to three digits followed by the
                    ' register. Local 2 with register 145 gives "002145".
                    bsRegistros.Position = bsRegistros.Find("CLAVE_UNICA", Format(f.PARAMETRO_NUMERO_LOCAL, "000") & f.PARAMETRO_REGISTRO)
                    TOTALIZA()

                End Using
            End Using
        End If
        f.Dispose()
        f = Nothing

    End Sub

    Private Sub ModificarToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ModificarToolStripButton1.Click

        If dg.CurrentRow Is Nothing Then
            Return
        End If

        Dim f As frmMovimientos_cierre_z_nuevo = frmMovimientos_cierre_z_nuevo

        ' The dialog receives the keys of the current row and edits that record.
        f.PARAMETRO_NUMERO_LOCAL = dg.CurrentRow.Cells(dgcNumero_local.Name).Value
        f.PARAMETRO_REGISTRO = dg.CurrentRow.Cells(dgcRegistro.Name).Value
        f.PARAMETRO_TIPO_ACTIVIDAD = oConfiguracionLocalEmpresa.TIPO_ACTIVIDAD

        f.ShowDialog()


        If Not f.cancelado Then
            ' The old copy is removed by primary key before the refreshed row is imported, so the
            ' key is not duplicated in the table.
            dtRegistros.Rows.Remove(dtRegistros.Rows.Find({f.PARAMETRO_NUMERO_LOCAL, f.PARAMETRO_REGISTRO}))

            Dim SQL As String = oPUNTOS_VENTAS_CIERRES_Z.SQL & " WHERE PUNTOS_VENTAS_CIERRES_Z.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT
            SQL = SQL & " AND PUNTOS_VENTAS_CIERRES_Z.NUMERO_LOCAL = " & f.PARAMETRO_NUMERO_LOCAL
            SQL = SQL & " AND PUNTOS_VENTAS_CIERRES_Z.REGISTRO = " & f.PARAMETRO_REGISTRO

            Using da As New SqlClient.SqlDataAdapter(SQL, mDB.CADENA_CONEXION_SQLSERVER)

                Dim dtX As New DataTable
                da.Fill(dtX)
                dtRegistros.ImportRow(dtX.Rows(0))

                bsRegistros.Position = bsRegistros.Find("CLAVE_UNICA", Format(f.PARAMETRO_NUMERO_LOCAL, "000") & f.PARAMETRO_REGISTRO)
                TOTALIZA()

            End Using
        End If
        f.Dispose()
        f = Nothing


    End Sub

    Private Sub BorrarToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BorrarToolStripButton1.Click

        If dg.CurrentRow Is Nothing Then
            oMessageBox.MostrarError("No ha seleccionado el registro.", "Borrar TIQUEZ.", "Haga click en Buscar para mostrar los registro y luego click en la fila que desea eliminar.", Nothing)
            Return
        End If


        ' Button2 makes No the default answer, so pressing Enter does not delete.
        If MessageBox.Show("Está seguro que desea borrar el registro?" + vbNewLine + vbNewLine +
                       "Continua?", "ATENCION", MessageBoxButtons.YesNo,
                       MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = System.Windows.Forms.DialogResult.No Then
            Return
        End If

        Dim NUMERO_LOCAL As Byte = dg.CurrentRow.Cells(dgcNumero_local.Name).Value
        Dim REGISTRO As Integer = dg.CurrentRow.Cells(dgcRegistro.Name).Value

        ' A closure that already has a daily-summary date is posted. It cannot be deleted until
        ' that posting is reverted.
        If oPUNTOS_VENTAS_CIERRES_Z.SELECT_FECHA_RESUMEN_DIARIO(NUMERO_LOCAL, REGISTRO) <> Nothing Then
            oMessageBox.MostrarError("Este tique se halla contabilizado.", "Borrar Tique Z.",
                                     "No se admite elimiar un Tique Z que esté contabilizado. Antes de borrar este registro deberá Revertir el proceso de contabilizar.", Nothing)
            Return
        End If


        Using cn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER)

            cn.Open()
            Dim Tr As SqlClient.SqlTransaction = cn.BeginTransaction

            ' The delete runs inside a transaction that is committed right after it.
            Call oPUNTOS_VENTAS_CIERRES_Z.DELETE(Tr, NUMERO_LOCAL, REGISTRO)

            Tr.Commit()


        End Using

        ' Removing the grid row deletes the bound DataRow. AcceptChanges then drops it from
        ' dtRegistros for good.
        dg.Rows.Remove(dg.CurrentRow)
        dtRegistros.AcceptChanges()

        MessageBox.Show("El registro ha sido borrado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)


    End Sub

    Private Sub SalirToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalirToolStripButton1.Click
        cmdSalir_Click(sender, e)
    End Sub

    Private Sub cmdSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    Private Sub ElMesPasadoToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ElMesPasadoToolStripMenuItem1.Click

        dtRegistros.Rows.Clear()

        Using cn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER)
            cn.Open()

            Dim SQL As String = oPUNTOS_VENTAS_CIERRES_Z.SQL & " WHERE PUNTOS_VENTAS_CIERRES_Z.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT

            ' The range runs from day 1 of the previous month to day 0 of the current month, which
            ' is the last day of the previous month. In January, month 0 rolls back to December of
            ' the previous year.
            SQL = SQL & " AND PUNTOS_VENTAS_CIERRES_Z.FECHA >= '" &
                    Format(DateSerial(Date.Today.Year, Date.Today.Month - 1, 1), "yyyyMMdd") &
                    "' AND PUNTOS_VENTAS_CIERRES_Z.FECHA <= '" &
                    Format(DateSerial(Date.Today.Year, Date.Today.Month, 0), "yyyyMMdd") & "'"

            Using da As New SqlClient.SqlDataAdapter(SQL, cn)

                dtRegistros.Rows.Clear()
                da.Fill(dtRegistros)
                TOTALIZA()

                If dg.Rows.Count = 0 Then
                    MessageBox.Show("No se encontraron registros.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                End If

            End Using

        End Using

    End Sub

    Private Sub ImprimirZToolStripButton1_Click(sender As Object, e As EventArgs) Handles ImprimirZToolStripButton1.Click

        ' The Z print dialog is shown modally and disposed right after, so the next opening starts
        ' a fresh instance.
        Dim f As frmMovimientos_cierreZ = frmMovimientos_cierreZ
        f.ShowDialog()
        f.Dispose()

    End Sub

    Private Sub VerGuardarCuadriculaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VerGuardarCuadriculaToolStripMenuItem.Click
        ' Stores the current column layout of dg under NOMBRE_VISTA for the logged-in user.
        GuardarVista(dg, NOMBRE_VISTA, mDB.USUARIO)
    End Sub

    Private Sub VerCuadricualaUsuarioToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VerCuadricualaUsuarioToolStripMenuItem.Click
        RestablecerVista(dg, NOMBRE_VISTA, mDB.USUARIO)
    End Sub

    Private Sub VerCuadriculaPredeterminadaToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles VerCuadriculaPredeterminadaToolStripMenuItem2.Click
        ' "DEFAULT" loads the predefined layout instead of the user's own.
        RestablecerVista(dg, NOMBRE_VISTA, "DEFAULT")
    End Sub

    Private Sub ImprimirControlZToolStripButton1_Click(sender As Object, e As EventArgs) Handles ImprimirControlZToolStripButton1.Click

        If dg.CurrentRow Is Nothing Then
            Return
        End If

        ' The control report uses the keys of the current row. It returns at once when no row is
        ' current.
        Dim NUMERO_LOCAL As Byte = dg.CurrentRow.Cells(dgcNumero_local.Name).Value
        Dim REGISTRO As Integer = dg.CurrentRow.Cells(dgcRegistro.Name).Value

        oMovimientos_cierreZ.ControlCierreZ(NUMERO_LOCAL, REGISTRO)


    End Sub
End Class
