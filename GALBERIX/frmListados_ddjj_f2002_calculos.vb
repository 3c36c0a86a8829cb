' Displays the result of a VAT F2002 declaration calculation for the period in PERIODO. On load it
' runs oDDJJF2002.CALCULOS_F2002 on a worker task, which reports to the status-bar progress bar.
' It then binds the tables that calculation filled to the grids through BindingSources and totals
' the summary rows. Entering a row in either activity grid filters one document grid by activity
' code. The print and mail buttons both build the report with CREATE_REPORT_2002_PDF and refuse to
' run while oDDJJF2002.ERRORR is set.
Imports CrystalDecisions.CrystalReports.Engine

Public Class frmListados_ddjj_f2002_calculos

    ''' <summary>
    ''' Must be assigned before the form is shown, because Load passes it to the calculation and the
    ''' print and mail actions use it for the report, file name and subject.
    ''' </summary>
    Public PERIODO As String

    ''' <summary>
    ''' Two BindingSources wrap the same dtTABLA_ACTIVIDADES, so each activity grid keeps its own
    ''' current row and filters its own document grid independently.
    ''' </summary>
    Dim bsTABLA_ACTIVIDADES_DEBITOS_FISCALES As New BindingSource

    Dim bsTABLA_ACTIVIDADES_CREDITOS_FISCALES As New BindingSource


    ''' <summary>
    ''' Of the document sources, only bsFACTURAS_VENTA and bsNOTAS_CREDITO_VENTA get a Filter in
    ''' this form; the others always show every row.
    ''' </summary>
    Dim bsFACTURAS_VENTA As New BindingSource
    Dim bsNOTAS_CREDITO_COMPRA As New BindingSource

    Dim bsFACTURAS_COMPRA As New BindingSource
    Dim bsNOTAS_CREDITO_VENTA As New BindingSource


    Dim bsFACTURAS_COMPRA_NO_GRAVADAS As New BindingSource

    Dim bsRESUMEN As New BindingSource

    ''' <summary>
    ''' Filled from dtRESUMEN in Load; a concept missing from the summary leaves its total at 0.
    ''' </summary>
    Dim total_debitos_fiscales As Decimal = 0
    Dim total_restitucion_credigo_fiscal As Decimal = 0

    Dim total_creditos_fiscales As Decimal = 0
    Dim total_restitucion_debito_fiscal As Decimal = 0
    Dim total_no_generan_credito_fiscal As Decimal = 0
    Dim total_percepcion_iva_pagada As Decimal = 0
    Dim total_retencion_iva_pagada As Decimal = 0

    ' Instanciar progress para avanzar en la barra
    Dim progreso As New Progress(Of Double)(Sub(x) PBToolStripProgressBar1.Value = CInt(x))
    ''' <summary>
    ''' Its token is passed to CALCULOS_F2002.
    ''' </summary>
    Dim cancelarTokenSource As New Threading.CancellationTokenSource()


    Private Sub cmdSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSalir.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Shows the report in a modal viewer instead of exporting it.
    ''' </summary>
    Private Sub ImpresoraToolStripButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ImpresoraToolStripButton.Click
        ' Si hubo error, informar
        If oDDJJF2002.ERRORR Then


            ' ERRORR is read from the shared calculation object, so a failed calculation blocks
            ' printing until the form is reopened.
            oMessageBox.MostrarError("Recuerde que el cálculo no concluyó exitosamente.", "LISTADOS > DDJJ F2002", "", Nothing)
            Exit Sub

        End If

        ' Imprimir en pantalla
        Dim rptVista As ReportDocument = oDDJJF2002.CREATE_REPORT_2002_PDF(PERIODO)
        ' The viewer is used through its default instance; disposing it after the dialog closes
        ' means the next access creates a fresh one.
        frmReportesViewer.crv.ReportSource = rptVista


        frmReportesViewer.Text = Me.Text
        frmReportesViewer.ShowDialog()
        frmReportesViewer.Dispose()
        ' Runs only after ShowDialog returns, so the viewer no longer needs the report.
        rptVista.Close()
        rptVista.Dispose()


    End Sub

    Private Sub SalirToolStripButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles SalirToolStripButton.Click
        ' Cerrar
        Me.Close()
    End Sub

    ' ----------------------------------------------------------------------------------
    ' DEBITOS ACTIVIDADES
    ' ACTIVIDAD cambiaron -> filtrar documentos debitos 
    ' ----------------------------------------------------------------------------------
    Private Sub dgTabla_actividades_debitos_fiscales_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgTabla_actividades_debitos_fiscales.RowEnter

        ' Si no hay actividades > salir
        If Me.dgTabla_actividades_debitos_fiscales.Rows.Count < 1 Then
            Exit Sub
        End If

        ' Si la linea no existe
        If e.RowIndex > Me.dgTabla_actividades_debitos_fiscales.Rows.Count - 1 Then
            ' Guards against RowEnter firing while the grid is empty or being rebound.
            Exit Sub
        End If


        ' Recuper codigo de actividad
        Dim CODIGO_ACTIVIDAD As String = Me.dgTabla_actividades_debitos_fiscales.Rows(e.RowIndex).Cells("dgcCodigo1").Value.ToString

        ' RowFilter keeps only sales invoices with this activity code, e.g. code 620100 gives
        ' "CODIGO_ACTIVIDAD = '620100'".
        Me.bsFACTURAS_VENTA.Filter = "CODIGO_ACTIVIDAD = '" & CODIGO_ACTIVIDAD & "'"


    End Sub


    ' ----------------------------------------------------------------------------------
    ' CREDITOS ACTIVIDADES
    ' ACTIVIDAD cambiaron -> filtrar documentos creditos 
    ' ----------------------------------------------------------------------------------
    Private Sub dgTabla_actividades_creditos_fiscales_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgTabla_actividades_creditos_fiscales.RowEnter

        ' Si no hay actividades > salir
        If Me.dgTabla_actividades_creditos_fiscales.Rows.Count < 1 Then
            Exit Sub
        End If

        ' Si la linea no existe
        If e.RowIndex > Me.dgTabla_actividades_creditos_fiscales.Rows.Count - 1 Then
            Exit Sub
        End If

        ' Recuper codigo de actividad
        Dim CODIGO_ACTIVIDAD As String = Me.dgTabla_actividades_creditos_fiscales.Rows(e.RowIndex).Cells("dgcCodigo2").Value.ToString

        ' The credit-side activity grid filters the sales credit notes in the same way.
        Me.bsNOTAS_CREDITO_VENTA.Filter = "CODIGO_ACTIVIDAD = '" & CODIGO_ACTIVIDAD & "'"


    End Sub

    ''' <summary>
    ''' The steps run in order: check the calculation, check SMTP, collect the mail data, export the
    ''' PDF to disk, send it, then save the recipients.
    ''' </summary>
    Private Sub MailToolStripButton1_Click(sender As Object, e As EventArgs) Handles MailToolStripButton1.Click

        ' Si hubo error, informar
        If oDDJJF2002.ERRORR Then


            oMessageBox.MostrarError("Recuerde que el cálculo no concluyó exitosamente.", "LISTADOS > DDJJ F2002", "", Nothing)
            Exit Sub

        End If

        ' Verificar si se ha seteado el parámetro SMTP
        If oTABLA_CUITS.SELECT_FE_MAIL_SMTP_MAIL(mDB.REGISTRO_CUIT) = "" Then

            oMessageBox.MostrarError("No ha configurado los parámetros de SMTP para el envío de e-mails.",
            "EnvairEnFormatoPDF en ListadosMovimientosVentasLibroIVA.",
            "Ingrese por parámetros y configure lo referido a SMTP.", Nothing)
            Exit Sub

        End If


        Dim destinos As String = ""
        Dim subject As String = ""
        Dim body As String = ""
        Dim cancelado As Boolean

        ' Recuperar datos del mail
        With frmSendMail
            .txtDestinos.Text = oTABLA_CUITS.SELECT_MAIL_ESTUDIO_CONTABLE(mDB.REGISTRO_CUIT)
            .txtSubject.Text = "Adjunto informe F.731 correspondientes al período " + PERIODO + " de " + oTABLA_CUITS.SELECT_NOMBRE(mDB.REGISTRO_CUIT)
            .txtBody.Text = .txtSubject.Text + vbCrLf + vbCrLf + "Enviado desde GT de Nortec Sistemas (c)"
            .ShowDialog()

            ' The dialog's cancelado and text values are read before Dispose, because the form's
            ' controls are unusable afterwards.
            If Not .cancelado Then
                destinos = .txtDestinos.Text
                subject = .txtSubject.Text
                body = .txtBody.Text
                cancelado = False
            Else
                cancelado = True
            End If
            .Dispose()
        End With

        If cancelado Then
            Exit Sub
        End If

        ' Cambiar el cursor
        Me.ProcesandoToolStripStatusLabel.Text = "Inicializando reportes..."
        Me.Cursor = Cursors.WaitCursor

        ' Builds the same report that the print button shows, here for export.
        Dim rptDoc As ReportDocument = oDDJJF2002.CREATE_REPORT_2002_PDF(PERIODO)

        ' Cambiar el cursor
        Me.Cursor = Cursors.WaitCursor
        Me.ProcesandoToolStripStatusLabel.Text = ""

        Dim diskOpts As New CrystalDecisions.Shared.DiskFileDestinationOptions()
        Dim oWord As New CrystalDecisions.Shared.PdfRtfWordFormatOptions

        ' Cambiar el cursor
        Me.Cursor = Cursors.WaitCursor

        Me.ProcesandoToolStripStatusLabel.Text = "Generando el archivo..."
        Me.StatusStrip1.Refresh()
        diskOpts.DiskFileName = (mDB.PATH_ARCHIVOS_DE_PROGRAMA + "\mails\" + oDDJJF2002.NOMBRE_ARCHIVO2002_PDF(PERIODO))
        With rptDoc.ExportOptions
            .ExportDestinationType = CrystalDecisions.Shared.ExportDestinationType.DiskFile
            .ExportFormatType = CrystalDecisions.Shared.ExportFormatType.PortableDocFormat
            .DestinationOptions = diskOpts
            .FormatOptions = oWord
        End With

        Dim error_exportar As Boolean = True
        Try
            rptDoc.Export()
        Catch ex As Exception
            oMessageBox.MostrarExepcion("No se pudo generar el archivo Libro IVA detallado.",
             "EnviarEnFormatoPDF en Listados_movimientos_ventas_libro_iva.", ex, "")
            error_exportar = False
        End Try
        ' The report is closed and disposed whether or not the export worked, before sending
        ' starts.
        rptDoc.Close()
        rptDoc.Dispose()

        Me.ProcesandoToolStripStatusLabel.Text = ""
        Me.StatusStrip1.Refresh()
        Me.Cursor = Cursors.Default

        If Not error_exportar Then
            Exit Sub
        End If

        ' Setear mensajes y titulos
        Me.Cursor = Cursors.WaitCursor
        Me.ProcesandoToolStripStatusLabel.Text = "Enviando e-mail..."
        Me.StatusStrip1.Refresh()

        Try

            ' The sender address and display name come from the CUIT record; the attachment array
            ' holds only the exported PDF.
            SEND_MAIL(destinos, oTABLA_CUITS.SELECT_FE_MAIL_SMTP_MAIL(mDB.REGISTRO_CUIT), oTABLA_CUITS.SELECT_NOMBRE(mDB.REGISTRO_CUIT), subject, body,
            {mDB.PATH_ARCHIVOS_DE_PROGRAMA & "\mails\" & oDDJJF2002.NOMBRE_ARCHIVO2002_PDF(PERIODO)}, False)

            ' Runs only if SEND_MAIL did not throw, so a failed send keeps the previously stored
            ' recipients.
            oTABLA_CUITS.UPDATE_MAIL_ESTUDIO_CONTABLE(mDB.REGISTRO_CUIT, destinos)


            MessageBox.Show("Los archivos han sido enviados.",
                               "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)

        Catch ex As Exception
            oMessageBox.MostrarExepcion("No se pudo entregar el e-mail.",
                                       "EnviarEnFormatoPDF en ListadosMovimientosVentasLibroIVA.", ex, "")

        End Try

        Me.ProcesandoToolStripStatusLabel.Text = ""
        Me.Cursor = Cursors.Default


    End Sub

    ''' <summary>
    ''' Async, so the UI thread stays free while the calculation runs; the code after Await resumes
    ''' on the UI thread.
    ''' </summary>
    Private Async Sub frmListados_ddjj_f731_calculos_Load(sender As Object, e As EventArgs) Handles Me.Load

        Me.Cursor = Cursors.WaitCursor
        ' Disabling the form stops print or mail clicks before the calculation tables exist.
        Me.Enabled = False

        Me.PBToolStripProgressBar1.Visible = True

        System.Windows.Forms.Control.CheckForIllegalCrossThreadCalls = False
        ' CALCULOS_F2002 runs on a pool thread; the progress-bar visibility changes go through
        ' Invoke because they touch a control.
        Await Task.Run(Sub()
                           Me.Invoke(New MethodInvoker(Sub() Me.PBToolStripProgressBar1.Visible = True))
                           oDDJJF2002.CALCULOS_F2002(PERIODO, progreso, cancelarTokenSource.Token)
                           Me.Invoke(New MethodInvoker(Sub() Me.PBToolStripProgressBar1.Visible = False))
                       End Sub)


        ' Tabla actividades
        Me.bsTABLA_ACTIVIDADES_DEBITOS_FISCALES.DataSource = oDDJJF2002.dtTABLA_ACTIVIDADES
        Me.dgTabla_actividades_debitos_fiscales.AutoGenerateColumns = False
        Me.dgTabla_actividades_debitos_fiscales.DataSource = bsTABLA_ACTIVIDADES_DEBITOS_FISCALES


        ' tabla facturas de venta (mostrar para cada actividad)
        Me.bsFACTURAS_VENTA.DataSource = oDDJJF2002.dtFACTURAS_VENTA
        ' The sort applies before and during the activity filter, grouping rows by responsible
        ' type and then by VAT rate description.
        Me.bsFACTURAS_VENTA.Sort = "TIPO_RESPONSABLE, DESCRIPCION_TIPO_PORCENTAJE_IVA"
        Me.dgDebitos_facturas_venta.AutoGenerateColumns = False
        Me.dgDebitos_facturas_venta.DataSource = bsFACTURAS_VENTA

        ' tabla facturas de compra (mostrar para cada actividad)
        Me.bsFACTURAS_COMPRA.DataSource = oDDJJF2002.dtFACTURAS_COMPRA
        Me.bsFACTURAS_COMPRA.Sort = "TIPO_CREDITO, DESCRIPCION_TIPO_PORCENTAJE_IVA"
        Me.dgCreditos_facturas_compra.AutoGenerateColumns = False
        Me.dgCreditos_facturas_compra.DataSource = bsFACTURAS_COMPRA


        ' tabla notas credito compra (mostrar para cada actividad)
        Me.bsNOTAS_CREDITO_COMPRA.DataSource = oDDJJF2002.dtNOTAS_CREDITO_COMPRA
        Me.bsNOTAS_CREDITO_COMPRA.Sort = "TIPO_CREDITO, DESCRIPCION_TIPO_PORCENTAJE_IVA"
        Me.dgDebito_notas_credito_compra.AutoGenerateColumns = False
        Me.dgDebito_notas_credito_compra.DataSource = bsNOTAS_CREDITO_COMPRA


        ' Tabla actividades
        Me.bsTABLA_ACTIVIDADES_CREDITOS_FISCALES.DataSource = oDDJJF2002.dtTABLA_ACTIVIDADES
        Me.dgTabla_actividades_creditos_fiscales.AutoGenerateColumns = False
        Me.dgTabla_actividades_creditos_fiscales.DataSource = bsTABLA_ACTIVIDADES_CREDITOS_FISCALES

        ' tabla notas credito de venta (mostrar para cada actividad)
        Me.bsNOTAS_CREDITO_VENTA.DataSource = oDDJJF2002.dtNOTAS_CREDITO_VENTA
        Me.bsNOTAS_CREDITO_VENTA.Sort = "TIPO_RESPONSABLE, DESCRIPCION_TIPO_PORCENTAJE_IVA"
        Me.dgCreditos_notas_credito_venta.AutoGenerateColumns = False
        Me.dgCreditos_notas_credito_venta.DataSource = bsNOTAS_CREDITO_VENTA


        ' tabla facturas de compra no gravadas (mostrar para cada actividad)
        Me.bsFACTURAS_COMPRA_NO_GRAVADAS.DataSource = oDDJJF2002.dtFACTURAS_COMPRA_NO_GRAVADAS
        Me.dgCompras_no_gravadas.AutoGenerateColumns = False
        Me.dgCompras_no_gravadas.DataSource = bsFACTURAS_COMPRA_NO_GRAVADAS


        ' tabla resumen
        Me.dgResumen.AutoGenerateColumns = False
        Me.bsRESUMEN.DataSource = oDDJJF2002.dtRESUMEN
        Me.dgResumen.DataSource = bsRESUMEN


        ' Each known CONCEPTO is mapped to a total: debit-side concepts take the AFIP column and
        ' credit-side ones take CONTRIBUYENTE; other concepts are ignored.
        For Each fila As DataSetListados_ddjj_IVA_F2002.RESUMENRow In oDDJJF2002.dtRESUMEN.Rows

            If fila.CONCEPTO = "DEBITOS FISCALES" Then
                Me.total_debitos_fiscales = fila.AFIP

            ElseIf fila.CONCEPTO = "RESTITUCION CREDITO FISCAL" Then
                Me.total_restitucion_credigo_fiscal = fila.AFIP

            ElseIf fila.CONCEPTO = "CREDITO FISCAL" Then
                Me.total_creditos_fiscales = fila.CONTRIBUYENTE

            ElseIf fila.CONCEPTO = "RESTITUCION DEBITO FISCAL" Then
                Me.total_restitucion_debito_fiscal = fila.CONTRIBUYENTE

            ElseIf fila.CONCEPTO = "TOTAL PERCEPCIONES IVA PAGADAS" Then
                Me.total_percepcion_iva_pagada = fila.CONTRIBUYENTE

            ElseIf fila.CONCEPTO = "TOTAL RETENCIONES IVA PAGADAS" Then
                Me.total_retencion_iva_pagada = fila.CONTRIBUYENTE

            End If

        Next


        Me.Enabled = True
        Me.PBToolStripProgressBar1.Visible = False
        Me.Cursor = Cursors.Default

        ' The tax authority's side is debits plus credit restitution, shown with two decimals and
        ' thousand separators.
        Me.txtTotal_afip.Text = Format(total_debitos_fiscales + total_restitucion_credigo_fiscal, "###,###,##0.00")

        ' The taxpayer's side adds credits, debit restitution, and paid VAT perceptions and
        ' withholdings.
        Me.txtTotal_contribuyente.Text = Format(total_creditos_fiscales + total_restitucion_debito_fiscal +
                                             total_percepcion_iva_pagada + total_retencion_iva_pagada,
                                        "###,###,##0.00")
        ' The balance re-parses the two formatted texts in the current culture, e.g. 1,500.00
        ' minus 1,200.00 gives 300.00, and a larger taxpayer total gives a negative balance.
        Me.txtSaldo.Text = Format(Decimal.Parse(Me.txtTotal_afip.Text) - Decimal.Parse(Me.txtTotal_contribuyente.Text),
                                  "###,###,##0.00")


    End Sub


End Class
