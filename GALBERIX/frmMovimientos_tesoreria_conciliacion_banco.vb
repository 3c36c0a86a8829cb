' Lists the postings of one treasury account within a date range, filtered by reconciliation state
' and an optional extra filter. Checked rows can be set to reconciled or pending in the database,
' and the loaded rows can be printed. The constructor fills the account combo.
' PantallaToolStripButton_Click queries into dt and builds lv from it.
' ImpresoraToolStripButton_Click re-runs that load and hands dt to the report. The two state
' buttons update rows keyed by REGISTRO and RENGLON, which each list row keeps in subitems 11 and
' 12. Changing the account, the state checkboxes or the filter clears the list, and so does a date
' change once its box loses focus, so the update buttons only act on rows that match the current
' inputs.
Imports Fenix_Datos_GT.mTiposGeneral
Imports Fenix_Datos_GT.mCONSTANTES
Imports ZenlaNix.oConfiguracionLocal

Imports Fenix_Datos_GT.mDB

Imports Fenix_Seguridad_SQLServer_GT

Imports GALBERIX.Module1

Imports System.Data.SqlClient

Public Class frmMovimientos_tesoreria_conciliacion_banco

    ''' <summary>
    ''' Shared by the screen load, which fills it, and the print, which uses it as report data, so
    ''' the report holds exactly what the last load returned.
    ''' </summary>
    Dim dt As New DataTable
    ''' <summary>
    ''' Pasted as raw SQL after an AND in the listing query, so it must always be a complete boolean
    ''' condition; FiltrosToolStripDropDownButton_Click replaces it with the filter form's WHERE.
    ''' </summary>
    Dim SQL_WHERE As String = CONST_FILTRO_NULO


    ''' <summary>
    ''' True right after a load; any edit of a date box sets it False, and then the date boxes'
    ''' LostFocus clears the list.
    ''' </summary>
    Private lvActualizados As Boolean = False

    ''' <summary>
    ''' Passed with NOMBRE_MODULO to the oSeguridad checks that gate printing and state changes.
    ''' </summary>
    Public NOMBRE_MENU As String = "MOVIMIENTOS"
    Public NOMBRE_MODULO As String = "CONCILIACION BANCARIA"

    Sub New()

        InitializeComponent()


        ' Loads only the accounts of the current REGISTRO_CUIT, ordered by code; the combo shows
        ' DESCRIPCION and yields CODIGO as SelectedValue.
        Using oConexion As New SqlConnection(CADENA_CONEXION_SQLSERVER())

            Using oAdaptador As New SqlDataAdapter("SELECT CODIGO, DESCRIPCION AS DESCRIPCION FROM TABLA_CUENTAS_TESORERIA WHERE REGISTRO_CUIT = @REGISTRO_CUIT ORDER BY CODIGO", oConexion)

                oAdaptador.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)

                Dim oTablaCuentasTesoreria As New DataTable
                oAdaptador.Fill(oTablaCuentasTesoreria)

                txtCodigo_cuenta.DataSource = oTablaCuentasTesoreria
                txtCodigo_cuenta.DisplayMember = "DESCRIPCION"
                txtCodigo_cuenta.ValueMember = "CODIGO"
                ' No account is preselected, so a load is refused with "Cuenta incorrecta" until
                ' the user picks one.
                txtCodigo_cuenta.SelectedIndex = -1

            End Using
        End Using
    End Sub

    Private Sub frmListadosMovimientosTesoreriaCuentasMayorizadas_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load


        ' In MDI mode the form sits at the top-left and is maximized if FORMS_MAXIMIZED; otherwise
        ' it takes the fixed window size and sits 110 pixels below the top of frmMenu.
        If INTERFAZ_MDI Then

            Me.Top = 0
            Me.Left = 0

            If FORMS_MAXIMIZED Then
                Me.WindowState = FormWindowState.Maximized
            End If
        Else
            Me.Height = _HEIGHT_VENTANA
            Me.Width = _WIDTH_VENTANA
            Me.Top = frmMenu.Top + 110
            Me.Left = frmMenu.Left
        End If

    End Sub


    Private Sub cmdSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSalir.Click
        Me.Close()
    End Sub

    Private Sub SalirToolStripButton_Click(sender As Object, e As EventArgs) Handles SalirToolStripButton.Click
        cmdSalir_Click(sender, e)
    End Sub

    Private Sub PantallaToolStripButton_Click(sender As Object, e As EventArgs) Handles PantallaToolStripButton.Click


        Dim fechaDesde As Date
        If Date.TryParse(txtFecha_desde.Text, fechaDesde) = False Then

            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtFecha_desde.Focus()
            Exit Sub

        End If

        Dim fechaHasta As Date
        If Date.TryParse(txtFecha_hasta.Text, fechaHasta) = False Then

            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtFecha_hasta.Focus()
            Exit Sub

        End If

        ' SelectedValue stays Nothing while no account is chosen.
        If txtCodigo_cuenta.SelectedValue Is Nothing Then
            MessageBox.Show("Cuenta incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtCodigo_cuenta.Focus()
            Exit Sub
        End If


        If txtCodigo_cuenta.SelectedValue IsNot Nothing Then


            Using oConexion As New SqlConnection(CADENA_CONEXION_SQLSERVER())

                ' The IIf pieces become "1 = 1" or "1 = 0", so state 2 rows are included only
                ' while chkFalta_conciliar is checked and state 1 rows only while chkConciliados
                ' is checked. AND binds tighter than OR, so with only chkConciliados checked the
                ' condition reads (E = 2 AND 1 = 0) OR (E = 1 AND 1 = 1) and yields only
                ' reconciled rows. With both unchecked, no rows come back. Both date bounds are
                ' inclusive.
                Dim cmd As String = "" & _
                    "SELECT  " & vbNewLine & _
                    "        ASIENTOS_TESORERIA_IMPUTACIONES.*,  " & vbNewLine & _
                    "        ASIENTOS_TESORERIA.DESCRIPCION,  " & vbNewLine & _
                    "        ASIENTOS_TESORERIA.FECHA,  " & vbNewLine & _
                    "        ASIENTOS_TESORERIA.COMPROBANTE_TIPO,  " & vbNewLine & _
                    "        ASIENTOS_TESORERIA.COMPROBANTE_LETRA,  " & vbNewLine & _
                    "        ASIENTOS_TESORERIA.COMPROBANTE_NUMERO1,  " & vbNewLine & _
                    "        ASIENTOS_TESORERIA.COMPROBANTE_NUMERO2,  " & vbNewLine & _
                    "        ASIENTOS_TESORERIA.NOMBRE,  " & vbNewLine & _
                    "        TIPOS_MOVIMIENTO_TESORERIA.DESCRIPCION AS DESCRIPCION_TIPO_MOVIMIENTO," & vbNewLine & _
                    "        TIPOS_MEDIO_PAGO.DESCRIPCION AS DESCRIPCION_TIPO_MEDIO_PAGO" & vbNewLine & _
                    "        FROM  " & vbNewLine & _
                    "        ASIENTOS_TESORERIA_IMPUTACIONES  " & vbNewLine & _
                    "        INNER JOIN ASIENTOS_TESORERIA ON ASIENTOS_TESORERIA.REGISTRO_CUIT = ASIENTOS_TESORERIA_IMPUTACIONES.REGISTRO_CUIT AND ASIENTOS_TESORERIA.NUMERO_LOCAL = ASIENTOS_TESORERIA_IMPUTACIONES.NUMERO_LOCAL AND ASIENTOS_TESORERIA.REGISTRO = ASIENTOS_TESORERIA_IMPUTACIONES.REGISTRO  " & vbNewLine & _
                    "        LEFT JOIN TABLA_CUENTAS_TESORERIA ON TABLA_CUENTAS_TESORERIA.REGISTRO_CUIT = ASIENTOS_TESORERIA_IMPUTACIONES.REGISTRO_CUIT AND TABLA_CUENTAS_TESORERIA.CODIGO = ASIENTOS_TESORERIA_IMPUTACIONES.CODIGO_CUENTA  " & vbNewLine & _
                    "        LEFT JOIN TIPOS_MOVIMIENTO_TESORERIA ON TIPOS_MOVIMIENTO_TESORERIA.TIPO = ASIENTOS_TESORERIA.TIPO_MOVIMIENTO" & vbNewLine & _
                    "        LEFT JOIN TIPOS_MEDIO_PAGO ON TIPOS_MEDIO_PAGO.TIPO = ASIENTOS_TESORERIA_IMPUTACIONES.TIPO_MEDIO_PAGO WHERE ASIENTOS_TESORERIA_IMPUTACIONES.REGISTRO_CUIT = @REGISTRO_CUIT AND ASIENTOS_TESORERIA.FECHA >= @FECHA_DESDE AND ASIENTOS_TESORERIA.FECHA <= @FECHA_HASTA AND ASIENTOS_TESORERIA_IMPUTACIONES.CODIGO_CUENTA = @CODIGO_CUENTA AND (ASIENTOS_TESORERIA_IMPUTACIONES.ESTADO_CONCILIACION = 2 AND " & IIf(chkFalta_conciliar.Checked, "1 = 1", "1 = 0").ToString & " OR ASIENTOS_TESORERIA_IMPUTACIONES.ESTADO_CONCILIACION = 1 AND " & IIf(chkConciliados.Checked, "1 = 1", "1 = 0").ToString & ") AND " & SQL_WHERE & " ORDER BY ASIENTOS_TESORERIA.FECHA, ASIENTOS_TESORERIA_IMPUTACIONES.REGISTRO"

                Using oAdaptador As New SqlDataAdapter(cmd, oConexion)

                    oAdaptador.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                    ' The dates are parsed again from the text; the TryParse checks above have
                    ' already confirmed this text parses.
                    oAdaptador.SelectCommand.Parameters.AddWithValue("@FECHA_DESDE", Date.Parse(txtFecha_desde.Text))
                    oAdaptador.SelectCommand.Parameters.AddWithValue("@FECHA_HASTA", Date.Parse(txtFecha_hasta.Text))
                    oAdaptador.SelectCommand.Parameters.AddWithValue("@CODIGO_CUENTA", txtCodigo_cuenta.SelectedValue)

                    ' Without this Clear, Fill would add the new rows to those of the previous
                    ' load.
                    dt.Rows.Clear()
                    oAdaptador.Fill(dt)
                    lv.Items.Clear()

                    For Each oRow As DataRow In dt.Rows

                        ' The item's own text is left empty, so column 0 carries only the row's
                        ' check state, which the state buttons act on.
                        Dim lvi As ListViewItem = lv.Items.Add("")

                        ' State 1 shows a check mark in blue on gray; any other state leaves the
                        ' column blank in default colours.
                        If CByte(oRow("estado_conciliacion")) = 1 Then
                            lvi.SubItems.Add("√")
                            lvi.ForeColor = Color.Blue
                            lvi.BackColor = Color.LightGray
                        Else
                            lvi.SubItems.Add("")
                        End If

                        lvi.SubItems.Add(Format(oRow("fecha"), "dd/MM/yyyy"))
                        lvi.SubItems.Add(oRow("detalle").ToString)
                        ' The three-section format prints negatives without a sign and zero as a
                        ' single space, e.g. -150 gives "150.00" and 0 gives " ".
                        lvi.SubItems.Add(Format(oRow("importe_debe"), "###,###,##0.00;###,###,##0.00; "))
                        lvi.SubItems.Add(Format(oRow("importe_haber"), "###,###,##0.00;###,###,##0.00; "))
                        lvi.SubItems.Add(oRow("comprobante_tipo").ToString)
                        lvi.SubItems.Add(oRow("comprobante_letra").ToString)

                        If oRow("comprobante_numero1") IsNot DBNull.Value Then
                            ' The number is zero-padded to 5 digits, e.g. 12 gives "00012"; the
                            ' second part below pads to 8, e.g. 345 gives "00000345"; a null gives
                            ' an empty cell.
                            lvi.SubItems.Add(Format(oRow("comprobante_numero1"), "00000"))
                        Else
                            lvi.SubItems.Add("")
                        End If

                        If oRow("comprobante_numero2") IsNot DBNull.Value Then
                            lvi.SubItems.Add(Format(oRow("comprobante_numero2"), "00000000"))
                        Else
                            lvi.SubItems.Add("")
                        End If

                        lvi.SubItems.Add(oRow("nombre").ToString)

                        ' These must stay at subitems 11 and 12, because the state buttons read
                        ' the update key from those positions.
                        lvi.SubItems.Add(oRow("registro").ToString)
                        lvi.SubItems.Add(oRow("renglon").ToString)

                    Next

                End Using
            End Using

            ' Lets the date boxes lose focus without wiping the list that was just loaded, until a
            ' date is edited.
            lvActualizados = True

        End If

    End Sub

    ''' <summary>
    ''' Checks every row, so the next state button acts on the whole list.
    ''' </summary>
    Private Sub SeleccionarTodoToolStripButton_Click(sender As Object, e As EventArgs) Handles SeleccionarTodoToolStripButton.Click

        For Each lvi As ListViewItem In lv.Items

            lvi.Checked = True

        Next

    End Sub

    Private Sub DeseleccionarTodoToolStripButton_Click(sender As Object, e As EventArgs) Handles DeseleccionarTodoToolStripButton.Click

        For Each lvi As ListViewItem In lv.Items

            lvi.Checked = False

        Next

    End Sub

    Private Sub txtFecha_desde_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtFecha_desde.KeyPress

        KeyPressed(e, KeyPressedENUM.txtFechas)

    End Sub

    Private Sub txtFecha_hasta_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtFecha_hasta.KeyPress

        KeyPressed(e, KeyPressedENUM.txtFechas)

    End Sub


    Private Sub ImpresoraToolStripButton_Click(sender As Object, e As EventArgs) Handles ImpresoraToolStripButton.Click

        ' Without print permission the click does nothing and shows no message.
        If oSeguridad.IMPRIMIR(mDB.USUARIO, "GESTION", NOMBRE_MENU, NOMBRE_MODULO) Then


            Dim fechaDesde As Date
            If Date.TryParse(txtFecha_desde.Text, fechaDesde) = False Then

                MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtFecha_desde.Focus()
                Exit Sub

            End If

            Dim fechaHasta As Date
            If Date.TryParse(txtFecha_hasta.Text, fechaHasta) = False Then

                MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtFecha_hasta.Focus()
                Exit Sub

            End If

            If txtCodigo_cuenta.SelectedValue Is Nothing Then
                MessageBox.Show("Cuenta incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtCodigo_cuenta.Focus()
                Exit Sub
            End If

            ' Re-runs the load so dt matches the current inputs. The checks above repeat the
            ' load's own checks, so a bad input stops here with a message before the wait cursor
            ' is set.
            PantallaToolStripButton_Click(sender, e)

            Me.Cursor = Cursors.WaitCursor

            Dim cr As New crMovimientos_tesoreria_conciliacion_banco

            cr.DataSourceConnections.Item(0).SetConnection(SERVIDOR_SET_CONECTION_CRYSTAL, mDB.NOMBRE_BASE_DATOS, INTEGRATED_SECURITY)
            cr.DataSourceConnections.Item(0).SetLogon(Fenix_Datos_GT.mDB.LOGIN_NAME_SQLSERVER, Fenix_Datos_GT.mDB.PASSWORD_SQLSERVER)

            ' The report table is fed from dt, so it prints the rows just loaded together with the
            ' parameters set below.
            cr.Database.Tables.Item("REGISTROS_ASIENTOS_TESORERIA_IMPUTACIONES").SetDataSource(dt)

            cr.VerifyDatabase()

            cr.SetParameterValue("CODIGO_CUENTA", txtCodigo_cuenta.SelectedValue)
            cr.SetParameterValue("FECHA_DESDE", CDate(txtFecha_desde.Text))
            cr.SetParameterValue("FECHA_HASTA", CDate(txtFecha_hasta.Text))
            cr.SetParameterValue("TITULO", TituloToolStripStatusLabel.Text)
            cr.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)

            frmReportesViewer.crv.ReportSource = cr
            frmReportesViewer.Text = Me.Text

            ' ShowDialog blocks until the viewer closes. Disposing the VB default instance makes
            ' the next use of frmReportesViewer create a fresh form.
            frmReportesViewer.ShowDialog()
            frmReportesViewer.Dispose()

            Me.Cursor = Cursors.Default
        End If

    End Sub

    ''' <summary>
    ''' Copies the picked date in dd/MM/yyyy and applies the LostFocus rule; if the date differs,
    ''' the TextChanged handler has already cleared lvActualizados, so the list is emptied.
    ''' </summary>
    Private Sub dtpDesde_CloseUp(sender As Object, e As EventArgs) Handles dtpDesde.CloseUp

        txtFecha_desde.Text = Format(dtpDesde.Value, "dd/MM/yyyy")
        txtFecha_desde_LostFocus(sender, e)


    End Sub

    Private Sub dtpHasta_CloseUp(sender As Object, e As EventArgs) Handles dtpHasta.CloseUp

        txtFecha_hasta.Text = Format(dtpHasta.Value, "dd/MM/yyyy")
        txtFecha_hasta_LostFocus(sender, e)


    End Sub

    Private Sub txtFecha_desde_LostFocus(sender As Object, e As EventArgs) Handles txtFecha_desde.LostFocus

        ' The list is cleared only if a date was edited since the last load.
        If lvActualizados = False Then lv.Items.Clear()

    End Sub

    Private Sub txtFecha_hasta_LostFocus(sender As Object, e As EventArgs) Handles txtFecha_hasta.LostFocus

        If lvActualizados = False Then lv.Items.Clear()

    End Sub

    Private Sub FiltrosToolStripDropDownButton_Click(sender As Object, e As EventArgs) Handles FiltrosToolStripDropDownButton.Click

        ' If the search form is accepted with a real filter, a title is asked for, shown in the
        ' status bar and later printed as TITULO; a title dialog cancelled or a null filter leaves
        ' the title blank.
        With frmBuscar_asientos_tesoreria1

            .ShowDialog()

            If .cancelado = False Then

                If .WHERE <> CONST_FILTRO_NULO Then

                    With frmTituloFiltro

                        .ShowDialog()

                        If .cancelado = False Then
                            TituloToolStripStatusLabel.Text = .txtTituloFiltro.Text
                        Else
                            TituloToolStripStatusLabel.Text = ""
                        End If

                        .Dispose()

                    End With

                Else
                    FiltrosToolStripDropDownButton.Font = New Font(FiltrosToolStripDropDownButton.Font, FontStyle.Regular)
                    TituloToolStripStatusLabel.Text = ""
                End If


                ' A date is copied from the search form unless its text is "  /  /", which holds
                ' no digits.
                If .txtFecha_desde.Text <> "  /  /" Then txtFecha_desde.Text = .txtFecha_desde.Text

                If .txtFecha_hasta.Text <> "  /  /" Then txtFecha_hasta.Text = .txtFecha_hasta.Text

                ' The new filter takes effect on the next load; the list is cleared so no rows
                ' from the old filter stay checkable.
                SQL_WHERE = .WHERE
                lv.Items.Clear()

            End If

            .Dispose()

        End With

    End Sub

    ''' <summary>
    ''' Any edit, typed or set by the date picker or filter form, marks the list as stale.
    ''' </summary>
    Private Sub txtFecha_desde_TextChanged(sender As Object, e As EventArgs) Handles txtFecha_desde.TextChanged
        lvActualizados = False
    End Sub

    Private Sub txtFecha_hasta_TextChanged(sender As Object, e As EventArgs) Handles txtFecha_hasta.TextChanged
        lvActualizados = False
    End Sub

    Private Sub txtCodigo_cuenta_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCodigo_cuenta.KeyPress
        KeyPressed(e, KeyPressedENUM.cbo)
    End Sub

    ''' <summary>
    ''' The list is cleared on an account change so the state buttons can't update rows of the
    ''' previously chosen account.
    ''' </summary>
    Private Sub txtCodigo_cuenta_SelectedIndexChanged(sender As Object, e As EventArgs) Handles txtCodigo_cuenta.SelectedIndexChanged
        lv.Items.Clear()
    End Sub

    Private Sub EstadoConciliadoToolStripButton2_Click(sender As Object, e As EventArgs) Handles EstadoConciliadoToolStripButton2.Click

        ' Needs MODIFICAR permission. Each checked row gets its own UPDATE on one shared
        ' connection, with no transaction, so if a statement fails, earlier rows stay updated.
        ' Rows are repainted in place without reloading, so a row can stay visible even if it no
        ' longer matches the state checkboxes.
        If oSeguridad.MODIFICAR(mDB.USUARIO, "GESTION", NOMBRE_MENU, NOMBRE_MODULO) Then

            If lv.CheckedItems.Count = 0 Then

                MessageBox.Show("No ha marcado los registros conciliados.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub

            End If

            Using oConnection As New SqlConnection(CADENA_CONEXION_SQLSERVER())

                oConnection.Open()

                For Each lvi As ListViewItem In lv.CheckedItems

                    Using oCommand As New SqlCommand("UPDATE ASIENTOS_TESORERIA_IMPUTACIONES SET ESTADO_CONCILIACION = 1 WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO = @REGISTRO AND RENGLON = @RENGLON", oConnection)

                        oCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                        ' The key values are sent as the list's text and compared against the
                        ' table's columns by SQL Server.
                        oCommand.Parameters.AddWithValue("@REGISTRO", lvi.SubItems(11).Text)
                        oCommand.Parameters.AddWithValue("@RENGLON", lvi.SubItems(12).Text)

                        oCommand.ExecuteNonQuery()

                        lvi.SubItems(1).Text = "√"
                        lvi.ForeColor = Color.Blue
                        lvi.BackColor = Color.LightGray

                    End Using
                Next
            End Using
        End If

    End Sub

    Private Sub EstadoFaltaConciliarToolStripButton1_Click(sender As Object, e As EventArgs) Handles EstadoFaltaConciliarToolStripButton1.Click

        ' The reverse of the reconciled button: it sets state 2 and restores the black-on-white
        ' look and the blank mark.
        If oSeguridad.MODIFICAR(mDB.USUARIO, "GESTION", NOMBRE_MENU, NOMBRE_MODULO) Then

            If lv.CheckedItems.Count = 0 Then

                MessageBox.Show("No ha marcado los registros no conciliados.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub

            End If

            Using oConexion As New SqlConnection(CADENA_CONEXION_SQLSERVER())

                oConexion.Open()

                For Each lvi As ListViewItem In lv.CheckedItems
                    Using oCommand As New SqlCommand("UPDATE ASIENTOS_TESORERIA_IMPUTACIONES SET ESTADO_CONCILIACION = 2 WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO = @REGISTRO AND RENGLON = @RENGLON", oConexion)

                        oCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
                        oCommand.Parameters.AddWithValue("@REGISTRO", lvi.SubItems(11).Text)
                        oCommand.Parameters.AddWithValue("@RENGLON", lvi.SubItems(12).Text)

                        oCommand.ExecuteNonQuery()

                        lvi.SubItems(1).Text = ""
                        lvi.ForeColor = Color.Black
                        lvi.BackColor = Color.White

                    End Using
                Next
            End Using
        End If

    End Sub

    ''' <summary>
    ''' The state checkboxes change the query's condition, so rows already listed are dropped until
    ''' the next load.
    ''' </summary>
    Private Sub chkFalta_conciliar_CheckedChanged(sender As Object, e As EventArgs) Handles chkFalta_conciliar.CheckedChanged
        lv.Items.Clear()
    End Sub

    Private Sub chkConciliados_CheckedChanged(sender As Object, e As EventArgs) Handles chkConciliados.CheckedChanged
        lv.Items.Clear()
    End Sub

End Class
