''' <summary>
''' Shows the rows already loaded into the F744 table of oListados_movimientos_afip_agentes in a
''' grid and totals them. The grid reads the table through a BindingSource set up in the
''' constructor, and the form's Load event fills the three total boxes and the row count from that
''' same table. Saving to TXT and printing both go back to oListados_movimientos_afip_agentes, and
''' the print path passes along the retention total computed on load. PARAMETRO_PERIODO must be set
''' before the save button is used, because the suggested file name is built from it.
''' </summary>
Public Class frmListados_ddjj_agentes_iva_retenciones

    Public PARAMETRO_PERIODO As String
    Dim bs As New BindingSource

    Sub New()

        ' Llamada necesaria al inicializador de componentes.
        InitializeComponent()

        bs.DataSource = oListados_movimientos_afip_agentes.dsF744.F744
        ' Turning off automatic columns means only the grid's predefined columns are shown, not
        ' every column of the table.
        dg.AutoGenerateColumns = False
        dg.DataSource = bs

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().

    End Sub

    Private Sub frmListados_ddjj_agentes_iva_retenciones_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        TOTALIZA()

    End Sub

    Private Sub GrabarTXTToolStripButton_Click(sender As Object, e As EventArgs) Handles GrabarTXTToolStripButton.Click

        Dim s As New SaveFileDialog
        s.Filter = "Archivo TXT|*.TXT"
        ' The file name is the year followed by a two-digit month, so month 3 becomes "03".
        s.FileName = "F744_RETENCIONES_IVA_" & CInt(GetAnioPeriodo(PARAMETRO_PERIODO)) & Format(GetMesPeriodo(PARAMETRO_PERIODO), "00") & ".TXT"

        If s.ShowDialog <> Windows.Forms.DialogResult.Cancel Then
            oListados_movimientos_afip_agentes.GrabarTXT(s.FileName)
            Fenix_Mensajes_Pantalla.oMessageBox.MostrarInformacion("El archivo ha sido grabaro.", "LISTADOS > MOVIMIENTOS > DDJJ SICORE F744")
        End If

    End Sub

    Private Sub SalirToolStripButton_Click(sender As Object, e As EventArgs) Handles SalirToolStripButton.Click
        Me.Close()
    End Sub

    Private Sub frmListados_ddjj_agentes_iva_retenciones_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown

        If e.KeyCode = Keys.Escape Then SalirToolStripButton_Click(sender, e)


    End Sub

    Private Sub ImprimirToolStripButton1_Click(sender As Object, e As EventArgs) Handles ImprimirToolStripButton1.Click

        ' The report gets the formatted retention total as text, so it depends on TOTALIZA having
        ' run on load.
        Dim RPT As crListados_ddjj_agentes_iva = oListados_movimientos_afip_agentes.CrearReporteRetenciones(txtTotal_percepcion.Text)

        frmReportesViewer.crv.ReportSource = RPT
        frmReportesViewer.Text = Me.Text
        frmReportesViewer.ShowDialog()
        ' frmReportesViewer is used through its default instance and is disposed once its modal
        ' dialog closes.
        frmReportesViewer.Dispose()
        RPT.Dispose()


    End Sub

    Private Sub TOTALIZA()

        Dim BASE As Decimal = 0
        Dim TOTAL_COMPROBANTE As Decimal = 0
        Dim RETENCION As Decimal = 0

        ' Totals are summed from the table itself, not from the grid's rows.
        For Each drv As DataSetListados_movimientos_agentes_afip.F744Row In oListados_movimientos_afip_agentes.dsF744.F744

            TOTAL_COMPROBANTE += drv.IMPORTE_COMPROBANTE
            BASE += drv.BASE_CALCULO
            RETENCION += drv.IMPORTE_RETENCION

        Next

        ' For example, a base of 1234.5 is shown as "1,234.50", using the current culture's
        ' separators.
        txtTotal_base_calculo.Text = Format(BASE, "###,###,##0.00")
        txtTotal_comprobante.Text = Format(TOTAL_COMPROBANTE, "###,###,##0.00")
        txtTotal_percepcion.Text = Format(RETENCION, "###,###,##0.00")
        RegistrosToolStripStatusLabel.Text = dg.Rows.Count.ToString

    End Sub

End Class
