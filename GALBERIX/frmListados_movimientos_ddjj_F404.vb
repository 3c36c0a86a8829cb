' Lists the purchase vouchers of a period for the F404 declaration, totals their IVA and lets the
' user flag or unflag voucher rows for a refund request. A load replaces dtRegistros with the
' table returned by oDDJJ_F404 and rebinds it to the grid through bsRegistros. Export writes that
' same table, so it needs a load first. The two menu actions write the flag to the database inside
' one transaction and mirror it into the grid cells.
Imports Fenix_Datos_GT
Imports ZenlaNix
Imports Fenix_Mensajes_Pantalla
Public Class frmListados_movimientos_ddjj_F404
    Public periodo As String

    Dim dtRegistros As New DataTable
    Dim bsRegistros As New BindingSource


    Public Sub New()
        InitializeComponent()
        ' In MDI mode the form is pinned to the top-left corner and may be maximized. Otherwise it
        ' gets a fixed size and sits 110 pixels below the menu form.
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

        'DATA SET REGISTROS
        dtRegistros.Columns.Add("RENGLON", GetType(Integer))

        '///////////////////////////////////////
        'DATA GRID REGISTROS
        '///////////////////////////////////////
        dg.AutoGenerateColumns = False


        ' The period defaults to the one returned by PeriodoUnMesAtras.
        txtPeriodo.Text = PeriodoUnMesAtras()

    End Sub
    Private Sub frmListados_movimientos_ddjj_solicitud_reintegro_impuestos_Load(sender As Object, e As EventArgs) Handles Me.Load

    End Sub

    Private Sub SalirToolStripButton_Click(sender As Object, e As EventArgs) Handles SalirToolStripButton.Click
        cmdSalir_Click(sender, e)
    End Sub


    Private Sub cmdSalir_Click(sender As Object, e As EventArgs) Handles cmdSalir.Click
        Me.Close()
    End Sub


    Private Sub CargarToolStripButton1_Click(sender As Object, e As EventArgs) Handles CargarToolStripButton1.Click
        ' The period is checked before the hardware key, so a bad period never triggers the key
        ' check.
        If Not PeriodoOk(txtPeriodo.Text) Then
            MessageBox.Show("Período incorrecto.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtPeriodo.Focus()
            Exit Sub
        End If

        If Not VerificarConexionHARDKey() Then Exit Sub

        ' The total and counter are cleared before the query, so an exception leaves zeros rather
        ' than the previous figures.
        txtTotal.Text = Format(0, "###,###,##0.00")
        RegistrosToolStripStatusLabel.Text = "REGISTROS:"

        '//////////////////////////////////////
        'CARGA COMPROBANTES COMPRAS
        '//////////////////////////////////////

        dtRegistros = oDDJJ_F404.DATATABLE_COMPROBANTES(txtPeriodo.Text)


        ' The query returns a new table, so the existing BindingSource is pointed at it again.
        bsRegistros.DataSource = dtRegistros
        dg.AutoGenerateColumns = False
        dg.DataSource = bsRegistros

        '//////////////////////////////////////
        'MOSTRAR EL IVA TOTAL SEGUN SOLICITADO
        '//////////////////////////////////////
        Dim total As Decimal = 0
        ' Only rows flagged for refund add to the total. For example, flagged rows of 100 and 20
        ' plus an unflagged 50 give 120.00.
        For Each oRegistro As DataRow In dtRegistros.Rows
            If CBool(oRegistro("SOLICITAR_REINTEGRO_IVA")) = True Then total += CDec(oRegistro("IMPORTE_IVA"))
        Next
        txtTotal.Text = Format(total, "###,###,##0.00")

        RegistrosToolStripStatusLabel.Text = "REGISTROS: " + dg.Rows.Count.ToString
    End Sub

    Private Sub ExportarToolStripButton1_Click(sender As Object, e As EventArgs) Handles ExportarToolStripButton1.Click
        ' Before any load, the table has no rows, so export is refused.
        If dtRegistros.Rows.Count = 0 Then
            MessageBox.Show("No hay registros.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        Dim _SaveFileDialog As New SaveFileDialog
        _SaveFileDialog.Filter = "Archivo TXT|*.TXT"
        ' The suggested file name comes from the period currently typed in the box.
        _SaveFileDialog.FileName = oDDJJ_F404.NOMBRE_ARCHIVO_TXT(txtPeriodo.Text)
        If _SaveFileDialog.ShowDialog() <> Windows.Forms.DialogResult.Cancel Then
            Try
                oDDJJ_F404.EXPORTAR(txtPeriodo.Text, dtRegistros, _SaveFileDialog.FileName)
            Catch ex As Exception
                oMessageBox.MostrarExepcion("Error al grabar el archivo.", "LISTADOS > MOVIMIENTOS > DDJJ - AFIP F404", ex, Nothing)
            End Try
            MessageBox.Show("Proceso concluído.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    Private Sub SolicitarReintegroToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SolicitarReintegroToolStripMenuItem.Click
        ' With no selection, the current row is selected, so the action still applies to the row
        ' under the cursor.
        If dg.SelectedRows.Count = 0 AndAlso dg.CurrentRow IsNot Nothing Then dg.CurrentRow.Selected = True

        ' All updates share one transaction. If one throws, disposing the connection without a
        ' commit undoes the whole batch.
        Using ocn As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            ocn.Open()
            Dim otr As SqlClient.SqlTransaction = ocn.BeginTransaction

            For Each oRow As DataGridViewRow In dg.SelectedRows
                ' The record id comes from the dgcRegistro column.
                oCOMPRAS_FACTURAS.UPDATE_SOLICITAR_REINTEGRO_IVA(otr, CInt(oRow.Cells(dgcRegistro.Name).Value), True)
                ' The grid cell is updated to match, but txtTotal is not recomputed until the next
                ' load.
                oRow.Cells("dgcSolicitar_reintegro_iva").Value = True
            Next
            otr.Commit()
        End Using
    End Sub

    Private Sub ExcluirDeLaSolicitudToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExcluirDeLaSolicitudToolStripMenuItem.Click
        ' Same as the refund request, but clears the flag instead of setting it.
        If dg.SelectedRows.Count = 0 AndAlso dg.CurrentRow IsNot Nothing Then dg.CurrentRow.Selected = True

        Using ocn As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            ocn.Open()
            Dim otr As SqlClient.SqlTransaction = ocn.BeginTransaction

            For Each oRow As DataGridViewRow In dg.SelectedRows
                oCOMPRAS_FACTURAS.UPDATE_SOLICITAR_REINTEGRO_IVA(otr, CInt(oRow.Cells(dgcRegistro.Name).Value), False)
                oRow.Cells("dgcSolicitar_reintegro_iva").Value = False
            Next
            otr.Commit()
        End Using
    End Sub
End Class
