''' <summary>
''' Brings the database to version 1110 within the caller's transaction trs by running four table
''' steps in a fixed order, then writing the version and history rows. Each step reads the table's
''' recorded version from oGT_TABLAS and acts only when it is below numero_version, and afterwards
''' records 1110 for that table, so a rerun leaves tables that are already migrated untouched. The
''' steps create TABLA_ITEMS_VENTA_CODIGO_PROVEEDOR, add CODIGO_ITEM_PROVEEDOR to
''' COMPRAS_FACTURAS_ITEMS filled with empty strings, and index VENTAS_FACTURAS. The last step gives
''' the three ASIENTOS_TESORERIA_CHEQUES_PROPIOS tables a REGISTRO_INTERNO number that restarts for
''' each REGISTRO_CUIT.
''' </summary>
Module VERSION01110

    ''' <summary>
    ''' Threshold that each step compares against, and the value each step writes to the per-table
    ''' and global version records.
    ''' </summary>
    Dim numero_version As Int32 = 1110
    Dim fecha_version As Date = #04/02/2019#
    Dim comentarios As String = "Nueva tabla de motivos para la percepción RG 44/2018."

    Public Sub ACTUALIZAR1110(ByVal trs As SqlClient.SqlTransaction)

        '/// ACTUALIZO TABLA_ITEMS_VENTA_CODIGO_PROVEEDOR
        TABLA_ITEMS_VENTA_CODIGO_PROVEEDOR(trs)

        '/// ACTUALIZO COMPRAS_FACTURAS_ITEMS
        COMPRAS_FACTURAS_ITEMS(trs)

        '/// ACTUALIZO VENTAS_FACTURAS
        VENTAS_FACTURAS(trs)

        '/// ACTUALIZO ASIENTOS_TESORERIA_CHEQUES_PROPIOS
        ASIENTOS_TESORERIA_CHEQUES_PROPIOS(trs)

        '/// ACTUALIZAR TABLA VERSION 
        Fenix_Datos_GT.oVERSION.UPDATE_VERSION(trs, numero_version, fecha_version)
        Fenix_Datos_GT.oVERSION.INSERT_HISTORIAL_VERSION(trs, numero_version, Application.ProductVersion, fecha_version, comentarios)
    End Sub

    Private Sub TABLA_ITEMS_VENTA_CODIGO_PROVEEDOR(ByVal trs As SqlClient.SqlTransaction)
        Dim NRegistros As Int32 = Fenix_Datos_GT.oGT_TABLAS.SELECT_VERSION(trs, "TABLA_ITEMS_VENTA_CODIGO_PROVEEDOR")
        If NRegistros < numero_version Then
            'Se crea la tabla TABLA_ITEMS_VENTA_CODIGO_PROVEEDOR
            Fenix_Datos_GT.oTABLA_ITEMS_VENTA_CODIGO_PROVEEDOR.CREATE(trs)

            ' Recorded only after CREATE returns; if CREATE throws, this table's version is not
            ' written.
            Fenix_Datos_GT.oGT_TABLAS.UPDATE(trs, "TABLA_ITEMS_VENTA_CODIGO_PROVEEDOR", numero_version, fecha_version)
        End If
    End Sub

    Private Sub COMPRAS_FACTURAS_ITEMS(ByVal trs As SqlClient.SqlTransaction)
        Dim NRegistros As Int32 = Fenix_Datos_GT.oGT_TABLAS.SELECT_VERSION(trs, "COMPRAS_FACTURAS_ITEMS")
        If NRegistros < numero_version Then

            ' The new NVARCHAR column has no default, so existing rows hold NULL until the UPDATE
            ' below sets them to an empty string; the ADD must come first because the UPDATE names
            ' the column.
            Using cmd As New SqlClient.SqlCommand("ALTER TABLE COMPRAS_FACTURAS_ITEMS ADD CODIGO_ITEM_PROVEEDOR NVARCHAR(20)", trs.Connection, trs)
                cmd.ExecuteScalar()
            End Using
            Using cmd As New SqlClient.SqlCommand("UPDATE COMPRAS_FACTURAS_ITEMS SET CODIGO_ITEM_PROVEEDOR = ''", trs.Connection, trs)
                cmd.ExecuteScalar()
            End Using

            Fenix_Datos_GT.oGT_TABLAS.UPDATE(trs, "COMPRAS_FACTURAS_ITEMS", numero_version, fecha_version)

        End If
    End Sub

    Private Sub VENTAS_FACTURAS(ByVal trs As SqlClient.SqlTransaction)
        Dim NRegistros As Int32 = Fenix_Datos_GT.oGT_TABLAS.SELECT_VERSION(trs, "VENTAS_FACTURAS")
        If NRegistros < numero_version Then

            ' The composite index is led by REGISTRO_CUIT, so lookups filtering on REGISTRO_CUIT
            ' and then NUMERO1, TIPO_COMPROBANTE and NUMERO2 can seek on it.
            Using cmd As New SqlClient.SqlCommand("CREATE INDEX IX_VENTAS_FACTURAS_NUMERO1_TIPO_COMPROBANTE_NUMERO2 ON VENTAS_FACTURAS (REGISTRO_CUIT, NUMERO1, TIPO_COMPROBANTE, NUMERO2)", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using
            Fenix_Datos_GT.oGT_TABLAS.UPDATE(trs, "VENTAS_FACTURAS", numero_version, fecha_version)

        End If
    End Sub

    ''' <summary>
    ''' Adds REGISTRO_INTERNO to the main table and to its _ANULADOS and _COBRADOS tables, numbers
    ''' the main table's rows, then copies each number to the other two tables. Only the main
    ''' table's version is checked, yet all three tables are stamped 1110 at the end.
    ''' </summary>
    Private Sub ASIENTOS_TESORERIA_CHEQUES_PROPIOS(ByVal trs As SqlClient.SqlTransaction)
        Dim NRegistros As Int32 = Fenix_Datos_GT.oGT_TABLAS.SELECT_VERSION(trs, "ASIENTOS_TESORERIA_CHEQUES_PROPIOS")
        If NRegistros < numero_version Then

            ' Each ADD is followed by an index on (REGISTRO_CUIT, REGISTRO_INTERNO); the column
            ' must exist before an index that names it can be built.
            Using cmd As New SqlClient.SqlCommand("ALTER TABLE ASIENTOS_TESORERIA_CHEQUES_PROPIOS ADD REGISTRO_INTERNO INT", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using
            Using cmd As New SqlClient.SqlCommand("CREATE NONCLUSTERED INDEX IX_ASIENTOS_TESORERIA_CHEQUES_PROPIOS ON ASIENTOS_TESORERIA_CHEQUES_PROPIOS (REGISTRO_CUIT, REGISTRO_INTERNO)", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            Using cmd As New SqlClient.SqlCommand("ALTER TABLE ASIENTOS_TESORERIA_CHEQUES_PROPIOS_ANULADOS ADD REGISTRO_INTERNO INT", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using
            Using cmd As New SqlClient.SqlCommand("CREATE NONCLUSTERED INDEX IX_ASIENTOS_TESORERIA_CHEQUES_PROPIOS_ANULADOS ON ASIENTOS_TESORERIA_CHEQUES_PROPIOS_ANULADOS (REGISTRO_CUIT, REGISTRO_INTERNO)", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            Using cmd As New SqlClient.SqlCommand("ALTER TABLE ASIENTOS_TESORERIA_CHEQUES_PROPIOS_COBRADOS ADD REGISTRO_INTERNO INT", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using
            Using cmd As New SqlClient.SqlCommand("CREATE NONCLUSTERED INDEX IX_ASIENTOS_TESORERIA_CHEQUES_PROPIOS_COBRADOS ON ASIENTOS_TESORERIA_CHEQUES_PROPIOS_COBRADOS (REGISTRO_CUIT, REGISTRO_INTERNO)", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

            ' Each TABLA_CUITS row's REGISTRO value is used as the REGISTRO_CUIT filter below, so
            ' the numbering runs separately for each of those rows.
            Using daCuits As New SqlClient.SqlDataAdapter("SELECT * FROM TABLA_CUITS", trs.Connection)
                ' Required because SqlClient rejects a command on a connection that has an open
                ' local transaction unless the command is enlisted in it.
                daCuits.SelectCommand.Transaction = trs
                Dim dtCuits As New DataTable
                daCuits.Fill(dtCuits)
                For iFila_Cuits = 0 To dtCuits.Rows.Count - 1
                    ' The counter is reset for each CUIT row. For rows ordered (REGISTRO 5,
                    ' RENGLON 1), (5, 2), (7, 1) the values become 1, 2 and 3. A CUIT with no
                    ' cheque rows gets no numbers.
                    Dim nRegistroInterno As Int32 = 0
                    ' ORDER BY REGISTRO, RENGLON_IMPUTACION fixes the numbering order; each
                    ' imputation line gets its own number, rather than each REGISTRO getting one.
                    Using daAsiento As New SqlClient.SqlDataAdapter("SELECT * FROM ASIENTOS_TESORERIA_CHEQUES_PROPIOS WHERE REGISTRO_CUIT = @REGISTRO_CUIT ORDER BY REGISTRO, RENGLON_IMPUTACION", trs.Connection)
                        daAsiento.SelectCommand.Transaction = trs
                        daAsiento.SelectCommand.Parameters.AddWithValue("@REGISTRO_CUIT", dtCuits.Rows(iFila_Cuits)("REGISTRO"))
                        Dim dtAsientos = New DataTable
                        daAsiento.Fill(dtAsientos)
                        For iFilas_Asientos = 0 To dtAsientos.Rows.Count - 1
                            nRegistroInterno = nRegistroInterno + 1

                            ' Targets the row by the REGISTRO_CUIT, REGISTRO and
                            ' RENGLON_IMPUTACION values read above, with one UPDATE per row, all
                            ' within trs.
                            Using cmd As New SqlClient.SqlCommand("UPDATE ASIENTOS_TESORERIA_CHEQUES_PROPIOS SET REGISTRO_INTERNO = @REGISTRO_INTERNO WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO = @REGISTRO AND RENGLON_IMPUTACION = @RENGLON_IMPUTACION", trs.Connection, trs)
                                cmd.Parameters.AddWithValue("@REGISTRO_CUIT", dtAsientos.Rows(iFilas_Asientos)("REGISTRO_CUIT"))
                                cmd.Parameters.AddWithValue("@REGISTRO", dtAsientos.Rows(iFilas_Asientos)("REGISTRO"))
                                cmd.Parameters.AddWithValue("@RENGLON_IMPUTACION", dtAsientos.Rows(iFilas_Asientos)("RENGLON_IMPUTACION"))
                                cmd.Parameters.AddWithValue("@REGISTRO_INTERNO", nRegistroInterno)
                                cmd.ExecuteNonQuery()
                            End Using
                        Next
                    End Using
                Next
            End Using

            ' Runs after the numbering loop and in the same transaction, so this read sees the
            ' REGISTRO_INTERNO values just written; reading any earlier would copy NULLs.
            Using daAsiento As New SqlClient.SqlDataAdapter("SELECT * FROM ASIENTOS_TESORERIA_CHEQUES_PROPIOS", trs.Connection)
                daAsiento.SelectCommand.Transaction = trs
                Dim dtAsientos = New DataTable
                daAsiento.Fill(dtAsientos)
                For iFila_Asiento = 0 To dtAsientos.Rows.Count - 1

                    ' Companion rows are matched by REGISTRO_CUIT, BANCO and NUMERO_CHEQUE.
                    ' Companion rows with no matching main row keep NULL, and when several main
                    ' rows share those three values, each later UPDATE overwrites the one before
                    ' it.
                    Using cmd As New SqlClient.SqlCommand("UPDATE ASIENTOS_TESORERIA_CHEQUES_PROPIOS_ANULADOS SET REGISTRO_INTERNO = @REGISTRO_INTERNO WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND BANCO = @BANCO AND NUMERO_CHEQUE = @NUMERO_CHEQUE", trs.Connection, trs)
                        cmd.Parameters.AddWithValue("@REGISTRO_CUIT", dtAsientos.Rows(iFila_Asiento)("REGISTRO_CUIT"))
                        cmd.Parameters.AddWithValue("@BANCO", dtAsientos.Rows(iFila_Asiento)("BANCO"))
                        cmd.Parameters.AddWithValue("@NUMERO_CHEQUE", dtAsientos.Rows(iFila_Asiento)("NUMERO_CHEQUE"))
                        cmd.Parameters.AddWithValue("@REGISTRO_INTERNO", dtAsientos.Rows(iFila_Asiento)("REGISTRO_INTERNO"))
                        cmd.ExecuteNonQuery()
                    End Using

                    ' Uses the same key and value as the _ANULADOS update above, applied to
                    ' _COBRADOS.
                    Using cmd As New SqlClient.SqlCommand("UPDATE ASIENTOS_TESORERIA_CHEQUES_PROPIOS_COBRADOS SET REGISTRO_INTERNO = @REGISTRO_INTERNO WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND BANCO = @BANCO AND NUMERO_CHEQUE = @NUMERO_CHEQUE", trs.Connection, trs)
                        cmd.Parameters.AddWithValue("@REGISTRO_CUIT", dtAsientos.Rows(iFila_Asiento)("REGISTRO_CUIT"))
                        cmd.Parameters.AddWithValue("@BANCO", dtAsientos.Rows(iFila_Asiento)("BANCO"))
                        cmd.Parameters.AddWithValue("@NUMERO_CHEQUE", dtAsientos.Rows(iFila_Asiento)("NUMERO_CHEQUE"))
                        cmd.Parameters.AddWithValue("@REGISTRO_INTERNO", dtAsientos.Rows(iFila_Asiento)("REGISTRO_INTERNO"))
                        cmd.ExecuteNonQuery()
                    End Using
                Next
            End Using

            ' All three tables are stamped 1110 here, after every change above has run.
            Fenix_Datos_GT.oGT_TABLAS.UPDATE(trs, "ASIENTOS_TESORERIA_CHEQUES_PROPIOS", numero_version, fecha_version)
            Fenix_Datos_GT.oGT_TABLAS.UPDATE(trs, "ASIENTOS_TESORERIA_CHEQUES_PROPIOS_ANULADOS", numero_version, fecha_version)
            Fenix_Datos_GT.oGT_TABLAS.UPDATE(trs, "ASIENTOS_TESORERIA_CHEQUES_PROPIOS_COBRADOS", numero_version, fecha_version)
        End If
    End Sub

End Module
