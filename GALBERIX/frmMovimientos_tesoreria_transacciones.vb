' Lists one company's treasury transactions in a grid and lets the user filter, add, edit, delete
' and reassign the cash-box number of them. Each query fills the shared dtREGISTROS table, which
' the grid sees through bsREGISTROS so the sort and text filter apply without reloading. Each
' reload or edit ends with TOTALIZA so the status bar matches the table. Add and edit open a
' dialog, then re-read only the saved row and import it, instead of reloading the whole list.
Imports Fenix_Datos_GT
Imports ZenlaNix
Imports Fenix_Seguridad_SQLServer_GT
Imports Fenix_Mensajes_Pantalla

Public Class frmMovimientos_tesoreria_transacciones

    ''' <summary>
    ''' In-memory rows of the current query; the primary key set on REGISTRO in the constructor lets
    ''' Rows.Find and Find("REGISTRO") work.
    ''' </summary>
    Dim dtREGISTROS As New DataTable
    Dim bsREGISTROS As New BindingSource
    ''' <summary>
    ''' Last query text; the filter handlers overwrite it, and RectificarNúmeroDeCaja runs it again
    ''' after its update.
    ''' </summary>
    Dim SQL As String = ""

    ''' <summary>
    ''' Key under which the grid layout is saved and restored per user.
    ''' </summary>
    Dim NOMBRE_VISTA As String = "Movimientos_tesoreria_transacciones"

    Public Sub New()

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Members of the SUPERVISORES group also see the creation date, modification date and user
        ' columns; everyone else gets them hidden.
        If oSEGURIDAD_USUARIOS_GRUPOS.EXISTE(mDB.USUARIO, "SUPERVISORES") Then
            dgcF_alta.Visible = True
            dgcF_modi.Visible = True
            dgcUsuario.Visible = True
        Else
            dgcF_alta.Visible = False
            dgcF_modi.Visible = False
            dgcUsuario.Visible = False
        End If

        SQL = oTRANSACCIONES_TESORERIA.SQL &
            " WHERE " &
            "TRANSACCIONES_TESORERIA.REGISTRO_CUIT = @REGISTRO_CUIT AND " &
            "TRANSACCIONES_TESORERIA.FECHA = @FECHA ORDER BY " &
            "TRANSACCIONES_TESORERIA.FECHA, TRANSACCIONES_TESORERIA.REGISTRO"

        ' Initial load: today's rows for the current company, with both values passed as
        ' parameters.
        Using dad As New SqlClient.SqlDataAdapter(SQL, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            dad.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
            dad.SelectCommand.Parameters.AddWithValue("@FECHA", Date.Today)
            dad.Fill(dtREGISTROS)
            dtREGISTROS.PrimaryKey = New DataColumn() {dtREGISTROS.Columns("REGISTRO")}
            bsREGISTROS.DataSource = dtREGISTROS
            ' Sorting the binding source keeps date and register order even for rows that
            ' ImportRow later appends at the end of the table.
            bsREGISTROS.Sort = "FECHA, REGISTRO"
            ' With column generation off, only the columns defined in the designer are shown.
            dg.AutoGenerateColumns = False
            dg.DataSource = bsREGISTROS
        End Using

    End Sub

    Private Sub frmMovimientosTesoreriaTransacciones_Load(sender As Object, e As EventArgs) Handles Me.Load

        ' In MDI mode the form sits at the top-left corner and may open maximized. Otherwise it
        ' uses the shared window size and sits 110 pixels below the menu form.
        If oConfiguracionLocal.INTERFAZ_MDI Then
            Me.Top = 0
            Me.Left = 0

            If oConfiguracionLocal.FORMS_MAXIMIZED Then Me.WindowState = FormWindowState.Maximized


        Else

            Me.Height = _HEIGHT_VENTANA
            Me.Width = _WIDTH_VENTANA

            Me.Top = frmMenu.Top + 110
            Me.Left = frmMenu.Left

        End If

    End Sub

    Private Sub FiltroHoyToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FiltroHoyToolStripMenuItem.Click

        txtBuscar.Text = ""

        ' Every filter clears the table first, so Fill replaces the rows instead of adding to
        ' them.
        dtREGISTROS.Rows.Clear()
        SQL = oTRANSACCIONES_TESORERIA.SQL & " WHERE TRANSACCIONES_TESORERIA.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT &
        " AND TRANSACCIONES_TESORERIA.FECHA = '" & Format(Date.Today, "yyyyMMdd") & "' ORDER BY TRANSACCIONES_TESORERIA.FECHA, TRANSACCIONES_TESORERIA.REGISTRO"

        Using dad As New SqlClient.SqlDataAdapter(SQL, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            dad.Fill(dtREGISTROS)
        End Using

        TOTALIZA()

    End Sub

    Private Sub FiltroEstaSemanaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FiltroEstaSemanaToolStripMenuItem.Click

        txtBuscar.Text = ""

        dtREGISTROS.Rows.Clear()
        ' Week runs Sunday to Saturday, because DayOfWeek is 0 on Sunday. On a Tuesday the 2nd,
        ' Day - 2 gives 0, which DateSerial rolls back to the last day of the previous month.
        SQL = oTRANSACCIONES_TESORERIA.SQL & " WHERE TRANSACCIONES_TESORERIA.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT &
        " AND TRANSACCIONES_TESORERIA.FECHA >= '" & Format(DateSerial(Date.Today.Year, Date.Today.Month, Date.Today.Day - CInt(Date.Today.DayOfWeek)), "yyyyMMdd") & "' AND TRANSACCIONES_TESORERIA.FECHA <= '" &
        Format(DateSerial(Date.Today.Year, Date.Today.Month, Date.Today.Day - CInt(Date.Today.DayOfWeek) + 6), "yyyyMMdd") & "' ORDER BY FECHA, REGISTRO"

        Using dad As New SqlClient.SqlDataAdapter(SQL, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            dad.Fill(dtREGISTROS)
        End Using

        TOTALIZA()

    End Sub

    Private Sub FiltroEsteMesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FiltroEsteMesToolStripMenuItem.Click

        txtBuscar.Text = ""

        dtREGISTROS.Rows.Clear()
        ' Day 0 of the next month is the last day of this month. In December, month 13 rolls over
        ' to January of the next year, and day 0 of it gives the 31st.
        SQL = oTRANSACCIONES_TESORERIA.SQL & " WHERE TRANSACCIONES_TESORERIA.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT &
        " AND TRANSACCIONES_TESORERIA.FECHA >= '" & Format(DateSerial(Date.Today.Year, Date.Today.Month, 1), "yyyyMMdd") &
        "' AND TRANSACCIONES_TESORERIA.FECHA <= '" &
        Format(DateSerial(Date.Today.Year, Date.Today.Month + 1, 0), "yyyyMMdd") &
        "' ORDER BY FECHA, REGISTRO"

        Using dad As New SqlClient.SqlDataAdapter(SQL, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            dad.Fill(dtREGISTROS)
        End Using

        TOTALIZA()

    End Sub

    Private Sub FiltroEsteAñoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FiltroEsteAñoToolStripMenuItem.Click

        txtBuscar.Text = ""

        dtREGISTROS.Rows.Clear()
        ' FECHA bounds are written as yyyyMMdd literals, the same text format the other period
        ' filters use.
        SQL = oTRANSACCIONES_TESORERIA.SQL & " WHERE TRANSACCIONES_TESORERIA.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT &
        " AND TRANSACCIONES_TESORERIA.FECHA >= '" & Format(DateSerial(Date.Today.Year, 1, 1), "yyyyMMdd") &
        "' AND TRANSACCIONES_TESORERIA.FECHA <= '" & Format(DateSerial(Date.Today.Year, 12, 31), "yyyyMMdd") & "' ORDER BY FECHA, REGISTRO"

        Using dad As New SqlClient.SqlDataAdapter(SQL, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            dad.Fill(dtREGISTROS)
        End Using

        TOTALIZA()

    End Sub

    Private Sub NuevoToolStripButton_Click(sender As Object, e As EventArgs) Handles NuevoToolStripButton.Click

        ' Exits silently when the user lacks add permission. The permission call handles any
        ' message.
        If oSeguridad.AGREGAR(mDB.USUARIO, "GESTION", "MOVIMIENTOS", "ASIENTOS DE TESORERIA") = False Then Exit Sub

        '-----------------------------------
        ' debemos verificar si el numero de caja viene en la tabla de configuracion
        '-----------------------------------
        Dim ParametroNumeroCaja As Int16

        ' Int16.MinValue marks no cash box configured for this workstation; the user then picks
        ' one, and a returned 0 means nothing was chosen, so the add is abandoned.
        If oConfiguracionLocalEmpresa.NUMERO_CAJA = Int16.MinValue Then
            oBuscar_numero_cajas.Buscar(True, 0)
            If oBuscar_numero_cajas.NUMERO = 0 Then Exit Sub
            ParametroNumeroCaja = oBuscar_numero_cajas.NUMERO
        Else
            ParametroNumeroCaja = oConfiguracionLocalEmpresa.NUMERO_CAJA
        End If
        '------------------------------------------------------------

        Dim frmABM As frmMovimientos_tesoreria_transacciones_grabar = frmMovimientos_tesoreria_transacciones_grabar
        frmABM.PARAMETRO_NUMERO_CAJA = ParametroNumeroCaja
        ' The dialog saves the transaction itself and, when not cancelled, leaves the new register
        ' number in PARAMETRO_REGISTRO.
        frmABM.ShowDialog()
        If frmABM.CANCELADO = False Then

            Dim dt As New DataTable

            Using dad As New SqlClient.SqlDataAdapter(oTRANSACCIONES_TESORERIA.SQL & " 
                                           WHERE 
                                           TRANSACCIONES_TESORERIA.REGISTRO_CUIT = @REGISTRO_CUIT AND 
                                           TRANSACCIONES_TESORERIA.REGISTRO = @REGISTRO",
                                           mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                dad.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                dad.SelectCommand.Parameters.AddWithValue("@REGISTRO", frmABM.PARAMETRO_REGISTRO)
                dad.Fill(dt)
            End Using
            ' Only the newly saved row is fetched and appended. It is added even when its date
            ' falls outside the active filter.
            dtREGISTROS.ImportRow(dt.Rows(0))
            ' Moves the grid cursor to the new row, found by register number in the sorted view.
            bsREGISTROS.Position = bsREGISTROS.Find("REGISTRO", frmABM.PARAMETRO_REGISTRO)

            TOTALIZA()

        End If
        ' Disposing the form's default instance makes the next access create a fresh form, so
        ' property values from this use do not carry over.
        frmABM.Dispose() : frmABM = Nothing

    End Sub

    Private Sub EstablecerFiltroToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BuscarParametrizadoToolStripMenuItem.Click

        txtBuscar.Text = ""

        Dim frmBuscar As frmBuscar_asientos_tesoreria2 = frmBuscar_asientos_tesoreria2
        frmBuscar.ShowDialog()
        If (frmBuscar.cancelado = False) Then
            dtREGISTROS.Rows.Clear()
            ' The search dialog returns a ready WHERE fragment that is joined after the company
            ' condition. Display order then comes from bsREGISTROS.Sort, since this query has no
            ' ORDER BY.
            SQL = oTRANSACCIONES_TESORERIA.SQL &
            " WHERE TRANSACCIONES_TESORERIA.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT &
            " AND " & frmBuscar.where

            Using dad As New SqlClient.SqlDataAdapter(SQL, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                dad.Fill(dtREGISTROS)
            End Using
            TOTALIZA()
        End If
        frmBuscar.Dispose() : frmBuscar = Nothing

    End Sub

    Private Sub ModificarToolStripButton_Click(sender As Object, e As EventArgs) Handles ModificarToolStripButton.Click

        If oSeguridad.MODIFICAR(mDB.USUARIO, "GESTION", "MOVIMIENTOS", "ASIENTOS DE TESORERIA") = False Then Exit Sub

        If dg.CurrentRow Is Nothing Then
            MessageBox.Show("Seleccione un comprobante.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        ' The register number is read through the column's name, so it does not depend on column
        ' order.
        Dim ParametroRegistro As Integer = CInt(dg.CurrentRow.Cells(dgcRegistro.Name).Value)
        Dim frmABM As frmMovimientos_tesoreria_transacciones_grabar = frmMovimientos_tesoreria_transacciones_grabar
        frmABM.PARAMETRO_REGISTRO = ParametroRegistro
        frmABM.ShowDialog()
        If frmABM.CANCELADO = False Then

            ' Removing the bound grid row deletes its DataRow. AcceptChanges then drops it from
            ' the table, so the re-read copy with the same REGISTRO can be imported under the
            ' primary key.
            dg.Rows.Remove(dg.CurrentRow)
            dtREGISTROS.AcceptChanges()

            Dim dt As New DataTable
            Using con As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                Using dad As New SqlClient.SqlDataAdapter(oTRANSACCIONES_TESORERIA.SQL & " WHERE TRANSACCIONES_TESORERIA.REGISTRO_CUIT = @REGISTRO_CUIT AND TRANSACCIONES_TESORERIA.REGISTRO = @REGISTRO", con)
                    dad.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                    dad.SelectCommand.Parameters.AddWithValue("@REGISTRO", ParametroRegistro)
                    dad.Fill(dt)
                End Using
            End Using
            ' Rows(0) expects the edited register to still exist for this company.
            dtREGISTROS.ImportRow(dt.Rows(0))
            bsREGISTROS.Position = bsREGISTROS.Find("REGISTRO", ParametroRegistro)

            TOTALIZA()

        End If
        frmABM.Dispose() : frmABM = Nothing

    End Sub

    Private Sub SalirToolStripButton_Click(sender As Object, e As EventArgs) Handles SalirToolStripButton.Click

        cmdSalir_Click(sender, e)

    End Sub

    Private Sub cmdSalir_Click(sender As Object, e As EventArgs) Handles cmdSalir.Click

        Me.Close()

    End Sub

    Private Sub BorrarToolStripButton_Click(sender As Object, e As EventArgs) Handles BorrarToolStripButton.Click

        If oSeguridad.BORRAR(mDB.USUARIO, "GESTION", "MOVIMIENTOS", "ASIENTOS DE TESORERIA") = False Then Exit Sub

        If IsNothing(dg.CurrentRow) Then
            MessageBox.Show("No seleccionó el registro.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If


        Dim ParametroRegistro As Integer = CInt(dg.CurrentRow.Cells(dgcRegistro.Name).Value)
        ' Finds the treasury entry linked to this transaction as a cheque transfer. The delete is
        ' refused if third-party cheques from that entry were already passed on or deposited.
        Dim TT_NUMERO_LOCAL As Integer = oASIENTOS_TESORERIA.SELECT_REGISTRO(mTiposGeneral.TiposMovimientosTesoreriaENUM.Traspaso_cheque, mDB.P_NUMERO_LOCAL, ParametroRegistro)
        If oASIENTOS_TESORERIA_CHEQUES_TERCEROS_PASADOS.SELECT_EXISTE_CHEQUES_TERCEROS_USADOS(mDB.P_NUMERO_LOCAL, TT_NUMERO_LOCAL) Then
            oMessageBox.MostrarError("No se puede anular el comprobante porque se encontraron cheques de terceros pasados o depositados.",
                                     "MOVIMIENTOS > ASIENTOS DE TESORERIA > Borrar", "", Nothing)
            Exit Sub
        End If

        ' Button2 makes No the default answer, so pressing Enter does not delete.
        If MessageBox.Show("Ha seleccionado Borrar el registro. Está seguro?",
                           "ATENCION", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.No Then Exit Sub

        ' Deletes in the database first, then removes the same row from the local table via the
        ' primary-key lookup.
        oTRANSACCIONES_TESORERIA.DELETE(ParametroRegistro)
        dtREGISTROS.Rows.Remove(dtREGISTROS.Rows.Find(ParametroRegistro))

        TOTALIZA()

        MessageBox.Show("El registro ha sido borrado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)

    End Sub

    Private Sub NuevoToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles NuevoToolStripMenuItem2.Click

        NuevoToolStripButton_Click(sender, e)

    End Sub

    Private Sub ModificarToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles ModificarToolStripMenuItem2.Click

        ModificarToolStripButton_Click(sender, e)

    End Sub

    Private Sub BorrarToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles BorrarToolStripMenuItem2.Click

        BorrarToolStripButton_Click(sender, e)

    End Sub

    ''' <summary>
    ''' Recomputes the status bar from every row in dtREGISTROS, not only those left by the text
    ''' filter, while the record count uses the grid's visible rows.
    ''' </summary>
    Private Sub TOTALIZA()

        Dim mTOTAL_INGRESOS As Decimal = 0
        Dim mTOTAL_EGRESOS As Decimal = 0
        ' CDec throws on a DBNull in either amount column.
        For Each R As DataRow In dtREGISTROS.Rows
            mTOTAL_INGRESOS += CDec(R.Item("importe_ingreso"))
            ' Egresos accumulate the negated column sum, and the saldo subtracts that. With
            ' ingresos totalling 100 and importe_egreso values summing to -30, egresos shows 30.00
            ' and saldo 70.00.
            mTOTAL_EGRESOS -= CDec(R.Item("importe_egreso"))
        Next
        ' The format groups thousands and keeps two decimals: 1234.5 becomes 1,234.50, using the
        ' current culture's separators.
        TotalIngresosToolStripStatusLabel2.Text = "TOTAL INGRESOS: $ " & Format(mTOTAL_INGRESOS, "###,###,##0.00")
        TotalEgresosToolStripStatusLabel3.Text = "TOTAL EGRESOS: $ " & Format(mTOTAL_EGRESOS, "###,###,##0.00")
        SaldoToolStripStatusLabel2.Text = "SALDO: $ " & Format(mTOTAL_INGRESOS - mTOTAL_EGRESOS, "###,###,##0.00")

        RegistrosToolStripStatusLabel.Text = "REGISTROS: " & dg.Rows.Count.ToString

    End Sub

    Private Sub RectificarNúmeroDeCajaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RectificarNúmeroDeCajaToolStripMenuItem.Click

        If oSeguridad.MODIFICAR(mDB.USUARIO, "GESTION", "MOVIMIENTOS", "ASIENTOS DE TESORERIA") = False Then Exit Sub

        ' With no selected rows, the current row is selected so the loop below has at least that
        ' one row to update.
        If dg.SelectedRows.Count = 0 Then
            If IsNothing(dg.CurrentRow) Then
                oMessageBox.MostrarError("Seleccione un registro.", "MOVIMIENTOS > ASIENTOS DE TESORERIA", "", Nothing)
                Exit Sub
            Else
                dg.CurrentRow.Selected = True
            End If
        End If

        Dim mREGISTRO As Integer = 0
        ' Remembers the current register so the cursor can return to it after the reload.
        If dg.CurrentRow Is Nothing = False Then mREGISTRO = CInt(dg.CurrentRow.Cells(dgcRegistro.Name).Value) Else mREGISTRO = 0

        ' A result of 0 from the cash-box picker cancels without changing anything.
        If oBuscar_numero_cajas.Buscar(False, 0) = 0 Then Exit Sub
        Dim GridNumeroCaja As Int16 = oBuscar_numero_cajas.NUMERO

        Using cn As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))

            cn.Open()

            ' All selected rows get the new cash-box number in one transaction and are committed
            ' together.
            Dim tr As SqlClient.SqlTransaction = cn.BeginTransaction
            For Each R As DataGridViewRow In dg.SelectedRows
                Dim REGISTRO As Integer = CInt(R.Cells(dgcRegistro.Name).Value)
                oTRANSACCIONES_TESORERIA.UPDATE_NUMERO_CAJA(tr, REGISTRO, GridNumeroCaja)
            Next
            tr.Commit()

            ' Re-runs the last query in SQL, binding the company and today's date for the
            ' @REGISTRO_CUIT and @FECHA placeholders it may contain.
            Using dad As New SqlClient.SqlDataAdapter(SQL, cn)
                dad.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                dad.SelectCommand.Parameters.AddWithValue("@FECHA", Date.Today)

                dtREGISTROS.Rows.Clear()

                dad.Fill(dtREGISTROS)
                bsREGISTROS.Position = bsREGISTROS.Find("REGISTRO", mREGISTRO)

                TOTALIZA()


            End Using

        End Using

        MessageBox.Show("El registro ha sido grabado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)

    End Sub

    Private Sub ConsultaMediosPagoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ConsultaMediosPagoToolStripMenuItem.Click

        If IsNothing(dg.CurrentRow) Then
            MessageBox.Show("Seleccione un registro.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        Dim REGISTRO As Integer = CInt(dg.CurrentRow.Cells(dgcRegistro.Name).Value)

        Dim frmDET As frmMovimientos_ordenes_pago_consulta_medios_pago = frmMovimientos_ordenes_pago_consulta_medios_pago
        ' Maps the grid's register to the local number and register of the linked cheque-transfer
        ' treasury entry, which the payment-methods dialog needs.
        frmDET.PARAMETRO_NUMERO_LOCAL = oASIENTOS_TESORERIA.SELECT_NUMERO_LOCAL(mTiposGeneral.TiposMovimientosTesoreriaENUM.Traspaso_cheque, mDB.P_NUMERO_LOCAL, REGISTRO)
        frmDET.PARAMETRO_REGISTRO = oASIENTOS_TESORERIA.SELECT_REGISTRO(mTiposGeneral.TiposMovimientosTesoreriaENUM.Traspaso_cheque, mDB.P_NUMERO_LOCAL, REGISTRO)
        frmDET.ShowDialog()
        frmDET.Dispose()

    End Sub

    Private Sub txtBuscar_TextChanged(sender As Object, e As EventArgs) Handles txtBuscar.TextChanged

        ' Builds a DataView LIKE filter on TEXTO_BUSCAR. Single quotes are doubled and the
        ' characters [, * and % are wrapped in brackets so they match literally: typing 50% gives
        ' LIKE '%50[%]%'. The period filters reset the box to empty, which produces LIKE '%%'.
        Dim mFiltroIN As String = "TEXTO_BUSCAR LIKE '%" & txtBuscar.Text.Replace("'", "''").Replace("[", "[[]").Replace("*", "[*]").Replace("%", "[%]") & "%'"
        bsREGISTROS.Filter = mFiltroIN

    End Sub

    Private Sub txtBuscar_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtBuscar.KeyPress

        ' Passes the key to the shared handler with the Text mode of KeyPressedENUM.
        KeyPressed(e, mTiposGeneral.KeyPressedENUM.Text)

    End Sub

    Private Sub VerGuardarCuadriculaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VerGuardarCuadriculaToolStripMenuItem.Click

        ' Stores the grid's current layout under NOMBRE_VISTA for this user.
        GuardarVista(dg, NOMBRE_VISTA, mDB.USUARIO)

    End Sub

    Private Sub VerCuadricualaUsuarioToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VerCuadricualaUsuarioToolStripMenuItem.Click

        RestablecerVista(dg, NOMBRE_VISTA, mDB.USUARIO)

    End Sub

    Private Sub VerCuadriculaPredeterminadaToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles VerCuadriculaPredeterminadaToolStripMenuItem2.Click

        ' "DEFAULT" loads the shared layout instead of the user's own.
        RestablecerVista(dg, NOMBRE_VISTA, "DEFAULT")

    End Sub

    Private Sub FiltroMesPasadoToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles FiltroMesPasadoToolStripMenuItem1.Click

        txtBuscar.Text = ""

        dtREGISTROS.Rows.Clear()
        ' Month - 1 is 0 in January, which DateSerial rolls back to December of the previous year.
        ' Day 0 of the current month is the last day of the previous month.
        SQL = oTRANSACCIONES_TESORERIA.SQL & " WHERE TRANSACCIONES_TESORERIA.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT &
       " AND TRANSACCIONES_TESORERIA.FECHA >= '" & Format(DateSerial(Date.Today.Year, Date.Today.Month - 1, 1), "yyyyMMdd") & "' AND TRANSACCIONES_TESORERIA.FECHA <= '" &
       Format(DateSerial(Date.Today.Year, Date.Today.Month, 0), "yyyyMMdd") &
       "' ORDER BY FECHA, REGISTRO"

        Using dad As New SqlClient.SqlDataAdapter(SQL, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            dad.Fill(dtREGISTROS)
        End Using

        TOTALIZA()

    End Sub

End Class
