' Shows the F744 rows already held in the shared oListados_movimientos_afip_agentes dataset in a
' grid, sums them when the form loads, and hands saving and printing back to that object. The
' constructor binds the grid to the table, so the table should be filled before the form is
' created. PARAMETRO_PERIODO is read only when saving, to build the suggested file name.
Imports Fenix_Mensajes_Pantalla
Public Class frmListados_ddjj_agentes_iva_percepciones


    ''' <summary>
    ''' Set by the caller before saving; the year and month parts are taken from it for the file
    ''' name.
    ''' </summary>
    Public PARAMETRO_PERIODO As String

    Dim bs As New BindingSource

    Public Sub New()

        InitializeComponent()

        bs.DataSource = oListados_movimientos_afip_agentes.dsF744.F744
        ' Columns come from the designer, so extra table columns stay hidden.
        dg.AutoGenerateColumns = False
        dg.DataSource = bs

    End Sub

    Private Sub frmListados_ddjj_agentes_iva_percepciones_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Call TOTALIZA()

    End Sub


    Private Sub GrabarTXTToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GrabarTXTToolStripButton.Click
        Dim sfd As New SaveFileDialog()

        sfd.Filter = "Archivo TXT|*.TXT"

        sfd.FileName = "F744_PERCEPCIONES_IVA_" & GetAnioPeriodo(PARAMETRO_PERIODO) & GetMesPeriodo(PARAMETRO_PERIODO) & ".TXT"

        ' Cancelling writes nothing and shows no message.
        If sfd.ShowDialog() = Windows.Forms.DialogResult.Cancel Then Exit Sub

        Call oListados_movimientos_afip_agentes.GrabarTXT(sfd.FileName)

        oMessageBox.MostrarInformacion("El archivo ha sido grabaro.", "LISTADOS > MOVIMIENTOS > DDJJ SICORE F744")

    End Sub

    Private Sub SalirToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalirToolStripButton.Click
        Me.Close()
    End Sub

    Private Sub frmListados_ddjj_agentes_iva_percepciones_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If (e.KeyCode = Keys.Escape) Then
            Call SalirToolStripButton_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Each of the three sums runs over every F744 row; an empty table shows 0.00 in all three
    ''' boxes.
    ''' </summary>
    Private Sub TOTALIZA()

        Dim TOTAL_OPER As Decimal = 0
        Dim TOTAL_COMP As Decimal = 0
        Dim TOTAL_RETENCION As Decimal = 0

        For Each row As DataSetListados_movimientos_agentes_afip.F744Row In oListados_movimientos_afip_agentes.dsF744.F744

            TOTAL_COMP = TOTAL_COMP + row.IMPORTE_COMPROBANTE
            TOTAL_OPER = TOTAL_OPER + row.BASE_CALCULO
            TOTAL_RETENCION = TOTAL_RETENCION + row.IMPORTE_RETENCION

        Next

        txtTotal_base_calculo.Text = Format(TOTAL_OPER, "###,###,##0.00")
        txtTotal_comprobante.Text = Format(TOTAL_COMP, "###,###,##0.00")
        txtTotal_percepcion.Text = Format(TOTAL_RETENCION, "###,###,##0.00")

        ' The record count comes from the grid's rows, not the table.
        RegistrosToolStripStatusLabel.Text = dg.Rows.Count.ToString


    End Sub

    Private Sub ImprimirToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImprimirToolStripButton1.Click

        ' The report receives the formatted total text rather than the decimal sum.
        Dim reporte As crListados_ddjj_agentes_iva = oListados_movimientos_afip_agentes.CrearReportePercepciones(txtTotal_percepcion.Text)

        frmReportesViewer.crv.ReportSource = reporte
        frmReportesViewer.Text = Me.Text
        frmReportesViewer.ShowDialog()
        ' The viewer and report are disposed only after the modal viewer closes.
        frmReportesViewer.Dispose()
        reporte.Dispose()
    End Sub
End Class
