' Shows a monthly gross-income tax return for the year and month in PARAMETRO_ANIO and
' PARAMETRO_MES. On load it fills an upper summary grid (dg1) and a lower detail grid (dg2) from
' oDDJJIIBB. It then computes the tax total and the amount payable. Selecting a summary row
' filters the detail grid to that activity and condition. The print button opens detailed and
' summarized reports for the same period.
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mTiposGeneral

Public Class frmListados_movimientos_ddjj_iibb_facturacion

    ''' <summary>
    ''' Must be set before the form is shown, since Load reads them for every query.
    ''' </summary>
    Public PARAMETRO_ANIO As Short
    Public PARAMETRO_MES As Short

    Private dtRESUMEN As New DataSetListados_ddjj_iibb_facturacion.RESUMENDataTable
    Private bsRESUMEN As New BindingSource
    Private dsListados_ddjj_iibb_facturacion As New DataSetListados_ddjj_iibb_facturacion
    Private bsLIQUIDACION_DDJJ_IIBB As New BindingSource

    Private Sub frmListados_movimientos_ddjj_iibb_facturacion_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Summary rows per activity and condition; rows with an empty CODIGO are left out of the
        ' totals below.
        dtRESUMEN = oDDJJIIBB.RESUMEN(PARAMETRO_ANIO, PARAMETRO_MES)

        dsListados_ddjj_iibb_facturacion = oDDJJIIBB.CREAR_DATASET_DDJJ_IIBB(PARAMETRO_ANIO, PARAMETRO_MES)

        dg1.AutoGenerateColumns = False

        bsRESUMEN.DataSource = dtRESUMEN

        dg1.DataSource = bsRESUMEN
        bsLIQUIDACION_DDJJ_IIBB.DataSource = dsListados_ddjj_iibb_facturacion.LIQUIDACION_DDJJ_IIBB
        ' Detail rows stay in date and number order whichever summary row is selected.
        bsLIQUIDACION_DDJJ_IIBB.Sort = "FECHA, NUMERO1, TIPO_COMPROBANTE, NUMERO2"

        ' An empty filter shows every detail row until RowEnter narrows it.
        bsLIQUIDACION_DDJJ_IIBB.Filter = ""

        dg2.AutoGenerateColumns = False
        dg2.DataSource = bsLIQUIDACION_DDJJ_IIBB

        Dim MontoTOTAL_IMPUESTO As Decimal = 0
        Dim MontoTOTAL_NETO As Decimal = 0


        For Each Rw As DataRow In dtRESUMEN.Rows

            ' Only rows with a code are added, so a row without one (such as a totals row) is not
            ' counted twice.
            If Rw("CODIGO").ToString <> "" Then
                MontoTOTAL_IMPUESTO = MontoTOTAL_IMPUESTO + CDec(Rw("TOTAL_IMPUESTO"))
                MontoTOTAL_NETO = MontoTOTAL_NETO + CDec(Rw("TOTAL_NETO"))
            End If

        Next

        txtImporte_impuesto.Text = Format(MontoTOTAL_IMPUESTO, "###,###,##0.00")

        Dim MontoTOTAL_PERCEPCIONES_SUFRIDAS As Decimal = 0

        Dim dt As DataTable = oDDJJIIBB.PERCEPCIONES_SUFRIDAS(PARAMETRO_ANIO, PARAMETRO_MES)
        For Each Rw As DataRow In dt.Rows
            MontoTOTAL_PERCEPCIONES_SUFRIDAS = MontoTOTAL_PERCEPCIONES_SUFRIDAS + CDec(Rw("IMPORTE_PERCEPCION_IIBB"))
        Next

        txtImporte_percepciones_sufridas.Text = Format(MontoTOTAL_PERCEPCIONES_SUFRIDAS, "###,###,##0.00")

        Dim MontoTOTAL_RETENCIONES_SUFRIDAS As Decimal = 0

        Dim dtRETENCIONES_SUFRIDAS As DataTable = oDDJJIIBB.RETENCIONES_SUFRIDAS(PARAMETRO_ANIO, PARAMETRO_MES)
        For Each Rw As DataRow In dtRETENCIONES_SUFRIDAS.Rows
            MontoTOTAL_RETENCIONES_SUFRIDAS = MontoTOTAL_RETENCIONES_SUFRIDAS + CDec(Rw("IMPORTE"))
        Next

        txtImporte_retenciones_sufridas.Text = Format(MontoTOTAL_RETENCIONES_SUFRIDAS, "###,###,##0.00")


        ' Payable amount is tax minus perceptions minus retentions, e.g. 1000 - 150 - 50 shows as
        ' 800.00.
        txtImporte_a_ingresar.Text = Format(MontoTOTAL_IMPUESTO - MontoTOTAL_PERCEPCIONES_SUFRIDAS - MontoTOTAL_RETENCIONES_SUFRIDAS, "###,###,##0.00")

        ' Disabling sorting keeps the summary rows in their loaded order, so the row styled below
        ' stays last.
        For Each dgc As DataGridViewColumn In dg1.Columns
            dgc.SortMode = DataGridViewColumnSortMode.NotSortable
        Next

        ' The last summary row is painted as the totals row.
        dg1.Rows(dg1.Rows.Count - 1).DefaultCellStyle.BackColor = CONST_COLOR_BACKCOLOR_TOTAL
        dg1.Rows(dg1.Rows.Count - 1).DefaultCellStyle.ForeColor = CONST_COLOR_FORECOLOR_TOTAL

        ' Selecting the first row raises RowEnter, which applies the first detail filter.
        dg1.CurrentCell = dg1.Rows(0).Cells(1)

    End Sub

    Private Sub dg1_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg1.RowEnter

        RegistrosToolStripStatusLabel.Text = "REGISTROS:"

        ' Only rows before the last one filter the detail grid; entering the last (totals) row
        ' leaves the previous filter and shows "REGISTROS:" with no count. With 4 rows, indices 0
        ' to 2 filter and index 3 does not.
        If dg1.Rows.Count > 1 Then

            If e.RowIndex <= dg1.Rows.Count - 2 Then
                Dim CODIGO_ACTIVIDAD As String = dg1.Rows(e.RowIndex).Cells("dgc1Codigo").Value.ToString
                Dim TIPO_CONDICION_IIBB_ As TiposCondicionIIBBClientesEnum = CByte(dg1.Rows(e.RowIndex).Cells("dgc1Tipo_condicion_iibb").Value)

                If dg1.Rows.Count > 1 Then
                    If e.RowIndex < dg1.Rows.Count - 1 Then
                        ' The condition enum is written as its number, matching a numeric
                        ' TIPO_CONDICION_IIBB column.
                        bsLIQUIDACION_DDJJ_IIBB.Filter = "CODIGO_ACTIVIDAD = '" & CODIGO_ACTIVIDAD & "' AND TIPO_CONDICION_IIBB = " & CStr(TIPO_CONDICION_IIBB_)

                        RegistrosToolStripStatusLabel.Text = "REGISTROS: " & dg2.Rows.Count.ToString

                    End If
                End If

            End If

        End If


    End Sub

    Private Sub ImpresoraToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImpresoraToolStripButton.Click

        ' Both reports use the same year and month as the grids, and the viewer takes this form's
        ' title.
        frmReportesViewerConResumen.crv1.ReportSource = oDDJJIIBB.CREATE_REPORT_IIBB_DETALLADO(PARAMETRO_ANIO, PARAMETRO_MES)
        frmReportesViewerConResumen.crv2.ReportSource = oDDJJIIBB.CREATE_REPORT_IIBB_RESUMIDO(PARAMETRO_ANIO, PARAMETRO_MES)
        frmReportesViewerConResumen.Text = Me.Text
        frmReportesViewerConResumen.ShowDialog()

    End Sub

    Private Sub cmdSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSalir.Click
        Me.Close()
    End Sub

    Private Sub SalirToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalirToolStripButton.Click
        Me.Close()
    End Sub
End Class
