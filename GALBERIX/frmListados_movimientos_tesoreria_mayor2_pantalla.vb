' Master/detail screen: the upper grid lists CUENTAS_RESUMIDO rows, with the last one styled as a
' total. Entering a row filters the lower grid's imputation rows, sorted by FECHA, to that row's
' CODIGO. The caller sets the dataset field before Load.
Imports Fenix_Datos_GT


Public Class frmListados_movimientos_tesoreria_mayor2_pantalla

    Public PARAMETRO_dsListados_movimientos_tesoreria_mayores As DataSetListados_movimientos_tesoreria_mayores2

    ''' <summary>
    ''' Sits between the imputations table and dg2 so the filter and sort can change for each
    ''' selected row.
    ''' </summary>
    Private bs2 As New BindingSource

    Private Sub frmListadosMovimientosMovimientoValores_pantalla_pantalla_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'dg
        dg1.AutoGenerateColumns = False
        dg1.DataSource = PARAMETRO_dsListados_movimientos_tesoreria_mayores.CUENTAS_RESUMIDO

        Dim c As DataGridViewColumn
        For Each c In dg1.Columns
            ' Sorting is turned off so the total row stays last, where the styling and RowEnter
            ' expect it.
            c.SortMode = DataGridViewColumnSortMode.NotSortable
        Next
        dg1.Rows(dg1.Rows.Count - 1).DefaultCellStyle.BackColor = mCONSTANTES.CONST_COLOR_BACKCOLOR_TOTAL
        dg1.Rows(dg1.Rows.Count - 1).DefaultCellStyle.ForeColor = mCONSTANTES.CONST_COLOR_FORECOLOR_TOTAL

        dg1.CurrentCell = dg1.Rows(0).Cells(0)

        'dg2
        bs2.DataSource = PARAMETRO_dsListados_movimientos_tesoreria_mayores.REGISTROS_DIARIO_TESORERIA_IMPUTACIONES
        bs2.Sort = "FECHA"
        bs2.Filter = "CODIGO = -1"

        dg2.AutoGenerateColumns = False
        dg2.DataSource = bs2

    End Sub

    Private Sub dg1_RowEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dg1.RowEnter

        If dg1.Rows.Count > 1 Then
            ' The last row is the total row, so it has no CODIGO to show details for.
            If e.RowIndex < dg1.Rows.Count - 1 Then
                bs2.Filter = "CODIGO = " & dg1.Rows(e.RowIndex).Cells("dgc1Codigo").Value.ToString

            Else
                bs2.Filter = "CODIGO = -1"
            End If
        Else
            bs2.Filter = "CODIGO = -1"
        End If

    End Sub


    Private Sub cmdSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSalir.Click

        Me.Close()

    End Sub


End Class
