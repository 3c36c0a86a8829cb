Imports Fenix_Datos_GT

Module VERSION1074

    ''' <summary>
    ''' Upgrade step 1074, run inside trs.
    ''' </summary>
    Public Sub ActualizaVersionBase1074(trs As SqlClient.SqlTransaction)

        Dim cVersionBase As Integer = 1074
        Dim dFechaVersion As Date = #10/26/2018#
        Dim cDetalleVersion As String = ""

        If oGT_TABLAS.SELECT_VERSION(trs, "TIPOS_IMPUTACION_CONTABLE_COMPRAS") < cVersionBase Then
            ' The table is already registered, so after INICIALIZA it is stamped with UPDATE
            ' rather than INSERT.
            oTIPOS_IMPUTACION_CONTABLE_COMPRAS.INICIALIZA(trs)
            oGT_TABLAS.UPDATE(trs, "TIPOS_IMPUTACION_CONTABLE_COMPRAS", cVersionBase, dFechaVersion)
        End If

        If oGT_TABLAS.SELECT_VERSION(trs, "TABLA_IMPUTACIONES_CONTABLES_COMPRAS") < cVersionBase Then
            ' Adds the OTROS_AJUSTES imputation with Nothing as its second value for every CUIT in
            ' TABLA_CUITS. The guard keeps it from being added twice.
            Using Adapter As New SqlClient.SqlDataAdapter("SELECT REGISTRO FROM TABLA_CUITS", trs.Connection)
                Adapter.SelectCommand.Transaction = trs
                Dim Tabla As New DataTable
                Adapter.Fill(Tabla)
                For Each Fila As DataRow In Tabla.Rows
                    mDB.REGISTRO_CUIT = Fila("REGISTRO")
                    oTABLA_IMPUTACIONES_CONTABLES_COMPRAS.INSERT(trs, mTiposGeneral.TiposImputacionContableComprasENUM.OTROS_AJUSTES, Nothing)
                Next
            End Using
            oGT_TABLAS.UPDATE(trs, "TABLA_IMPUTACIONES_CONTABLES_COMPRAS", cVersionBase, dFechaVersion)
        End If

        '   Actualizo los datos de la versión de la base.
        oVERSION.UPDATE_VERSION(trs, cVersionBase, dFechaVersion)
        oVERSION.INSERT_HISTORIAL_VERSION(trs, cVersionBase, Application.ProductVersion, dFechaVersion, cDetalleVersion)

    End Sub

End Module
