' Shows the cash registers that belong to the current REGISTRO_CUIT in dg1 and, whenever a
' register row is entered, loads that register's closings into dg2, newest closing first. The
' closings table is the one piece of state that the row handler and the date-filter handlers all
' share: each clears it and then refills it through the same binding source. Printing and the
' spreadsheet export read keys from the current dg2 row, and printing also reads the register
' number from the current dg1 row. A hidden combo, shown with Ctrl+Alt+Insert, sets the two TIPO
' flags.
Imports Fenix_Datos_GT
Imports ZenlaNix
Imports Fenix_Seguridad_SQLServer_GT

Public Class frmMovimientos_tesoreria_cierres_caja1

    ''' <summary>
    ''' Register rows, loaded once in the constructor and shown in dg1 through bsCajas.
    ''' </summary>
    Private dtCajas As New DataTable
    Private bsCajas As New BindingSource

    ''' <summary>
    ''' Closings for whichever query ran last. Every loader clears the rows before calling Fill, so
    ''' the results of one query are never appended to those of another.
    ''' </summary>
    Private dtCierres As New DataTable
    Private bsCierres As New BindingSource

    ''' <summary>
    ''' Both flags start True, which matches combo index 0. The constructor selects index 0, so
    ''' SelectedIndexChanged sets them to the same values.
    ''' </summary>
    Private TIPO_1001 As Boolean = True
    Private TIPO_NO_1001 As Boolean = True

    ''' <summary>
    ''' Sets up column visibility for the user's group, loads the registers and binds them to dg1
    ''' before the form is shown.
    ''' </summary>
    Public Sub New()
        InitializeComponent()

        'PERMISOS SOBRE COMPROBANTES
        If oSEGURIDAD_USUARIOS_GRUPOS.EXISTE(mDB.USUARIO, "SUPERVISORES") Then
            dgcF_alta.Visible = True
            dgcF_modi.Visible = True
            dgcUsuario.Visible = True
        Else
            dgcF_alta.Visible = False
            dgcF_modi.Visible = False
            dgcUsuario.Visible = False
        End If

        Using oConexion As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER)
            oConexion.Open()
            Dim cmd As String
            ' Registers are limited to the current REGISTRO_CUIT. The value is joined into the SQL
            ' text as it is, without quotes.
            cmd = oTABLA_CAJAS.SQL & " WHERE REGISTRO_CUIT = " & mDB.REGISTRO_CUIT
            Using oAdaptador As New SqlClient.SqlDataAdapter(cmd, oConexion)
                dtCajas.Rows.Clear()
                oAdaptador.Fill(dtCajas)
            End Using
        End Using

        bsCajas.DataSource = dtCajas
        dg1.AutoGenerateColumns = False
        dg1.DataSource = bsCajas
        ' Sorting by NUMERO means register number 2 appears before 10, provided the column is
        ' numeric rather than text.
        bsCajas.Sort = "NUMERO"

        ' The parameter combo starts hidden on "standard" (index 0). Only the key combination
        ' below can reveal it.
        txtParametrosToolStripComboBox1.Visible = False
        txtParametrosToolStripComboBox1.SelectedIndex = 0
    End Sub

    Private Sub frmMovimientos_tesoreria_turnos_caja1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Under the MDI interface the form goes to the top-left corner and is maximized if the
        ' configuration asks for it. Otherwise it takes the fixed window size and sits 110 pixels
        ' below the top of the menu form.
        If oConfiguracionLocal.INTERFAZ_MDI Then
            Me.Top = 0
            Me.Left = 0
            If oConfiguracionLocal.FORMS_MAXIMIZED Then WindowState = FormWindowState.Maximized
        Else
            Me.Height = _HEIGHT_VENTANA
            Me.Width = _WIDTH_VENTANA
            Me.Top = frmMenu.Top + 110
            Me.Left = frmMenu.Left
        End If
    End Sub

    Private Sub frmMovimientos_tesoreria_cierres_caja1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Ctrl+Alt+Insert shows the hidden combo. Pressing it again hides the combo and forces it
        ' back to index 0, so the flags cannot stay non-standard while the selector is out of
        ' sight.
        If e.Control AndAlso e.Alt AndAlso e.KeyCode = Keys.Insert Then
            e.Handled = True
            If txtParametrosToolStripComboBox1.Visible Then
                txtParametrosToolStripComboBox1.Visible = False
                txtParametrosToolStripComboBox1.SelectedIndex = 0
                MessageBox.Show("El parámetro se estableció a Estándar.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Else
                txtParametrosToolStripComboBox1.Visible = Not (txtParametrosToolStripComboBox1.Visible)
            End If
        End If
    End Sub

    Private Sub FiltroHoyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Using oConexion As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER)
            oConexion.Open()
            Dim cmd As String
            ' The closing's opening time is cast to a date and compared with today in yyyyMMdd
            ' form. This form is read the same way regardless of the server's language.
            cmd = oCIERRES_CAJA.SQL & " WHERE CIERRES_CAJA.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND CAST(CIERRES_CAJA.HORA_ABRIO AS DATE) = '" & Format(Date.Today, "yyyyMMdd") & "'"
            Using oAdaptador As New SqlClient.SqlDataAdapter(cmd, oConexion)
                dtCierres.Rows.Clear()
                oAdaptador.Fill(dtCierres)
                ' dg2 shows dtCierres through bsCierres, so its row count after Fill tells whether
                ' the query found anything.
                If dg2.Rows.Count = 0 Then MessageBox.Show("No se encontraron registros.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End Using
        End Using
    End Sub

    Private Sub Totaliza()
        ' Counts the rows in dg1, which is the register grid, not the closings grid.
        RegistrosToolStripStatusLabel.Text = "REGISTROS: " & CStr(dg1.Rows.Count)
    End Sub

    Private Sub FiltroEstaSemanaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Using oConexion As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER)
            oConexion.Open()
            Dim cmd As String
            ' The week runs from Sunday to Saturday, because DayOfWeek counts Sunday as 0.
            ' DateSerial carries negative or overflowing days into the neighbouring month: a
            ' Wednesday the 2nd gives day 2 - 3 = -1, which becomes the second-to-last day of the
            ' previous month.
            cmd = oCIERRES_CAJA.SQL & " WHERE CIERRES_CAJA.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND CAST(CIERRES_CAJA.HORA_ABRIO AS DATE) >= '" & Format(DateSerial(Date.Today.Year, Date.Today.Month, Date.Today.Day - Date.Today.DayOfWeek), "yyyyMMdd") & "' AND CAST(CIERRES_CAJA.HORA_ABRIO AS DATE) <= ' " & Format(DateSerial(Date.Today.Year, Date.Today.Month, Date.Today.Day - Date.Today.DayOfWeek + 6), "yyyyMMdd") & "'"
            Using oAdaptador As New SqlClient.SqlDataAdapter(cmd, oConexion)
                dtCierres.Rows.Clear()
                oAdaptador.Fill(dtCierres)
                If dg2.Rows.Count = 0 Then MessageBox.Show("No se encontraron registros.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End Using
        End Using
    End Sub

    Private Sub FiltroEsteMesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Using oConexion As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER)
            oConexion.Open()
            Dim cmd As String
            ' Day 0 of the following month resolves to the last day of the current month. For
            ' February the upper bound is therefore the 28th or the 29th, depending on the year.
            cmd = oCIERRES_CAJA.SQL & " WHERE CIERRES_CAJA.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND CAST(CIERRES_CAJA.HORA_ABRIO AS DATE) >= '" & Format(DateSerial(Date.Today.Year, Date.Today.Month, 1), "yyyyMMdd") & "' AND CAST(CIERRES_CAJA.HORA_ABRIO AS DATE) <= ' " & Format(DateSerial(Date.Today.Year, Date.Today.Month + 1, 0), "yyyyMMdd") & "'"
            Using oAdaptador As New SqlClient.SqlDataAdapter(cmd, oConexion)
                dtCierres.Rows.Clear()
                oAdaptador.Fill(dtCierres)
                If dg2.Rows.Count = 0 Then MessageBox.Show("No se encontraron registros.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End Using
        End Using
    End Sub

    Private Sub FiltroEsteAñoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Using oConexion As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER)
            oConexion.Open()
            Dim cmd As String
            cmd = oCIERRES_CAJA.SQL & " WHERE CIERRES_CAJA.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND CAST(CIERRES_CAJA.HORA_ABRIO AS DATE) >= '" & Format(DateSerial(Date.Today.Year, 1, 1), "yyyyMMdd") & "' AND CAST(CIERRES_CAJA.HORA_ABRIO AS DATE) <= ' " & Format(DateSerial(Date.Today.Year, 12, 31), "yyyyMMdd") & "'"
            Using oAdaptador As New SqlClient.SqlDataAdapter(cmd, oConexion)
                dtCierres.Rows.Clear()
                oAdaptador.Fill(dtCierres)
                If dg2.Rows.Count = 0 Then MessageBox.Show("No se encontraron registros.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End Using
        End Using
    End Sub

    Private Sub FiltroTodoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Using oConexion As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER)
            oConexion.Open()
            Dim cmd As String
            ' Applies no date condition, only the CUIT filter, so it returns every closing of
            ' every register.
            cmd = oCIERRES_CAJA.SQL & " WHERE CIERRES_CAJA.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT
            Using oAdaptador As New SqlClient.SqlDataAdapter(cmd, oConexion)
                dtCierres.Rows.Clear()
                oAdaptador.Fill(dtCierres)
                If dg2.Rows.Count = 0 Then MessageBox.Show("No se encontraron registros.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' Fires whenever the user moves onto a register row. The closings are cleared first, so a
    ''' failed or skipped load leaves dg2 empty rather than showing another register's data.
    ''' </summary>
    Private Sub dg1_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg1.RowEnter
        dtCierres.Rows.Clear()
        If dg1.Rows.Count > 0 Then
            ' Guards against an index that is out of range, which could happen while the grid is
            ' being rebound.
            If e.RowIndex <= dg1.Rows.Count - 1 Then

                ' Reads the register number through the dgcNumero column. CShort fails on an empty
                ' or non-numeric cell.
                Dim numero As Short = CShort(dg1.Rows(e.RowIndex).Cells(dgcNumero.Name).Value)

                Using oConexion As New SqlClient.SqlConnection(mDB.CADENA_CONEXION_SQLSERVER)
                    oConexion.Open()
                    Dim cmd As String
                    cmd = oCIERRES_CAJA.SQL & " WHERE CIERRES_CAJA.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND CIERRES_CAJA.NUMERO_CAJA = " & numero
                    Using oAdaptador As New SqlClient.SqlDataAdapter(cmd, oConexion)
                        oAdaptador.Fill(dtCierres)
                    End Using
                End Using
                bsCierres.DataSource = dtCierres
                ' Sorting by HORA_CIERRE descending puts the newest closing at the top of dg2, so
                ' that row becomes the default target for printing and export.
                bsCierres.Sort = "HORA_CIERRE DESC"
                dg2.AutoGenerateColumns = False
                dg2.DataSource = bsCierres
            Else
                dtCierres.Rows.Clear()
                dg2.DataSource = bsCierres
            End If
        Else
            dtCierres.Rows.Clear()
            dg2.DataSource = bsCierres
        End If
    End Sub

    Private Sub cmdSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSalir.Click
        Me.Close()
    End Sub

    Private Sub ImprimirToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImprimirToolStripButton.Click
        ' Checks print permission for the administrators' cash-closing report before reading any
        ' keys.
        If oSeguridad.IMPRIMIR(mDB.USUARIO, "GESTION", "MOVIMIENTOS", "CIERRE DE CAJA (ADMINISTRADORES)") Then
            If dg2.CurrentRow IsNot Nothing Then

                ' The register number comes from dg1, while the local and closing numbers come
                ' from dg2. All three identify the closing that gets printed.
                Dim numeroCaja As Short = CShort(dg1.CurrentRow.Cells(dgcNumero.Name).Value)

                Dim numeroLocal As Byte = CByte(dg2.CurrentRow.Cells(dgcNumero_local.Name).Value)
                Dim numeroCierre As Integer = CInt(dg2.CurrentRow.Cells(dgcNumero_cierre.Name).Value)
                oListados_movimientos_tesoreria_cierres_caja.Imprimir(numeroLocal, numeroCaja, numeroCierre)
            End If
        End If

    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        ' Reuses the exit button's handler so both controls close the form in the same way.
        cmdSalir_Click(sender, e)
    End Sub

    Private Sub PlanillaIngresosToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlanillaIngresosToolStripButton1.Click
        If dg2.CurrentRow IsNot Nothing Then
            ' The export is keyed by the local number and the REGISTRO of the selected closing,
            ' not by the closing number that printing uses.
            Dim numeroLocal As Byte = CByte(dg2.CurrentRow.Cells(dgcNumero_local.Name).Value)
            Dim registro As Integer = CInt(dg2.CurrentRow.Cells(dgcRegistro.Name).Value)

            ' The wait cursor and status text are set before the call and cleared after it
            ' returns.
            Me.Cursor = Cursors.WaitCursor
            ProcesandoToolStripStatusLabel.Text = "Procesando..."
            oListados_movimientos_tesoreria_cierres_caja.OpenExcel(numeroLocal, registro)
            Me.Cursor = Cursors.Default
            ProcesandoToolStripStatusLabel.Text = ""
        End If
    End Sub

    Private Sub txtParametrosToolStripComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtParametrosToolStripComboBox1.SelectedIndexChanged
        ' Index 0 keeps both flags on. Index 1 clears TIPO_1001 and index 2 clears TIPO_NO_1001.
        ' Any other index leaves the flags as they were.
        Select Case txtParametrosToolStripComboBox1.SelectedIndex
            Case 0
                TIPO_1001 = True
                TIPO_NO_1001 = True
            Case 1
                TIPO_1001 = False
                TIPO_NO_1001 = True
            Case 2
                TIPO_1001 = True
                TIPO_NO_1001 = False
        End Select
    End Sub

End Class
