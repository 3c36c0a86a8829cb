' Builds Crystal Reports documents that list weighing tickets, grouped by raw material, crew boss,
' farm or scale, each in a detailed or summary layout. Every builder follows the same path. It
' points the report's first data source at the configured server, then runs the shared ticket
' query once for each checked row of the matching list view and appends the results into one typed
' table. It then binds that table to the report and fills the header parameters from the form's
' date boxes, the company record and the status-bar title. The caller gets a ready report object
' back, and nothing is kept on the form between calls.
Imports Fenix_Datos_GT
Imports System.Data.SqlClient

Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Partial Public Class frmListados_movimientos_compras_tiques_bascula
    Inherits System.Windows.Forms.Form

#Region "MATERIA PRIMA"

    ''' <summary>
    ''' Builds the summary report for the raw materials checked in lvMateriaPrima, filtering on the
    ''' code in each item's second column.
    ''' </summary>
    Private Function CrearReportePorMateriaPrimaResumido() As cListados_movimientos_compras_tiques_por_materia_prima_resumido

        Dim oRep As New cListados_movimientos_compras_tiques_por_materia_prima_resumido

        ' Credentials and server come from mDB. Only data source index 0 is configured, so the
        ' report class must expose at least one connection or this line throws.
        oRep.DataSourceConnections(0).SetConnection(mDB.SERVIDOR_SET_CONECTION_CRYSTAL, mDB.NOMBRE_BASE_DATOS, mDB.INTEGRATED_SECURITY)
        oRep.DataSourceConnections(0).SetLogon(mDB.LOGIN_NAME_SQLSERVER, mDB.PASSWORD_SQLSERVER)

        ' A fresh typed dataset on each call keeps rows from an earlier report out of this one.
        Dim oDataSet_Temporal As New DataSetListados_movimientos_compras_tiques_bascula

        ' With nothing checked the loop never runs, and the report is bound to an empty table and
        ' still returned. Each checked item runs its own query, and its rows are appended after
        ' those of the previous items.
        For Each oListViewItem As ListViewItem In lvMateriaPrima.CheckedItems
            ' The shared ticket query is rebuilt on every pass and wrapped as a derived table
            ' named TIQUES_BASCULA, so the WHERE clause can filter on its output columns.
            Dim sSQL As String = "SELECT * FROM (" & SQL_TIQUES_BASCULA() & ") AS TIQUES_BASCULA" & _
                                " WHERE TIQUES_BASCULA.CODIGO_MATERIA_PRIMA = @CODIGO"

            Using A As New SqlDataAdapter(sSQL, CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                ' The code is read from SubItems(1), so each list item needs at least two columns.
                ' AddWithValue infers a string parameter from the text, which SQL Server then
                ' compares against the column.
                A.SelectCommand.Parameters.AddWithValue("@CODIGO", oListViewItem.SubItems(1).Text)
                ' Fill opens and closes the connection itself, and the Using block disposes the
                ' adapter at the end of each pass.
                A.Fill(oDataSet_Temporal.IMPRIMIR_REGISTROS)
            End Using
        Next

        ' The table name must match the one defined inside the report. The report then reads the
        ' in-memory rows instead of querying the server.
        oRep.Database.Tables("IMPRIMIR_REGISTROS").SetDataSource(oDataSet_Temporal.IMPRIMIR_REGISTROS)

        ' Checks the bound data against the report's stored database definition before the
        ' parameters are assigned.
        oRep.VerifyDatabase()

        oRep.SetParameterValue("REGISTRO_CUIT", REGISTRO_CUIT)
        ' DateTime.Parse uses the current culture and throws FormatException on empty or malformed
        ' text, so both date boxes must hold valid dates before any builder is called.
        oRep.SetParameterValue("FECHA_DESDE", DateTime.Parse(txtFecha_desde.Text))
        oRep.SetParameterValue("FECHA_HASTA", DateTime.Parse(txtFecha_hasta.Text))
        ' The company name, address and tax id are looked up separately for mDB.REGISTRO_CUIT,
        ' while the REGISTRO_CUIT parameter above uses the unqualified member.
        oRep.SetParameterValue("NOMBRE_EMPRESA", oTABLA_CUITS.SELECT_NOMBRE(mDB.REGISTRO_CUIT))
        oRep.SetParameterValue("DIRECCION_EMPRESA", oTABLA_CUITS.SELECT_DIRECCION_EMPRESA(mDB.REGISTRO_CUIT))
        oRep.SetParameterValue("CUIT_EMPRESA", oTABLA_CUITS.SELECT_CUIT(mDB.REGISTRO_CUIT))
        ' The report title repeats whatever filter description the status bar shows at the moment
        ' the report is built.
        oRep.SetParameterValue("TITULO", TituloFiltroToolStripStatusLabel.Text)
        oRep.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)

        Return oRep

    End Function

