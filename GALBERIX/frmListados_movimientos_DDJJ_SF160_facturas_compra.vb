''' <summary>
''' Lists the purchase records of one item for one period for the SF 160 information-agent return.
''' Callers must set PARAMETRO_PERIODO and PARAMETRO_CODIGO_ITEM before the form loads, because Load
''' uses them for the title and for the first MOSTRAR call. MOSTRAR refills the COMPRAS table of
''' oListados_movimientos_DDJJ_SF160's dataset and binds it to the grid through bsCOMPRAS. The
''' toolbar can export that data to a text file, print a report, or change a row's inclusion flag in
''' the database. Both the include and exclude actions rerun MOSTRAR, so the grid and totals pick up
''' the change.
''' </summary>
Public Class frmListados_movimientos_DDJJ_SF160_facturas_compra

    ''' <summary>
    ''' MOSTRAR splits this into year and month with GetAnioPeriodo and GetMesPeriodo. Export and
    ''' printing pass it whole.
    ''' </summary>
    Public PARAMETRO_PERIODO As String
    Public PARAMETRO_CODIGO_ITEM As String

    ''' <summary>
    ''' A single binding source reused by every MOSTRAR call, so the grid keeps the same binding and
    ''' only the underlying table is refreshed.
    ''' </summary>
    Private bsCOMPRAS As New BindingSource

    Private Sub frmListados_movimientos_DDJJ_SF160_facturas_compra_hoja_verde_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        Me.Text = "AGENTES DE INFORMACION DGR SF 160 - COMPRA DE " & oTABLA_ITEMS_VENTA.SELECT_DESCRIPCION(PARAMETRO_CODIGO_ITEM, Nothing)
        Me.txtTitulo.Text = "AGENTES DE INFORMACION DGR SF 160 - COMPRA DE " & oTABLA_ITEMS_VENTA.SELECT_DESCRIPCION(PARAMETRO_CODIGO_ITEM, Nothing)

        MOSTRAR()


    End Sub

    Private Sub ExportarToolStripButton1_Click(sender As System.Object, e As System.EventArgs) Handles ExportarToolStripButton1.Click

        ' Reloads before the empty check, so the check uses current database rows rather than what
        ' the grid last showed. If there are no rows, no folder dialog opens.
        MOSTRAR()

        If oListados_movimientos_DDJJ_SF160.dsListados_movimientos_DDJJ_SF160.COMPRAS.Count = 0 Then
            oMessageBox.MostrarError("No se encontraron registros.", "LISTADOS > MOVIMIENTOS > DDJJ SF160 COMPRA DE HOJA VERDE", "", Nothing)
            Exit Sub
        End If


        Dim Browse As FolderBrowserDialog = New FolderBrowserDialog

        ' A failure to preset Documents is ignored, so the dialog still opens at its own default.
        Try
            Browse.SelectedPath = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
        Catch EX As Exception
        End Try
        If Browse.ShowDialog <> Windows.Forms.DialogResult.Cancel Then

            Try
                ' The file name comes from the period. The message below rebuilds the same
                ' expression, so both must change together.
                oListados_movimientos_DDJJ_SF160.EXPORTAR_COMPRA_HOJA_VERDE(Browse.SelectedPath & "\" & oListados_movimientos_DDJJ_SF160.NOMBRE_ARCHIVO_COMPRAS_HOJA_VERDE_TXT(PARAMETRO_PERIODO), PARAMETRO_PERIODO)

                oMessageBox.MostrarInformacion("El archivo " & Browse.SelectedPath & "\" & oListados_movimientos_DDJJ_SF160.NOMBRE_ARCHIVO_COMPRAS_HOJA_VERDE_TXT(PARAMETRO_PERIODO) & " ha sido generado." & vbNewLine & vbNewLine & "Proceso concluído.", "LISTADOS > MOVIMIENTOS > DDJJ SF160 Compra de hoja verde")
            Catch ex As Exception
                oMessageBox.MostrarExepcion("Error al grabar el archivo.", "DDJJ - SF 160 Compra de hoja verde.", ex, "")
            End Try

        End If


    End Sub

    Private Sub ImpresoraToolStripButton_Click(sender As System.Object, e As System.EventArgs) Handles ImpresoraToolStripButton.Click


        ' The report is built from the period and item code, not from the grid rows. The modal
        ' viewer is disposed once it closes.
        frmReportesViewer.crv.ReportSource = oListados_movimientos_DDJJ_SF160.CREAR_REPORT_COMPRA(PARAMETRO_PERIODO, PARAMETRO_CODIGO_ITEM)
        frmReportesViewer.Text = Me.Text
        frmReportesViewer.ShowDialog()
        frmReportesViewer.Dispose()


    End Sub

    Private Sub SalirToolStripButton_Click(sender As System.Object, e As System.EventArgs) Handles SalirToolStripButton.Click
        Me.Close()
    End Sub

    Private Sub frmListados_movimientos_DDJJ_SF160_facturas_compra_hoja_verde_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            SalirToolStripButton_Click(sender, e)
        End If
    End Sub

    Private Sub ExcluirSF160ToolStripButton1_Click(sender As System.Object, e As System.EventArgs) Handles ExcluirSF160ToolStripButton1.Click
        ' Both inclusion buttons need a selected row, because the record id is read from its
        ' dgcRegistro cell.
        If dg.CurrentRow Is Nothing Then
            oMessageBox.MostrarError("Seleccione un registro válido.", "LISTADOS > MOVIVIENTOS DDJJ SF 160 > Excluir comprobante.", "", Nothing)
            Exit Sub
        End If

        ' If the update throws, Commit is skipped and disposing the connection rolls the open
        ' transaction back. The refresh and the confirmation message are then skipped too.
        Using sdbConexion As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            sdbConexion.Open()
            Dim sdbTransaccion As SqlClient.SqlTransaction
            sdbTransaccion = sdbConexion.BeginTransaction
            oCOMPRAS_FACTURAS.UPDATE_INCLUIR_SF160(sdbTransaccion, CInt(dg.CurrentRow.Cells(dgcRegistro.Name).Value), False)
            sdbTransaccion.Commit()
        End Using

        MOSTRAR()
        oMessageBox.MostrarInformacion("El registro ha sido excluido.", "LISTADOS > MOVIVIENTOS DDJJ SF 160 > Excluir comprobante.")

    End Sub

    Private Sub IncluirSF160ToolStripButton1_Click(sender As System.Object, e As System.EventArgs) Handles IncluirSF160ToolStripButton1.Click
        If dg.CurrentRow Is Nothing Then
            oMessageBox.MostrarError("Seleccione un registro válido.", "LISTADOS > MOVIVIENTOS DDJJ SF 160 > Excluir comprobante.", "", Nothing)
            Exit Sub
        End If

        Using sdbConexion As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            sdbConexion.Open()
            Dim sdbTransaccion As SqlClient.SqlTransaction
            sdbTransaccion = sdbConexion.BeginTransaction
            ' Identical to the exclude handler except that the flag is set to True.
            oCOMPRAS_FACTURAS.UPDATE_INCLUIR_SF160(sdbTransaccion, CInt(dg.CurrentRow.Cells(dgcRegistro.Name).Value), True)
            sdbTransaccion.Commit()
        End Using

        MOSTRAR()
        oMessageBox.MostrarInformacion("El registro ha sido incluido.", "LISTADOS > MOVIVIENTOS DDJJ SF 160 > Excluir comprobante.")

    End Sub

    Private Sub MOSTRAR()

        Me.Cursor = Cursors.WaitCursor

        oListados_movimientos_DDJJ_SF160.LEER_COMPRA_ITEM(GetAnioPeriodo(PARAMETRO_PERIODO), GetMesPeriodo(PARAMETRO_PERIODO), PARAMETRO_CODIGO_ITEM)

        bsCOMPRAS.DataSource = oListados_movimientos_DDJJ_SF160.dsListados_movimientos_DDJJ_SF160.COMPRAS
        bsCOMPRAS.Sort = "RENGLON"

        ' Turning off auto-generation keeps only the designer columns, including dgcRegistro,
        ' which the inclusion handlers read.
        dg.AutoGenerateColumns = False
        dg.DataSource = bsCOMPRAS


        Dim PESO_TOTAL As Decimal = 0
        Dim IMPORTE_TOTAL As Decimal = 0
        ' Only rows flagged INCLUIR_SF160 count. For example, an included row of 100 kg and an
        ' excluded row of 50 kg show a weight total of 100.00.
        For Each miROW As DataSetListados_movimientos_DDJJ_SF160.COMPRASRow In oListados_movimientos_DDJJ_SF160.dsListados_movimientos_DDJJ_SF160.COMPRAS
            If miROW.INCLUIR_SF160 Then
                PESO_TOTAL += miROW.PESO
                IMPORTE_TOTAL += miROW.IMPORTE_TOTAL
            End If
        Next
        ' This format groups thousands and keeps two decimals, so 1234.5 displays as "1,234.50"
        ' with the current culture's separators.
        txtPeso_total.Text = Format(PESO_TOTAL, "###,###,##0.00")
        txtImporte_total.Text = Format(IMPORTE_TOTAL, "###,###,##0.00")

        ' The count covers every grid row, including excluded ones, so it can differ from the rows
        ' behind the totals.
        RegistrosToolStripStatusLabel.Text = dg.Rows.Count.ToString


        Me.Cursor = Cursors.Default

    End Sub

End Class
