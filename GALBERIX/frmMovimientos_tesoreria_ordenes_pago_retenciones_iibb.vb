' Loads the gross income withholdings recorded on one tesorería entry, binds them to the grid and
' shows their retained total in the status bar. PARAMETRO_REGISTRO must be set before the form
' loads, because the Load handler reads it once for the query.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT

Public Class frmMovimientos_tesoreria_ordenes_pago_retenciones_iibb

    ' REGISTRO of the tesorería entry (ASIENTOS_TESORERIA) of the payment order, not the order's own
    ' REGISTRO. The entry belongs to the session's local (mDB.P_NUMERO_LOCAL).
    Public PARAMETRO_REGISTRO As Integer

    Private Sub frmMovimientos_tesoreria_ordenes_pago_retenciones_iibb_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim TABLA As New DataTable

        ' The entry is found by CUIT, local and REGISTRO, and its withholdings are listed in
        ' imputation line order.
        Using da As New SqlDataAdapter("SELECT CODIGO_JURISDICCION, DESCRIPCION, CODIGO_REGIMEN, PORCENTAJE, IMPORTE_NETO, IMPORTE_RETENIDO, NUMERO_CERTIFICADO " &
                                       "FROM ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBB " &
                                       "WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO " &
                                       "ORDER BY RENGLON_IMPUTACION", mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
            da.SelectCommand.Parameters.AddWithValue("@NUMERO_LOCAL", mDB.P_NUMERO_LOCAL)
            da.SelectCommand.Parameters.AddWithValue("@REGISTRO", PARAMETRO_REGISTRO)
            da.Fill(TABLA)
        End Using

        ' Only the columns defined on the grid are shown, so their property names must match the
        ' selected column names.
        dg.AutoGenerateColumns = False
        dg.DataSource = TABLA

        Dim total As Decimal = 0
        For Each row As DataRow In TABLA.Rows
            ' Null retained amounts are skipped, so 100.50 and a null row total 100.50.
            If Not IsDBNull(row("IMPORTE_RETENIDO")) Then total += CDec(row("IMPORTE_RETENIDO"))
        Next
        TotalToolStripStatusLabel.Text = Format(total, "###,###,##0.00")

        ' With no rows, the message shows and the grid stays empty with a total of 0.00.
        If TABLA.Rows.Count = 0 Then
            MessageBox.Show("La orden de pago no tiene retenciones de ingresos brutos.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    Private Sub cmdCerrar_Click(sender As Object, e As EventArgs) Handles cmdCerrar.Click
        Me.Close()
    End Sub

End Class