#End Region

#Region "CUADRILLEROS"

    ''' <summary>
    ''' Builds the detailed crew boss report from the items checked in lvCuadrilleros. Its data
    ''' steps are identical to CrearReportePorCuadrilleroResumido, so a change to the filter should
    ''' be made in both.
    ''' </summary>
    Private Function CrearReportePorCuadrilleroDetallado() As cListados_movimientos_compras_tiques_por_cuadrillero_detallado

        Dim oRep As New cListados_movimientos_compras_tiques_por_cuadrillero_detallado

        oRep.DataSourceConnections(0).SetConnection(mDB.SERVIDOR_SET_CONECTION_CRYSTAL, mDB.NOMBRE_BASE_DATOS, mDB.INTEGRATED_SECURITY)
        oRep.DataSourceConnections(0).SetLogon(mDB.LOGIN_NAME_SQLSERVER, mDB.PASSWORD_SQLSERVER)

        Dim oDataSet_Temporal As New DataSetListados_movimientos_compras_tiques_bascula

        For Each oListViewItem As ListViewItem In lvCuadrilleros.CheckedItems
            ' CByte(1) becomes the text 1 and is written straight into the SQL, while the crew
            ' boss number still goes in as a parameter. A ticket appears only when both conditions
            ' hold.
            Dim sSQL As String = "SELECT * FROM (" & SQL_TIQUES_BASCULA() & ") AS TIQUES_BASCULA" & _
                                " WHERE TIQUES_BASCULA.TIPO_COSECHADOR = " & CByte(1) & _
                                " AND TIQUES_BASCULA.NUMERO_CUADRILLERO = @NUMERO"

            Using A As New SqlDataAdapter(sSQL, CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                A.SelectCommand.Parameters.AddWithValue("@NUMERO", oListViewItem.SubItems(1).Text)
                A.Fill(oDataSet_Temporal.IMPRIMIR_REGISTROS)
            End Using
        Next

        oRep.Database.Tables("IMPRIMIR_REGISTROS").SetDataSource(oDataSet_Temporal.IMPRIMIR_REGISTROS)

        oRep.VerifyDatabase()

        oRep.SetParameterValue("REGISTRO_CUIT", REGISTRO_CUIT)
        oRep.SetParameterValue("FECHA_DESDE", DateTime.Parse(txtFecha_desde.Text))
        oRep.SetParameterValue("FECHA_HASTA", DateTime.Parse(txtFecha_hasta.Text))
        oRep.SetParameterValue("NOMBRE_EMPRESA", oTABLA_CUITS.SELECT_NOMBRE(mDB.REGISTRO_CUIT))
        oRep.SetParameterValue("DIRECCION_EMPRESA", oTABLA_CUITS.SELECT_DIRECCION_EMPRESA(mDB.REGISTRO_CUIT))
        oRep.SetParameterValue("CUIT_EMPRESA", oTABLA_CUITS.SELECT_CUIT(mDB.REGISTRO_CUIT))
        oRep.SetParameterValue("TITULO", TituloFiltroToolStripStatusLabel.Text)
        oRep.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)

        Return oRep

    End Function

    ''' <summary>
    ''' Differs from the detailed version only in the report class it creates and returns. The
    ''' query, loop and parameters are the same.
    ''' </summary>
    Private Function CrearReportePorCuadrilleroResumido() As cListados_movimientos_compras_tiques_por_cuadrillero_resumido

        Dim oRep As New cListados_movimientos_compras_tiques_por_cuadrillero_resumido

        oRep.DataSourceConnections(0).SetConnection(mDB.SERVIDOR_SET_CONECTION_CRYSTAL, mDB.NOMBRE_BASE_DATOS, mDB.INTEGRATED_SECURITY)
        oRep.DataSourceConnections(0).SetLogon(mDB.LOGIN_NAME_SQLSERVER, mDB.PASSWORD_SQLSERVER)

        Dim oDataSet_Temporal As New DataSetListados_movimientos_compras_tiques_bascula

        For Each oListViewItem As ListViewItem In lvCuadrilleros.CheckedItems
            Dim sSQL As String = "SELECT * FROM (" & SQL_TIQUES_BASCULA() & ") AS TIQUES_BASCULA" & _
                                " WHERE TIQUES_BASCULA.TIPO_COSECHADOR = " & CByte(1) & _
                                " AND TIQUES_BASCULA.NUMERO_CUADRILLERO = @NUMERO"

            Using A As New SqlDataAdapter(sSQL, CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                A.SelectCommand.Parameters.AddWithValue("@NUMERO", oListViewItem.SubItems(1).Text)
                A.Fill(oDataSet_Temporal.IMPRIMIR_REGISTROS)
            End Using
        Next

        oRep.Database.Tables("IMPRIMIR_REGISTROS").SetDataSource(oDataSet_Temporal.IMPRIMIR_REGISTROS)

        oRep.VerifyDatabase()

        oRep.SetParameterValue("REGISTRO_CUIT", REGISTRO_CUIT)
        oRep.SetParameterValue("FECHA_DESDE", DateTime.Parse(txtFecha_desde.Text))
        oRep.SetParameterValue("FECHA_HASTA", DateTime.Parse(txtFecha_hasta.Text))
        oRep.SetParameterValue("NOMBRE_EMPRESA", oTABLA_CUITS.SELECT_NOMBRE(mDB.REGISTRO_CUIT))
        oRep.SetParameterValue("DIRECCION_EMPRESA", oTABLA_CUITS.SELECT_DIRECCION_EMPRESA(mDB.REGISTRO_CUIT))
        oRep.SetParameterValue("CUIT_EMPRESA", oTABLA_CUITS.SELECT_CUIT(mDB.REGISTRO_CUIT))
        oRep.SetParameterValue("TITULO", TituloFiltroToolStripStatusLabel.Text)
        oRep.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)

        Return oRep

    End Function

#End Region

#Region "CHACRA"

    ''' <summary>
    ''' Builds the detailed farm report from the items checked in lvChacra, matching each item's
    ''' second column against NUMERO_PROVEEDOR.
    ''' </summary>
    Private Function CrearReportePorChacraDetallado() As cListados_movimientos_compras_tiques_por_chacra_detallado

        Dim oRep As New cListados_movimientos_compras_tiques_por_chacra_detallado

        oRep.DataSourceConnections(0).SetConnection(mDB.SERVIDOR_SET_CONECTION_CRYSTAL, mDB.NOMBRE_BASE_DATOS, mDB.INTEGRATED_SECURITY)
        oRep.DataSourceConnections(0).SetLogon(mDB.LOGIN_NAME_SQLSERVER, mDB.PASSWORD_SQLSERVER)

        Dim oDataSet_Temporal As New DataSetListados_movimientos_compras_tiques_bascula

        For Each oListViewItem As ListViewItem In lvChacra.CheckedItems
            ' Here the fixed condition is TIPO_PRODUCTOR = 2, not the harvester type used for crew
            ' bosses. Tickets of any other producer type are left out even if their supplier
            ' number matches.
            Dim sSQL As String = "SELECT * FROM (" & SQL_TIQUES_BASCULA() & ") AS TIQUES_BASCULA" & _
                                " WHERE TIQUES_BASCULA.TIPO_PRODUCTOR = " & CByte(2) & _
                                " AND TIQUES_BASCULA.NUMERO_PROVEEDOR = @NUMERO"

            Using A As New SqlDataAdapter(sSQL, CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                A.SelectCommand.Parameters.AddWithValue("@NUMERO", oListViewItem.SubItems(1).Text)
                A.Fill(oDataSet_Temporal.IMPRIMIR_REGISTROS)
            End Using
        Next

        oRep.Database.Tables("IMPRIMIR_REGISTROS").SetDataSource(oDataSet_Temporal.IMPRIMIR_REGISTROS)

        oRep.VerifyDatabase()

        oRep.SetParameterValue("REGISTRO_CUIT", REGISTRO_CUIT)
        oRep.SetParameterValue("FECHA_DESDE", DateTime.Parse(txtFecha_desde.Text))
        oRep.SetParameterValue("FECHA_HASTA", DateTime.Parse(txtFecha_hasta.Text))
        oRep.SetParameterValue("NOMBRE_EMPRESA", oTABLA_CUITS.SELECT_NOMBRE(mDB.REGISTRO_CUIT))
        oRep.SetParameterValue("DIRECCION_EMPRESA", oTABLA_CUITS.SELECT_DIRECCION_EMPRESA(mDB.REGISTRO_CUIT))
        oRep.SetParameterValue("CUIT_EMPRESA", oTABLA_CUITS.SELECT_CUIT(mDB.REGISTRO_CUIT))
        oRep.SetParameterValue("TITULO", TituloFiltroToolStripStatusLabel.Text)
        oRep.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)

        Return oRep

    End Function

    ''' <summary>
    ''' Summary counterpart of the detailed farm report, built from the same lvChacra selection and
    ''' the same filter.
    ''' </summary>
    Private Function CrearReportePorChacraResumido() As cListados_movimientos_compras_tiques_por_chacra_resumido

        Dim oRep As New cListados_movimientos_compras_tiques_por_chacra_resumido

        oRep.DataSourceConnections(0).SetConnection(mDB.SERVIDOR_SET_CONECTION_CRYSTAL, mDB.NOMBRE_BASE_DATOS, mDB.INTEGRATED_SECURITY)
        oRep.DataSourceConnections(0).SetLogon(mDB.LOGIN_NAME_SQLSERVER, mDB.PASSWORD_SQLSERVER)

        Dim oDataSet_Temporal As New DataSetListados_movimientos_compras_tiques_bascula

        For Each oListViewItem As ListViewItem In lvChacra.CheckedItems
            ' Uses implicit line continuation instead of the underscore, but the resulting SQL
            ' text is the same as in the detailed farm report.
            Dim sSQL As String = "SELECT * FROM (" & SQL_TIQUES_BASCULA() & ") AS TIQUES_BASCULA" &
                                " WHERE TIQUES_BASCULA.TIPO_PRODUCTOR = " & CByte(2) &
                                " AND TIQUES_BASCULA.NUMERO_PROVEEDOR = @NUMERO"

            Using A As New SqlDataAdapter(sSQL, CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                A.SelectCommand.Parameters.AddWithValue("@NUMERO", oListViewItem.SubItems(1).Text)
                A.Fill(oDataSet_Temporal.IMPRIMIR_REGISTROS)
            End Using
        Next

        oRep.Database.Tables("IMPRIMIR_REGISTROS").SetDataSource(oDataSet_Temporal.IMPRIMIR_REGISTROS)

        oRep.VerifyDatabase()

        oRep.SetParameterValue("REGISTRO_CUIT", REGISTRO_CUIT)
        oRep.SetParameterValue("FECHA_DESDE", DateTime.Parse(txtFecha_desde.Text))
        oRep.SetParameterValue("FECHA_HASTA", DateTime.Parse(txtFecha_hasta.Text))
        oRep.SetParameterValue("NOMBRE_EMPRESA", oTABLA_CUITS.SELECT_NOMBRE(mDB.REGISTRO_CUIT))
        oRep.SetParameterValue("DIRECCION_EMPRESA", oTABLA_CUITS.SELECT_DIRECCION_EMPRESA(mDB.REGISTRO_CUIT))
        oRep.SetParameterValue("CUIT_EMPRESA", oTABLA_CUITS.SELECT_CUIT(mDB.REGISTRO_CUIT))
        oRep.SetParameterValue("TITULO", TituloFiltroToolStripStatusLabel.Text)
        oRep.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)

        Return oRep

    End Function

#End Region

#Region "REPORTE POR BASCULA"

    ''' <summary>
    ''' Builds the detailed scale report from the items checked in lvBascula. It filters only on
    ''' NUMERO_BASCULA, with no fixed type condition.
    ''' </summary>
    Private Function CrearReportePorBasculaDetallado() As cListados_movimientos_compras_tiques_por_bascula_detallado

        Dim oRep As New cListados_movimientos_compras_tiques_por_bascula_detallado

        oRep.DataSourceConnections(0).SetConnection(mDB.SERVIDOR_SET_CONECTION_CRYSTAL, mDB.NOMBRE_BASE_DATOS, mDB.INTEGRATED_SECURITY)
        oRep.DataSourceConnections(0).SetLogon(mDB.LOGIN_NAME_SQLSERVER, mDB.PASSWORD_SQLSERVER)

        Dim oDataSet_Temporal As New DataSetListados_movimientos_compras_tiques_bascula

        For Each oListViewItem As ListViewItem In lvBascula.CheckedItems
            ' For example, checking two scales runs this query twice, and the report then receives
            ' the first scale's tickets followed by the second's in one table.
            Dim sSQL As String = "SELECT * FROM (" & SQL_TIQUES_BASCULA() & ") AS TIQUES_BASCULA" & _
                                " WHERE TIQUES_BASCULA.NUMERO_BASCULA = @NUMERO"

            Using A As New SqlDataAdapter(sSQL, CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                A.SelectCommand.Parameters.AddWithValue("@NUMERO", oListViewItem.SubItems(1).Text)
                A.Fill(oDataSet_Temporal.IMPRIMIR_REGISTROS)
            End Using
        Next

        oRep.Database.Tables("IMPRIMIR_REGISTROS").SetDataSource(oDataSet_Temporal.IMPRIMIR_REGISTROS)

        oRep.VerifyDatabase()

        oRep.SetParameterValue("REGISTRO_CUIT", REGISTRO_CUIT)
        oRep.SetParameterValue("FECHA_DESDE", DateTime.Parse(txtFecha_desde.Text))
        oRep.SetParameterValue("FECHA_HASTA", DateTime.Parse(txtFecha_hasta.Text))
        oRep.SetParameterValue("NOMBRE_EMPRESA", oTABLA_CUITS.SELECT_NOMBRE(mDB.REGISTRO_CUIT))
        oRep.SetParameterValue("DIRECCION_EMPRESA", oTABLA_CUITS.SELECT_DIRECCION_EMPRESA(mDB.REGISTRO_CUIT))
        oRep.SetParameterValue("CUIT_EMPRESA", oTABLA_CUITS.SELECT_CUIT(mDB.REGISTRO_CUIT))
        oRep.SetParameterValue("TITULO", TituloFiltroToolStripStatusLabel.Text)
        oRep.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)

        Return oRep

    End Function

    ''' <summary>
    ''' Summary counterpart of the detailed scale report. The selection and query match it exactly,
    ''' so only the layout of the returned report differs.
    ''' </summary>
    Private Function CrearReportePorBasculaResumido() As cListados_movimientos_compras_tiques_por_bascula_resumido

        Dim oRep As New cListados_movimientos_compras_tiques_por_bascula_resumido

        oRep.DataSourceConnections(0).SetConnection(mDB.SERVIDOR_SET_CONECTION_CRYSTAL, mDB.NOMBRE_BASE_DATOS, mDB.INTEGRATED_SECURITY)
        oRep.DataSourceConnections(0).SetLogon(mDB.LOGIN_NAME_SQLSERVER, mDB.PASSWORD_SQLSERVER)

        Dim oDataSet_Temporal As New DataSetListados_movimientos_compras_tiques_bascula

        For Each oListViewItem As ListViewItem In lvBascula.CheckedItems
            Dim sSQL As String = "SELECT * FROM (" & SQL_TIQUES_BASCULA() & ") AS TIQUES_BASCULA" & _
                                " WHERE TIQUES_BASCULA.NUMERO_BASCULA = @NUMERO"

            Using A As New SqlDataAdapter(sSQL, CADENA_CONEXION_SQLSERVER(Integer.MinValue))
                A.SelectCommand.Parameters.AddWithValue("@NUMERO", oListViewItem.SubItems(1).Text)
                A.Fill(oDataSet_Temporal.IMPRIMIR_REGISTROS)
            End Using
        Next

        oRep.Database.Tables("IMPRIMIR_REGISTROS").SetDataSource(oDataSet_Temporal.IMPRIMIR_REGISTROS)

        oRep.VerifyDatabase()

        ' The header parameters are set in the same order by every builder, and each name must
        ' exist in the report definition or SetParameterValue fails.
        oRep.SetParameterValue("REGISTRO_CUIT", REGISTRO_CUIT)
        oRep.SetParameterValue("FECHA_DESDE", DateTime.Parse(txtFecha_desde.Text))
        oRep.SetParameterValue("FECHA_HASTA", DateTime.Parse(txtFecha_hasta.Text))
        oRep.SetParameterValue("NOMBRE_EMPRESA", oTABLA_CUITS.SELECT_NOMBRE(mDB.REGISTRO_CUIT))
        oRep.SetParameterValue("DIRECCION_EMPRESA", oTABLA_CUITS.SELECT_DIRECCION_EMPRESA(mDB.REGISTRO_CUIT))
        oRep.SetParameterValue("CUIT_EMPRESA", oTABLA_CUITS.SELECT_CUIT(mDB.REGISTRO_CUIT))
        oRep.SetParameterValue("TITULO", TituloFiltroToolStripStatusLabel.Text)
        oRep.SetParameterValue("NOMBRE_SOFTWARE", Application.ProductName)

        Return oRep

    End Function

#End Region

End Class
