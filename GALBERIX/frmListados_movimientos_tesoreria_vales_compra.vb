' Builds a listing of VALES_COMPRA rows for the current REGISTRO_CUIT within a date range typed or
' picked on the form, and shows it either as a report or on a screen form. Both toolbar handlers
' first validate the two date text boxes, then fill the typed dataset's VALES_COMPRA table with
' the query from SQL, then pass the result to a modal form that is disposed after closing. SQL
' re-reads the text boxes with Date.Parse, so it must only run after that validation.
Imports ZenlaNix
Imports Fenix_Datos_GT

Public Class frmListados_movimientos_tesoreria_vales_compra

    ''' <summary>
    ''' In MDI mode the form is pinned to the top-left corner and may be maximized; otherwise it
    ''' takes the shared window size and sits 110 pixels below the menu form, aligned with its left
    ''' edge.
    ''' </summary>
    Private Sub frmListados_movimientos_tesoreria_vales_compra_Load(sender As Object, e As EventArgs) Handles Me.Load

        If oConfiguracionLocal.INTERFAZ_MDI Then

            Me.Top = 0
            Me.Left = 0

            If oConfiguracionLocal.FORMS_MAXIMIZED Then
                Me.WindowState = FormWindowState.Maximized

            End If


        Else

            Me.Height = _HEIGHT_VENTANA
            Me.Width = _WIDTH_VENTANA
            Me.Top = frmMenu.Top + 110
            Me.Left = frmMenu.Left

        End If

    End Sub

    Private Sub ImpresoraToolStripButton_Click(sender As Object, e As EventArgs) Handles ImpresoraToolStripButton.Click

        Dim dFECHA_DESDE As DateTime
        ' This check must come before SQL and the report parameters, because they parse the same
        ' text again with Date.Parse, which throws on invalid input.
        If Not DateTime.TryParse(Me.txtFecha_desde.Text, dFECHA_DESDE) Then
            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            Exit Sub
        End If

        Dim dFECHA_HASTA As DateTime
        If Not DateTime.TryParse(Me.txtFecha_hasta.Text, dFECHA_HASTA) Then
            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            Exit Sub
        End If


        Dim oDataSet As New DataSetListados_movimientos_tesoreria_vales_compra

        ' The adapter opens and closes the connection itself during Fill, and Using disposes it
        ' afterwards.
        Using oDataAdapter As New SqlClient.SqlDataAdapter(Me.SQL, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            oDataAdapter.Fill(oDataSet.VALES_COMPRA)
        End Using


        Dim oReport As New crListados_movimientos_tesoreria_vales_compra

        ' The report table is bound by the name VALES_COMPRA, which must match the dataset table
        ' filled above.
        oReport.Database.Tables("VALES_COMPRA").SetDataSource(oDataSet.VALES_COMPRA)

        oReport.SetParameterValue("NOMBRE_EMPRESA", oTABLA_CUITS.SELECT_NOMBRE(mDB.REGISTRO_CUIT))
        oReport.SetParameterValue("FECHA_DESDE", Date.Parse(Me.txtFecha_desde.Text))
        oReport.SetParameterValue("FECHA_HASTA", Date.Parse(Me.txtFecha_hasta.Text))
        oReport.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)

        ' The default form instance is shown modally and then disposed, so the next use of
        ' frmReportesViewer gets a fresh instance.
        With frmReportesViewer
            .crv.ReportSource = oReport
            .Text = Me.Text
            .ShowDialog()
            .Dispose()
        End With
    End Sub

    Private Sub PantallaToolStripButton_Click(sender As Object, e As EventArgs) Handles PantallaToolStripButton.Click

        Dim dFECHA_DESDE As DateTime
        If Not DateTime.TryParse(Me.txtFecha_desde.Text, dFECHA_DESDE) Then
            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            Exit Sub
        End If

        Dim dFECHA_HASTA As DateTime
        If Not DateTime.TryParse(Me.txtFecha_hasta.Text, dFECHA_HASTA) Then
            MessageBox.Show("Fecha incorrecta.", "ATENCION", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            Exit Sub
        End If


        Dim oDataSet As New DataSetListados_movimientos_tesoreria_vales_compra

        Using oDataAdapter As New SqlClient.SqlDataAdapter(Me.SQL, mDB.CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            oDataAdapter.Fill(oDataSet.VALES_COMPRA)
        End Using


        ' The screen form receives the whole dataset through PARAMETRO_DATASET before it is shown.
        With frmListados_movimientos_tesoreria_vales_compra_pantalla
            .PARAMETRO_DATASET = oDataSet
            .ShowDialog()
            .Dispose()
        End With

    End Sub


    Private Function SQL() As String

        Dim sSQL As String

        ' The three CASE columns split each IMPORTE: for example, IMPORTE 500 with
        ' NUMERO_PRIMITIVO null and IMPORTE_USADO 0 yields IMPORTE_VALE 500, IMPORTE_CONTRAVALE 0
        ' and IMPORTE_CIRCULANTE 500. Both date bounds are inclusive and are sent as yyyyMMdd
        ' strings.
        sSQL = "SELECT *, " &
            "CASE WHEN NUMERO_PRIMITIVO IS NULL THEN IMPORTE ELSE 0 END AS IMPORTE_VALE, " &
            "CASE WHEN NOT NUMERO_PRIMITIVO IS NULL THEN IMPORTE ELSE 0 END AS IMPORTE_CONTRAVALE, " &
            "CASE WHEN IMPORTE_USADO = 0 THEN IMPORTE ELSE 0 END AS IMPORTE_CIRCULANTE " &
            "FROM (" & oVALES_COMPRA.SQL & ") AS VALES_COMPRA " &
            "WHERE REGISTRO_CUIT = " & mDB.REGISTRO_CUIT & " And " &
            "FECHA >= '" & Format(Date.Parse(Me.txtFecha_desde.Text), "yyyyMMdd") & "' AND " &
            "FECHA <= '" & Format(Date.Parse(Me.txtFecha_hasta.Text), "yyyyMMdd") & "'"

        Return sSQL

    End Function

    ''' <summary>
    ''' The date is written as dd/MM/yyyy, which is the text that the handlers later parse with the
    ''' current culture.
    ''' </summary>
    Private Sub dtpFecha_desde_CloseUp(sender As Object, e As EventArgs) Handles dtpFecha_desde.CloseUp
        Me.txtFecha_desde.Text = Format(Me.dtpFecha_desde.Value, "dd/MM/yyyy")
    End Sub

    Private Sub dtpFecha_hasta_CloseUp(sender As Object, e As EventArgs) Handles dtpFecha_hasta.CloseUp
        Me.txtFecha_hasta.Text = Format(Me.dtpFecha_hasta.Value, "dd/MM/yyyy")
    End Sub

    ''' <summary>
    ''' Selecting all text on focus lets a new date replace the old one as it is typed.
    ''' </summary>
    Private Sub txtFecha_desde_GotFocus(sender As Object, e As EventArgs) Handles txtFecha_desde.GotFocus
        Me.txtFecha_desde.SelectAll()
    End Sub

    Private Sub txtFecha_hasta_GotFocus(sender As Object, e As EventArgs) Handles txtFecha_hasta.GotFocus
        Me.txtFecha_hasta.SelectAll()
    End Sub

    ''' <summary>
    ''' Both date boxes pass their key presses to the shared KeyPressed helper in FECHA mode.
    ''' </summary>
    Private Sub txtFecha_hasta_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtFecha_hasta.KeyPress
        KeyPressed(e, KeyPressedENUM.FECHA)
    End Sub

    Private Sub txtFecha_desde_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtFecha_desde.KeyPress
        KeyPressed(e, KeyPressedENUM.FECHA)
    End Sub

    Private Sub frmListados_movimientos_tesoreria_vales_compra_Leave(sender As Object, e As EventArgs) Handles Me.Leave

    End Sub
End Class
