' Lists the sales presupuestos of the current REGISTRO_CUIT in a grid and lets the user create,
' modify, delete, annul, restore, print, email and invoice them. Every query result lands in the
' single DataTable dtRegistros, which a BindingSource sorts and filters for the grid. Each date
' filter clears that table, refills it and calls TOTALIZA to refresh the total and row-count
' labels. Delete, annul, restore, email and description changes write through oVENTAS_PRESUPUESTOS
' inside a SqlTransaction and then patch the local table rather than reloading it. Dialog forms
' are used through their default instances: they receive PARAMETRO_ values before ShowDialog and
' report back through CANCELADO or DialogResult.
Imports Fenix_Seguridad_SQLServer_GT
Imports Fenix_Datos_GT.mDB
Imports Fenix_Datos_GT.mCONSTANTES
Imports Fenix_Datos_GT.mTiposGeneral
Imports ZenlaNix
Imports Fenix_Mensajes_Pantalla
Imports Fenix_Datos_GT

Public Class frmMovimientos_ventas_presupuestos
    ''' <summary>
    ''' All rows shown by the grid live here. Every filter clears and refills this same table, and
    ''' new or edited records are imported into it one row at a time.
    ''' </summary>
    Private dtRegistros As New DataTable
    ''' <summary>
    ''' Sits between dtRegistros and the grid and carries the sort order and the text filter built
    ''' in txtBuscar_TextChanged. Find on it turns a key value into a grid position.
    ''' </summary>
    Private bsRegistros As New BindingSource


    'Para grabar la vista (grilla)
    Private NOMBRE_VISTA As String = "Movimientos_ventas_presupuestos"

    ''' <summary>
    ''' The dgcF_alta, dgcF_modi and dgcUsuario columns are shown only to members of the
    ''' SUPERVISORES group. Today's presupuestos are then loaded, so the form opens on the same set
    ''' that FiltroHoy and F5 produce.
    ''' </summary>
    Public Sub New()

        ' Llamada necesaria para el Diseñador de Windows Forms.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        'Selecciono los campos que quiero ver
        If oSEGURIDAD_USUARIOS_GRUPOS.EXISTE(mDB.USUARIO, "SUPERVISORES") Then
            'Es administrador y puede ver los campos de auditoria
            Me.dgcF_alta.Visible = True
            Me.dgcF_modi.Visible = True
            Me.dgcUsuario.Visible = True
        Else
            Me.dgcF_alta.Visible = False
            Me.dgcF_modi.Visible = False
            Me.dgcUsuario.Visible = False
        End If


        ' FECHA is compared with a yyyyMMdd literal, so today's date is written as eight digits
        ' without separators, as in the other date filters.
        Dim SQL As String = oVENTAS_PRESUPUESTOS.SQL & " WHERE VENTAS_PRESUPUESTOS.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND VENTAS_PRESUPUESTOS.FECHA = '" & Format(Date.Today, "yyyyMMdd") & "' ORDER BY VENTAS_PRESUPUESTOS.FECHA, VENTAS_PRESUPUESTOS.NUMERO1, VENTAS_PRESUPUESTOS.NUMERO2"
        ' Given only a connection string, the adapter opens and closes its own connection around
        ' Fill, so no explicit Open is needed here.
        Using DA As New SqlClient.SqlDataAdapter(SQL, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            ' Fill runs before the primary key is set. The key on REGISTRO is what lets Rows.Find
            ' locate a row in the modify and delete handlers.
            DA.Fill(Me.dtRegistros)

            'Establezco campos requeridos
            Me.dtRegistros.PrimaryKey = New DataColumn() {Me.dtRegistros.Columns("REGISTRO")}

            Me.bsRegistros.DataSource = Me.dtRegistros
            ' The sort keeps rows in date and number order even though ImportRow appends new and
            ' refreshed rows at the end of the table.
            Me.bsRegistros.Sort = "FECHA, NUMERO1, NUMERO2"
            ' Only the columns defined in the designer appear, and their names (dgcRegistro,
            ' dgcNumero_local and so on) are how the handlers read cell values.
            dg.AutoGenerateColumns = False
            dg.DataSource = Me.bsRegistros
        End Using

        ' Called after binding so that the row-count label reads the filled grid.
        TOTALIZA()

    End Sub


    Private Sub frmMovimientos_ventas_presupuestos_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        ' In the MDI interface the child sits at the container's origin and may be maximized.
        ' Otherwise it takes the fixed window size and is placed 110 pixels below the menu form's
        ' top, aligned with its left edge.
        If oConfiguracionLocal.INTERFAZ_MDI = True Then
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

    Private Sub cmdSalir_Click(sender As Object, e As System.EventArgs) Handles cmdSalir.Click
        Me.Close()
    End Sub


    ''' <summary>
    ''' The toolbar exit reuses the button handler, so both close the form the same way.
    ''' </summary>
    Private Sub SalirToolStripButton_Click(sender As System.Object, e As System.EventArgs) Handles SalirToolStripButton.Click
        Me.cmdSalir_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Creating a presupuesto gathers, in order, the activity type, the seller, the point of sale
    ''' and the price list. Any failed check or cancelled dialog exits before
    ''' frmMovimientos_ventas_presupuestos_grabar opens, so this handler writes nothing before that
    ''' dialog runs.
    ''' </summary>
    Private Sub NuevoToolStripButton1_Click(sender As System.Object, e As System.EventArgs) Handles NuevoToolStripButton1.Click

        ' The hardware key check runs before the permission check, and either one returning False
        ' ends the command here.
        If VerificarConexionHARDKey() = False Then Exit Sub

        If oSeguridad.AGREGAR(mDB.USUARIO, "GESTION", "MOVIMIENTOS", "PRESUPUESTOS DE VENTA") = False Then Exit Sub

        Dim TIPO_ACTIVIDAD As TiposActividadENUM
        ' The company setting wins unless it is still Seleccione. In that case the user must pick
        ' a type, and leaving the picker on Seleccione cancels.
        If oConfiguracionLocalEmpresa.TIPO_ACTIVIDAD = TiposActividadENUM.Seleccione Then
            oBuscar_tipos_actividad.Buscar(TiposActividadENUM.Seleccione)
            If oBuscar_tipos_actividad.TIPO = TiposActividadENUM.Seleccione Then
                Exit Sub
            Else
                TIPO_ACTIVIDAD = oBuscar_tipos_actividad.TIPO
            End If
        Else
            TIPO_ACTIVIDAD = oConfiguracionLocalEmpresa.TIPO_ACTIVIDAD
        End If

        'Si no hay un Vendedor para este punto de Venta. Informa y sale.
        Dim NUMERO_VENDEDOR As Integer = oTABLA_VENDEDORES.SELECT_NUMERO(mDB.USUARIO)
        ' Integer.MinValue means the logged user has no seller linked. The user is told and then
        ' picks one, and a result of 0 from the picker cancels.
        If NUMERO_VENDEDOR = Integer.MinValue Then
            oMessageBox.MostrarError("El usuario " & mDB.USUARIO & " no está vinculado a un Vendedor.", "Nuevo comprobante de venta.", "Pulse aceptar y luego seleccione el vendedor.", Nothing)

            NUMERO_VENDEDOR = oBuscar_tabla_vendedores.Buscar(-32768, True, False)
            If NUMERO_VENDEDOR = 0 Then Exit Sub
        End If

        ' A seller without a sales profile stops the command here, and the user is pointed to the
        ' sellers table.
        If oTABLA_VENDEDORES.SELECT_REGISTRO_PERFIL_VENTAS(NUMERO_VENDEDOR) = Integer.MinValue Then
            oMessageBox.MostrarError("No establecio un perfil para este vendedor.", "MOVIMIENTOS > VENTAS > PRESUPUESTOS > Nuevo", "Ingrese a la tabla de vendedores y actualice.", Nothing)
            Exit Sub
        End If

        'Busco el punto Venta
        Dim PUNTO_VENTA As Integer = oConfiguracionLocalEmpresa.PUNTO_VENTA_PRESUPUESTOS
        ' Integer.MinValue means the local parameter for the presupuesto point of sale was never
        ' set.
        If PUNTO_VENTA = Integer.MinValue Then
            MessageBox.Show("No ha definido el punto de venta para Presupuestos. Ingrese a Parámetros locales para definirlo.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        ' The configured point of sale must also exist in the points-of-sale table.
        If oTABLA_PUNTOS_VENTA.EXISTE(PUNTO_VENTA) = False Then
            oMessageBox.MostrarError("El punto de venta  " & PUNTO_VENTA & " para Presupuestos no existe.", "Nuevo Presupuesto", "Ingrese por Parámetros e indique un punto de venta para presupuesto válido.", Nothing)
            Exit Sub
        End If

        If oTABLA_PUNTOS_VENTA.EXISTE(PUNTO_VENTA) = False Then
            oMessageBox.MostrarError("Punto de venta " & PUNTO_VENTA & " inexistente.", "Comando Nuevo presupuesto.", "Ingrese a Parámetros del menú Archivos y establezca un punto de venta válido para Presupuestos.", Nothing)
            Exit Sub
        End If

        'Vendedor determinado. Establezco el perfil del vendedor (si no lo tuviera).
        Dim CANCELADO = False
        If oTABLA_VENDEDORES.SELECT_REGISTRO_PERFIL_VENTAS(NUMERO_VENDEDOR) = Integer.MinValue Then
            With frmMovimientos_ventas_facturas_dialogo_perfil_venta
                .ShowDialog()

                If .CANCELADO = False Then
                    Dim REGISTRO_PERFIL_VENTA As Integer = .REGISTRO_PERFIL_VENTA
                Else
                    CANCELADO = True
                End If

                .Dispose()
            End With

            If CANCELADO = True Then Exit Sub
        End If

        'Obtengo la lista de precios
        Dim REGISTRO As Integer
        Dim NUMERO_LOCAL As Integer
        ' The search dialog's CODIGO is 0 when no price list was chosen. Otherwise the code is
        ' held in NUMERO_LOCAL only until the save dialog replaces it with the record's own
        ' NUMERO_LOCAL.
        oBuscar_listas_precio.Buscar(Integer.MinValue)
        If oBuscar_listas_precio.CODIGO = 0 Then Exit Sub
        NUMERO_LOCAL = oBuscar_listas_precio.CODIGO

        ' The parameters are assigned before ShowDialog. On success the dialog returns the new
        ' record's NUMERO_LOCAL and REGISTRO, which the reload below needs.
        With frmMovimientos_ventas_presupuestos_grabar
            .PARAMETRO_NUMERO_VENDEDOR = NUMERO_VENDEDOR
            .PARAMETRO_PUNTO_VENTA = PUNTO_VENTA
            .PARAMETRO_CODIGO_LISTA_PRECIOS = NUMERO_LOCAL
            .PARAMETRO_TIPO_ACTIVIDAD = TIPO_ACTIVIDAD

            .ShowDialog()

            If .CANCELADO = False Then
                NUMERO_LOCAL = .PARAMETRO_NUMERO_LOCAL
                REGISTRO = .PARAMETRO_REGISTRO
                CANCELADO = False
            Else
                REGISTRO = Integer.MinValue
                CANCELADO = True
            End If

            ' Disposing the default instance means the next use of
            ' frmMovimientos_ventas_presupuestos_grabar starts from a fresh form.
            .Dispose()
        End With

        If CANCELADO = True Then Exit Sub

        Using CN As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            ' The new record is read back by REGISTRO and imported into dtRegistros, so it appears
            ' in the grid without rerunning the current filter. Find then moves the selection onto
            ' it.
            Dim SQL As String = oVENTAS_PRESUPUESTOS.SQL & " WHERE VENTAS_PRESUPUESTOS.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND VENTAS_PRESUPUESTOS.REGISTRO = " & REGISTRO
            Using DA As New SqlClient.SqlDataAdapter(SQL, CN)
                Dim dt As New DataTable
                DA.Fill(dt)
                Me.dtRegistros.ImportRow(dt.Rows(0))

                Me.bsRegistros.Position = Me.bsRegistros.Find("REGISTRO", REGISTRO)
                TOTALIZA()
            End Using
        End Using

    End Sub


    ''' <summary>
    ''' Performs the same load as F5, plus a notice when the day has no presupuestos.
    ''' </summary>
    Private Sub FiltroHoyToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles FiltroHoyToolStripMenuItem.Click
        FiltroHoy()
        If dg.Rows.Count = 0 Then
            MessageBox.Show("No se encontraron registros.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' Clearing txtBuscar first resets the BindingSource filter through txtBuscar_TextChanged,
    ''' where an empty search becomes LIKE '%%'. This keeps an earlier search from hiding the rows
    ''' loaded next, and each filter handler below does the same.
    ''' </summary>
    Private Sub FiltroHoy()
        txtBuscar.Text = ""
        Using CN As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            CN.Open()
            Dim SQL As String = oVENTAS_PRESUPUESTOS.SQL & " WHERE VENTAS_PRESUPUESTOS.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND VENTAS_PRESUPUESTOS.FECHA = '" & Format(Date.Today, "yyyyMMdd") & "' ORDER BY VENTAS_PRESUPUESTOS.FECHA, VENTAS_PRESUPUESTOS.NUMERO1, VENTAS_PRESUPUESTOS.NUMERO2"
            Using DA As New SqlClient.SqlDataAdapter(SQL, CN)
                ' Clearing before Fill makes the table hold only this query's result. Because
                ' REGISTRO is the primary key, a Fill into a table that still held rows would
                ' merge into them instead.
                Me.dtRegistros.Rows.Clear()
                DA.Fill(dtRegistros)
                TOTALIZA()
            End Using
        End Using

    End Sub

    Private Sub FiltroEstaSemanaToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles FiltroEstaSemanaToolStripMenuItem.Click
        txtBuscar.Text = ""
        Me.dtRegistros.Rows.Clear()
        Using CN As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            CN.Open()
            ' DayOfWeek is 0 on Sunday, so the start is the Sunday of the current week. DateSerial
            ' rolls a day of 0 or less back into the previous month. Both ends are inclusive, so
            ' the range runs from that Sunday through the following Saturday.
            Dim SQL As String = oVENTAS_PRESUPUESTOS.SQL & " WHERE VENTAS_PRESUPUESTOS.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND VENTAS_PRESUPUESTOS.FECHA >= '" & Format(DateSerial(Date.Today.Year, Date.Today.Month, Date.Today.Day - Date.Today.DayOfWeek), "yyyyMMdd") & "' AND VENTAS_PRESUPUESTOS.FECHA <= '" & Format(DateSerial(Date.Today.Year, Date.Today.Month, Date.Today.Day - Date.Today.DayOfWeek + 6), "yyyyMMdd") & "' ORDER BY VENTAS_PRESUPUESTOS.FECHA, VENTAS_PRESUPUESTOS.NUMERO1, VENTAS_PRESUPUESTOS.NUMERO2"
            Using DA As New SqlClient.SqlDataAdapter(SQL, CN)
                Me.dtRegistros.Rows.Clear()
                DA.Fill(dtRegistros)
                TOTALIZA()

                ' dg.Rows.Count reflects the grid after the BindingSource filter, which was reset
                ' to match everything when txtBuscar was cleared.
                If dg.Rows.Count = 0 Then
                    MessageBox.Show("No se encontraron registros.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            End Using
        End Using

    End Sub

    Private Sub FiltroEsteMesToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles FiltroEsteMesToolStripMenuItem.Click
        txtBuscar.Text = ""
        Me.dtRegistros.Rows.Clear()
        Using CN As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            CN.Open()
            ' The range runs from the first to the last day of the current month. DateSerial with
            ' day 0 of the next month yields the last day of this one, so month 4 gives day 30 of
            ' month 4, and month 12 rolls through month 13 into December 31.
            Dim SQL As String = oVENTAS_PRESUPUESTOS.SQL & " WHERE VENTAS_PRESUPUESTOS.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND VENTAS_PRESUPUESTOS.FECHA >= '" & Format(DateSerial(Date.Today.Year, Date.Today.Month, 1), "yyyyMMdd") & "' AND VENTAS_PRESUPUESTOS.FECHA <= '" & Format(DateSerial(Date.Today.Year, Date.Today.Month + 1, 0), "yyyyMMdd") & "' ORDER BY VENTAS_PRESUPUESTOS.FECHA, VENTAS_PRESUPUESTOS.NUMERO1, VENTAS_PRESUPUESTOS.NUMERO2"
            Using DA As New SqlClient.SqlDataAdapter(SQL, CN)
                Me.dtRegistros.Rows.Clear()
                DA.Fill(dtRegistros)
                TOTALIZA()

                If dg.Rows.Count = 0 Then
                    MessageBox.Show("No se encontraron registros.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            End Using
        End Using
    End Sub

    Private Sub FiltroEsteAñoToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles FiltroEsteAñoToolStripMenuItem.Click
        txtBuscar.Text = ""
        Me.dtRegistros.Rows.Clear()
        Using CN As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            CN.Open()
            ' Both bounds are inclusive string comparisons, covering January 1 through December 31
            ' of the current year.
            Dim SQL As String = oVENTAS_PRESUPUESTOS.SQL & " WHERE VENTAS_PRESUPUESTOS.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND VENTAS_PRESUPUESTOS.FECHA >= '" & Format(DateSerial(Date.Today.Year, 1, 1), "yyyyMMdd") & "' AND VENTAS_PRESUPUESTOS.FECHA <= '" & Format(DateSerial(Date.Today.Year, 12, 31), "yyyyMMdd") & "' ORDER BY VENTAS_PRESUPUESTOS.FECHA, VENTAS_PRESUPUESTOS.NUMERO1, VENTAS_PRESUPUESTOS.NUMERO2"
            Using DA As New SqlClient.SqlDataAdapter(SQL, CN)
                Me.dtRegistros.Rows.Clear()
                DA.Fill(dtRegistros)
                TOTALIZA()

                If dg.Rows.Count = 0 Then
                    MessageBox.Show("No se encontraron registros.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            End Using
        End Using

    End Sub


    Private Sub EstablecerFiltroToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles BuscarParametrizadoToolStripMenuItem.Click
        ' The search dialog supplies a WHERE fragment in SQL_WHERE, which is appended after the
        ' CUIT condition. If the user cancels, the loaded rows stay as they were.
        With frmBuscar_ventas_presupuestos1
            .ShowDialog()
            If .cancelado = False Then
                txtBuscar.Text = ""

                Me.dtRegistros.Rows.Clear()
                Using CN As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                    CN.Open()
                    Dim SQL As String = oVENTAS_PRESUPUESTOS.SQL & " WHERE VENTAS_PRESUPUESTOS.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND " & .SQL_WHERE
                    Using DA As New SqlClient.SqlDataAdapter(SQL, CN)
                        Me.dtRegistros.Rows.Clear()
                        DA.Fill(dtRegistros)
                        TOTALIZA()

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
    ''' Sums importe_total over every row of dtRegistros that is neither marked Deleted nor
    ''' annulled, and counts the rows the grid shows. Example: rows of 100, 50 (annulled) and 25
    ''' give TOTAL: $ 125.00 with REGISTROS: 3. The sum walks the whole table regardless of the
    ''' search filter, while the count is taken from the grid after filtering.
    ''' </summary>
    Private Sub TOTALIZA()
        Dim RowTotales As DataRow
        Dim TOTAL As Decimal

        TOTAL = 0
        For Each RowTotales In Me.dtRegistros.Rows
            ' Rows removed through the bound grid can stay in the table marked Deleted until
            ' AcceptChanges, and their values cannot be read, so they are skipped.
            If RowTotales.RowState <> DataRowState.Deleted Then
                If RowTotales.Item("anulado") = False Then
                    TOTAL = TOTAL + RowTotales.Item("importe_total")
                End If
            End If
        Next
        ' The pattern groups thousands and keeps two decimals using the current culture's
        ' separators, so 1234.5 shows as 1,234.50 in a culture that uses commas and points that
        ' way.
        TotalToolStripStatusLabel2.Text = "TOTAL: $ " & Format(TOTAL, "###,###,##0.00")

        RegistrosToolStripStatusLabel.Text = "REGISTROS: " & dg.Rows.Count.ToString
    End Sub

    ''' <summary>
    ''' Insert in the grid starts a new presupuesto, the same as the toolbar button.
    ''' </summary>
    Private Sub dg_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles dg.KeyDown
        If e.KeyCode = Keys.Insert Then NuevoToolStripButton1_Click(sender, e)
    End Sub

    Private Sub ImprimirToolStripButton_Click(sender As System.Object, e As System.EventArgs) Handles ImprimirToolStripButton.Click
        ' Printing covers only the current row, passing its NUMERO_LOCAL cell value and REGISTRO
        ' to the print routine.
        If oSeguridad.IMPRIMIR(mDB.USUARIO, "GESTION", "MOVIMIENTOS", "PRESUPUESTOS DE VENTA") = False Then Exit Sub

        If IsNothing(dg.CurrentRow) Then MessageBox.Show("Seleccione el registro que desea imprimir.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error) : Exit Sub

        Dim REGISTRO As Integer = dg.CurrentRow.Cells(dgcRegistro.Name).Value

        'Impimir
        oMovimientos_ventas_presupuestos_imprimir.ImprimirPresupuesto(dg.CurrentRow.Cells(dgcNumero_local.Name).Value, REGISTRO)

    End Sub

    ''' <summary>
    ''' Emailing requires all four SMTP settings of the current CUIT. Each selected row is then sent
    ''' in turn, and failures are collected in ERRORES_MAILDataTable instead of stopping the loop,
    ''' so one bad address does not block the rest.
    ''' </summary>
    Private Sub EnviarMailToolStripLabel1_Click(sender As System.Object, e As System.EventArgs) Handles EnviarMailToolStripLabel1.Click

        ' The IMPRIMIR permission also governs sending by mail.
        If oSeguridad.IMPRIMIR(mDB.USUARIO, "GESTION", "MOVIMIENTOS", "PRESUPUESTOS DE VENTA") = False Then Exit Sub

        ' An empty username, host or sender mail, or a port of Integer.MinValue, counts as a
        ' missing setting, and the command stops before touching any row.
        If oTABLA_CUITS.SELECT_FE_MAIL_SMTP_USERNAME(mDB.REGISTRO_CUIT) = "" Then
            MessageBox.Show("No ha definido los parámetros necesarios para el envío de mails." & vbNewLine & vbNewLine & "Ingrese a Parámetros globales para definirlo.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        If oTABLA_CUITS.SELECT_FE_MAIL_SMTP_HOST(mDB.REGISTRO_CUIT) = "" Then
            MessageBox.Show("No ha definido los parámetros necesarios para el envío de mails." & vbNewLine & vbNewLine & "Ingrese a Parámetros globales para definirlo.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        If oTABLA_CUITS.SELECT_FE_MAIL_SMTP_PORT(mDB.REGISTRO_CUIT) = Integer.MinValue Then
            MessageBox.Show("No ha definido los parámetros necesarios para el envío de mails." & vbNewLine & vbNewLine & "Ingrese a Parámetros globales para definirlo.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        If oTABLA_CUITS.SELECT_FE_MAIL_SMTP_MAIL(mDB.REGISTRO_CUIT) = "" Then
            MessageBox.Show("No ha definido los parámetros necesarios para el envío de mails." & vbNewLine & vbNewLine & "Ingrese a Parámetros globales para definirlo.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        'Al menos un registro
        If dg.SelectedRows.Count = 0 Then
            ' When nothing is selected, the current row becomes the selection, so the loop below
            ' always has at least one row to process.
            If dg.CurrentRow Is Nothing Then
                MessageBox.Show("Seleccione la o las facturas que desea imprimir. Para hacerlo haga click en la columna de selección de registro a la izquierda del campo 'Anulado'", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            Else
                dg.CurrentRow.Selected = True
            End If
        End If

        Dim ERRORES_MAILDataTable As New DataSetERROR_MAIL.ERRORES_MAILDataTable

        'PROCESO DE VENTAS. Imprimo los comprobantes
        Dim CANTIDAD_MAILS_ENVIADOS As Integer = 0
        Me.Cursor = Cursors.WaitCursor
        ProcesoToolStripStatusLabel.Text = "Enviando mail..."
        ToolStrip1.Refresh()

        ProgresoToolStripProgressBar.Visible = True
        ProgresoToolStripProgressBar.Value = 0
        ' The bar's maximum is the selected count, and CONT_MAIL advances once per row whether the
        ' row was sent or failed, so the bar ends full.
        ProgresoToolStripProgressBar.Maximum = dg.SelectedRows.Count
        Dim CONT_MAIL As Integer = 0

        For Each ROW As DataGridViewRow In dg.SelectedRows
            Dim REGISTRO As Integer = ROW.Cells(dgcRegistro.Name).Value
            ' NUMERO_LOCAL is held as a Byte, so the cell value must fit 0 to 255. This conversion
            ' sits outside the Try.
            Dim NUMERO_LOCAL As Byte = ROW.Cells(dgcNumero_local.Name).Value

            'Obtengo la dirección de mail
            Dim MAIL As String = oVENTAS_PRESUPUESTOS.SELECT_FE_MAIL(NUMERO_LOCAL, REGISTRO)

            ' An empty address is logged as an error row rather than attempted.
            If MAIL <> "" Then
                Try
                    Dim PDF_FILE As String
                    PDF_FILE = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\PRESUPUESTO.pdf"

                    Dim PDF_FILE_PATH As String
                    PDF_FILE_PATH = "PRESUPUESTO.PDF"

                    'Genero el archivo pdf
                    oMovimientos_ventas_presupuestos_imprimir.PDF_PRESUPUESTO(NUMERO_LOCAL, REGISTRO, CONST_CARPETA_APPLICATION_DATA, PDF_FILE_PATH)
                    ' Starting from an empty array, UBound is -1, so ReDim Preserve to UBound + 1
                    ' = 0 makes one slot and the PDF path goes into index 0. The attachment list
                    ' therefore holds exactly this one file.
                    Dim LISTA_ARCHIVOS() As String = {}

                    'Si existen los archivos Generados
                    ReDim Preserve LISTA_ARCHIVOS(UBound(LISTA_ARCHIVOS) + 1)
                    ' The path joins CONST_CARPETA_APPLICATION_DATA and the same relative name
                    ' passed to PDF_PRESUPUESTO, so the attachment is the file just generated.
                    LISTA_ARCHIVOS(UBound(LISTA_ARCHIVOS)) = CONST_CARPETA_APPLICATION_DATA & "\" & PDF_FILE_PATH

                    ' The mail date is stamped only after MAIL_FE returns, so a send that throws
                    ' leaves the record unmarked and lands in the error table.
                    oMovimientos_ventas_facturas_imprimir_factura_electronica_crystal_A4.MAIL_FE(MAIL, LISTA_ARCHIVOS)

                    '******************************************************
                    'Marco la Fecha de envío del Mail
                    '******************************************************
                    Using CN As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                        CN.Open()
                        ' Each row's stamp runs in its own short transaction. Disposing the
                        ' SqlTransaction without a Commit rolls it back.
                        Dim T As SqlClient.SqlTransaction = CN.BeginTransaction

                        oVENTAS_PRESUPUESTOS.UPDATE_FECHA_MAIL(T, NUMERO_LOCAL, REGISTRO, Date.Today)

                        T.Commit()
                    End Using

                    ' The grid cell gets the same date, so the column shows the send without
                    ' reloading the row.
                    ROW.Cells("dgcFecha_mail").Value = Date.Today

                    'Incremento la variable de mensajes enviados
                    CANTIDAD_MAILS_ENVIADOS = CANTIDAD_MAILS_ENVIADOS + 1
                Catch ex As Exception
                    'Guardo en la tabla de errores
                    Dim ERRORES_MAILRow As DataSetERROR_MAIL.ERRORES_MAILRow

                    ' The comprobante date and numbers for the error list are read again from the
                    ' database by NUMERO_LOCAL and REGISTRO, and the exception message becomes the
                    ' description.
                    ERRORES_MAILRow = ERRORES_MAILDataTable.NewERRORES_MAILRow
                    ERRORES_MAILRow.DESCRIPCION_TIPO_COMPROBANTE = "PRESUPUESTO"
                    ERRORES_MAILRow.FECHA_COMPROBANTE = oVENTAS_PRESUPUESTOS.SELECT_FECHA(NUMERO_LOCAL, REGISTRO)
                    ERRORES_MAILRow.NUMERO_DE_PUNTO_DE_VENTA = oVENTAS_PRESUPUESTOS.SELECT_NUMERO1(NUMERO_LOCAL, REGISTRO)
                    ERRORES_MAILRow.NUMERO_DE_COMPROBANTE = oVENTAS_PRESUPUESTOS.SELECT_NUMERO2(NUMERO_LOCAL, REGISTRO)
                    ERRORES_MAILRow.DESCRIPCION_ERROR = ex.Message
                    ERRORES_MAILDataTable.Rows.Add(ERRORES_MAILRow)
                End Try
            Else
                'Guardo en la tabla de errores
                Dim ERRORES_MAILRow As DataSetERROR_MAIL.ERRORES_MAILRow

                ERRORES_MAILRow = ERRORES_MAILDataTable.NewERRORES_MAILRow
                ERRORES_MAILRow.DESCRIPCION_TIPO_COMPROBANTE = "PRESUPUESTO"
                ERRORES_MAILRow.FECHA_COMPROBANTE = oVENTAS_PRESUPUESTOS.SELECT_FECHA(NUMERO_LOCAL, REGISTRO)
                ERRORES_MAILRow.NUMERO_DE_PUNTO_DE_VENTA = oVENTAS_PRESUPUESTOS.SELECT_NUMERO1(NUMERO_LOCAL, REGISTRO)
                ERRORES_MAILRow.NUMERO_DE_COMPROBANTE = oVENTAS_PRESUPUESTOS.SELECT_NUMERO2(NUMERO_LOCAL, REGISTRO)
                ERRORES_MAILRow.DESCRIPCION_ERROR = "La dirección de mail no fue indicada al generar el comprobante"
                ERRORES_MAILDataTable.Rows.Add(ERRORES_MAILRow)
            End If

            'Borro los archivos PDF creados temporariamente
            Try
                ' The temporary PDF is removed after every row, sent or not. Any failure in this
                ' cleanup is ignored so it cannot stop the remaining mails.
                DeleteMailFacturasElectronicas()
            Catch ex As Exception

            End Try

            CONT_MAIL = CONT_MAIL + 1
            ProgresoToolStripProgressBar.Value = CONT_MAIL
            ToolStrip1.Refresh()
        Next

        ProgresoToolStripProgressBar.Visible = False
        ProcesoToolStripStatusLabel.Text = ""
        Me.Cursor = Cursors.Default

        ' The success message appears only when nothing failed, and its count is the number of
        ' mails actually sent.
        If ERRORES_MAILDataTable.Count <> 0 Then
            'Presentar los errores
            With frmMovimientos_ventas_facturas_electronicas_errores_mails
                ' Two failures among five selected rows give the title "2 de 5 COMPROBANTES NO
                ' PUDIERON SER ENVIADOS".
                .txtTitulo.Text = ERRORES_MAILDataTable.Count & " de " & dg.SelectedRows.Count & " COMPROBANTES NO PUDIERON SER ENVIADOS"

                For Each row As DataSetERROR_MAIL.ERRORES_MAILRow In ERRORES_MAILDataTable.Rows
                    ' The first column of each list item is left empty, and the detail goes into
                    ' the subitems.
                    Dim lvi As ListViewItem = .ListView1.Items.Add("")
                    lvi.SubItems.Add(Format(row.FECHA_COMPROBANTE, "dd/MM/yyyy"))
                    lvi.SubItems.Add(row.DESCRIPCION_TIPO_COMPROBANTE)
                    ' Point of sale and number are padded to 5 and 8 digits, so 3 and 123 show as
                    ' 00003 - 00000123.
                    lvi.SubItems.Add(Format(row.NUMERO_DE_PUNTO_DE_VENTA, "00000") & " - " & Format(row.NUMERO_DE_COMPROBANTE, "00000000"))
                    lvi.SubItems.Add(row.DESCRIPCION_ERROR)
                Next

                .ShowDialog()
                .Dispose()
            End With

        Else
            'Informar que se imprimieron las facturas
            MessageBox.Show(CANTIDAD_MAILS_ENVIADOS & " presupuestos han sido enviadas.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub

    ''' <summary>
    ''' Modification is refused for annulled records, checked against the database rather than the
    ''' grid cell.
    ''' </summary>
    Private Sub ModificarToolStripButton1_Click(sender As System.Object, e As System.EventArgs) Handles ModificarToolStripButton1.Click
        If oSeguridad.MODIFICAR(mDB.USUARIO, "GESTION", "MOVIMIENTOS", "PRESUPUESTOS DE VENTA") = False Then Exit Sub

        If IsNothing(dg.CurrentRow) Then MessageBox.Show("Seleccione un registro.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error) : Exit Sub
        Dim REGISTRO As Integer = dg.CurrentRow.Cells(dgcRegistro.Name).Value
        Dim NUMERO_LOCAL As Byte = dg.CurrentRow.Cells(dgcNumero_local.Name).Value

        If oVENTAS_PRESUPUESTOS.SELECT_ANULADO(NUMERO_LOCAL, REGISTRO) = True Then
            MessageBox.Show("No puede modificar un registro anulado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        ' Unlike the new-record path, the existing NUMERO_LOCAL and REGISTRO are passed, and the
        ' point of sale is the record's NUMERO1. No seller or price list is passed.
        With frmMovimientos_ventas_presupuestos_grabar
            .PARAMETRO_PUNTO_VENTA = oVENTAS_PRESUPUESTOS.SELECT_NUMERO1(NUMERO_LOCAL, REGISTRO)
            .PARAMETRO_NUMERO_LOCAL = NUMERO_LOCAL
            .PARAMETRO_REGISTRO = REGISTRO
            .PARAMETRO_TIPO_ACTIVIDAD = oConfiguracionLocalEmpresa.TIPO_ACTIVIDAD
            .ShowDialog()

            If .CANCELADO = False Then
                Using CN As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                    Dim SQL As String = oVENTAS_PRESUPUESTOS.SQL & " WHERE VENTAS_PRESUPUESTOS.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND VENTAS_PRESUPUESTOS.NUMERO_LOCAL = " & NUMERO_LOCAL & " AND VENTAS_PRESUPUESTOS.REGISTRO = " & REGISTRO

                    Using DA As New SqlClient.SqlDataAdapter(SQL, CN)
                        Dim dt As New DataTable
                        DA.Fill(dt)
                        ' The old row is found through the primary key on REGISTRO and replaced by
                        ' a fresh copy, so any column the dialog changed, totals included, is
                        ' current.
                        dtRegistros.Rows.Remove(Me.dtRegistros.Rows.Find(REGISTRO))
                        dtRegistros.ImportRow(dt.Rows(0))

                        ' The BindingSource lookup uses CLAVE_UNICA built as NUMERO_LOCAL padded
                        ' to three digits followed by REGISTRO, so local 1 and record 45 search
                        ' for 00145.
                        bsRegistros.Position = bsRegistros.Find("CLAVE_UNICA", Format(NUMERO_LOCAL, "000") & REGISTRO)
                        TOTALIZA()
                    End Using
                End Using
            End If

            .Dispose()
        End With


    End Sub

    Private Sub BorrarToolStripButton1_Click(sender As Object, e As System.EventArgs) Handles BorrarToolStripButton1.Click
        If oSeguridad.BORRAR(mDB.USUARIO, "GESTION", "MOVIMIENTOS", "PRESUPUESTOS DE VENTA") = False Then Exit Sub

        If dg.CurrentRow Is Nothing Then
            MessageBox.Show("Seleccione un registro.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        Dim REGISTRO As Integer = dg.CurrentRow.Cells(dgcRegistro.Name).Value
        Dim NUMERO_LOCAL As Byte = dg.CurrentRow.Cells(dgcNumero_local.Name).Value
        ' The confirmation defaults to No (Button2), so pressing Enter does not delete.
        If MessageBox.Show("Está seguro que desea borrar el registro?", "ATENCION", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.No Then Exit Sub

        ' The delete is committed before the local row is removed, so the grid changes only if the
        ' database call returned without an exception.
        Using CN As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            CN.Open()
            Dim T As SqlClient.SqlTransaction = CN.BeginTransaction

            oVENTAS_PRESUPUESTOS.DELETE(T, NUMERO_LOCAL, REGISTRO)

            T.Commit()
        End Using
        ' The local row is removed through the REGISTRO primary key, and TOTALIZA then recomputes
        ' without a reload.
        dtRegistros.Rows.Remove(Me.dtRegistros.Rows.Find(REGISTRO))

        TOTALIZA()
        MessageBox.Show("El registro ha sido borrado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    ''' <summary>
    ''' The address is written only when the text differs from the stored one. The confirmation
    ''' message appears on any non-cancel close, whether or not anything changed.
    ''' </summary>
    Private Sub CambiarEmailToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles CambiarEmailToolStripMenuItem.Click
        If oSeguridad.MODIFICAR(mDB.USUARIO, "GESTION", "MOVIMIENTOS", "PRESUPUESTOS DE VENTA") = False Then Exit Sub

        If IsNothing(dg.CurrentRow) Then MessageBox.Show("Seleccione un registro.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error) : Exit Sub
        Dim REGISTRO As Integer = dg.CurrentRow.Cells(dgcRegistro.Name).Value
        Dim NUMERO_LOCAL As Byte = dg.CurrentRow.Cells(dgcNumero_local.Name).Value

        If oVENTAS_PRESUPUESTOS.SELECT_ANULADO(NUMERO_LOCAL, REGISTRO) = True Then
            MessageBox.Show("La factura está había sido anulada.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        Dim MAIL_FACTURA As String = oVENTAS_PRESUPUESTOS.SELECT_FE_MAIL(NUMERO_LOCAL, REGISTRO)

        With frmMovimientos_ventas_facturas_electronicas_Cambiar_direccion_email
            .txtMail.Text = MAIL_FACTURA
            .ShowDialog()

            ' Any dialog result other than Cancel counts as acceptance.
            If .DialogResult <> Windows.Forms.DialogResult.Cancel Then
                'Actualizo el nuevo mail, si es que fue modificado (o creado de 0)
                If MAIL_FACTURA <> .txtMail.Text Then
                    Using CN As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                        CN.Open()
                        Dim T As SqlClient.SqlTransaction = CN.BeginTransaction

                        oVENTAS_PRESUPUESTOS.UPDATE_MAIL(T, NUMERO_LOCAL, REGISTRO, .txtMail.Text)

                        T.Commit()
                    End Using
                    ' The grid cell is updated by column name so the new address shows at once.
                    dg.CurrentRow.Cells("dgcMail").Value = .txtMail.Text
                End If

                MessageBox.Show("El Registro ha sido grabado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
            .Dispose()
        End With

    End Sub

    ''' <summary>
    ''' Annulling needs MODIFICAR permission and must not be blocked by the user's billing policy.
    ''' The annulled state is checked in the database before the user is asked.
    ''' </summary>
    Private Sub AnularToolStripMenuItem1_Click(sender As System.Object, e As System.EventArgs) Handles AnularToolStripMenuItem1.Click
        If oSeguridad.MODIFICAR(mDB.USUARIO, "GESTION", "MOVIMIENTOS", "PRESUPUESTOS DE VENTA") = False Then Exit Sub

        'Si no tiene permiso para Anular comprobates se anula el comando
        If oTABLA_POLITICAS_USUARIOS.SELECT_FACTURACION_IMPEDIR_ANULAR_COMPROBANTES(mDB.USUARIO) = True Then
            oMessageBox.MostrarPoliticasUsuario("Impedir anular comprobantes de venta.", "Facturación")
            Exit Sub
        End If

        If IsNothing(dg.CurrentRow) Then
            MessageBox.Show("Seleccione un comprobante.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        Dim REGISTRO As Integer = dg.CurrentRow.Cells(dgcRegistro.Name).Value
        Dim NUMERO_LOCAL As Byte = dg.CurrentRow.Cells(dgcNumero_local.Name).Value

        If oVENTAS_PRESUPUESTOS.SELECT_ANULADO(NUMERO_LOCAL, REGISTRO) = True Then
            oMessageBox.MostrarError("No puede modificar un registro anulado.", "Anular comprobante en emisión de presupuesto.", "", Nothing)
            Exit Sub
        End If
        ' The confirmation defaults to No, as in the delete handler.
        If MessageBox.Show("Está seguro que desea anular el registro?", "ATENCION", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.No Then Exit Sub

        Using CN As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            CN.Open()
            Dim T As SqlClient.SqlTransaction = CN.BeginTransaction
            oVENTAS_PRESUPUESTOS.UPDATE_ANULAR(T, NUMERO_LOCAL, REGISTRO)
            T.Commit()
        End Using
        ' The cell is set directly instead of rereading the row, and TOTALIZA then runs again.
        dg.CurrentRow.Cells("dgcAnulado").Value = True

        TOTALIZA()
        MessageBox.Show("El registro ha sido anulado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    ''' <summary>
    ''' Restoring an annulment goes ahead only for records the database reports as annulled.
    ''' </summary>
    Private Sub RevertirAnularToolStripMenuItem1_Click(sender As System.Object, e As System.EventArgs) Handles RevertirAnularToolStripMenuItem1.Click
        If oSeguridad.MODIFICAR(mDB.USUARIO, "GESTION", "MOVIMIENTOS", "PRESUPUESTOS DE VENTA") = False Then Exit Sub

        If IsNothing(dg.CurrentRow) Then
            MessageBox.Show("Seleccione un comprobante.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        Dim REGISTRO As Integer = dg.CurrentRow.Cells(dgcRegistro.Name).Value
        Dim NUMERO_LOCAL As Byte = dg.CurrentRow.Cells(dgcNumero_local.Name).Value
        ' SELECT_ANULADO returning False means there is no annulment to restore.
        If oVENTAS_PRESUPUESTOS.SELECT_ANULADO(NUMERO_LOCAL, REGISTRO) = False Then
            MessageBox.Show("El registro ya fue anulado.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        If MessageBox.Show("Está seguro que desea revertir la anulación del registro?", "ATENCION", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.No Then Exit Sub

        Using CN As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            CN.Open()
            Dim T As SqlClient.SqlTransaction = CN.BeginTransaction
            oVENTAS_PRESUPUESTOS.UPDATE_REVERTIR_ANULAR(T, NUMERO_LOCAL, REGISTRO)
            T.Commit()
        End Using
        dg.CurrentRow.Cells("dgcAnulado").Value = False

        TOTALIZA()
        MessageBox.Show("El comprobante ha sido recuperado igual que los registros en los archivos de Tesorería.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub DetalleDeFacturaToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles DetalleDeFacturaToolStripMenuItem.Click
        If IsNothing(dg.CurrentRow) Then MessageBox.Show("Seleccione un registro.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error) : Exit Sub

        Dim NUMERO_LOCAL As Byte = dg.CurrentRow.Cells(dgcNumero_local.Name).Value
        Dim REGISTRO As Integer = dg.CurrentRow.Cells(dgcRegistro.Name).Value
        ' The item detail dialog is keyed by both NUMERO_LOCAL and REGISTRO.
        With frmMovimientos_ventas_presupuesto_ver_detalle_items
            .PARAMETRO_NUMERO_LOCAL = NUMERO_LOCAL
            .PARAMETRO_REGISTRO = REGISTRO
            .ShowDialog()
            .Dispose()
        End With

    End Sub

    Private Sub ImpuestosToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ImpuestosToolStripMenuItem.Click
        If IsNothing(dg.CurrentRow) Then MessageBox.Show("Seleccione un registro.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error) : Exit Sub

        Dim NUMERO_LOCAL As Byte = dg.CurrentRow.Cells(dgcNumero_local.Name).Value
        Dim REGISTRO As Integer = dg.CurrentRow.Cells(dgcRegistro.Name).Value
        ' The tax detail dialog is keyed by REGISTRO alone.
        With frmMovimientos_ventas_presupuestos_ver_detalle_impuestos
            .PARAMETRO_REGISTRO = REGISTRO
            .ShowDialog()
            .Dispose()
        End With

    End Sub

    Private Sub txtBuscar_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtBuscar.TextChanged
        ' TEXTO_BUSCAR is matched anywhere by wrapping the text in %. The single quote is doubled
        ' for the filter's string literal, and [, * and % are put in brackets so they match
        ' literally. [ is handled first so the brackets added for * and % are not escaped again.
        ' Example: 50% becomes TEXTO_BUSCAR LIKE '%50[%]%'.
        Dim filterColumn As String = "TEXTO_BUSCAR LIKE '%" & Replace(txtBuscar.Text, "'", "''").Replace("[", "[[]").Replace("*", "[*]").Replace("%", "[%]") & "%'"

        Me.bsRegistros.Filter = filterColumn
    End Sub


    Private Sub txtBuscar_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtBuscar.KeyPress
        ' Keystrokes in the search box are limited to letters and digits by the shared KeyPressed
        ' routine.
        Module1.KeyPressed(e, Fenix_Datos_GT.mTiposGeneral.KeyPressedENUM.Solo_numeros_y_letras)
    End Sub

    Private Sub VerGuardarCuadriculaToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles VerGuardarCuadriculaToolStripMenuItem.Click
        ' The grid layout is saved under NOMBRE_VISTA for the current user. The two handlers below
        ' reload either that layout or the one stored under DEFAULT.
        Module1.GuardarVista(dg, NOMBRE_VISTA, mDB.USUARIO)
    End Sub

    Private Sub VerCuadricualaUsuarioToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles VerCuadricualaUsuarioToolStripMenuItem.Click
        Module1.RestablecerVista(dg, NOMBRE_VISTA, mDB.USUARIO)
    End Sub


    Private Sub VerCuadriculaPredeterminadaToolStripMenuItem2_Click(sender As Object, e As System.EventArgs) Handles VerCuadriculaPredeterminadaToolStripMenuItem2.Click
        Module1.RestablecerVista(dg, NOMBRE_VISTA, "DEFAULT")
    End Sub

    ''' <summary>
    ''' The new description is applied to every selected row, or to the current row when none is
    ''' selected, in one transaction.
    ''' </summary>
    Private Sub ModificarDescripciónToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles ModificarDescripciónToolStripMenuItem.Click
        If oSeguridad.MODIFICAR(mDB.USUARIO, "GESTION", "MOVIMIENTOS", "PRESUPUESTOS DE VENTA") = False Then Exit Sub

        If dg.SelectedRows.Count = 0 Then
            If dg.CurrentRow Is Nothing Then
                MessageBox.Show("Seleccione un comprobante.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            Else
                dg.CurrentRow.Selected = True
            End If
        End If

        With frmMovimientos_ventas_facturas_actualizar_descripcion
            .ShowDialog()

            If .CANCELADO = False Then
                Using CN As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                    CN.Open()
                    Dim T As SqlClient.SqlTransaction = CN.BeginTransaction

                    Dim NUMERO_LOCAL As Byte
                    Dim REGISTRO As Integer

                    ' VB evaluates the loop bound once, before removals shrink the selection. Each
                    ' pass takes SelectedRows(0) and removes that grid row, which also drops it
                    ' from the selection, so index 0 is then the next row; three selected rows
                    ' give three passes, each visiting a different row.
                    For I As Integer = 0 To dg.SelectedRows.Count - 1
                        NUMERO_LOCAL = dg.SelectedRows(0).Cells(dgcNumero_local.Name).Value
                        REGISTRO = dg.SelectedRows(0).Cells(dgcRegistro.Name).Value

                        oVENTAS_PRESUPUESTOS.UPDATE_DESCRIPCION(T, NUMERO_LOCAL, REGISTRO, .txtDescripcion.Text)

                        ' Removing the bound grid row deletes its item in dtRegistros through the
                        ' BindingSource, and the refreshed row is imported next.
                        dg.Rows.Remove(dg.SelectedRows(0))

                        'Actualizo el registro en el dataset
                        Dim SQL As String = oVENTAS_PRESUPUESTOS.SQL & " WHERE VENTAS_PRESUPUESTOS.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND VENTAS_PRESUPUESTOS.NUMERO_LOCAL = " & NUMERO_LOCAL & " AND VENTAS_PRESUPUESTOS.REGISTRO = " & REGISTRO
                        Using DA As New SqlClient.SqlDataAdapter(SQL, CN)
                            ' The connection already has an open transaction, and SqlClient
                            ' requires every command on it to carry that transaction. The reread
                            ' therefore sees the uncommitted update.
                            DA.SelectCommand.Transaction = T
                            Dim dt As New DataTable
                            DA.Fill(dt)
                            dtRegistros.ImportRow(dt.Rows(0))
                        End Using
                    Next

                    ' One commit covers all rows. An exception before it leaves the transaction
                    ' uncommitted, and it is rolled back when disposed.
                    T.Commit()

                    ' Positioning uses the last processed row's key. AcceptChanges then clears the
                    ' pending row states left by the removals and imports.
                    bsRegistros.Position = bsRegistros.Find("CLAVE_UNICA", Format(NUMERO_LOCAL, "000") & REGISTRO)
                    dtRegistros.AcceptChanges()
                End Using

                MessageBox.Show("Los registros han sido grabados.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

            .Dispose()
        End With

    End Sub

    Private Sub FacturarToolStripButton2_Click(sender As System.Object, e As System.EventArgs) Handles FacturarToolStripButton2.Click
        ' Invoicing needs the INGRESO permission on FACTURAS DE VENTA and is refused when an
        ' invoice already references this presupuesto.
        If oSeguridad.INGRESO(mDB.USUARIO, "GESTION", "MOVIMIENTOS", "FACTURAS DE VENTA") = False Then Exit Sub

        If dg.CurrentRow Is Nothing Then
            oMessageBox.MostrarError("Seleccione un registro.", "MOVIMIENTOS > VENTAS > PRESUPUESTO", "", Nothing)
            Exit Sub
        End If

        Dim NUMERO_LOCAL_PRESUPUESTO As Byte = dg.CurrentRow.Cells(dgcNumero_local.Index).Value
        Dim REGISTRO_PRESUPUESTO As Integer = dg.CurrentRow.Cells(dgcRegistro.Index).Value

        If oVENTAS_FACTURAS.EXISTE_REGISTRO_PRESUPUESTO(REGISTRO_PRESUPUESTO) = True Then
            oMessageBox.MostrarError("Ya existe una factura del presupuesto.", "MOVIMIENTOS > VENTAS > PRESUPUESTO", "", Nothing)
            Exit Sub
        End If

        ' The shared oMovimientosVentasFacturacion object is reset to no invoice and no order
        ' reference. This presupuesto's NUMERO_LOCAL and REGISTRO are then stored as its
        ' references before Nuevo runs.
        oMovimientosVentasFacturacion.NUMERO_LOCAL_FACTURA = 0
        oMovimientosVentasFacturacion.REGISTRO_FACTURA = Integer.MinValue
        oMovimientosVentasFacturacion.REFERENCIA_REGISTRO_PEDIDO = Integer.MinValue

        Try
            oMovimientosVentasFacturacion.REFERENCIA_NUMERO_LOCAL_PRESUPUESTO = NUMERO_LOCAL_PRESUPUESTO
            oMovimientosVentasFacturacion.REFERENCIA_REGISTRO_PRESUPUESTO = REGISTRO_PRESUPUESTO

            Dim TIPO_COMPROBANTE As Integer = oMovimientos_ventas_facturas_dialogo_tipo_comprobante.Buscar()
            ' A result of -32768 from the type dialog means the user cancelled.
            If TIPO_COMPROBANTE = -32768 Then Exit Sub

            ' Nuevo receives the dialog's TIPO_COMPROBANTE property rather than the value returned
            ' by Buscar.
            oMovimientosVentasFacturacion.Nuevo(oMovimientos_ventas_facturas_dialogo_tipo_comprobante.TIPO_COMPROBANTE)

            'Fue generada una nueva Factura. Proceso el Pedido elegido
            If oVENTAS_FACTURAS.EXISTE_REGISTRO_PRESUPUESTO(REGISTRO_PRESUPUESTO) = True Then
                'Aqui cargar la fila del presupuesto Facturado
                dg.Rows.Remove(dg.CurrentRow)

                'Actualizo el registro en el dataset
                Dim SQL As String = oVENTAS_PRESUPUESTOS.SQL & " WHERE VENTAS_PRESUPUESTOS.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND VENTAS_PRESUPUESTOS.NUMERO_LOCAL = " & NUMERO_LOCAL_PRESUPUESTO & " AND VENTAS_PRESUPUESTOS.REGISTRO = " & REGISTRO_PRESUPUESTO
                ' Only when an invoice now references the presupuesto is its grid row removed and
                ' replaced by a fresh copy from the database. AcceptChanges then settles the row
                ' states left by that removal and import.
                Using DA As New SqlClient.SqlDataAdapter(SQL, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                    Dim dt As New DataTable
                    DA.Fill(dt)
                    dtRegistros.ImportRow(dt.Rows(0))
                    dtRegistros.AcceptChanges()

                    bsRegistros.Position = bsRegistros.Find("CLAVE_UNICA", Format(NUMERO_LOCAL_PRESUPUESTO, "000") & REGISTRO_PRESUPUESTO)

                End Using
            End If

        Catch ex As Exception
            ' Any exception in this flow, the reload included, is reported with a note that the
            ' server connection may have been lost.
            oMessageBox.MostrarExepcion("No se pudo iniciar una nueva factura desde Presupuestos.", "PUNTO DE VENTA > FACTURACION DE PRESUPUESTOS > Facturar", ex, "Es posible que se haya perdido conexión con el Servidor central.")
        End Try

    End Sub

    ''' <summary>
    ''' Shows every non-annulled presupuesto of the CUIT, across all dates, that no VENTAS_FACTURAS
    ''' row references through REGISTRO_PRESUPUESTO under the same REGISTRO_CUIT.
    ''' </summary>
    Private Sub NoFacturadoToolStripMenuItem1_Click(sender As Object, e As System.EventArgs) Handles NoFacturadoToolStripMenuItem1.Click
        txtBuscar.Text = ""

        Using CN As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            CN.Open()
            Dim SQL As String = oVENTAS_PRESUPUESTOS.SQL & " 
         WHERE 
         VENTAS_PRESUPUESTOS.REGISTRO_CUIT = @REGISTRO_CUIT AND 
         VENTAS_PRESUPUESTOS.ANULADO = 0 AND 
         (SELECT COUNT(*) FROM VENTAS_FACTURAS WHERE REGISTRO_CUIT = VENTAS_PRESUPUESTOS.REGISTRO_CUIT AND REGISTRO_PRESUPUESTO = VENTAS_PRESUPUESTOS.REGISTRO) = 0 
         ORDER BY 
         VENTAS_PRESUPUESTOS.FECHA, 
         VENTAS_PRESUPUESTOS.NUMERO1, 
         VENTAS_PRESUPUESTOS.NUMERO2"

            Using DA As New SqlClient.SqlDataAdapter(SQL, CN)
                ' Unlike the other filters, the CUIT goes in as a command parameter rather than
                ' being concatenated into the text.
                DA.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)

                Me.dtRegistros.Rows.Clear()
                DA.Fill(dtRegistros)
                TOTALIZA()

                If dg.Rows.Count = 0 Then
                    MessageBox.Show("No se encontraron registros.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            End Using
        End Using
    End Sub

    Private Sub frmMovimientos_ventas_presupuestos_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' F5 reloads today's presupuestos and clears the search box, without the notice shown when
        ' nothing is found.
        If e.KeyCode = Keys.F5 Then Me.FiltroHoy()
    End Sub
End Class
