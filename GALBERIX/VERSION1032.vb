' Upgrades to version 1032 through three table blocks. VENTAS_FACTURAS gains IMPORTE_CONTADO set
' to 0. RECIBOS has IMPORTE_TIQUES merged into IMPORTE_FACTURAS and then removed.
' TABLA_PUNTOS_VENTA gains NUMERO_LOCAL copied from GT_META_DATOS. Each block is gated by its
' table's SELECT_VERSION and closed with oGT_TABLAS.UPDATE, while the treasury movement types and
' the version record run unconditionally.
Imports Fenix_Datos_GT

Module VERSION1032
    Public Sub ActualizaVersionBase1032(ByVal trs As SqlClient.SqlTransaction)
        Dim VERSION As Integer = 1032
        Dim FECHA_VERSION As DateTime = #6/15/2018#
        Dim DESCRIPCION__VERSION As String = ""

        If oGT_TABLAS.SELECT_VERSION(trs, "VENTAS_FACTURAS") < VERSION Then
            'Agregado
            Using command As New SqlClient.SqlCommand("ALTER TABLE VENTAS_FACTURAS ADD IMPORTE_CONTADO MONEY", trs.Connection, trs)
                command.ExecuteNonQuery()
            End Using
            ' Existing invoices get 0 instead of the NULL that the new column would otherwise
            ' hold.
            Using command As New SqlClient.SqlCommand("UPDATE VENTAS_FACTURAS SET IMPORTE_CONTADO = 0", trs.Connection, trs)
                command.ExecuteNonQuery()
            End Using

            oGT_TABLAS.UPDATE(trs, "VENTAS_FACTURAS", VERSION, FECHA_VERSION)
        End If

        If oGT_TABLAS.SELECT_VERSION(trs, "RECIBOS") < VERSION Then
            ' IMPORTE_TIQUES is folded into IMPORTE_FACTURAS before the column is dropped;
            ' reversing the order loses it. Example: 100 + 25 leaves 125. A NULL IMPORTE_FACTURAS
            ' counts as 0; rows with a NULL IMPORTE_TIQUES are left as they are.
            Using command As New SqlClient.SqlCommand("UPDATE RECIBOS SET IMPORTE_FACTURAS = ISNULL(IMPORTE_FACTURAS, 0) + IMPORTE_TIQUES WHERE IMPORTE_TIQUES IS NOT NULL", trs.Connection, trs)
                command.ExecuteNonQuery()
            End Using
            ' Must run after the merge above, because once the column is dropped the tique amounts
            ' are gone from RECIBOS.
            Using command As New SqlClient.SqlCommand("ALTER TABLE RECIBOS DROP COLUMN IMPORTE_TIQUES", trs.Connection, trs)
                command.ExecuteNonQuery()
            End Using
            oGT_TABLAS.UPDATE(trs, "RECIBOS", VERSION, FECHA_VERSION)
        End If

        If oGT_TABLAS.SELECT_VERSION(trs, "TABLA_PUNTOS_VENTA") < VERSION Then
            Using command As New SqlClient.SqlCommand("ALTER TABLE TABLA_PUNTOS_VENTA ADD NUMERO_LOCAL TINYINT", trs.Connection, trs)
                command.ExecuteNonQuery()
            End Using

            ' Each point of sale takes NUMERO_LOCAL from the GT_META_DATOS row with its
            ' REGISTRO_CUIT. If there is no row, the value stays NULL; if more than one row
            ' matches, the statement fails.
            Using command As New SqlClient.SqlCommand("UPDATE TABLA_PUNTOS_VENTA SET NUMERO_LOCAL = (SELECT NUMERO_LOCAL FROM GT_META_DATOS WHERE REGISTRO_CUIT = TABLA_PUNTOS_VENTA.REGISTRO_CUIT)", trs.Connection, trs)
                command.ExecuteNonQuery()
            End Using
            oGT_TABLAS.UPDATE(trs, "TABLA_PUNTOS_VENTA", VERSION, FECHA_VERSION)
        End If

        ' Outside every version guard, so this call runs on each pass through the Sub, within trs.
        oTIPOS_MOVIMIENTO_TESORERIA.INICIALIZA(trs)

        oVERSION.UPDATE_VERSION(trs, VERSION, FECHA_VERSION)
        oVERSION.INSERT_HISTORIAL_VERSION(trs, VERSION, Application.ProductVersion, FECHA_VERSION, DESCRIPCION__VERSION)
    End Sub

End Module
