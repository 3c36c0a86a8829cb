' Builds Crystal Reports documents from weighing tickets (the rows of SQL_TIQUES_BASCULA), in
' detailed and summary variants, grouped by raw material, by chacra, by month, or not grouped at
' all. Each builder wraps the base query as a derived table and filters it once per checked
' ListView item. The rows all go into one IMPRIMIR_REGISTROS table, which is then bound to the
' report. Header parameters come from the date boxes, the CUIT lookups for REGISTRO_CUIT and the
' status-bar title. The event handlers close the form, look up a cuadrillero's name, restrict the
' number box to digits, and refill the lists for the active tab once ValidaParametros(True)
' passes.
Imports Fenix_Datos_GT
Imports Fenix_Datos_GT.mTiposGeneral
Imports Fenix_Datos_GT.mTiposFactura
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Data.SqlClient
Imports Fenix_Datos_GT.mDB

Partial Public Class frmListados_movimientos_compras_tiques_bascula_cuadrillero
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs one query per checked raw-material item and fills the same typed table each time, so
    ''' the report gets the rows for all checked codes together. With nothing checked, no query runs
    ''' and the report is bound to an empty table. The date boxes feed only report parameters here;
    ''' this method's own SQL does not filter by them.
    ''' </summary>
    Private Function CrearReportePorMateriaPrimaDetallado() As cListados_movimientos_compras_tiques_cuadrillero_por_materia_prima_detallado

        Dim oImprimirRegistros As New DataSetListados_movimientos_compras_tiques_cuadrillero

        For Each lviMateriaPrimaGranos As ListViewItem In lvMateriaPrima.CheckedItems
            ' Wrapping the base query as the derived table TIQUES_BASCULA lets this WHERE clause
            ' filter on its output columns without changing SQL_TIQUES_BASCULA itself.
            Dim cSQL = "SELECT * FROM (" + SQL_TIQUES_BASCULA() + ") AS TIQUES_BASCULA " +
                        "WHERE TIQUES_BASCULA.CODIGO_MATERIA_PRIMA = @CODIGO_MATERIA_PRIMA"

            Using dad As New SqlDataAdapter(cSQL, CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                ' The code is read from the item's second column (SubItems(1)) and sent as a
                ' parameter rather than concatenated. AddWithValue types it as a string, so the
                ' comparison relies on SQL Server's conversion against CODIGO_MATERIA_PRIMA.
                dad.SelectCommand.Parameters.AddWithValue("@CODIGO_MATERIA_PRIMA", lviMateriaPrimaGranos.SubItems(1).Text)
                ' Fill opens and closes the adapter's connection itself, and the Using block
                ' disposes the adapter before the next checked item is read.
                dad.Fill(oImprimirRegistros.IMPRIMIR_REGISTROS)
            End Using
        Next


        Dim oReport As New cListados_movimientos_compras_tiques_cuadrillero_por_materia_prima_detallado

        ' Points the report's first data source at the configured server and database; SetLogon
        ' supplies the credentials for that same connection.
        oReport.DataSourceConnections.Item(0).SetConnection(SERVIDOR_SET_CONECTION_CRYSTAL, NOMBRE_BASE_DATOS, INTEGRATED_SECURITY)

        oReport.DataSourceConnections.Item(0).SetLogon(LOGIN_NAME_SQLSERVER, PASSWORD_SQLSERVER)
        ' Replaces the report's IMPRIMIR_REGISTROS table with the in-memory rows, so the report
        ' prints exactly what the loop above loaded. The name must match the table defined in the
        ' report.
        oReport.Database.Tables.Item("IMPRIMIR_REGISTROS").SetDataSource(oImprimirRegistros.IMPRIMIR_REGISTROS)

        ' Runs after the data source is bound, so the report's table definition is checked against
        ' the filled DataTable before any parameter is set.
        oReport.VerifyDatabase()
        oReport.SetParameterValue("REGISTRO_CUIT", REGISTRO_CUIT)
        ' DateTime.Parse throws a FormatException if either box holds text that is not a valid
        ' date, so the report is never returned in that case.
        oReport.SetParameterValue("FECHA_DESDE", DateTime.Parse(txtFecha_desde.Text))
        oReport.SetParameterValue("FECHA_HASTA", DateTime.Parse(txtFecha_hasta.Text))
        ' The company name, address and CUIT are each looked up separately by REGISTRO_CUIT for
        ' the report header.
        oReport.SetParameterValue("NOMBRE_EMPRESA", oTABLA_CUITS.SELECT_NOMBRE(REGISTRO_CUIT))
        oReport.SetParameterValue("DIRECCION_EMPRESA", oTABLA_CUITS.SELECT_DIRECCION_EMPRESA(REGISTRO_CUIT))
        oReport.SetParameterValue("CUIT_EMPRESA", oTABLA_CUITS.SELECT_CUIT(REGISTRO_CUIT))
        oReport.SetParameterValue("TITULO", TituloFiltroToolStripStatusLabel.Text)
        oReport.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)

        CrearReportePorMateriaPrimaDetallado = oReport
    End Function
    ''' <summary>
    ''' Same data path as the detailed raw-material builder: same queries, same table and same
    ''' parameters. Only the report class that lays out the rows differs.
    ''' </summary>
    Private Function CrearReportePorMateriaPrimaResumido() As cListados_movimientos_compras_tiques_cuadrillero_por_materia_prima_resumido

        Dim oImprimirRegistros As New DataSetListados_movimientos_compras_tiques_cuadrillero

        For Each lviMateriaPrimaGranos As ListViewItem In lvMateriaPrima.CheckedItems
            Dim cSQL = "SELECT * FROM (" + SQL_TIQUES_BASCULA() + ") AS TIQUES_BASCULA " +
                        "WHERE TIQUES_BASCULA.CODIGO_MATERIA_PRIMA = @CODIGO_MATERIA_PRIMA"

            Using dad As New SqlDataAdapter(cSQL, CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                dad.SelectCommand.Parameters.AddWithValue("@CODIGO_MATERIA_PRIMA", lviMateriaPrimaGranos.SubItems(1).Text)
                dad.Fill(oImprimirRegistros.IMPRIMIR_REGISTROS)
            End Using
        Next

        Dim oReport As New cListados_movimientos_compras_tiques_cuadrillero_por_materia_prima_resumido
        oReport.DataSourceConnections.Item(0).SetConnection(SERVIDOR_SET_CONECTION_CRYSTAL, NOMBRE_BASE_DATOS, INTEGRATED_SECURITY)
        oReport.DataSourceConnections.Item(0).SetLogon(LOGIN_NAME_SQLSERVER, PASSWORD_SQLSERVER)
        oReport.Database.Tables.Item("IMPRIMIR_REGISTROS").SetDataSource(oImprimirRegistros.IMPRIMIR_REGISTROS)

        oReport.VerifyDatabase()

        oReport.SetParameterValue("REGISTRO_CUIT", REGISTRO_CUIT)
        oReport.SetParameterValue("FECHA_DESDE", DateTime.Parse(txtFecha_desde.Text))
        oReport.SetParameterValue("FECHA_HASTA", DateTime.Parse(txtFecha_hasta.Text))

        oReport.SetParameterValue("NOMBRE_EMPRESA", oTABLA_CUITS.SELECT_NOMBRE(REGISTRO_CUIT))
        oReport.SetParameterValue("DIRECCION_EMPRESA", oTABLA_CUITS.SELECT_DIRECCION_EMPRESA(REGISTRO_CUIT))
        oReport.SetParameterValue("CUIT_EMPRESA", oTABLA_CUITS.SELECT_CUIT(REGISTRO_CUIT))
        oReport.SetParameterValue("TITULO", TituloFiltroToolStripStatusLabel.Text)
        oReport.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)

        CrearReportePorMateriaPrimaResumido = oReport
    End Function

    ''' <summary>
    ''' Filters by supplier number for each checked chacra item and also by a fixed producer type,
    ''' then binds and parameterises the report exactly like the other builders.
    ''' </summary>
    Private Function CrearReportePorChacraDetallado() As cListados_movimientos_compras_tiques_cuadrillero_por_chacra_detallado

        Dim oImprimirRegistros As New DataSetListados_movimientos_compras_tiques_cuadrillero

        For Each lviChacras As ListViewItem In lvChacra.CheckedItems
            ' CStr(CByte(2)) yields the text "2", so the clause reads TIPO_PRODUCTOR = 2 as a
            ' literal. Only the supplier number is sent as a parameter.
            Dim cSQL = "SELECT * FROM (" + SQL_TIQUES_BASCULA() + ") AS TIQUES_BASCULA " +
                        "WHERE TIQUES_BASCULA.TIPO_PRODUCTOR = " + CStr(CByte(2)) + " AND TIQUES_BASCULA.NUMERO_PROVEEDOR = @NUMERO_PROVEEDOR"

            Using dad As New SqlDataAdapter(cSQL, CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                ' The supplier number comes from the item's second column and is passed as a
                ' string, so NUMERO_PROVEEDOR is compared through SQL Server's implicit
                ' conversion.
                dad.SelectCommand.Parameters.AddWithValue("@NUMERO_PROVEEDOR", lviChacras.SubItems(1).Text)
                dad.Fill(oImprimirRegistros.IMPRIMIR_REGISTROS)
            End Using
        Next


        Dim oReport As New cListados_movimientos_compras_tiques_cuadrillero_por_chacra_detallado

        oReport.DataSourceConnections.Item(0).SetConnection(SERVIDOR_SET_CONECTION_CRYSTAL, NOMBRE_BASE_DATOS, INTEGRATED_SECURITY)

        oReport.DataSourceConnections.Item(0).SetLogon(LOGIN_NAME_SQLSERVER, PASSWORD_SQLSERVER)
        oReport.Database.Tables.Item("IMPRIMIR_REGISTROS").SetDataSource(oImprimirRegistros.IMPRIMIR_REGISTROS)

        oReport.VerifyDatabase()
        oReport.SetParameterValue("REGISTRO_CUIT", REGISTRO_CUIT)
        oReport.SetParameterValue("FECHA_DESDE", DateTime.Parse(txtFecha_desde.Text))
        oReport.SetParameterValue("FECHA_HASTA", DateTime.Parse(txtFecha_hasta.Text))
        oReport.SetParameterValue("NOMBRE_EMPRESA", oTABLA_CUITS.SELECT_NOMBRE(REGISTRO_CUIT))
        oReport.SetParameterValue("DIRECCION_EMPRESA", oTABLA_CUITS.SELECT_DIRECCION_EMPRESA(REGISTRO_CUIT))
        oReport.SetParameterValue("CUIT_EMPRESA", oTABLA_CUITS.SELECT_CUIT(REGISTRO_CUIT))
        oReport.SetParameterValue("TITULO", TituloFiltroToolStripStatusLabel.Text)
        oReport.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)

        CrearReportePorChacraDetallado = oReport
    End Function
    ''' <summary>
    ''' Summary counterpart of the detailed chacra builder. The filter, data loading and parameters
    ''' are identical; only the report class differs.
    ''' </summary>
    Private Function CrearReportePorChacraResumido() As cListados_movimientos_compras_tiques_cuadrillero_por_chacra_resumido

        Dim oImprimirRegistros As New DataSetListados_movimientos_compras_tiques_cuadrillero

        For Each lviChacras As ListViewItem In lvChacra.CheckedItems
            Dim cSQL = "SELECT * FROM (" + SQL_TIQUES_BASCULA() + ") AS TIQUES_BASCULA " +
                        "WHERE TIQUES_BASCULA.TIPO_PRODUCTOR = " + CStr(CByte(2)) + " AND TIQUES_BASCULA.NUMERO_PROVEEDOR = @NUMERO_PROVEEDOR"

            Using dad As New SqlDataAdapter(cSQL, CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                dad.SelectCommand.Parameters.AddWithValue("@NUMERO_PROVEEDOR", lviChacras.SubItems(1).Text)
                dad.Fill(oImprimirRegistros.IMPRIMIR_REGISTROS)
            End Using
        Next

        Dim oReport As New cListados_movimientos_compras_tiques_cuadrillero_por_chacra_resumido
        oReport.DataSourceConnections.Item(0).SetConnection(SERVIDOR_SET_CONECTION_CRYSTAL, NOMBRE_BASE_DATOS, INTEGRATED_SECURITY)
        oReport.DataSourceConnections.Item(0).SetLogon(LOGIN_NAME_SQLSERVER, PASSWORD_SQLSERVER)
        oReport.Database.Tables.Item("IMPRIMIR_REGISTROS").SetDataSource(oImprimirRegistros.IMPRIMIR_REGISTROS)

        oReport.VerifyDatabase()

        oReport.SetParameterValue("REGISTRO_CUIT", REGISTRO_CUIT)
        oReport.SetParameterValue("FECHA_DESDE", DateTime.Parse(txtFecha_desde.Text))
        oReport.SetParameterValue("FECHA_HASTA", DateTime.Parse(txtFecha_hasta.Text))

        oReport.SetParameterValue("NOMBRE_EMPRESA", oTABLA_CUITS.SELECT_NOMBRE(REGISTRO_CUIT))
        oReport.SetParameterValue("DIRECCION_EMPRESA", oTABLA_CUITS.SELECT_DIRECCION_EMPRESA(REGISTRO_CUIT))
        oReport.SetParameterValue("CUIT_EMPRESA", oTABLA_CUITS.SELECT_CUIT(REGISTRO_CUIT))
        oReport.SetParameterValue("TITULO", TituloFiltroToolStripStatusLabel.Text)
        oReport.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)

        CrearReportePorChacraResumido = oReport
    End Function

    ''' <summary>
    ''' Loads the tickets for each checked month item and binds them to the detailed month report,
    ''' using the same connection and parameter steps as the other builders.
    ''' </summary>
    Private Function CrearReportePorMesDetallado() As cListados_movimientos_compras_tiques_cuadrillero_por_mes_detallado

        Dim oImprimirRegistros As New DataSetListados_movimientos_compras_tiques_cuadrillero

        For Each lviMeses As ListViewItem In lvMeses.CheckedItems
            ' Builds "MM/YYYY" text from FECHA. For month 3, STR gives a right-aligned "3", LTRIM
            ' makes it "3", prefixing gives "003", and RIGHT(...,2) gives "03". With '/' and the
            ' trimmed year, this becomes "03/" plus the four-digit year. The second column of each
            ' month item must hold text in this same zero-padded form, or no rows match.
            Dim cSQL = "SELECT * FROM (" + SQL_TIQUES_BASCULA() + ") AS TIQUES_BASCULA " +
                        "WHERE RIGHT('00' + LTRIM(STR(MONTH(TIQUES_BASCULA.FECHA))), 2) + '/' + LTRIM(STR(YEAR(TIQUES_BASCULA.FECHA))) = @MES"

            Using dad As New SqlDataAdapter(cSQL, CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                dad.SelectCommand.Parameters.AddWithValue("@MES", lviMeses.SubItems(1).Text)
                dad.Fill(oImprimirRegistros.IMPRIMIR_REGISTROS)
            End Using
        Next


        Dim oReport As New cListados_movimientos_compras_tiques_cuadrillero_por_mes_detallado

        oReport.DataSourceConnections.Item(0).SetConnection(SERVIDOR_SET_CONECTION_CRYSTAL, NOMBRE_BASE_DATOS, INTEGRATED_SECURITY)

        oReport.DataSourceConnections.Item(0).SetLogon(LOGIN_NAME_SQLSERVER, PASSWORD_SQLSERVER)
        oReport.Database.Tables.Item("IMPRIMIR_REGISTROS").SetDataSource(oImprimirRegistros.IMPRIMIR_REGISTROS)

        oReport.VerifyDatabase()
        oReport.SetParameterValue("REGISTRO_CUIT", REGISTRO_CUIT)
        oReport.SetParameterValue("FECHA_DESDE", DateTime.Parse(txtFecha_desde.Text))
        oReport.SetParameterValue("FECHA_HASTA", DateTime.Parse(txtFecha_hasta.Text))
        oReport.SetParameterValue("NOMBRE_EMPRESA", oTABLA_CUITS.SELECT_NOMBRE(REGISTRO_CUIT))
        oReport.SetParameterValue("DIRECCION_EMPRESA", oTABLA_CUITS.SELECT_DIRECCION_EMPRESA(REGISTRO_CUIT))
        oReport.SetParameterValue("CUIT_EMPRESA", oTABLA_CUITS.SELECT_CUIT(REGISTRO_CUIT))
        oReport.SetParameterValue("TITULO", TituloFiltroToolStripStatusLabel.Text)
        oReport.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)

        CrearReportePorMesDetallado = oReport
    End Function

    ''' <summary>
    ''' Summary counterpart of the detailed month builder, using the same month-text comparison and
    ''' the same parameters.
    ''' </summary>
    Private Function CrearReportePorMesResumido() As cListados_movimientos_compras_tiques_cuadrillero_por_mes_resumido

        Dim oImprimirRegistros As New DataSetListados_movimientos_compras_tiques_cuadrillero

        For Each lviMeses As ListViewItem In lvMeses.CheckedItems
            Dim cSQL = "SELECT * FROM (" + SQL_TIQUES_BASCULA() + ") AS TIQUES_BASCULA " +
                        "WHERE RIGHT('00' + LTRIM(STR(MONTH(TIQUES_BASCULA.FECHA))), 2) + '/' + LTRIM(STR(YEAR(TIQUES_BASCULA.FECHA))) = @MES"

            Using dad As New SqlDataAdapter(cSQL, CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                dad.SelectCommand.Parameters.AddWithValue("@MES", lviMeses.SubItems(1).Text)
                dad.Fill(oImprimirRegistros.IMPRIMIR_REGISTROS)
            End Using
        Next

        Dim oReport As New cListados_movimientos_compras_tiques_cuadrillero_por_mes_resumido
        oReport.DataSourceConnections.Item(0).SetConnection(SERVIDOR_SET_CONECTION_CRYSTAL, NOMBRE_BASE_DATOS, INTEGRATED_SECURITY)
        oReport.DataSourceConnections.Item(0).SetLogon(LOGIN_NAME_SQLSERVER, PASSWORD_SQLSERVER)
        oReport.Database.Tables.Item("IMPRIMIR_REGISTROS").SetDataSource(oImprimirRegistros.IMPRIMIR_REGISTROS)

        oReport.VerifyDatabase()

        oReport.SetParameterValue("REGISTRO_CUIT", REGISTRO_CUIT)
        oReport.SetParameterValue("FECHA_DESDE", DateTime.Parse(txtFecha_desde.Text))
        oReport.SetParameterValue("FECHA_HASTA", DateTime.Parse(txtFecha_hasta.Text))

        oReport.SetParameterValue("NOMBRE_EMPRESA", oTABLA_CUITS.SELECT_NOMBRE(REGISTRO_CUIT))
        oReport.SetParameterValue("DIRECCION_EMPRESA", oTABLA_CUITS.SELECT_DIRECCION_EMPRESA(REGISTRO_CUIT))
        oReport.SetParameterValue("CUIT_EMPRESA", oTABLA_CUITS.SELECT_CUIT(REGISTRO_CUIT))
        oReport.SetParameterValue("TITULO", TituloFiltroToolStripStatusLabel.Text)
        oReport.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)

        CrearReportePorMesResumido = oReport
    End Function

    ''' <summary>
    ''' Takes every row of the base query in one query with no ListView filter, so checked items
    ''' have no effect on this report.
    ''' </summary>
    Private Function CrearReporteNoAgrupado() As cListados_movimientos_compras_tiques_cuadrillero_no_agrupado
        Dim oImprimirRegistros As New DataSetListados_movimientos_compras_tiques_cuadrillero

        Dim cSQL = "SELECT * FROM (" + SQL_TIQUES_BASCULA() + ") AS TIQUES_BASCULA"

        ' A single Fill, with no parameters, loads the whole result of SQL_TIQUES_BASCULA into the
        ' table.
        Using dad As New SqlDataAdapter(cSQL, CADENA_CONEXION_SQLSERVER(Integer.MinValue))
            dad.Fill(oImprimirRegistros.IMPRIMIR_REGISTROS)
        End Using

        Dim oReport As New cListados_movimientos_compras_tiques_cuadrillero_no_agrupado
        oReport.DataSourceConnections.Item(0).SetConnection(SERVIDOR_SET_CONECTION_CRYSTAL, NOMBRE_BASE_DATOS, INTEGRATED_SECURITY)
        oReport.DataSourceConnections.Item(0).SetLogon(LOGIN_NAME_SQLSERVER, PASSWORD_SQLSERVER)
        oReport.Database.Tables.Item("IMPRIMIR_REGISTROS").SetDataSource(oImprimirRegistros.IMPRIMIR_REGISTROS)


        oReport.VerifyDatabase()
        oReport.SetParameterValue("REGISTRO_CUIT", REGISTRO_CUIT)

        oReport.SetParameterValue("FECHA_DESDE", DateTime.Parse(txtFecha_desde.Text))
        oReport.SetParameterValue("FECHA_HASTA", DateTime.Parse(txtFecha_hasta.Text))


        oReport.SetParameterValue("NOMBRE_EMPRESA", oTABLA_CUITS.SELECT_NOMBRE(REGISTRO_CUIT))
        oReport.SetParameterValue("DIRECCION_EMPRESA", oTABLA_CUITS.SELECT_DIRECCION_EMPRESA(REGISTRO_CUIT))
        oReport.SetParameterValue("CUIT_EMPRESA", oTABLA_CUITS.SELECT_CUIT(REGISTRO_CUIT))
        oReport.SetParameterValue("TITULO", TituloFiltroToolStripStatusLabel.Text)
        oReport.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)

        CrearReporteNoAgrupado = oReport

    End Function

    Private Sub SalirToolStripButton_Click(sender As Object, e As EventArgs) Handles SalirToolStripButton.Click
        ' Closing the form ends this screen; any report object already built and handed on is not
        ' touched here.
        Me.Close()
    End Sub

    ''' <summary>
    ''' Acts only when BuscarCuadrillero returns a nonzero number; zero leaves both boxes unchanged.
    ''' </summary>
    Private Sub cmdBuscarCuadrillero_Click(sender As Object, e As EventArgs) Handles cmdBuscarCuadrillero.Click
        Dim intNroCuadrillero = BuscarCuadrillero()
        If intNroCuadrillero <> 0 Then
            txtNumero_cuadrillero.Text = intNroCuadrillero.ToString
            txtNombre.Text = oTABLA_CUADRILLEROS.SELECT_NOMBRE(intNroCuadrillero)
            ' Focusing the number box and then sending TAB moves focus out of it again. This
            ' raises LostFocus, which repeats the name lookup, and leaves the cursor on the next
            ' control.
            Me.txtNumero_cuadrillero.Focus()
            SendKeys.Send("{TAB}")
        End If
    End Sub

    Private Sub txtNumero_cuadrillero_GotFocus(sender As Object, e As EventArgs) Handles txtNumero_cuadrillero.GotFocus
        ' Selecting all the text on entry means a typed number replaces the previous one instead
        ' of being appended to it.
        Me.txtNumero_cuadrillero.SelectAll()
    End Sub

    ''' <summary>
    ''' Despite its name, this handler is attached to txtNumero_cuadrillero.KeyPress and hands each
    ''' key to KeyPressed in SoloNumeros mode.
    ''' </summary>
    Private Sub txtCodigo_materia_prima_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNumero_cuadrillero.KeyPress
        KeyPressed(e, KeyPressedENUM.SoloNumeros)
    End Sub

    ''' <summary>
    ''' Keeps txtNombre consistent with the number box: it shows a name only for text that parses as
    ''' an Integer and exists in oTABLA_CUADRILLEROS.
    ''' </summary>
    Private Sub txtNumero_cuadrillero_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNumero_cuadrillero.LostFocus
        Dim num As Integer
        ' Empty text, non-digits or a value beyond the Integer range all make TryParse return
        ' False, which takes the early return that clears the name.
        Dim b = Integer.TryParse(txtNumero_cuadrillero.Text, num)
        If Not b Then
            Me.txtNombre.Text = ""
            Return
        End If
        ' A well-formed number with no matching cuadrillero also clears the name, so a stale name
        ' never remains next to an unknown number.
        If Not oTABLA_CUADRILLEROS.EXISTE(num) Then
            Me.txtNombre.Text = ""
            Return
        End If
        Me.txtNombre.Text = oTABLA_CUADRILLEROS.SELECT_NOMBRE(num)
    End Sub


    Private Sub ActualizarToolStripButton1_Click(sender As Object, e As EventArgs) Handles ActualizarToolStripButton1.Click
        ' The refresh button reloads only the list for the current tab, through the same
        ' validation gate.
        PoblarListViews()
    End Sub

    ''' <summary>
    ''' Stops before touching any list when ValidaParametros(True) returns False, so the lists are
    ''' refilled only with accepted parameters.
    ''' </summary>
    Private Sub PoblarListViews()
        If Not ValidaParametros(True) Then
            Return
        End If

        ' Tab indexes 0 to 3 map to the supplier, raw-material, chacra and month lists. Any other
        ' index selects no case, so nothing is refilled.
        Select Case tc.SelectedIndex
            Case 0
                PoblarLlProveedores()
            Case 1
                PoblarLvMateriaPrima()
            Case 2
                PoblarLvChacra()
            Case 3
                PoblarLvLMes()
        End Select
    End Sub

End Class
