' Reads the imputation lines of one treasury entry, joined to the means-of-payment and
' treasury-account tables. It shows them in dg in line order and totals the debit and credit
' columns. The left joins keep a line whose code has no match, with its description blank.
Imports Fenix_Datos_GT

''' <summary>
''' Read-only view of the means of payment of one treasury entry (order of payment, receipt,
''' transfer, sales invoice): the entry's lines with account, detail, debit and credit, and their
''' totals. The caller passes the entry's key in PARAMETRO_NUMERO_LOCAL and PARAMETRO_REGISTRO.
''' </summary>
Public Class frmMovimientos_ordenes_pago_consulta_medios_pago
    Public PARAMETRO_NUMERO_LOCAL As Byte
    Public PARAMETRO_REGISTRO As Integer

    Private Sub frmMovimientos_ordenes_pago_consulta_medios_pago_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim dt As New DataTable
        Using da As New SqlClient.SqlDataAdapter("SELECT I.RENGLON, M.DESCRIPCION AS MEDIO_PAGO, C.DESCRIPCION AS CUENTA, I.DETALLE, I.IMPORTE_DEBE, I.IMPORTE_HABER " &
                                                 "FROM ASIENTOS_TESORERIA_IMPUTACIONES I " &
                                                 "LEFT JOIN TABLA_MEDIOS_PAGO M ON M.REGISTRO_CUIT = I.REGISTRO_CUIT AND M.CODIGO = I.CODIGO_MEDIO_PAGO " &
                                                 "LEFT JOIN TABLA_CUENTAS_TESORERIA C ON C.REGISTRO_CUIT = I.REGISTRO_CUIT AND C.CODIGO = I.CODIGO_CUENTA " &
                                                 "WHERE I.REGISTRO_CUIT = @REGISTRO_CUIT AND I.NUMERO_LOCAL = @NUMERO_LOCAL AND I.REGISTRO = @REGISTRO " &
                                                 "ORDER BY I.RENGLON", mDB.CADENA_CONEXION_SQLSERVER)
            da.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", mDB.REGISTRO_CUIT)
            da.SelectCommand.Parameters.AddWithValue("@NUMERO_LOCAL", PARAMETRO_NUMERO_LOCAL)
            da.SelectCommand.Parameters.AddWithValue("@REGISTRO", PARAMETRO_REGISTRO)
            ' The query is filtered by company, local number and record, so one entry's lines come
            ' back.
            da.Fill(dt)
        End Using
        ' The grid is bound to the filled table before the totals are worked out.
        dg.DataSource = dt
        Dim debe, haber As Decimal
        For Each r As DataRow In dt.Rows
            ' Null amounts are skipped. For example, debits 100 and null with credits null and 100
            ' total 100 on each side.
            If Not IsDBNull(r("IMPORTE_DEBE")) Then debe += CDec(r("IMPORTE_DEBE"))
            If Not IsDBNull(r("IMPORTE_HABER")) Then haber += CDec(r("IMPORTE_HABER"))
        Next
        ' The format gives two decimals and group separators, for example 1234.5 as "1,234.50"
        ' under a comma-grouping culture.
        txtTotal_debe.Text = Format(debe, "###,###,##0.00")
        txtTotal_haber.Text = Format(haber, "###,###,##0.00")
    End Sub

    Private Sub cmdCerrar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCerrar.Click
        Me.Close()
    End Sub

    Private Sub frmMovimientos_ordenes_pago_consulta_medios_pago_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' Escape closes the form the same way as Cerrar.
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub
End Class
