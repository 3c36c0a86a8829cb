' Upgrades the database to version 1028 by giving four document tables a NUMERO_UNIDAD_NEGOCIO
' column and filling it. Each table has its own block, which runs only when
' oGT_TABLAS.SELECT_VERSION returns a number below VERSION for that table, and which ends by
' passing VERSION to oGT_TABLAS.UPDATE. All commands and helpers share the caller's transaction
' trs. The global version and history row are written at the end whether or not any block ran.
Imports Fenix_Datos_GT

Module VERSION1028
    ''' <summary>
    ''' trs must be open with a live Connection, because every SqlCommand is built on trs.Connection
    ''' and enlisted in trs. A failing statement throws from ExecuteNonQuery and leaves the Sub
    ''' before the version calls.
    ''' </summary>
    Public Sub ActualizaVersionBase1028(ByVal trs As SqlClient.SqlTransaction)
        Dim VERSION As Integer = 1028
        Dim FECHA_VERSION As DateTime = #5/25/2018#
        Dim DESCRIPCION__VERSION As String = "Campo número de unidad de negocion en recibos."

        If oGT_TABLAS.SELECT_VERSION(trs, "RECIBOS") < VERSION Then
            'Agregado
            Using command As New SqlClient.SqlCommand("ALTER TABLE RECIBOS ADD NUMERO_UNIDAD_NEGOCIO TINYINT", trs.Connection, trs)
                ' The ADD is sent as its own command so that the column exists before the UPDATE
                ' is compiled. SQL Server rejects an UPDATE that names a column added earlier in
                ' the same batch.
                command.ExecuteNonQuery()
            End Using

            'Agregado
            Using command As New SqlClient.SqlCommand("UPDATE RECIBOS SET NUMERO_UNIDAD_NEGOCIO = (SELECT NUMERO_UNIDAD_NEGOCIO FROM TABLA_PUNTOS_VENTA WHERE REGISTRO_CUIT = RECIBOS.REGISTRO_CUIT AND NUMERO = RECIBOS.NUMERO1)", trs.Connection, trs)
                ' Copies the unit of the point of sale whose REGISTRO_CUIT matches and whose
                ' NUMERO equals NUMERO1. For example, a receipt with NUMERO1 = 3 takes point of
                ' sale 3 of its CUIT. If there is no match, the value stays NULL; if more than one
                ' row matches, the statement fails.
                command.ExecuteNonQuery()
            End Using

            oGT_TABLAS.UPDATE(trs, "RECIBOS", VERSION, FECHA_VERSION)
        End If
        If oGT_TABLAS.SELECT_VERSION(trs, "VENTAS_FACTURAS") < VERSION Then
            'Agregado
            Using command As New SqlClient.SqlCommand("ALTER TABLE VENTAS_FACTURAS ADD NUMERO_UNIDAD_NEGOCIO TINYINT", trs.Connection, trs)
                command.ExecuteNonQuery()
            End Using

            'Agregado
            Using command As New SqlClient.SqlCommand("UPDATE VENTAS_FACTURAS SET NUMERO_UNIDAD_NEGOCIO = (SELECT NUMERO_UNIDAD_NEGOCIO FROM TABLA_PUNTOS_VENTA WHERE REGISTRO_CUIT = VENTAS_FACTURAS.REGISTRO_CUIT AND NUMERO = VENTAS_FACTURAS.NUMERO1)", trs.Connection, trs)
                command.ExecuteNonQuery()
            End Using

            oGT_TABLAS.UPDATE(trs, "VENTAS_FACTURAS", VERSION, FECHA_VERSION)
        End If

        If oGT_TABLAS.SELECT_VERSION(trs, "PUNTOS_VENTAS_TIQUES") < VERSION Then
            'Agregado
            Using command As New SqlClient.SqlCommand("ALTER TABLE PUNTOS_VENTAS_TIQUES ADD NUMERO_UNIDAD_NEGOCIO TINYINT", trs.Connection, trs)
                command.ExecuteNonQuery()
            End Using

            'Agregado
            Using command As New SqlClient.SqlCommand("UPDATE PUNTOS_VENTAS_TIQUES SET NUMERO_UNIDAD_NEGOCIO = (SELECT NUMERO_UNIDAD_NEGOCIO FROM TABLA_PUNTOS_VENTA WHERE REGISTRO_CUIT = PUNTOS_VENTAS_TIQUES.REGISTRO_CUIT AND NUMERO = PUNTOS_VENTAS_TIQUES.NUMERO1)", trs.Connection, trs)
                command.ExecuteNonQuery()
            End Using

            oGT_TABLAS.UPDATE(trs, "PUNTOS_VENTAS_TIQUES", VERSION, FECHA_VERSION)
        End If

        If oGT_TABLAS.SELECT_VERSION(trs, "VALES_COMPRA") < VERSION Then
            'Agregado
            Using command As New SqlClient.SqlCommand("ALTER TABLE VALES_COMPRA ADD NUMERO_UNIDAD_NEGOCIO TINYINT", trs.Connection, trs)
                command.ExecuteNonQuery()
            End Using

            ' Unlike the other three tables, this one uses no lookup: every VALES_COMPRA row gets
            ' the fixed unit 1.
            Using command As New SqlClient.SqlCommand("UPDATE VALES_COMPRA SET NUMERO_UNIDAD_NEGOCIO = 1", trs.Connection, trs)
                command.ExecuteNonQuery()
            End Using


            oGT_TABLAS.UPDATE(trs, "VALES_COMPRA", VERSION, FECHA_VERSION)
        End If

        oVERSION.UPDATE_VERSION(trs, VERSION, FECHA_VERSION)
        ' The history row stores the running program's Application.ProductVersion next to the
        ' schema VERSION.
        oVERSION.INSERT_HISTORIAL_VERSION(trs, VERSION, Application.ProductVersion, FECHA_VERSION, DESCRIPCION__VERSION)
    End Sub

End Module
