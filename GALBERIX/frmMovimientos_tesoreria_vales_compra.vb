' Lists, creates, edits, deletes, annuls and prints purchase vouchers (vales de compra) in a grid,
' for a form shown from the main menu. Every query appends a WHERE clause to oVALES_COMPRA.SQL and
' fills the single table dtREGISTROS, which feeds the grid through the BindingSource bs. After
' each change the affected record is read back by REGISTRO and imported into dtREGISTROS rather
' than reloading the whole list. Rows removed through the grid stay in the table as deleted rows
' until AcceptChanges runs, so every change path calls it before TOTALIZA rebuilds the status-bar
' count and amount totals. Each action first checks the user's permission through oSeguridad, and
' batch actions check each voucher with oVALES_COMPRA before touching it.
Imports Fenix_Datos_GT
Imports ZenlaNix
Imports Fenix_Seguridad_SQLServer_GT
Imports Fenix_Mensajes_Pantalla

''' <summary>
''' Form that owns the voucher grid; dtREGISTROS is the only data source, and handlers keep it in
''' step with the database one record at a time.
''' </summary>
Public Class frmMovimientos_tesoreria_vales_compra

    Private Sub SalirToolStripButton_Click(sender As Object, e As EventArgs) Handles SalirToolStripButton.Click
        Close()
    End Sub

    ''' <summary>
    ''' Shows the audit columns only to members of SUPERVISORES, then binds the grid to an empty
    ''' result so its columns exist before any filter runs.
    ''' </summary>
    Sub New()
        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        If oSEGURIDAD_USUARIOS_GRUPOS.EXISTE(mDB.USUARIO, "SUPERVISORES") = True Then
            ' Creation date, modification date and user columns are visible only to supervisors;
            ' everyone else gets the same grid without them.
            dgcF_alta.Visible = True
            dgcF_modi.Visible = True
            dgcUsuario.Visible = True
        Else
            dgcF_alta.Visible = False
            dgcF_modi.Visible = False
            dgcUsuario.Visible = False
        End If

        Using CN As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            CN.Open()
            ' "WHERE 1 = 0" returns no rows but still gives the adapter the column schema, so
            ' dtREGISTROS has every column the grid and TOTALIZA read before any search is made.
            Dim SQL As String = oVALES_COMPRA.SQL + " WHERE 1 = 0"
            Using DA As New SqlClient.SqlDataAdapter(SQL, CN)
                ' Clearing before Fill keeps the table empty in case the constructor's table
                ' already held rows.
                dtREGISTROS.Rows.Clear()
                DA.Fill(dtREGISTROS)
                bs.DataSource = dtREGISTROS
                ' Sorting the BindingSource by REGISTRO keeps rows that are imported later, which
                ' are appended at the end of the table, shown in record order.
                bs.Sort = "REGISTRO"
                ' The grid columns are defined in the designer and bound by name, so automatic
                ' generation is turned off to avoid duplicate columns from the query.
                dg.AutoGenerateColumns = False
                dg.DataSource = bs
                ' With no rows this shows a count of zero and totals of 0.00.
                TOTALIZA()
            End Using
        End Using

    End Sub

#Region "TABLA"

    ''' <summary>
    ''' Single in-memory copy of the listed vouchers; every filter clears and refills it, and every
    ''' edit imports the record again after it is changed.
    ''' </summary>
    Private dtREGISTROS As New DataTable
    ''' <summary>
    ''' Sits between dtREGISTROS and the grid, giving the sort order and the Find/Position calls
    ''' used to select a record after it is reloaded.
    ''' </summary>
    Private bs As New BindingSource

#End Region

