' Builds the Crystal Reports documents for the scale-ticket raw-material purchase listings and
' handles the form's toolbar and search events. Each CrearReporte function follows the same path.
' It creates a typed report and points its first data connection at the configured server. It then
' fills the dataset table IMPRIMIR_REGISTROS from the query returned by SQL_TIQUES_BASCULA,
' running it once per checked list-view item, or once with no filter for the ungrouped report.
' Finally it binds that table and sets the date, company, title and software parameters. The
' toolbar handlers call ValidaParametros first and then dispatch on the selected index of tc, so
' tab order and case numbers must stay in step.
Imports System.Data.SqlClient
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mTiposGeneral
Imports Fenix_Seguridad_SQLServer_GT

Partial Public Class frmListados_movimientos_compras_materia_prima
    Inherits System.Windows.Forms.Form


    ' return the report
    Private Function CrearReportePorCuadrilleroResumido() As cListados_movimientos_compras_tiques_materia_prima_por_cuadrillero_resumido

        ' The connection and logon are set on DataSourceConnections.Item(0) only, so the report
        ' class is expected to have at least one connection; without one, Item(0) throws before
        ' any data is read.
        Dim Reporte As New cListados_movimientos_compras_tiques_materia_prima_por_cuadrillero_resumido
        Reporte.DataSourceConnections.Item(0).SetConnection(mDB.SERVIDOR_SET_CONECTION_CRYSTAL, mDB.NOMBRE_BASE_DATOS, mDB.INTEGRATED_SECURITY)
        Reporte.DataSourceConnections.Item(0).SetLogon(mDB.LOGIN_NAME_SQLSERVER, mDB.PASSWORD_SQLSERVER)

        'go to SQL server
        'get the DATA
        Dim oData As DataSetListados_movimientos_compras_tiques_materia_prima
        ' A new dataset on every call keeps rows from an earlier report out of this one, because
        ' Fill only appends to IMPRIMIR_REGISTROS.
        oData = New DataSetListados_movimientos_compras_tiques_materia_prima

        Dim LvI As ListViewItem
        ' One query runs per checked crew, and each Fill adds its rows to the same table. With
        ' crews 3 and 7 checked, two queries run and the table holds both result sets. With
        ' nothing checked, no query runs and the report gets an empty table.
        For Each LvI In lvCuadrilleros.CheckedItems

            Dim strSQL_Imprimir_registros As String
            ' Wrapping SQL_TIQUES_BASCULA as a derived table lets the WHERE clause filter on its
            ' output columns. The type code 1 is concatenated into the text as a literal, while
            ' the crew number goes in as a parameter.
            strSQL_Imprimir_registros = _
                            "SELECT * FROM (" & SQL_TIQUES_BASCULA() & ") AS TIQUES_BASCULA " & _
                            "WHERE TIQUES_BASCULA.TIPO_COSECHADOR = " & CType(1, Byte) & " AND TIQUES_BASCULA.NUMERO_CUADRILLERO = @NUMERO_CUADRILLERO"

            ' The Using block disposes the adapter after each item. Fill opens and closes the
            ' connection itself when it is not already open. The crew number is read from the
            ' item's second column (SubItems(1)) and sent as text.
            Using DAImprimir_registros As New SqlDataAdapter(strSQL_Imprimir_registros, CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                DAImprimir_registros.SelectCommand.Parameters.AddWithValue("@NUMERO_CUADRILLERO", LvI.SubItems(1).Text)
                DAImprimir_registros.Fill(oData.IMPRIMIR_REGISTROS)
            End Using

        Next


        'send it to the report
        Reporte.Database.Tables("IMPRIMIR_REGISTROS").SetDataSource(oData.IMPRIMIR_REGISTROS)
        ' VerifyDatabase runs after SetDataSource, so the report's schema is checked against the
        ' table just bound.
        Reporte.VerifyDatabase()

        ' DateTime.Parse uses the current culture and throws a FormatException on text that is not
        ' a date. The two values reach the report only as parameters.
        Reporte.SetParameterValue("FECHA_DESDE", DateTime.Parse(Me.txtFecha_desde.Text))
        Reporte.SetParameterValue("FECHA_HASTA", DateTime.Parse(Me.txtFecha_hasta.Text))

        Reporte.SetParameterValue("REGISTRO_CUIT", mDB.REGISTRO_CUIT)
        ' The company name, address and CUIT are each looked up separately using the REGISTRO_CUIT
        ' of the current database configuration.
        Reporte.SetParameterValue("NOMBRE_EMPRESA", oTABLA_CUITS.SELECT_NOMBRE(mDB.REGISTRO_CUIT))
        Reporte.SetParameterValue("DIRECCION_EMPRESA", oTABLA_CUITS.SELECT_DIRECCION_EMPRESA(mDB.REGISTRO_CUIT))
        Reporte.SetParameterValue("CUIT_EMPRESA", oTABLA_CUITS.SELECT_CUIT(mDB.REGISTRO_CUIT))


        ' The heading is copied from the status label text, so the printed title matches whatever
        ' filter description the form currently shows.
        Reporte.SetParameterValue("TITULO", Me.TituloFiltroToolStripStatusLabel.Text)

        ' Application.ProductName comes from the executing assembly's product attribute.
        Reporte.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)



        'send back to the user
        Return Reporte
    End Function

    ' return the report
    Private Function CrearReportePorChacraDetallado() As cListados_movimientos_compras_tiques_materia_prima_por_chacra_detallado

        Dim Reporte As New cListados_movimientos_compras_tiques_materia_prima_por_chacra_detallado
        Reporte.DataSourceConnections.Item(0).SetConnection(mDB.SERVIDOR_SET_CONECTION_CRYSTAL, mDB.NOMBRE_BASE_DATOS, mDB.INTEGRATED_SECURITY)
        Reporte.DataSourceConnections.Item(0).SetLogon(mDB.LOGIN_NAME_SQLSERVER, mDB.PASSWORD_SQLSERVER)

        'go to SQL server
        'get the DATA
        Dim oData As DataSetListados_movimientos_compras_tiques_materia_prima
        oData = New DataSetListados_movimientos_compras_tiques_materia_prima

        Dim LvI As ListViewItem
        ' Same pattern as the crew report, but driven by the checked items of lvChacra. Each
        ' item's second column is matched against NUMERO_PROVEEDOR.
        For Each LvI In lvChacra.CheckedItems

            Dim strSQL_Imprimir_registros As String
            ' Only rows with producer type 2 are kept, and the type code is concatenated as a
            ' literal. Changing it here must be matched in CrearReportePorChacraResumido, which
            ' runs the same filter.
            strSQL_Imprimir_registros = _
                            "SELECT * FROM (" & SQL_TIQUES_BASCULA() & ") AS TIQUES_BASCULA " & _
                            "WHERE TIQUES_BASCULA.TIPO_PRODUCTOR = " & CType(2, Byte) & " AND TIQUES_BASCULA.NUMERO_PROVEEDOR = @NUMERO_PROVEEDOR"

            Using DAImprimir_registros As New SqlDataAdapter(strSQL_Imprimir_registros, CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                DAImprimir_registros.SelectCommand.Parameters.AddWithValue("@NUMERO_PROVEEDOR", LvI.SubItems(1).Text)
                DAImprimir_registros.Fill(oData.IMPRIMIR_REGISTROS)
            End Using

        Next


        'send it to the report
        Reporte.Database.Tables("IMPRIMIR_REGISTROS").SetDataSource(oData.IMPRIMIR_REGISTROS)
        Reporte.VerifyDatabase()

        Reporte.SetParameterValue("FECHA_DESDE", DateTime.Parse(Me.txtFecha_desde.Text))
        Reporte.SetParameterValue("FECHA_HASTA", DateTime.Parse(Me.txtFecha_hasta.Text))

        Reporte.SetParameterValue("REGISTRO_CUIT", mDB.REGISTRO_CUIT)
        Reporte.SetParameterValue("NOMBRE_EMPRESA", oTABLA_CUITS.SELECT_NOMBRE(mDB.REGISTRO_CUIT))
        Reporte.SetParameterValue("DIRECCION_EMPRESA", oTABLA_CUITS.SELECT_DIRECCION_EMPRESA(mDB.REGISTRO_CUIT))
        Reporte.SetParameterValue("CUIT_EMPRESA", oTABLA_CUITS.SELECT_CUIT(mDB.REGISTRO_CUIT))


        Reporte.SetParameterValue("TITULO", Me.TituloFiltroToolStripStatusLabel.Text)

        Reporte.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)


        'send back to the user
        Return Reporte
    End Function

    ' return the report
    Private Function CrearReportePorChacraResumido() As cListados_movimientos_compras_tiques_materia_prima_por_chacra_resumido

        ' The data loading is identical to the detailed chacra report; only the report class
        ' differs, so the summary comes from that report's layout.
        Dim Reporte As New cListados_movimientos_compras_tiques_materia_prima_por_chacra_resumido
        Reporte.DataSourceConnections.Item(0).SetConnection(mDB.SERVIDOR_SET_CONECTION_CRYSTAL, mDB.NOMBRE_BASE_DATOS, mDB.INTEGRATED_SECURITY)
        Reporte.DataSourceConnections.Item(0).SetLogon(mDB.LOGIN_NAME_SQLSERVER, mDB.PASSWORD_SQLSERVER)

        'go to SQL server
        'get the DATA
        Dim oData As DataSetListados_movimientos_compras_tiques_materia_prima
        oData = New DataSetListados_movimientos_compras_tiques_materia_prima

        Dim LvI As ListViewItem
        ' The loop runs once per checked chacra and appends to one table, exactly as the detailed
        ' version does.
        For Each LvI In lvChacra.CheckedItems

            Dim strSQL_Imprimir_registros As String
            strSQL_Imprimir_registros = _
                            "SELECT * FROM (" & SQL_TIQUES_BASCULA() & ") AS TIQUES_BASCULA " & _
                            "WHERE TIQUES_BASCULA.TIPO_PRODUCTOR = " & CType(2, Byte) & " AND TIQUES_BASCULA.NUMERO_PROVEEDOR = @NUMERO_PROVEEDOR"

            Using DAImprimir_registros As New SqlDataAdapter(strSQL_Imprimir_registros, CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                DAImprimir_registros.SelectCommand.Parameters.AddWithValue("@NUMERO_PROVEEDOR", LvI.SubItems(1).Text)
                DAImprimir_registros.Fill(oData.IMPRIMIR_REGISTROS)
            End Using

        Next


        'send it to the report
        Reporte.Database.Tables("IMPRIMIR_REGISTROS").SetDataSource(oData.IMPRIMIR_REGISTROS)
        Reporte.VerifyDatabase()

        Reporte.SetParameterValue("FECHA_DESDE", DateTime.Parse(Me.txtFecha_desde.Text))
        Reporte.SetParameterValue("FECHA_HASTA", DateTime.Parse(Me.txtFecha_hasta.Text))

        Reporte.SetParameterValue("REGISTRO_CUIT", mDB.REGISTRO_CUIT)
        Reporte.SetParameterValue("NOMBRE_EMPRESA", oTABLA_CUITS.SELECT_NOMBRE(mDB.REGISTRO_CUIT))
        Reporte.SetParameterValue("DIRECCION_EMPRESA", oTABLA_CUITS.SELECT_DIRECCION_EMPRESA(mDB.REGISTRO_CUIT))
        Reporte.SetParameterValue("CUIT_EMPRESA", oTABLA_CUITS.SELECT_CUIT(mDB.REGISTRO_CUIT))


        Reporte.SetParameterValue("TITULO", Me.TituloFiltroToolStripStatusLabel.Text)

        Reporte.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)



        'send back to the user
        Return Reporte
    End Function

    ' return the report
    Private Function CrearReportePorMesDetallado() As cListados_movimientos_compras_tiques_materia_prima_por_mes_detallado

        Dim Reporte As New cListados_movimientos_compras_tiques_materia_prima_por_mes_detallado
        Reporte.DataSourceConnections.Item(0).SetConnection(mDB.SERVIDOR_SET_CONECTION_CRYSTAL, mDB.NOMBRE_BASE_DATOS, mDB.INTEGRATED_SECURITY)
        Reporte.DataSourceConnections.Item(0).SetLogon(mDB.LOGIN_NAME_SQLSERVER, mDB.PASSWORD_SQLSERVER)

        'go to SQL server
        'get the DATA
        Dim oData As DataSetListados_movimientos_compras_tiques_materia_prima
        oData = New DataSetListados_movimientos_compras_tiques_materia_prima

        Dim LvI As ListViewItem
        ' Each checked month runs its own query, and all result rows collect in
        ' IMPRIMIR_REGISTROS.
        For Each LvI In lvMeses.CheckedItems

            Dim strSQL_Imprimir_registros As String
            ' The SQL turns FECHA into a month key: MONTH gives 3, STR and LTRIM give '3', '00' +
            ' '3' gives '003', and RIGHT 2 gives '03'. Then '/' and the unpadded year are
            ' appended. The item's second column must hold text in exactly this form, or the query
            ' returns no rows.
            strSQL_Imprimir_registros = _
                            "SELECT * FROM (" & SQL_TIQUES_BASCULA() & ") AS TIQUES_BASCULA " & _
                            "WHERE RIGHT('00' + LTRIM(STR(MONTH(TIQUES_BASCULA.FECHA))), 2) + '/' + LTRIM(STR(YEAR(TIQUES_BASCULA.FECHA))) = @MES"

            Using DAImprimir_registros As New SqlDataAdapter(strSQL_Imprimir_registros, CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                ' The month key is compared as a string, so the text in the list view must not
                ' carry extra spaces or a different separator.
                DAImprimir_registros.SelectCommand.Parameters.AddWithValue("@MES", LvI.SubItems(1).Text)
                DAImprimir_registros.Fill(oData.IMPRIMIR_REGISTROS)
            End Using

        Next


        'send it to the report
        Reporte.Database.Tables("IMPRIMIR_REGISTROS").SetDataSource(oData.IMPRIMIR_REGISTROS)
        Reporte.VerifyDatabase()

        Reporte.SetParameterValue("FECHA_DESDE", DateTime.Parse(Me.txtFecha_desde.Text))
        Reporte.SetParameterValue("FECHA_HASTA", DateTime.Parse(Me.txtFecha_hasta.Text))

        Reporte.SetParameterValue("REGISTRO_CUIT", mDB.REGISTRO_CUIT)
        Reporte.SetParameterValue("NOMBRE_EMPRESA", oTABLA_CUITS.SELECT_NOMBRE(mDB.REGISTRO_CUIT))
        Reporte.SetParameterValue("DIRECCION_EMPRESA", oTABLA_CUITS.SELECT_DIRECCION_EMPRESA(mDB.REGISTRO_CUIT))
        Reporte.SetParameterValue("CUIT_EMPRESA", oTABLA_CUITS.SELECT_CUIT(mDB.REGISTRO_CUIT))


        Reporte.SetParameterValue("TITULO", Me.TituloFiltroToolStripStatusLabel.Text)

        Reporte.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)



        'send back to the user
        Return Reporte
    End Function

    ' return the report
    Private Function CrearReportePorMesResumido() As cListados_movimientos_compras_tiques_materia_prima_por_mes_resumido

        Dim Reporte As New cListados_movimientos_compras_tiques_materia_prima_por_mes_resumido
        Reporte.DataSourceConnections.Item(0).SetConnection(mDB.SERVIDOR_SET_CONECTION_CRYSTAL, mDB.NOMBRE_BASE_DATOS, mDB.INTEGRATED_SECURITY)
        Reporte.DataSourceConnections.Item(0).SetLogon(mDB.LOGIN_NAME_SQLSERVER, mDB.PASSWORD_SQLSERVER)

        'go to SQL server
        'get the DATA
        Dim oData As DataSetListados_movimientos_compras_tiques_materia_prima
        oData = New DataSetListados_movimientos_compras_tiques_materia_prima

        Dim LvI As ListViewItem
        ' The monthly summary loads the same rows as the monthly detail; only the report layout
        ' differs.
        For Each LvI In lvMeses.CheckedItems

            Dim strSQL_Imprimir_registros As String
            ' The same month-key expression is used as in CrearReportePorMesDetallado, and both
            ' must change together to stay consistent.
            strSQL_Imprimir_registros = _
                            "SELECT * FROM (" & SQL_TIQUES_BASCULA() & ") AS TIQUES_BASCULA " & _
                            "WHERE RIGHT('00' + LTRIM(STR(MONTH(TIQUES_BASCULA.FECHA))), 2) + '/' + LTRIM(STR(YEAR(TIQUES_BASCULA.FECHA))) = @MES"

            Using DAImprimir_registros As New SqlDataAdapter(strSQL_Imprimir_registros, CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                DAImprimir_registros.SelectCommand.Parameters.AddWithValue("@MES", LvI.SubItems(1).Text)
                DAImprimir_registros.Fill(oData.IMPRIMIR_REGISTROS)
            End Using

        Next


        'send it to the report
        Reporte.Database.Tables("IMPRIMIR_REGISTROS").SetDataSource(oData.IMPRIMIR_REGISTROS)
        Reporte.VerifyDatabase()

        Reporte.SetParameterValue("FECHA_DESDE", DateTime.Parse(Me.txtFecha_desde.Text))
        Reporte.SetParameterValue("FECHA_HASTA", DateTime.Parse(Me.txtFecha_hasta.Text))

        Reporte.SetParameterValue("REGISTRO_CUIT", mDB.REGISTRO_CUIT)
        Reporte.SetParameterValue("NOMBRE_EMPRESA", oTABLA_CUITS.SELECT_NOMBRE(mDB.REGISTRO_CUIT))
        Reporte.SetParameterValue("DIRECCION_EMPRESA", oTABLA_CUITS.SELECT_DIRECCION_EMPRESA(mDB.REGISTRO_CUIT))
        Reporte.SetParameterValue("CUIT_EMPRESA", oTABLA_CUITS.SELECT_CUIT(mDB.REGISTRO_CUIT))


        Reporte.SetParameterValue("TITULO", Me.TituloFiltroToolStripStatusLabel.Text)

        Reporte.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)



        'send back to the user
        Return Reporte
    End Function

    ' return the report
    Private Function CrearReporteNoAgrupado() As cListados_movimientos_compras_tiques_materia_prima_no_agrupado

        Dim Reporte As New cListados_movimientos_compras_tiques_materia_prima_no_agrupado
        Reporte.DataSourceConnections.Item(0).SetConnection(mDB.SERVIDOR_SET_CONECTION_CRYSTAL, mDB.NOMBRE_BASE_DATOS, mDB.INTEGRATED_SECURITY)
        Reporte.DataSourceConnections.Item(0).SetLogon(mDB.LOGIN_NAME_SQLSERVER, mDB.PASSWORD_SQLSERVER)

        'go to SQL server
        'get the DATA
        Dim oData As DataSetListados_movimientos_compras_tiques_materia_prima
        oData = New DataSetListados_movimientos_compras_tiques_materia_prima


        Dim strSQL_Imprimir_registros As String
        ' No WHERE clause is added and no list view is read, so every row SQL_TIQUES_BASCULA
        ' returns goes into the report in a single query.
        strSQL_Imprimir_registros = _
                        "SELECT * FROM (" & SQL_TIQUES_BASCULA() & ") AS TIQUES_BASCULA"

        Using DAImprimir_registros As New SqlDataAdapter(strSQL_Imprimir_registros, CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            DAImprimir_registros.Fill(oData.IMPRIMIR_REGISTROS)
        End Using


        'send it to the report
        Reporte.Database.Tables("IMPRIMIR_REGISTROS").SetDataSource(oData.IMPRIMIR_REGISTROS)
        Reporte.VerifyDatabase()

        Reporte.SetParameterValue("FECHA_DESDE", DateTime.Parse(Me.txtFecha_desde.Text))
        Reporte.SetParameterValue("FECHA_HASTA", DateTime.Parse(Me.txtFecha_hasta.Text))

        Reporte.SetParameterValue("REGISTRO_CUIT", mDB.REGISTRO_CUIT)
        Reporte.SetParameterValue("NOMBRE_EMPRESA", oTABLA_CUITS.SELECT_NOMBRE(mDB.REGISTRO_CUIT))
        Reporte.SetParameterValue("DIRECCION_EMPRESA", oTABLA_CUITS.SELECT_DIRECCION_EMPRESA(mDB.REGISTRO_CUIT))
        Reporte.SetParameterValue("CUIT_EMPRESA", oTABLA_CUITS.SELECT_CUIT(mDB.REGISTRO_CUIT))


        Reporte.SetParameterValue("TITULO", Me.TituloFiltroToolStripStatusLabel.Text)

        Reporte.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)



        'send back to the user
        Return Reporte
    End Function


    Private Sub SalirToolStripButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SalirToolStripButton.Click

        Me.Close()

    End Sub

    Private Sub cmdBuscarMateriaPrima_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBuscarMateriaPrima.Click

        Dim oDatos As String

        ' The search dialog returns the chosen code as a string. An empty string means nothing was
        ' picked, and the text boxes are left unchanged.
        oDatos = oBuscar_items_venta_sin_precio.Facil(True, True, True, True, True, False, True, True, True, Nothing)


        If oDatos <> "" Then

            txtCodigo_materia_prima.Text = oDatos
            ' The description is looked up from the chosen code, so the two boxes stay in step.
            txtDescripcion.Text = oTABLA_ITEMS_VENTA.SELECT_DESCRIPCION(oDatos, Nothing)

            ' Focus must be on the code box before SendKeys, because TAB is sent to the active
            ' control and moves focus on from there.
            txtCodigo_materia_prima.Focus()
            SendKeys.Send("{TAB}")

        End If

    End Sub

    Private Sub txtCodigo_materia_prima_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCodigo_materia_prima.KeyPress

        KeyPressed(e, KeyPressedENUM.SOLO_NUMEROS)

    End Sub

    Private Sub ActualizarToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActualizarToolStripButton1.Click

        ' Refreshing requires ValidaParametros(False) to pass. Tab indexes 0 to 3 each repopulate
        ' their own list; index 4 has no case here, so refreshing on that tab does nothing.
        If ValidaParametros(False) = False Then Exit Sub

        Select Case tc.SelectedIndex

            Case 0 : PoblarProveedores()
            Case 1 : PoblarLvCuadrillero()
            Case 2 : PoblarLvChacra()
            Case 3 : PoblarLvLMes()

        End Select


    End Sub

    Private Sub ExcelToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExcelToolStripButton.Click

        ' The print permission is checked for the current user before any validation. A denial
        ' exits with no export.
        If oSeguridad.IMPRIMIR(mDB.USUARIO, "GESTION", "LISTADOS", "LISTADO DE TIQUES DE BASCULA POR MATERIA PRIMA") = False Then Exit Sub

        If ValidaParametros(False) = False Then Exit Sub

        ' Index 4 maps to the ungrouped export, which has no list to fill, so this dispatch covers
        ' one more tab than the refresh handler does.
        Select Case tc.SelectedIndex

            Case 0 : Excel_por_proveedor()
            Case 1 : Excel_por_cuadrillero()
            Case 2 : Excel_por_chacra()
            Case 3 : Excel_por_mes()
            Case 4 : Excel_no_agrupado()

        End Select

    End Sub


End Class
