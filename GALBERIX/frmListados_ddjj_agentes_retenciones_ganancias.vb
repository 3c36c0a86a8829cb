''' <summary>
''' Shows the F744 rows held by the shared oListados_movimientos_afip_agentes object in a grid,
''' totals them on load, and lets the user save them as a text file or print a report. The grid is
''' bound to that shared table in the constructor, and TOTALIZA, the save and the print actions all
''' read the same data. PARAMETRO_PERIODO is read only when naming the saved file, so it has to be
''' set before the save button is used.
''' </summary>
Public Class frmListados_ddjj_agentes_retenciones_ganancias

    Public PARAMETRO_PERIODO As String

    Private bs As New BindingSource()

    Sub New()

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        bs.DataSource = oListados_movimientos_afip_agentes.dsF744.F744
        ' Only the columns defined in the designer are shown, not columns generated from the table
        ' schema.
        dg.AutoGenerateColumns = False
        dg.DataSource = bs

    End Sub

    Private Sub frmListados_ddjj_agentes_retenciones_ganancias_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Call TOTALIZA()

    End Sub


    Private Sub GrabarTXTToolStripButton_Click(sender As Object, e As EventArgs) Handles GrabarTXTToolStripButton.Click
        Dim SFD As New SaveFileDialog
        SFD.Filter = "Archivo TXT|*.TXT"
        ' The month is padded to two digits and placed right after the year, so month 3 becomes
        ' "03".
        SFD.FileName = "F744_RETENCIONES_GANANCIAS_" & CInt(GetAnioPeriodo(PARAMETRO_PERIODO)) & Format(GetMesPeriodo(PARAMETRO_PERIODO), "00") & ".TXT"


        ' Any dialog result other than Cancel writes the file.
        If SFD.ShowDialog <> Windows.Forms.DialogResult.Cancel Then

            oListados_movimientos_afip_agentes.GrabarTXT(SFD.FileName)

            oMessageBox.MostrarInformacion("El archivo ha sido grabaro.", "LISTADOS > MOVIMIENTOS > DDJJ SICORE F744")

        End If

    End Sub

    Private Sub SalirToolStripButton_Click(sender As Object, e As EventArgs) Handles SalirToolStripButton.Click
        Me.Close()
    End Sub

    Private Sub frmListados_ddjj_agentes_iva_retenciones_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown

        If e.KeyCode = Keys.Escape Then
            Call SalirToolStripButton_Click(sender, e)
        End If

    End Sub

    Private Sub ImprimirToolStripButton1_Click(sender As Object, e As EventArgs) Handles ImprimirToolStripButton1.Click
        ' The report receives the retention total as the formatted text from the total box, which
        ' TOTALIZA fills on Load.
        Dim cr As crListados_ddjj_agentes_iva = oListados_movimientos_afip_agentes.CrearReporteRetenciones(txtTotal_percepcion.Text)

        frmReportesViewer.crv.ReportSource = cr
        frmReportesViewer.Text = Me.Text
        frmReportesViewer.ShowDialog()
        ' The viewer is disposed once its modal dialog closes, and the report after it.
        frmReportesViewer.Dispose()
        cr.Dispose()
    End Sub

    Private Sub TOTALIZA()
        Dim t_base As Decimal = 0
        Dim t_comp As Decimal = 0
        Dim t_retencion As Decimal = 0
        ' The sums read every row of the table directly, while the record count further down comes
        ' from the grid rows.
        For Each r As DataSetListados_movimientos_agentes_afip.F744Row In oListados_movimientos_afip_agentes.dsF744.F744
            t_comp = t_comp + r.IMPORTE_COMPROBANTE
            t_base = t_base + r.BASE_CALCULO
            t_retencion = t_retencion + r.IMPORTE_RETENCION
        Next

        ' For example, 1234567.5 is shown as 1,234,567.50, using the current culture's separators.
        txtTotal_base_calculo.Text = Format(t_base, "###,###,##0.00")
        txtTotal_comprobante.Text = Format(t_comp, "###,###,##0.00")
        txtTotal_percepcion.Text = Format(t_retencion, "###,###,##0.00")
        RegistrosToolStripStatusLabel.Text = dg.Rows.Count.ToString

    End Sub


End Class
