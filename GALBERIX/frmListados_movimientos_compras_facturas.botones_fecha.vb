' Date shortcut menu items fill the from/to text boxes with dd/MM/yyyy strings and then call
' CargarListViews, so the list reloads for the chosen range. CONSULTA_SQL reads those same boxes
' back with Date.Parse to filter purchase invoices by accounting date, CUIT, two flag-controlled
' exclusions and SQL_WHERE.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT

Partial Public Class frmListados_movimientos_compras_facturas
    Inherits System.Windows.Forms.Form


#Region "Declaraciones"

#End Region

#Region "Botones de Fecha"

    Private Sub FiltroEstaSemanaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FiltroEstaSemanaToolStripMenuItem.Click
        ' Range runs Sunday to Saturday, since DayOfWeek counts Sunday as 0; DateSerial rolls day
        ' 0 or negative days into the previous month.
        Me.txtFecha_contable_desde.Text = Format$(DateSerial(DateTime.Today.Year, DateTime.Today.Month, DateTime.Today.Day - DateTime.Today.DayOfWeek), "dd/MM/yyyy")
        Me.txtFecha_contable_hasta.Text = Format$(DateSerial(DateTime.Today.Year, DateTime.Today.Month, DateTime.Today.Day - DateTime.Today.DayOfWeek + 6), "dd/MM/yyyy")
        CargarListViews()
    End Sub

    Private Sub FiltroEsteMesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FiltroEsteMesToolStripMenuItem.Click
        Me.txtFecha_contable_desde.Text = Format$(DateSerial(DateTime.Today.Year, DateTime.Today.Month, 1), "dd/MM/yyyy")
        ' Day 0 of the next month gives this month's last day (February 2024 gives 29/02/2024);
        ' month 13 rolls over to the next year.
        Me.txtFecha_contable_hasta.Text = Format$(DateSerial(DateTime.Today.Year, DateTime.Today.Month + 1, 0), "dd/MM/yyyy")
        CargarListViews()
    End Sub

    Private Sub FiltroEsteAñoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FiltroEsteAñoToolStripMenuItem.Click
        Me.txtFecha_contable_desde.Text = Format$(DateSerial(DateTime.Today.Year, 1, 1), "dd/MM/yyyy")
        Me.txtFecha_contable_hasta.Text = Format$(DateSerial(DateTime.Today.Year, 12, 31), "dd/MM/yyyy")
        CargarListViews()
    End Sub

#End Region


#Region "Botonera"


    Private Sub cmdSalir_Click(sender As Object, e As EventArgs) Handles cmdSalir.Click
        Me.Close()
    End Sub

#End Region

#Region "Funciones Varias"

    Private Function CONSULTA_SQL() As String
        ' When a flag is True, the "1 = 1" branch keeps those rows instead of excluding them. CAST
        ' AS DATE drops the time, so the whole end day is included. Date.Parse must read the
        ' dd/MM/yyyy text correctly under the current culture.
        Return oCOMPRAS_FACTURAS.SQL & " WHERE (COMPRAS_FACTURAS.TIPO_COMPROBANTE <> " & 1001 & " OR " & IIf(PUBLIC_FLAG_COMPROBANTES_1001, 1, 0).ToString & " = 1) AND (COMPRAS_FACTURAS.TIPO_INTERNO <> " & CByte(2) & " OR " & IIf(PUBLIC_FLAG_TIPO_INTERNO_2, 1, 0).ToString & " = 1)" & " AND COMPRAS_FACTURAS.REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " AND CAST(COMPRAS_FACTURAS.FECHA_CONTABLE AS DATE) >= '" & Format(Date.Parse(txtFecha_contable_desde.Text), "yyyyMMdd") & "'" & " AND CAST(COMPRAS_FACTURAS.FECHA_CONTABLE AS DATE) <= '" & Format(Date.Parse(txtFecha_contable_hasta.Text), "yyyyMMdd") & "'" & " AND " & SQL_WHERE
    End Function


    Private Sub dtpDesde_ValueChanged(sender As Object, e As EventArgs) Handles dtpDesde.ValueChanged

    End Sub


#End Region


End Class