#Region "VISTAS"

    ''' <summary>
    ''' Key under which the grid layout is saved and restored for each user or for "DEFAULT".
    ''' </summary>
    Private NOMBRE_VISTA As String = "Movimientos_tesoreria_vales_compra"

#End Region

    ''' <summary>
    ''' In an MDI interface the window goes to the top-left corner and is maximized if configured;
    ''' otherwise it takes the fixed window size and opens just below the menu form.
    ''' </summary>
    Private Sub frmMovimientos_tesoreria_vales_compra_Load(sender As Object, e As EventArgs) Handles Me.Load
        If oConfiguracionLocal.INTERFAZ_MDI = True Then
            Me.Top = 0
            Me.Left = 0

            If oConfiguracionLocal.FORMS_MAXIMIZED = True Then
                Me.WindowState = FormWindowState.Maximized
            End If
        Else
            Me.Height = _HEIGHT_VENTANA
            Me.Width = _WIDTH_VENTANA

            ' Placed 110 pixels below the top of the menu form and aligned with its left edge, so
            ' the menu stays visible above the window.
            Me.Top = My.Forms.frmMenu.Top + 110
            Me.Left = My.Forms.frmMenu.Left
        End If
    End Sub

    ''' <summary>
    ''' Escape closes the form through the same path as the exit button; when a child control has
    ''' focus, the form only gets the key if KeyPreview is on.
    ''' </summary>
    Private Sub frmMovimientos_tesoreria_vales_compra_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Call SalirToolStripButton_Click(sender, e)
    End Sub


    ''' <summary>
    ''' Opens the search dialog and, unless it was cancelled, replaces the list with the vouchers of
    ''' the current REGISTRO_CUIT that match the condition the dialog builds.
    ''' </summary>
    Private Sub BuscarParametrizadoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BuscarParametrizadoToolStripMenuItem.Click
        ' The dialog is the form's default instance; it is disposed at the end, so the next search
        ' creates a new one instead of reusing the previous dialog's fields.
        With frmBuscar_tesoreria_vales_compra1
            .ShowDialog()
            If .CANCELADO = False Then
                dtREGISTROS.Rows.Clear()
                Using CN As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                    CN.Open()
                    ' PARAMETRO_WHERE is condition text from the dialog, appended as SQL after the
                    ' REGISTRO_CUIT filter joined with AND, so it must be a complete boolean
                    ' expression.
                    Dim SQL As String = oVALES_COMPRA.SQL + " WHERE VALES_COMPRA.REGISTRO_CUIT = @REGISTRO_CUIT AND " + .PARAMETRO_WHERE
                    Using DA As New SqlClient.SqlDataAdapter(SQL, CN)
                        DA.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                        dtREGISTROS.Rows.Clear()
                        DA.Fill(dtREGISTROS)
                        TOTALIZA()
                        ' The grid row count is read after TOTALIZA, and an empty result only
                        ' shows a notice; the list is already cleared at that point.
                        If dg.Rows.Count = 0 Then MessageBox.Show("No se encontraron registros.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End Using
                End Using
            End If
            .Dispose()
        End With
    End Sub

    ''' <summary>
    ''' Shows the row count and the sums of IMPORTE, IMPORTE_PAGADO and IMPORTE_USADO over
    ''' dtREGISTROS in the status bar; callers that removed grid rows must call AcceptChanges first.
    ''' </summary>
    Private Sub TOTALIZA()
        ' The count comes from the grid while the sums come from the table, so both must reflect
        ' the same rows when this runs.
        RegistrosToolStripStatusLabel.Text = "REGISTROS: " & dg.Rows.Count.ToString

        Dim _TOTAL_IMPORTE As Decimal = 0
        Dim _TOTAL_IMPORTE_PAGADO As Decimal = 0
        Dim _TOTAL_IMPORTE_USADO As Decimal = 0

        Dim dr As DataRow
        ' Every row in dtREGISTROS is read, so a row left in the Deleted state would throw when
        ' its fields are read, and CDec fails on DBNull; each amount column must hold a value.
        For Each dr In dtREGISTROS.Rows
            _TOTAL_IMPORTE += CDec(dr("IMPORTE"))
            _TOTAL_IMPORTE_PAGADO += CDec(dr("IMPORTE_PAGADO"))
            _TOTAL_IMPORTE_USADO += CDec(dr("IMPORTE_USADO"))
        Next
        ' Fixed two-decimal format, for example a sum of 1234.5 shows as 1234.50.
        Total_importeToolStripStatusLabel3.Text = Format(_TOTAL_IMPORTE, "0.00")
        Total_importe_pagadoToolStripStatusLabel4.Text = Format(_TOTAL_IMPORTE_PAGADO, "0.00")
        Total_importe_usadoToolStripStatusLabel5.Text = Format(_TOTAL_IMPORTE_USADO, "0.00")
    End Sub

    ''' <summary>
    ''' Lists the vouchers of the current REGISTRO_CUIT whose FECHA equals today.
    ''' </summary>
    Private Sub FiltroHoyToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FiltroHoyToolStripMenuItem.Click
        Using CN As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            CN.Open()
            Dim SQL As String = oVALES_COMPRA.SQL + " WHERE VALES_COMPRA.REGISTRO_CUIT = @REGISTRO_CUIT AND VALES_COMPRA.FECHA = @FECHA"
            Using DA As New SqlClient.SqlDataAdapter(SQL, CN)
                DA.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                ' The date is sent as a yyyyMMdd string, a form SQL Server reads as a date
                ' regardless of the session language, and it matches FECHA exactly.
                DA.SelectCommand.Parameters.AddWithValue("@FECHA", Format(Date.Today, "yyyyMMdd"))
                dtREGISTROS.Rows.Clear()
                DA.Fill(dtREGISTROS)
                TOTALIZA()
                If dg.Rows.Count = 0 Then MessageBox.Show("No se encontraron registros.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' Lists vouchers dated within the current Sunday-to-Saturday week, both ends included.
    ''' </summary>
    Private Sub FiltroEstaSemanaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FiltroEstaSemanaToolStripMenuItem.Click
        dtREGISTROS.Rows.Clear()
        Using CN As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            CN.Open()
            Dim SQL As String = oVALES_COMPRA.SQL + " WHERE VALES_COMPRA.REGISTRO_CUIT = @REGISTRO_CUIT AND VALES_COMPRA.FECHA >= @FECHA_DESDE AND VALES_COMPRA.FECHA <= @FECHA_HASTA"
            Using DA As New SqlClient.SqlDataAdapter(SQL, CN)
                DA.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                ' DayOfWeek counts Sunday as 0, so subtracting it gives the week's Sunday;
                ' DateSerial rolls a day below 1 into the previous month, for example a Tuesday
                ' that is day 2 of the month gives day 0, the last day of the previous month.
                DA.SelectCommand.Parameters.AddWithValue("@FECHA_DESDE", Format(DateSerial(Date.Today.Year, Date.Today.Month, Date.Today.Day - Date.Today.DayOfWeek), "yyyyMMdd"))
                ' Sunday plus six is Saturday; a day beyond the month's length rolls forward into
                ' the next month in the same way.
                DA.SelectCommand.Parameters.AddWithValue("@FECHA_HASTA", Format(DateSerial(Date.Today.Year, Date.Today.Month, Date.Today.Day - Date.Today.DayOfWeek + 6), "yyyyMMdd"))
                dtREGISTROS.Rows.Clear()
                DA.Fill(dtREGISTROS)
                TOTALIZA()
                If dg.Rows.Count = 0 Then MessageBox.Show("No se encontraron registros.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End Using
        End Using
    End Sub


    ''' <summary>
    ''' Lists vouchers from the first to the last day of the current month.
    ''' </summary>
    Private Sub FiltroEsteMesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FiltroEsteMesToolStripMenuItem.Click
        dtREGISTROS.Rows.Clear()
        Using CN As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            CN.Open()
            Dim SQL As String = oVALES_COMPRA.SQL + " WHERE VALES_COMPRA.REGISTRO_CUIT = @REGISTRO_CUIT AND VALES_COMPRA.FECHA >= @FECHA_DESDE AND VALES_COMPRA.FECHA <= @FECHA_HASTA"
            Using DA As New SqlClient.SqlDataAdapter(SQL, CN)
                DA.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                DA.SelectCommand.Parameters.AddWithValue("@FECHA_DESDE", Format(DateSerial(Date.Today.Year, Date.Today.Month, 1), "yyyyMMdd"))
                ' Day 0 of the next month is the last day of this month; in month 12, month 13
                ' rolls into January of the next year, and day 0 of it gives December 31.
                DA.SelectCommand.Parameters.AddWithValue("@FECHA_HASTA", Format(DateSerial(Date.Today.Year, Date.Today.Month + 1, 0), "yyyyMMdd"))
                dtREGISTROS.Rows.Clear()
                DA.Fill(dtREGISTROS)
                TOTALIZA()
                If dg.Rows.Count = 0 Then MessageBox.Show("No se encontraron registros.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End Using
        End Using
    End Sub


    ''' <summary>
    ''' Lists vouchers dated anywhere in the current calendar year, January 1 to December 31
    ''' inclusive.
    ''' </summary>
    Private Sub FiltroEsteAñoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FiltroEsteAñoToolStripMenuItem.Click
        dtREGISTROS.Rows.Clear()
        Using CN As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            CN.Open()
            Dim SQL As String = oVALES_COMPRA.SQL + " WHERE VALES_COMPRA.REGISTRO_CUIT = @REGISTRO_CUIT AND VALES_COMPRA.FECHA >= @FECHA_DESDE AND VALES_COMPRA.FECHA <= @FECHA_HASTA"
            Using DA As New SqlClient.SqlDataAdapter(SQL, CN)
                DA.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                DA.SelectCommand.Parameters.AddWithValue("@FECHA_DESDE", Format(DateSerial(Date.Today.Year, 1, 1), "yyyyMMdd"))
                DA.SelectCommand.Parameters.AddWithValue("@FECHA_HASTA", Format(DateSerial(Date.Today.Year, 12, 31), "yyyyMMdd"))
                dtREGISTROS.Rows.Clear()
                DA.Fill(dtREGISTROS)
                TOTALIZA()
                If dg.Rows.Count = 0 Then MessageBox.Show("No se encontraron registros.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' Creates as many new series "A" vouchers as the dialog's quantity asks for, all in one
    ''' transaction, then prints them and adds them to the grid.
    ''' </summary>
    Private Sub NuevoToolStripButton1_Click(sender As Object, e As EventArgs) Handles NuevoToolStripButton1.Click
        If oSeguridad.AGREGAR(mDB.USUARIO, "GESTION", "MOVIMIENTOS", "VALES DE COMPRA") = True Then
            Dim _REGISTRO As Integer
            ' Starts empty and grows by one slot per inserted voucher, so it ends up holding
            ' exactly the REGISTRO values created in this call.
            Dim REGISTROS_A_IMPRIMIR() As Integer = {}
            Dim _CANCELADO As Boolean
            With frmMovimientos_tesoreria_vales_compra_grabar
                .ShowDialog()
                If .CANCELADO = False Then
                    Using CN As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                        CN.Open()
                        Dim TRA As SqlClient.SqlTransaction = CN.BeginTransaction()
                        ' The quantity and the other fields are parsed from the dialog's text
                        ' boxes; a parse error throws before Commit, and disposing the connection
                        ' then rolls back the open transaction, so no voucher from this batch is
                        ' saved.
                        For a = 0 To Integer.Parse(.txtCantidad.Text) - 1
                            ' The last number is read inside the same transaction, so each pass
                            ' sees the voucher inserted by the previous pass; for example, a last
                            ' number of 41 and a quantity of 3 give 42, 43 and 44.
                            Dim _NUMERO = oVALES_COMPRA.SELECT_ULTIMO_NUMERO(TRA, "A") + 1
                            ' New vouchers get today's date, series "A", the entered amount, and
                            ' zero for both paid and used amounts.
                            _REGISTRO = oVALES_COMPRA.INSERT(TRA, Integer.Parse(.txtNumero_cliente.Text), Date.Today, "A", _NUMERO, Decimal.Parse(.txtImporte.Text), 0, 0, .txtObservaciones.Text, Integer.MinValue, Integer.MinValue, oConfiguracionLocalEmpresa.NUMERO_UNIDAD_NEGOCIO)
                            ' ReDim Preserve keeps the earlier entries while adding slot a.
                            ReDim Preserve REGISTROS_A_IMPRIMIR(a)
                            REGISTROS_A_IMPRIMIR(a) = _REGISTRO
                        Next
                        ' Printing and reloading only happen after this commit, so the printed
                        ' vouchers are ones already saved.
                        TRA.Commit()
                        _CANCELADO = False
                    End Using
                Else
                    _CANCELADO = True
                End If
                .Dispose()
            End With

            ' _CANCELADO is set only inside the dialog block, which runs before the dialog is
            ' disposed; the code after it depends only on this flag and the collected REGISTRO
            ' values.
            If _CANCELADO = False Then
                ' Printing runs before the records are read back, so a failure while reloading
                ' does not stop the printing.
                oMovimientos_tesoreria_vales_compra.Imprimir(REGISTROS_A_IMPRIMIR)

                '**** RECUPERA EL REGISTRO GRABADO *****************************************
                If REGISTROS_A_IMPRIMIR.Count > 0 Then
                    Using CN As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                        CN.Open()
                        ' Each new record is read back one by one and imported; dt.Rows(0) expects
                        ' the freshly committed record to be found under the current
                        ' REGISTRO_CUIT.
                        For a = 0 To REGISTROS_A_IMPRIMIR.Count - 1
                            Dim SQL As String = oVALES_COMPRA.SQL + " WHERE VALES_COMPRA.REGISTRO_CUIT = @REGISTRO_CUIT AND VALES_COMPRA.REGISTRO = @REGISTRO"
                            Using DA As New SqlClient.SqlDataAdapter(SQL, CN)
                                DA.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                                DA.SelectCommand.Parameters.AddWithValue("@REGISTRO", REGISTROS_A_IMPRIMIR(a))
                                Dim dt As New DataTable
                                DA.Fill(dt)
                                dtREGISTROS.ImportRow(dt.Rows(0))
                                ' _REGISTRO still holds the last value inserted, so the grid ends
                                ' up positioned on the last voucher created.
                                bs.Position = bs.Find("REGISTRO", _REGISTRO)
                                TOTALIZA()
                            End Using
                        Next
                    End Using
                End If
                '****************************************************************************

                MessageBox.Show("El registro ha sido grabado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Saves the changes made in the edit dialog to the selected voucher, then replaces its grid
    ''' row with the stored record.
    ''' </summary>
    Private Sub ModificarToolStripButton1_Click(sender As Object, e As EventArgs) Handles ModificarToolStripButton1.Click
        If oSeguridad.MODIFICAR(mDB.USUARIO, "GESTION", "MOVIMIENTOS", "VALES DE COMPRA") = True Then
            If dg.CurrentRow Is Nothing Then
                oMessageBox.MostrarError("Seleccione una fila.", "MOVIMIENTOS > TESORERIA > Vales de crédito", "", Nothing)
                Exit Sub
            End If
            ' The REGISTRO key is read before the dialog opens, so the update and the reload both
            ' target this record even if the grid selection changes.
            Dim _REGISTRO As Integer = dg.CurrentRow.Cells(dgcRegistro.Name).Value

            Dim _CANCELADO As Boolean
            With frmMovimientos_tesoreria_vales_compra_modificar
                .PARAMETRO_REGISTRO = _REGISTRO
                .ShowDialog()
                If .CANCELADO = False Then
                    Using CN As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                        CN.Open()
                        Dim TRA As SqlClient.SqlTransaction = CN.BeginTransaction()
                        ' Date, series, number, and the paid and used amounts are all taken from
                        ' the dialog's text boxes, so any of them can be changed here, unlike
                        ' creation, where they are fixed.
                        Call oVALES_COMPRA.UPDATE(TRA, Integer.Parse(.txtNumero_cliente.Text), _REGISTRO, Date.Parse(.txtFecha.Text), .txtSerie.Text, Integer.Parse(.txtNumero.Text), Decimal.Parse(.txtImporte.Text), Decimal.Parse(.txtImporte_pagado.Text), Decimal.Parse(.txtImporte_usado.Text), .txtObservaciones.Text, oConfiguracionLocalEmpresa.NUMERO_UNIDAD_NEGOCIO)
                        TRA.Commit()
                        _CANCELADO = False
                    End Using
                Else
                    _CANCELADO = True
                End If
                .Dispose()
            End With

            If _CANCELADO = False Then
                ' The old row is removed and the updated record is imported, so computed or joined
                ' columns from oVALES_COMPRA.SQL are refreshed as well.
                dg.Rows.Remove(dg.CurrentRow)
                Using CN As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                    CN.Open()
                    Dim SQL As String = oVALES_COMPRA.SQL + " WHERE VALES_COMPRA.REGISTRO_CUIT = @REGISTRO_CUIT AND VALES_COMPRA.REGISTRO = @REGISTRO"
                    Using DA As New SqlClient.SqlDataAdapter(SQL, CN)
                        DA.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                        DA.SelectCommand.Parameters.AddWithValue("@REGISTRO", _REGISTRO)
                        Dim dt As New DataTable
                        DA.Fill(dt)
                        dtREGISTROS.ImportRow(dt.Rows(0))
                        ' Find returns the record's index in the sorted view, which puts the
                        ' current row back on the edited voucher.
                        bs.Position = bs.Find("REGISTRO", _REGISTRO)
                    End Using
                End Using
                ' Removes the deleted old row from the table for good, so TOTALIZA does not read
                ' it.
                dtREGISTROS.AcceptChanges()
                TOTALIZA()
                MessageBox.Show("El registro ha sido grabado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Deletes the selected vouchers one at a time; each one is skipped if it has a used amount or
    ''' a derived voucher, and the user can stop after each skip.
    ''' </summary>
    Private Sub BorrarToolStripButton1_Click(sender As Object, e As EventArgs) Handles BorrarToolStripButton1.Click
        If oSeguridad.BORRAR(mDB.USUARIO, "GESTION", "MOVIMIENTOS", "VALES DE COMPRA") = True Then
            If IsNothing(dg.CurrentRow) Then
                MessageBox.Show("No seleccionó el registro.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            ' With no full-row selection, the current row is selected so the batch always covers
            ' at least one record.
            If dg.SelectedRows.Count = 0 Then dg.CurrentRow.Selected = True
            ' Any answer other than No goes ahead; the default button is No.
            If MessageBox.Show("Está seguro que desea borrar " & dg.SelectedRows.Count & " registros ?", "ATENCION", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) <> vbNo Then
                Dim _BORRADOS As Integer = 0
                ' The upper bound is read once at the start; each pass handles SelectedRows(0) and
                ' then either removes it or deselects it, so the next selected row moves to index
                ' 0.
                For a = 0 To dg.SelectedRows.Count - 1
                    Dim _REGISTRO As Integer = dg.SelectedRows(0).Cells(dgcRegistro.Name).Value
                    Dim _CANCELA_PROCESO As Boolean = False

                    ' A voucher that has been used, even in part, is never deleted.
                    If oVALES_COMPRA.SELECT_IMPORTE_USADO(_REGISTRO) <> 0 Then
                        _CANCELA_PROCESO = True
                        oMessageBox.MostrarError("No puede eliminar porque el importe usado no es cero.", "ARCHIVOS > PROVEEDORES", "", Nothing)
                    End If
                    If _CANCELA_PROCESO = False Then
                        ' A voucher that has a derived voucher, such as a contravale created from
                        ' it, is kept as well.
                        If oVALES_COMPRA.EXISTE_REGISTRO_DERIVADO(_REGISTRO) = True Then
                            _CANCELA_PROCESO = True
                            oMessageBox.MostrarError("No puede eliminar porque el exite un vale derivado.", "ARCHIVOS > PROVEEDORES", "", Nothing)
                        End If
                    End If

                    If _CANCELA_PROCESO = False Then
                        Using CN As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                            CN.Open()
                            ' Each voucher has its own transaction, so vouchers deleted before the
                            ' user stops stay deleted.
                            Dim TRA As SqlClient.SqlTransaction = CN.BeginTransaction()
                            oVALES_COMPRA.DELETE(TRA, _REGISTRO)
                            TRA.Commit()
                            ' The row is removed from the grid only after the commit, which keeps
                            ' the grid in step with the database.
                            dg.Rows.Remove(dg.SelectedRows(0))
                            _BORRADOS += 1
                        End Using
                    Else
                        ' Deselecting the skipped row moves the next selected row to index 0 for
                        ' the next pass.
                        dg.SelectedRows(0).Selected = False
                        If MessageBox.Show("Desea suspender el proceso?", "ATENCION", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = vbYes Then
                            Exit For
                        End If
                    End If
                Next
                ' Clears the rows left in the Deleted state by the grid removals before the totals
                ' are counted again.
                dtREGISTROS.AcceptChanges()
                TOTALIZA()
                ' The Integer count is used as a Boolean: any nonzero count shows the summary, and
                ' zero shows nothing.
                If _BORRADOS Then
                    oMessageBox.MostrarInformacion(_BORRADOS & " registros han sido borrados.", "MOVIMIENTOS > VALES DE COMPRA > Borrar")
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Checks that the selected voucher can get a contravale, lets the contravale dialog handle it,
    ''' then adds the new record the dialog reports to the grid.
    ''' </summary>
    Private Sub GenerarUnContravaleToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles GenerarUnContravaleToolStripMenuItem.Click
        If oSeguridad.AGREGAR(mDB.USUARIO, "GESTION", "MOVIMIENTOS", "GENERAR CONTRAVALE") = True Then
            If dg.CurrentRow Is Nothing Then
                oMessageBox.MostrarError("Seleccione el registro", "MOVIMIENTOS > SUPERMERCADOS > GENERAR CONTRAVALE", "", Nothing)
                Exit Sub
            End If
            Dim _REGISTRO As Integer = dg.CurrentRow.Cells(dgcRegistro.Name).Value
            ' Only a voucher with a nonzero used amount qualifies.
            If oVALES_COMPRA.SELECT_IMPORTE_USADO(_REGISTRO) = 0 Then
                oMessageBox.MostrarError("El vale no ha sido usado.", "MOVIMIENTOS > SUPERMERCADOS > GENERAR CONTRAVALE", "Únicamente los vales usados pueden generar contravale.", Nothing)
                Exit Sub
            End If
            ' The unused remainder must be positive: an amount of 100 used for 30 leaves 70 and is
            ' allowed, while one used for 100 leaves 0 and is refused.
            If oVALES_COMPRA.SELECT_IMPORTE(_REGISTRO) - oVALES_COMPRA.SELECT_IMPORTE_USADO(_REGISTRO) <= 0 Then
                oMessageBox.MostrarError("El vale ha sido usado por el importe total.", "MOVIMIENTOS > SUPERMERCADOS > GENERAR CONTRAVALE", "Únicamente los vales parcialmente usados pueden generar contravale.", Nothing)
                Exit Sub
            End If

            ' Only one derived voucher is allowed per voucher.
            If oVALES_COMPRA.EXISTE_REGISTRO_DERIVADO(_REGISTRO) Then
                oMessageBox.MostrarError("El vale ya tiene su contravale generado.", "MOVIMIENTOS > GENERAR CONTRAVALE", "", Nothing)
                Exit Sub
            End If

            ' This handler writes nothing itself; after a confirmed dialog it reads back the
            ' record given by the dialog's REGISTRO property.
            With frmMovimientos_tesoreria_vales_compra_contravale
                .PARAMETRO_REGISTRO = _REGISTRO
                .ShowDialog()
                If .CANCELADO = False Then
                    Using CN As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                        CN.Open()
                        Dim SQL As String = oVALES_COMPRA.SQL + " WHERE VALES_COMPRA.REGISTRO_CUIT = @REGISTRO_CUIT AND VALES_COMPRA.REGISTRO = @REGISTRO"
                        Using DA As New SqlClient.SqlDataAdapter(SQL, CN)
                            DA.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                            DA.SelectCommand.Parameters.AddWithValue("@REGISTRO", .REGISTRO)
                            Dim dt As New DataTable
                            DA.Fill(dt)
                            dtREGISTROS.ImportRow(dt.Rows(0))
                            ' Moves the grid to the new contravale; the original voucher's row is
                            ' left as loaded.
                            bs.Position = bs.Find("REGISTRO", .REGISTRO)
                            TOTALIZA()
                        End Using
                    End Using
                End If
                .Dispose()
            End With
        End If
    End Sub

    ''' <summary>
    ''' Prints the selected vouchers, but stops without printing any of them if one has already been
    ''' printed.
    ''' </summary>
    Private Sub ImprimirToolStripButton_Click(sender As Object, e As EventArgs) Handles ImprimirToolStripButton.Click
        If oSeguridad.IMPRIMIR(mDB.USUARIO, "GESTION", "MOVIMIENTOS", "VALES DE COMPRA") = True Then
            If IsNothing(dg.CurrentRow) Then
                MessageBox.Show("No seleccionó el registro.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            ' With no full-row selection the current row is selected, so the array below gets at
            ' least one slot.
            If dg.SelectedRows.Count = 0 Then dg.CurrentRow.Selected = True

            ' Sized to the selection count, so index a lines up with SelectedRows(a).
            Dim REGISTROS_A_IMPRIMIR(dg.SelectedRows.Count - 1) As Integer
            For a = 0 To dg.SelectedRows.Count - 1
                REGISTROS_A_IMPRIMIR(a) = dg.SelectedRows(a).Cells(dgcRegistro.Name).Value
                ' The check runs before any printing, so one voucher that was already printed
                ' cancels the whole batch.
                If oVALES_COMPRA.SELECT_IMPRESO(REGISTROS_A_IMPRIMIR(a)) = True Then
                    ' The message shows series and number with the number padded to eight digits,
                    ' for example series A number 42 becomes A-00000042.
                    oMessageBox.MostrarError("No puede imprimir el vale Nº " & oVALES_COMPRA.SELECT_SERIE(REGISTROS_A_IMPRIMIR(a)) & "-" & Format(oVALES_COMPRA.SELECT_NUMERO(REGISTROS_A_IMPRIMIR(a)), "00000000") & ". Ya había sido impreso.", "MOVIMIENTOS > TESORERIA > VALES DE COMPRA > Imprimir", "", Nothing)
                    Exit Sub
                End If
            Next
            ' Runs only when no selected voucher was marked as printed.
            oMovimientos_tesoreria_vales_compra.Imprimir(REGISTROS_A_IMPRIMIR)
        End If
    End Sub

    ''' <summary>
    ''' Prints the selected vouchers again without the printed check; it is limited to SUPERVISORES
    ''' members on top of the print permission.
    ''' </summary>
    Private Sub ReimprimirToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ReimprimirToolStripMenuItem.Click
        If oSeguridad.IMPRIMIR(mDB.USUARIO, "GESTION", "MOVIMIENTOS", "VALES DE COMPRA") = True Then
            ' The group check here uses EXISTE_USUARIO_GRUPO, while the constructor uses EXISTE
            ' for the audit columns.
            If oSEGURIDAD_USUARIOS_GRUPOS.EXISTE_USUARIO_GRUPO(mDB.USUARIO, "SUPERVISORES") = False Then
                oMessageBox.MostrarError("Solo los usuarios miembros de SUPERVISORES puede realizar esta operación.", "MOVIMIENTOS > TESORERIA > VALES DE COMPRA > Reimprimir.", "", Nothing)
                Exit Sub
            End If

            If IsNothing(dg.CurrentRow) Then
                MessageBox.Show("No seleccionó el registro.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            If dg.SelectedRows.Count = 0 Then dg.CurrentRow.Selected = True

            ' Gathers every selected REGISTRO in selection order; no voucher is checked before
            ' printing.
            Dim REGISTROS_A_IMPRIMIR(dg.SelectedRows.Count - 1) As Integer
            For a = 0 To dg.SelectedRows.Count - 1
                REGISTROS_A_IMPRIMIR(a) = dg.SelectedRows(a).Cells(dgcRegistro.Name).Value
            Next
            oMovimientos_tesoreria_vales_compra.Imprimir(REGISTROS_A_IMPRIMIR)
        End If
    End Sub

    ''' <summary>
    ''' Marks the selected vouchers as annulled with a reason the user types, skipping any voucher
    ''' that fails a check; the annulled rows stay listed with their stored state.
    ''' </summary>
    Private Sub AnularToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AnularToolStripMenuItem.Click
        If oSeguridad.MODIFICAR(mDB.USUARIO, "GESTION", "MOVIMIENTOS", "VALES DE COMPRA") = True Then
            If dg.CurrentRow Is Nothing Then
                oMessageBox.MostrarError("No selecciono el o los registros.", "MOVIMIENTOS > VALES DE COMPRA > Anular", "", Nothing)
                Exit Sub
            End If
            If dg.SelectedRows.Count = 0 Then dg.CurrentRow.Selected = True
            ' The text entered is saved as the annulment reason on each voucher annulled in this
            ' batch.
            Dim _MOTIVO As String = InputBox("Ingrese el motivo por el cual debe anular los registros. Este se establecerá como una observación.", "ATENCION")
            ' InputBox returns an empty string when cancelled, so cancelling and leaving the box
            ' blank both stop here.
            If _MOTIVO = "" Then
                oMessageBox.MostrarError("No estableció el motivo.", "MOVIMIENTOS > VALES DE COMPRA > Anular.", "", Nothing)
                Exit Sub
            End If


            If MessageBox.Show("Está seguro que desea anular " & dg.SelectedRows.Count & " registros ?", "ATENCION", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) <> vbNo Then
                Dim _ANULADOS As Integer = 0
                ' Same pattern as deleting: the bound is fixed at the start and each pass takes
                ' SelectedRows(0), which is removed or deselected before the next pass.
                For a = 0 To dg.SelectedRows.Count - 1
                    Dim _REGISTRO As Integer = dg.SelectedRows(0).Cells(dgcRegistro.Name).Value
                    Dim _CANCELA_PROCESO As Boolean = False
                    ' A voucher settled on a receipt cannot be annulled; the checks run in order
                    ' and stop at the first one that fails.
                    If oRECIBOS_VALES_COMPRA.SELECT_COUNT_REGISTRO_VALES_COMPRA(_REGISTRO, False) > 0 Then
                        _CANCELA_PROCESO = True
                        oMessageBox.MostrarError("No puede anular porque el vale está cancelado con su respectivo recibo X.", "MOVIMIENTOS > TESORERIA > VALES DE COMPRA", "", Nothing)
                    End If

                    If _CANCELA_PROCESO = False Then
                        ' Already annulled vouchers are refused, so a voucher is never annulled
                        ' twice and its first reason is not overwritten.
                        If oVALES_COMPRA.SELECT_ANULADO(_REGISTRO) = True Then
                            _CANCELA_PROCESO = True
                            oMessageBox.MostrarError("No puede anular porque ya estaba anulado.", "MOVIMIENTOS > TESORERIA > VALES DE COMPRA", "", Nothing)
                        End If
                    End If

                    If _CANCELA_PROCESO = False Then
                        If oVALES_COMPRA.SELECT_IMPORTE_USADO(_REGISTRO) <> 0 Then
                            _CANCELA_PROCESO = True
                            oMessageBox.MostrarError("No puede anular porque el importe usado no es cero.", "MOVIMIENTOS > TESORERIA > VALES DE COMPRA", "", Nothing)
                        End If
                    End If
                    If _CANCELA_PROCESO = False Then
                        If oVALES_COMPRA.EXISTE_REGISTRO_DERIVADO(_REGISTRO) = True Then
                            _CANCELA_PROCESO = True
                            oMessageBox.MostrarError("No puede anular porque el exite uno o más vales derivados.", "MOVIMIENTOS > TESORERIA > VALES DE COMPRA", "", Nothing)
                        End If
                    End If

                    ' Only a voucher that passed the receipt, annulled, used-amount and
                    ' derived-voucher checks gets here.
                    If _CANCELA_PROCESO = False Then
                        Using CN As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                            CN.Open()
                            Dim TRA As SqlClient.SqlTransaction = CN.BeginTransaction()
                            ' Each annulment commits on its own before the grid changes, so
                            ' stopping part way keeps the ones already done.
                            oVALES_COMPRA.UPDATE_ANULADO(TRA, _REGISTRO, True, _MOTIVO)
                            TRA.Commit()
                            ' The row is removed and the stored record imported, so the grid shows
                            ' the voucher's annulled state.
                            dg.Rows.Remove(dg.SelectedRows(0))
                            Dim SQL As String = oVALES_COMPRA.SQL + " WHERE VALES_COMPRA.REGISTRO_CUIT = @REGISTRO_CUIT AND VALES_COMPRA.REGISTRO = @REGISTRO"
                            Using DA As New SqlClient.SqlDataAdapter(SQL, CN)
                                DA.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                                DA.SelectCommand.Parameters.AddWithValue("@REGISTRO", _REGISTRO)
                                Dim dt As New DataTable
                                DA.Fill(dt)
                                ' The new row is not selected, so it never becomes SelectedRows(0)
                                ' in the next pass.
                                dtREGISTROS.ImportRow(dt.Rows(0))
                            End Using
                            _ANULADOS += 1
                        End Using
                    Else
                        ' Deselecting the refused row lets the loop go on to the next selected
                        ' voucher.
                        dg.SelectedRows(0).Selected = False
                        If MessageBox.Show("Desea interrumpir el proceso ?", "ATENCION", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = vbYes Then
                            Exit For
                        End If
                    End If
                Next
                ' Clears the removed rows' Deleted state before the totals run, which also covers
                ' the annulled vouchers that are still listed.
                dtREGISTROS.AcceptChanges()
                TOTALIZA()
                ' Any nonzero count is True, so the summary appears only if at least one voucher
                ' was annulled.
                If _ANULADOS Then
                    oMessageBox.MostrarInformacion(_ANULADOS & " registros han sido anulados.", "MOVIMIENTOS > VALES DE COMPRA > Revertir anular.")
                End If
            End If
        End If
    End Sub


    ''' <summary>
    ''' Clears the annulled flag and reason on the selected vouchers that are annulled, replacing
    ''' each grid row with the stored record.
    ''' </summary>
    Private Sub RevertirAnuladoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RevertirAnuladoToolStripMenuItem.Click
        If oSeguridad.MODIFICAR(mDB.USUARIO, "GESTION", "MOVIMIENTOS", "VALES DE COMPRA") = True Then
            If dg.CurrentRow Is Nothing Then
                oMessageBox.MostrarError("No selecciono el o los registros.", "MOVIMIENTOS > VALES DE COMPRA > Anular", "", Nothing)
                Exit Sub
            End If
            If dg.SelectedRows.Count = 0 Then dg.CurrentRow.Selected = True
            If MessageBox.Show("Está seguro que desea revertir anular " & dg.SelectedRows.Count & " registros ?", "ATENCION", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) <> vbNo Then
                ' Each pass takes SelectedRows(0); the row is either replaced by an unselected
                ' imported row or deselected, so the next selected row moves to index 0.
                For a = 0 To dg.SelectedRows.Count - 1
                    Dim _REGISTRO As Integer = dg.SelectedRows(0).Cells(dgcRegistro.Name).Value
                    ' A connection is opened for every selected row, including those that are then
                    ' refused.
                    Using CN As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                        CN.Open()
                        Dim _CANCELA_PROCESO As Boolean = False
                        ' A voucher that is not annulled is refused, and the user may stop the
                        ' batch.
                        If oVALES_COMPRA.SELECT_ANULADO(_REGISTRO) = False Then
                            _CANCELA_PROCESO = True
                            oMessageBox.MostrarError("No puede revertir anular porque no estaba anulado.", "ARCHIVOS > PROVEEDORES", "", Nothing)
                        End If

                        If _CANCELA_PROCESO = False Then
                            ' Each reversal commits on its own, so earlier reversals stay in place
                            ' if the user stops later.
                            Dim TRA As SqlClient.SqlTransaction = CN.BeginTransaction()
                            ' The flag is set to False and the reason is replaced with an empty
                            ' string.
                            oVALES_COMPRA.UPDATE_ANULADO(TRA, _REGISTRO, False, "")
                            TRA.Commit()
                            dg.Rows.Remove(dg.SelectedRows(0))
                            Dim SQL As String = oVALES_COMPRA.SQL + " WHERE VALES_COMPRA.REGISTRO_CUIT = @REGISTRO_CUIT AND VALES_COMPRA.REGISTRO = @REGISTRO"
                            Using DA As New SqlClient.SqlDataAdapter(SQL, CN)
                                DA.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                                DA.SelectCommand.Parameters.AddWithValue("@REGISTRO", _REGISTRO)
                                Dim dt As New DataTable
                                DA.Fill(dt)
                                dtREGISTROS.ImportRow(dt.Rows(0))
                            End Using
                        Else
                            dg.SelectedRows(0).Selected = False
                            If MessageBox.Show("Desea interrumpir el proceso ?", "ATENCION", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = vbYes Then
                                Exit For
                            End If
                        End If
                    End Using
                Next
                ' Clears the deleted rows before the totals are counted again.
                dtREGISTROS.AcceptChanges()
                TOTALIZA()
                ' Shown after every run, including when every voucher was refused or the loop was
                ' stopped.
                oMessageBox.MostrarInformacion("Proceso concluído.", "MOVIMIENTOS > VALES DE COMPRA > Revertir anular.")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Saves the grid's current layout for this user under NOMBRE_VISTA.
    ''' </summary>
    Private Sub VerGuardarCuadriculaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VerGuardarCuadriculaToolStripMenuItem.Click
        Call GuardarVista(dg, NOMBRE_VISTA, mDB.USUARIO)
    End Sub

    ''' <summary>
    ''' Applies the layout stored for the current user under NOMBRE_VISTA.
    ''' </summary>
    Private Sub VerCuadricualaUsuarioToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VerCuadricualaUsuarioToolStripMenuItem.Click
        Call RestablecerVista(dg, NOMBRE_VISTA, mDB.USUARIO)
    End Sub

    ''' <summary>
    ''' Applies the layout stored under the "DEFAULT" name instead of the user's own.
    ''' </summary>
    Private Sub VerCuadriculaPredeterminadaToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles VerCuadriculaPredeterminadaToolStripMenuItem2.Click
        Call RestablecerVista(dg, NOMBRE_VISTA, "DEFAULT")
    End Sub
End Class
