' Copies the master tables of the central SQL Server database into a local database, one table per
' public routine, through a transaction the caller has already opened on each side. Each routine
' reads central rows on the central transaction and, for every row, runs one batch on the local
' transaction that updates the local row matched by that table's key and inserts it when the
' update changed nothing. The two routines without an actualizo_todo argument (currencies and
' constants) always read the whole table. The others read either the whole table or only rows
' whose FECHA_ULTIMA_MODIFICACION is at or after the cutoff Dame_Fecha(Now) gives. Nothing here
' commits, rolls back or closes a connection, so the caller decides what stays; the routines can
' run in any order, since none reads what another writes.
Imports System.Data.SqlClient

Imports Fenix_Seguridad_SQLServer_GT.oUSUARIOS_LOCALES
Imports ValleVo
Imports Fenix_Datos_GT.Module1
Imports Fenix_Encripta_Lib.Module1
Imports Fenix_Datos_GT.oTABLA_LOCALES


Imports Fenix_Mensajes_Pantalla
Imports System.Net.NetworkInformation


''' <summary>
''' Holder for the per-table copy routines. Every routine only updates and inserts, and none
''' deletes. A row removed from a central table therefore stays in the local table until something
''' outside this module removes it. Because no routine catches exceptions, a failure in any table
''' ends that routine with both transactions still open, and one rollback by the caller undoes every
''' table written in the same local transaction.
''' </summary>
Module oArchivos_subir_tablas_por_apareo

    ''' <summary>
    ''' Scratch text for the per-row local batch, shared by every routine but the constants one.
    ''' Each routine assigns it twice for every row: first the plain INSERT, then the UPDATE batch
    ''' that embeds that INSERT. It runs only after the second assignment, so text from an earlier
    ''' row or table is never executed. APAREO_TABLA_CONSTANTES declares a local variable of the
    ''' same name, and inside that routine the local hides this field.
    ''' </summary>
    Private SQL_INSERT As String


    ''' <summary>
    ''' Copies TABLA_ITEMS_VENTA, matching local rows on ITEM together with DESCRIPCION_ADIC. One
    ''' ITEM can therefore have several local rows, one per DESCRIPCION_ADIC value, and each is
    ''' updated or inserted on its own. With actualizo_todo True every central row is rewritten
    ''' locally; with False only rows with a recent central FECHA_ULTIMA_MODIFICACION travel.
    ''' </summary>
    Public Sub APAREO_TABLA_ITEMS_VENTA(ByVal TRS_SQLSERVER_CENTRAL As SqlTransaction, ByVal TRS_SQLSERVER_LOCALES As SqlTransaction, ByVal actualizo_todo As Boolean)
        Dim SQL As String

        ' The full pass is the only way for a row modified before the incremental cutoff, and not
        ' copied then, to reach the local database later.
        If actualizo_todo Then
            SQL = "SELECT * FROM TABLA_ITEMS_VENTA"
        Else
            ' The comparison is inclusive, so a row whose FECHA_ULTIMA_MODIFICACION equals the
            ' cutoff exactly is still copied. A row whose FECHA_ULTIMA_MODIFICACION is NULL never
            ' satisfies >= and travels only in a full pass.
            SQL = "SELECT * FROM TABLA_ITEMS_VENTA WHERE FECHA_ULTIMA_MODIFICACION >= @FECHA_ULTIMA_MODIFICACION"
        End If

        ' The read command must carry the central transaction. SqlClient refuses to run a command
        ' on a connection with a pending local transaction unless the command is enlisted in it.
        Using cmd As New SqlCommand(SQL, TRS_SQLSERVER_CENTRAL.Connection, TRS_SQLSERVER_CENTRAL)

            ' Only the filtered text contains @FECHA_ULTIMA_MODIFICACION, so the parameter is
            ' added only in that case.
            If Not actualizo_todo Then
                ' The cutoff comes from this computer's clock (Now) passed through Dame_Fecha, not
                ' from either server's clock. Which rows are picked therefore depends on the local
                ' PC clock as well as on the central dates.
                cmd.Parameters.AddWithValue("@FECHA_ULTIMA_MODIFICACION", Dame_Fecha(Now))
            End If

            ' The reader stays open for the whole loop while each row is written through the local
            ' transaction's connection. This needs the two transactions on different connections,
            ' or on a connection that allows multiple active result sets. Otherwise the first
            ' ExecuteNonQuery fails because a reader is already open on that connection.
            Using rd As SqlDataReader = cmd.ExecuteReader

                ' One local batch per central row: a pass over 10,000 central rows sends 10,000
                ' batches, all inside the caller's local transaction. That transaction keeps the
                ' locks these writes take until the caller ends it.
                While rd.Read

                    ' The INSERT writes the columns the UPDATE writes, plus ITEM and
                    ' DESCRIPCION_ADIC (the match key) and NOMBRE_PC and USUARIO_SQL_SERVER. Those
                    ' last two are set only when the local row is new.
                    SQL_INSERT = "" & _
                        "INSERT INTO TABLA_ITEMS_VENTA(" & _
                        "ITEM, IVENTA, CANTIDAD, IDESCUENTO, DESCRIPCION_ADIC,ITEM_CLIENTE," & _
                        "ULTIMO_COSTO, PDESCUENTO1, FECHA_ULTIMA_MODIFICACION," & _
                        "ULTIMO_COSTO_PESOS, ULTIMO_COSTO_DOLAR, NOMBRE_PC, USUARIO_SQL_SERVER," & _
                        "FECHA_SERVIDOR_ULTIMA_MODIFICACION" & _
                        ")" & _
                        " VALUES (@ITEM, @IVENTA, @CANTIDAD, @IDESCUENTO, @DESCRIPCION_ADIC,@ITEM_CLIENTE," & _
                        "@ULTIMO_COSTO, @PDESCUENTO1, @FECHA_ULTIMA_MODIFICACION," & _
                        "@ULTIMO_COSTO_PESOS, @ULTIMO_COSTO_DOLAR, @NOMBRE_PC, @USUARIO_SQL_SERVER," & _
                        "@FECHA_SERVIDOR_ULTIMA_MODIFICACION" & _
                        ")"

                    ' Update-or-insert in a single batch. @@ROWCOUNT, read right after the UPDATE,
                    ' holds how many local rows it changed. Example: for central ITEM 40 with
                    ' DESCRIPCION_ADIC 'A', an existing local row gives 1 and the INSERT is
                    ' skipped; a missing one gives 0 and the INSERT creates it. Two local rows
                    ' with that key give 2; both are overwritten and nothing is inserted. Any
                    ' statement placed between the UPDATE and the IF would reset @@ROWCOUNT and
                    ' break the test.
                    SQL_INSERT = "" & _
                                             "BEGIN " & _
                                             "    UPDATE TABLA_ITEMS_VENTA" & _
                                             "        SET " & _
                                             "        TABLA_ITEMS_VENTA.IVENTA=@IVENTA, " & _
                                             "        TABLA_ITEMS_VENTA.CANTIDAD=@CANTIDAD, " & _
                                             "        TABLA_ITEMS_VENTA.IDESCUENTO=@IDESCUENTO, " & _
                                             "        TABLA_ITEMS_VENTA.ITEM_CLIENTE=@ITEM_CLIENTE," & _
                                             "        TABLA_ITEMS_VENTA.ULTIMO_COSTO=@ULTIMO_COSTO," & _
                                             "        TABLA_ITEMS_VENTA.PDESCUENTO1=@PDESCUENTO1," & _
                                             "        TABLA_ITEMS_VENTA.FECHA_ULTIMA_MODIFICACION=@FECHA_ULTIMA_MODIFICACION," & _
                                             "        TABLA_ITEMS_VENTA.ULTIMO_COSTO_PESOS=@ULTIMO_COSTO_PESOS," & _
                                             "        TABLA_ITEMS_VENTA.ULTIMO_COSTO_DOLAR=@ULTIMO_COSTO_DOLAR," & _
                                             "        TABLA_ITEMS_VENTA.FECHA_SERVIDOR_ULTIMA_MODIFICACION=@FECHA_SERVIDOR_ULTIMA_MODIFICACION" & _
                                             " WHERE TABLA_ITEMS_VENTA.ITEM = @ITEM AND TABLA_ITEMS_VENTA.DESCRIPCION_ADIC = @DESCRIPCION_ADIC" & _
                                             "    IF @@ROWCOUNT = 0" & _
                                             "    BEGIN" & _
                                             "         " & SQL_INSERT & _
                                             "    END" & _
                                             " END "

                    ' The batch runs on the local transaction's connection and joins that
                    ' transaction, so each row written here disappears again if the caller rolls
                    ' back.
                    Using cmd_upinst As New SqlCommand(SQL_INSERT, TRS_SQLSERVER_LOCALES.Connection, TRS_SQLSERVER_LOCALES)

                        ' Each parameter takes the central value as the reader returns it, and
                        ' AddWithValue infers the SQL type from that value. A NULL central column
                        ' arrives as DBNull.Value and is written as NULL. A column missing from
                        ' the central table makes the reader's indexer throw
                        ' IndexOutOfRangeException before the batch is sent.
                        cmd_upinst.Parameters.AddWithValue("@ITEM", rd("ITEM"))
                        cmd_upinst.Parameters.AddWithValue("@IVENTA", rd("IVENTA"))
                        cmd_upinst.Parameters.AddWithValue("@CANTIDAD", rd("CANTIDAD"))
                        cmd_upinst.Parameters.AddWithValue("@ITEM_CLIENTE", rd("ITEM_CLIENTE"))
                        ' DESCRIPCION_ADIC is part of the match key. Under SQL Server's default
                        ' ANSI_NULLS behaviour a NULL compares equal to nothing, so a central row
                        ' with a NULL DESCRIPCION_ADIC finds no local row and takes the INSERT
                        ' branch each time it is copied.
                        cmd_upinst.Parameters.AddWithValue("@DESCRIPCION_ADIC", rd("DESCRIPCION_ADIC"))
                        cmd_upinst.Parameters.AddWithValue("@IDESCUENTO", rd("IDESCUENTO"))
                        cmd_upinst.Parameters.AddWithValue("@ULTIMO_COSTO", rd("ULTIMO_COSTO"))
                        cmd_upinst.Parameters.AddWithValue("@PDESCUENTO1", rd("PDESCUENTO1"))
                        cmd_upinst.Parameters.AddWithValue("@ULTIMO_COSTO_PESOS", rd("ULTIMO_COSTO_PESOS"))
                        cmd_upinst.Parameters.AddWithValue("@ULTIMO_COSTO_DOLAR", rd("ULTIMO_COSTO_DOLAR"))
                        ' The central modification date is copied unchanged, so the local row
                        ' shows when the row was last changed centrally, not when it was copied. A
                        ' later incremental pass filters on this central value.
                        cmd_upinst.Parameters.AddWithValue("@FECHA_ULTIMA_MODIFICACION", rd("FECHA_ULTIMA_MODIFICACION"))
                        ' Fixed text marks the row as written by this copy rather than by a
                        ' workstation. The UPDATE leaves NOMBRE_PC and USUARIO_SQL_SERVER as they
                        ' were, so these two values land only on rows the INSERT creates.
                        cmd_upinst.Parameters.AddWithValue("@NOMBRE_PC", "SERVIDOR CENTRAL")
                        cmd_upinst.Parameters.AddWithValue("@USUARIO_SQL_SERVER", "SERVIDOR CENTRAL")
                        ' Dame_Fecha_y_Hora_SQLServer_Actual is evaluated once per row, not once
                        ' per pass, and its value is the only copy-time stamp the local row
                        ' receives.
                        cmd_upinst.Parameters.AddWithValue("@FECHA_SERVIDOR_ULTIMA_MODIFICACION", Dame_Fecha_y_Hora_SQLServer_Actual)

                        ' The affected-row count is not used. A constraint violation, a type
                        ' mismatch or a timeout throws out of the loop; the Using blocks then
                        ' dispose the command and reader, and the local transaction is left for
                        ' the caller to roll back.
                        cmd_upinst.ExecuteNonQuery()

                    End Using

                End While

                ' Ends the reader once every row is read, before the central command's Using ends.
                ' If an exception leaves the loop early, the reader's Using block closes it
                ' instead.
                rd.Close()

            End Using

        End Using

    End Sub

    ''' <summary>
    ''' Copies TABLA_FAMILIAS_ITEMS with the same read-then-upsert flow, matching local rows on ITEM
    ''' plus NUMERO_LINEA. An ITEM can have several rows, one per NUMERO_LINEA, and row 2 of item 7
    ''' and row 2 of item 8 are different local rows.
    ''' </summary>
    Public Sub APAREO_TABLA_FAMILIAS_ITEMS(ByVal TRS_SQLSERVER_CENTRAL As SqlTransaction, ByVal TRS_SQLSERVER_LOCALES As SqlTransaction, ByVal actualizo_todo As Boolean)

        Dim SQL As String

        ' Full pass versus incremental pass works as for the sales items: with actualizo_todo
        ' False, only central rows whose FECHA_ULTIMA_MODIFICACION is at or after the cutoff are
        ' sent.
        If actualizo_todo Then
            SQL = "SELECT * FROM TABLA_FAMILIAS_ITEMS"
        Else
            SQL = "SELECT * FROM TABLA_FAMILIAS_ITEMS WHERE FECHA_ULTIMA_MODIFICACION >= @FECHA_ULTIMA_MODIFICACION"
        End If

        ' Reads on the central transaction; as in every routine here, the command must be enlisted
        ' in that transaction or SqlClient will not execute it.
        Using cmd As New SqlCommand(SQL, TRS_SQLSERVER_CENTRAL.Connection, TRS_SQLSERVER_CENTRAL)

            If Not actualizo_todo Then
                ' The cutoff again comes from this PC's clock through Dame_Fecha. Rows changed
                ' centrally before it wait for the next full pass.
                cmd.Parameters.AddWithValue("@FECHA_ULTIMA_MODIFICACION", Dame_Fecha(Now))
            End If

            ' Open for the whole loop while writes go to the local connection; the two
            ' transactions must not share a connection that lacks multiple active result sets.
            Using rd As SqlDataReader = cmd.ExecuteReader

                While rd.Read

                    ' ITEM and NUMERO_LINEA, the key columns, are written only by this INSERT,
                    ' since the UPDATE never changes them. NOMBRE_PC and USUARIO_SQL_SERVER
                    ' likewise reach only new rows.
                    SQL_INSERT = "" & _
                        "INSERT INTO TABLA_FAMILIAS_ITEMS(" & _
                        "ITEM, NUMERO_LINEA, IVENTA, CANTIDAD, " & _
                        "ULTIMO_COSTO, PDESCUENTO1, FECHA_ULTIMA_MODIFICACION," & _
                        "ULTIMO_COSTO_PESOS, ULTIMO_COSTO_DOLAR, NOMBRE_PC, USUARIO_SQL_SERVER," & _
                        "FECHA_SERVIDOR_ULTIMA_MODIFICACION" & _
                        ")" & _
                        " VALUES (@ITEM, @NUMERO_LINEA, @IVENTA, @CANTIDAD, " & _
                        "@ULTIMO_COSTO, @PDESCUENTO1, @FECHA_ULTIMA_MODIFICACION," & _
                        "@ULTIMO_COSTO_PESOS, @ULTIMO_COSTO_DOLAR, @NOMBRE_PC, @USUARIO_SQL_SERVER," & _
                        "@FECHA_SERVIDOR_ULTIMA_MODIFICACION" & _
                        ")"

                    ' The UPDATE matches on both key columns, and when it changes nothing
                    ' @@ROWCOUNT is 0 and the INSERT adds the row. Local rows with no central
                    ' counterpart are neither updated nor removed. If the central item goes from
                    ' three NUMERO_LINEA rows to two, the third local row remains as it was.
                    SQL_INSERT = "" & _
                                             "BEGIN " & _
                                             "    UPDATE TABLA_FAMILIAS_ITEMS" & _
                                             "        SET " & _
                                             "        TABLA_FAMILIAS_ITEMS.IVENTA=@IVENTA, " & _
                                             "        TABLA_FAMILIAS_ITEMS.CANTIDAD=@CANTIDAD, " & _
                                             "        TABLA_FAMILIAS_ITEMS.ULTIMO_COSTO=@ULTIMO_COSTO," & _
                                             "        TABLA_FAMILIAS_ITEMS.PDESCUENTO1=@PDESCUENTO1," & _
                                             "        TABLA_FAMILIAS_ITEMS.FECHA_ULTIMA_MODIFICACION=@FECHA_ULTIMA_MODIFICACION," & _
                                             "        TABLA_FAMILIAS_ITEMS.ULTIMO_COSTO_PESOS=@ULTIMO_COSTO_PESOS," & _
                                             "        TABLA_FAMILIAS_ITEMS.ULTIMO_COSTO_DOLAR=@ULTIMO_COSTO_DOLAR," & _
                                             "        TABLA_FAMILIAS_ITEMS.FECHA_SERVIDOR_ULTIMA_MODIFICACION=@FECHA_SERVIDOR_ULTIMA_MODIFICACION" & _
                                             " WHERE TABLA_FAMILIAS_ITEMS.ITEM=@ITEM AND TABLA_FAMILIAS_ITEMS.NUMERO_LINEA=@NUMERO_LINEA" & _
                                             "    IF @@ROWCOUNT = 0" & _
                                             "    BEGIN" & _
                                             "         " & SQL_INSERT & _
                                             "    END" & _
                                             " END "

                    ' Written on the local transaction; in this routine the central connection is
                    ' used only for reading.
                    Using cmd_upinst As New SqlCommand(SQL_INSERT, TRS_SQLSERVER_LOCALES.Connection, TRS_SQLSERVER_LOCALES)

                        ' Both key values come straight from the central row, so the local key is
                        ' the central key exactly; NULL in either never matches under default
                        ' ANSI_NULLS and always inserts.
                        cmd_upinst.Parameters.AddWithValue("@ITEM", rd("ITEM"))
                        cmd_upinst.Parameters.AddWithValue("@NUMERO_LINEA", rd("NUMERO_LINEA"))
                        cmd_upinst.Parameters.AddWithValue("@IVENTA", rd("IVENTA"))
                        cmd_upinst.Parameters.AddWithValue("@CANTIDAD", rd("CANTIDAD"))
                        cmd_upinst.Parameters.AddWithValue("@ULTIMO_COSTO", rd("ULTIMO_COSTO"))
                        cmd_upinst.Parameters.AddWithValue("@PDESCUENTO1", rd("PDESCUENTO1"))
                        cmd_upinst.Parameters.AddWithValue("@ULTIMO_COSTO_PESOS", rd("ULTIMO_COSTO_PESOS"))
                        cmd_upinst.Parameters.AddWithValue("@ULTIMO_COSTO_DOLAR", rd("ULTIMO_COSTO_DOLAR"))
                        ' The central modification date is kept as is, so a later incremental pass
                        ' compares against the same value on the central side.
                        cmd_upinst.Parameters.AddWithValue("@FECHA_ULTIMA_MODIFICACION", rd("FECHA_ULTIMA_MODIFICACION"))
                        ' Only newly inserted rows receive this machine and user text; an updated
                        ' row keeps whatever NOMBRE_PC and USUARIO_SQL_SERVER it had.
                        cmd_upinst.Parameters.AddWithValue("@NOMBRE_PC", "SERVIDOR CENTRAL")
                        cmd_upinst.Parameters.AddWithValue("@USUARIO_SQL_SERVER", "SERVIDOR CENTRAL")
                        ' Copy-time stamp, evaluated per row and written on both the update and
                        ' the insert path.
                        cmd_upinst.Parameters.AddWithValue("@FECHA_SERVIDOR_ULTIMA_MODIFICACION", Dame_Fecha_y_Hora_SQLServer_Actual)

                        ' Any failure leaves the loop; rows already written stay pending in the
                        ' local transaction until the caller ends it.
                        cmd_upinst.ExecuteNonQuery()

                    End Using

                End While

                ' Closes the reader before the central command is disposed; on an early exit the
                ' Using block closes it.
                rd.Close()

            End Using

        End Using

    End Sub

    ''' <summary>
    ''' Copies TABLA_CLIENTES, matching local rows on CLIENTE alone. On the update path every copied
    ''' column except CLIENTE, NOMBRE_PC and USUARIO_SQL_SERVER is overwritten with the central
    ''' value. This includes SALDO, LIMITE_CREDITO and SALDO_A_FACTURAR, so after a pass the local
    ''' balances are the central ones. This routine writes no FECHA_ULTIMA_MODIFICACION on either
    ''' path, so the local column keeps whatever value it had or its default.
    ''' </summary>
    Public Sub APAREO_TABLA_CLIENTES(ByVal TRS_SQLSERVER_CENTRAL As SqlTransaction, ByVal TRS_SQLSERVER_LOCALES As SqlTransaction, ByVal actualizo_todo As Boolean)

        Dim SQL As String

        ' Full or incremental read as in the other routines; the incremental filter still uses the
        ' central FECHA_ULTIMA_MODIFICACION even though that column is not copied locally.
        If actualizo_todo Then
            SQL = "SELECT * FROM TABLA_CLIENTES"
        Else
            SQL = "SELECT * FROM TABLA_CLIENTES WHERE FECHA_ULTIMA_MODIFICACION >= @FECHA_ULTIMA_MODIFICACION"
        End If

        ' Central read enlisted in the central transaction, as SqlClient requires while that
        ' transaction is pending.
        Using cmd As New SqlCommand(SQL, TRS_SQLSERVER_CENTRAL.Connection, TRS_SQLSERVER_CENTRAL)

            If Not actualizo_todo Then
                ' Cutoff from this PC's clock through Dame_Fecha; customers changed centrally
                ' before it travel only in a full pass.
                cmd.Parameters.AddWithValue("@FECHA_ULTIMA_MODIFICACION", Dame_Fecha(Now))
            End If

            ' The reader stays open while each customer is written through the other connection.
            Using rd As SqlDataReader = cmd.ExecuteReader

                While rd.Read

                    ' The column list and the VALUES list must stay the same length and in the
                    ' same order. Adding a customer column means adding it here, to the SET list
                    ' that follows, and as a parameter below, or the batch fails at run time.
                    SQL_INSERT = "" & _
                                "INSERT INTO TABLA_CLIENTES(" & _
                                "IVENTA, CLIENTE,  DESCRIPCION, NOMBRE_FANTASIA, MODO_APLICACION, " & _
                                "MONEDAS_IDS," & _
                                "MARGEN_GANANCIA, SALDO, LIMITE_CREDITO, SALDO_A_FACTURAR, DIAS_SEGUNDO_RECORDATORIO, " & _
                                "ENVIAR_MAIL_RECORDATORIO, TIPO_RECARGO_FINANCIERO, RECARGO_FINANCIERO, DIAS_PRIMER_RECORDATORIO, " & _
                                "FECHA_ULTIMO_RECORDATORIO, TIPO_PERSONERIA, CENTRO_EMISOR_URUGUAY, CODIGO_DEPARTAMENTO, CODIGO_PAIS, " & _
                                "CODIGO_PAIS_RECEPTOR, CODIGO_SUCURSAL_DGI, DELIVERY_ADDRESS_ID, DELIVERY_ENTITY_ID, DESCRIPCION_COMERCIAL, " & _
                                "DESCUENTO_EN_PRECIO, DIRECCION, DIRECCION_ENVIO, DIRECCION_ENVIO_COMPLETA, ENVIO_POR_EMPRESA_ENVIO, " & _
                                "EMAIL, EMAIL_ENVIO_FE, FAX, TIPO_DOCUMENTO, GLN_CODE, ID_CLASIFICACION_SUNAT, " & _
                                "ID_RECEPTOR, NRO_DOCUMENTO, TELEFONO, TELEFONO_EMPRESA_ENVIO, CIUDAD, " & _
                                "DATOS_DIRECCION_ENVIO, LISTA_PRECIOS, PORCENTAJE_DESCUENTO, PORCENTAJE_SOBRECARGO, CODIGO_POSTAL, " & _
                                "CONDICION_PAGO, DIAS_VENCIMIENTO, CONDICION_PAGO_VENCIMIENTO_ESPECIFICO, EXONERADO, MONTO_EXONERADO, " & _
                                "VENDEDOR, FECHA_EXONERADO_DESDE, FECHA_EXONERADO_HASTA, TIPO_TICKET, IMPRIMIR_REMITO_ENVIO_POR_EMPRESA_ENVIO, " & _
                                "ESTADO_CREDITOS, RSOCIAL, ID_LOCAL, permite_solicitud_pedido_por_internet," & _
                                "NOMBRE_PC, USUARIO_SQL_SERVER, FECHA_SERVIDOR_ULTIMA_MODIFICACION" & _
                                ") " & _
                                "VALUES (" & _
                                "@IVENTA, @CLIENTE, @DESCRIPCION, @NOMBRE_FANTASIA, @MODO_APLICACION, " & _
                                "@MONEDAS_IDS," & _
                                "@MARGEN_GANANCIA, @SALDO, @LIMITE_CREDITO, @SALDO_A_FACTURAR, @DIAS_SEGUNDO_RECORDATORIO, " & _
                                "@ENVIAR_MAIL_RECORDATORIO, @TIPO_RECARGO_FINANCIERO, @RECARGO_FINANCIERO, @DIAS_PRIMER_RECORDATORIO, " & _
                                "@FECHA_ULTIMO_RECORDATORIO, @TIPO_PERSONERIA, @CENTRO_EMISOR_URUGUAY, @CODIGO_DEPARTAMENTO, @CODIGO_PAIS, " & _
                                "@CODIGO_PAIS_RECEPTOR, @CODIGO_SUCURSAL_DGI, @DELIVERY_ADDRESS_ID, @DELIVERY_ENTITY_ID, @DESCRIPCION_COMERCIAL, " & _
                                "@DESCUENTO_EN_PRECIO, @DIRECCION, @DIRECCION_ENVIO, @DIRECCION_ENVIO_COMPLETA, @ENVIO_POR_EMPRESA_ENVIO, " & _
                                "@EMAIL, @EMAIL_ENVIO_FE, @FAX, @TIPO_DOCUMENTO, @GLN_CODE, @ID_CLASIFICACION_SUNAT, " & _
                                "@ID_RECEPTOR, @NRO_DOCUMENTO, @TELEFONO, @TELEFONO_EMPRESA_ENVIO, @CIUDAD, " & _
                                "@DATOS_DIRECCION_ENVIO, @LISTA_PRECIOS, @PORCENTAJE_DESCUENTO, @PORCENTAJE_SOBRECARGO, @CODIGO_POSTAL, " & _
                                "@CONDICION_PAGO, @DIAS_VENCIMIENTO, @CONDICION_PAGO_VENCIMIENTO_ESPECIFICO, @EXONERADO, @MONTO_EXONERADO, " & _
                                "@VENDEDOR, @FECHA_EXONERADO_DESDE, @FECHA_EXONERADO_HASTA, @TIPO_TICKET, @IMPRIMIR_REMITO_ENVIO_POR_EMPRESA_ENVIO, " & _
                                "@ESTADO_CREDITOS, @RSOCIAL, @ID_LOCAL, @permite_solicitud_pedido_por_internet," & _
                                "@NOMBRE_PC, @USUARIO_SQL_SERVER, @FECHA_SERVIDOR_ULTIMA_MODIFICACION" & _
                                ")"

                    ' SQL_UPDATE holds BEGIN, the UPDATE and its SET list up to
                    ' permite_solicitud_pedido_por_internet, ending in a comma. It is not a
                    ' runnable statement alone; it becomes one only when the next assignment
                    ' appends the last SET item, the WHERE clause and the @@ROWCOUNT block.
                    Dim SQL_UPDATE As String = "" & _
                                              "BEGIN " & _
                                              "    UPDATE TABLA_CLIENTES" & _
                                              "        SET " & _
                                              "        TABLA_CLIENTES.IVENTA=@IVENTA, " & _
                                              "        TABLA_CLIENTES.DESCRIPCION=@DESCRIPCION, " & _
                                              "        TABLA_CLIENTES.NOMBRE_FANTASIA=@NOMBRE_FANTASIA, " & _
                                              "        TABLA_CLIENTES.MODO_APLICACION=@MODO_APLICACION," & _
                                              "        TABLA_CLIENTES.MONEDAS_IDS=@MONEDAS_IDS," & _
                                              "        TABLA_CLIENTES.MARGEN_GANANCIA=@MARGEN_GANANCIA," & _
                                              "        TABLA_CLIENTES.SALDO=@SALDO," & _
                                              "        TABLA_CLIENTES.LIMITE_CREDITO=@LIMITE_CREDITO," & _
                                              "        TABLA_CLIENTES.SALDO_A_FACTURAR=@SALDO_A_FACTURAR," & _
                                              "        TABLA_CLIENTES.DIAS_SEGUNDO_RECORDATORIO=@DIAS_SEGUNDO_RECORDATORIO," & _
                                              "        TABLA_CLIENTES.ENVIAR_MAIL_RECORDATORIO=@ENVIAR_MAIL_RECORDATORIO," & _
                                              "        TABLA_CLIENTES.TIPO_RECARGO_FINANCIERO=@TIPO_RECARGO_FINANCIERO," & _
                                              "        TABLA_CLIENTES.RECARGO_FINANCIERO=@RECARGO_FINANCIERO," & _
                                              "        TABLA_CLIENTES.DIAS_PRIMER_RECORDATORIO=@DIAS_PRIMER_RECORDATORIO," & _
                                              "        TABLA_CLIENTES.FECHA_ULTIMO_RECORDATORIO=@FECHA_ULTIMO_RECORDATORIO," & _
                                              "        TABLA_CLIENTES.TIPO_PERSONERIA=@TIPO_PERSONERIA," & _
                                              "        TABLA_CLIENTES.CENTRO_EMISOR_URUGUAY=@CENTRO_EMISOR_URUGUAY," & _
                                              "        TABLA_CLIENTES.CODIGO_DEPARTAMENTO=@CODIGO_DEPARTAMENTO," & _
                                              "        TABLA_CLIENTES.CODIGO_PAIS=@CODIGO_PAIS," & _
                                              "        TABLA_CLIENTES.CODIGO_PAIS_RECEPTOR=@CODIGO_PAIS_RECEPTOR," & _
                                              "        TABLA_CLIENTES.CODIGO_SUCURSAL_DGI=@CODIGO_SUCURSAL_DGI," & _
                                              "        TABLA_CLIENTES.DELIVERY_ADDRESS_ID=@DELIVERY_ADDRESS_ID," & _
                                              "        TABLA_CLIENTES.DELIVERY_ENTITY_ID=@DELIVERY_ENTITY_ID," & _
                                              "        TABLA_CLIENTES.DESCRIPCION_COMERCIAL=@DESCRIPCION_COMERCIAL," & _
                                              "        TABLA_CLIENTES.DESCUENTO_EN_PRECIO=@DESCUENTO_EN_PRECIO," & _
                                              "        TABLA_CLIENTES.DIRECCION=@DIRECCION," & _
                                              "        TABLA_CLIENTES.DIRECCION_ENVIO=@DIRECCION_ENVIO," & _
                                              "        TABLA_CLIENTES.DIRECCION_ENVIO_COMPLETA=@DIRECCION_ENVIO_COMPLETA," & _
                                              "        TABLA_CLIENTES.ENVIO_POR_EMPRESA_ENVIO=@ENVIO_POR_EMPRESA_ENVIO," & _
                                              "        TABLA_CLIENTES.EMAIL=@EMAIL," & _
                                              "        TABLA_CLIENTES.EMAIL_ENVIO_FE=@EMAIL_ENVIO_FE," & _
                                              "        TABLA_CLIENTES.FAX=@FAX," & _
                                              "        TABLA_CLIENTES.TIPO_DOCUMENTO=@TIPO_DOCUMENTO," & _
                                              "        TABLA_CLIENTES.GLN_CODE=@GLN_CODE," & _
                                              "        TABLA_CLIENTES.ID_CLASIFICACION_SUNAT=@ID_CLASIFICACION_SUNAT," & _
                                              "        TABLA_CLIENTES.ID_RECEPTOR=@ID_RECEPTOR," & _
                                              "        TABLA_CLIENTES.NRO_DOCUMENTO=@NRO_DOCUMENTO," & _
                                              "        TABLA_CLIENTES.TELEFONO=@TELEFONO," & _
                                              "        TABLA_CLIENTES.TELEFONO_EMPRESA_ENVIO=@TELEFONO_EMPRESA_ENVIO," & _
                                              "        TABLA_CLIENTES.CIUDAD=@CIUDAD," & _
                                              "        TABLA_CLIENTES.DATOS_DIRECCION_ENVIO=@DATOS_DIRECCION_ENVIO," & _
                                              "        TABLA_CLIENTES.LISTA_PRECIOS=@LISTA_PRECIOS," & _
                                              "        TABLA_CLIENTES.PORCENTAJE_DESCUENTO=@PORCENTAJE_DESCUENTO," & _
                                              "        TABLA_CLIENTES.PORCENTAJE_SOBRECARGO=@PORCENTAJE_SOBRECARGO," & _
                                              "        TABLA_CLIENTES.CODIGO_POSTAL=@CODIGO_POSTAL," & _
                                              "        TABLA_CLIENTES.CONDICION_PAGO=@CONDICION_PAGO," & _
                                              "        TABLA_CLIENTES.DIAS_VENCIMIENTO=@DIAS_VENCIMIENTO," & _
                                              "        TABLA_CLIENTES.CONDICION_PAGO_VENCIMIENTO_ESPECIFICO=@CONDICION_PAGO_VENCIMIENTO_ESPECIFICO," & _
                                              "        TABLA_CLIENTES.EXONERADO=@EXONERADO," & _
                                              "        TABLA_CLIENTES.MONTO_EXONERADO=@MONTO_EXONERADO," & _
                                              "        TABLA_CLIENTES.VENDEDOR=@VENDEDOR," & _
                                              "        TABLA_CLIENTES.FECHA_EXONERADO_DESDE=@FECHA_EXONERADO_DESDE," & _
                                              "        TABLA_CLIENTES.FECHA_EXONERADO_HASTA=@FECHA_EXONERADO_HASTA," & _
                                              "        TABLA_CLIENTES.TIPO_TICKET=@TIPO_TICKET," & _
                                              "        TABLA_CLIENTES.IMPRIMIR_REMITO_ENVIO_POR_EMPRESA_ENVIO=@IMPRIMIR_REMITO_ENVIO_POR_EMPRESA_ENVIO," & _
                                              "        TABLA_CLIENTES.ESTADO_CREDITOS=@ESTADO_CREDITOS," & _
                                              "        TABLA_CLIENTES.RSOCIAL=@RSOCIAL," & _
                                              "        TABLA_CLIENTES.ID_LOCAL=@ID_LOCAL," & _
                                              "        TABLA_CLIENTES.permite_solicitud_pedido_por_internet=@permite_solicitud_pedido_por_internet,"

                    ' Completes the batch. Example: central customer 1500 present locally gives
                    ' @@ROWCOUNT 1, the row is overwritten and no INSERT runs; absent gives 0 and
                    ' the INSERT creates it. Because the key is CLIENTE alone, two local rows with
                    ' the same CLIENTE are both overwritten with the same values.
                    SQL_INSERT = SQL_UPDATE & "        TABLA_CLIENTES.FECHA_SERVIDOR_ULTIMA_MODIFICACION=@FECHA_SERVIDOR_ULTIMA_MODIFICACION" & _
                                              " WHERE TABLA_CLIENTES.CLIENTE=@CLIENTE" & _
                                              "    IF @@ROWCOUNT = 0" & _
                                              "    BEGIN" & _
                                              "         " & SQL_INSERT & _
                                              "    END" & _
                                              " END "

                    ' The batch joins the local transaction, so customer rows written so far are
                    ' undone together with everything else the caller rolls back.
                    Using cmd_upinst As New SqlCommand(SQL_INSERT, TRS_SQLSERVER_LOCALES.Connection, TRS_SQLSERVER_LOCALES)

                        ' Every name read here must exist as a central column, or the reader's
                        ' indexer throws IndexOutOfRangeException, and as a local column, or SQL
                        ' Server rejects the batch. Both databases need the full column set.
                        cmd_upinst.Parameters.AddWithValue("@IVENTA", rd("IVENTA"))
                        cmd_upinst.Parameters.AddWithValue("@CLIENTE", rd("CLIENTE"))
                        cmd_upinst.Parameters.AddWithValue("@DESCRIPCION", rd("DESCRIPCION"))
                        cmd_upinst.Parameters.AddWithValue("@NOMBRE_FANTASIA", rd("NOMBRE_FANTASIA"))
                        cmd_upinst.Parameters.AddWithValue("@MODO_APLICACION", rd("MODO_APLICACION"))
                        cmd_upinst.Parameters.AddWithValue("@MONEDAS_IDS", rd("MONEDAS_IDS"))

                        cmd_upinst.Parameters.AddWithValue("@MARGEN_GANANCIA", rd("MARGEN_GANANCIA"))
                        ' Central balance values replace the local ones on update, so any movement
                        ' recorded only locally is overwritten by this copy.
                        cmd_upinst.Parameters.AddWithValue("@SALDO", rd("SALDO"))
                        cmd_upinst.Parameters.AddWithValue("@LIMITE_CREDITO", rd("LIMITE_CREDITO"))
                        cmd_upinst.Parameters.AddWithValue("@SALDO_A_FACTURAR", rd("SALDO_A_FACTURAR"))
                        cmd_upinst.Parameters.AddWithValue("@DIAS_SEGUNDO_RECORDATORIO", rd("DIAS_SEGUNDO_RECORDATORIO"))

                        cmd_upinst.Parameters.AddWithValue("@ENVIAR_MAIL_RECORDATORIO", rd("ENVIAR_MAIL_RECORDATORIO"))
                        cmd_upinst.Parameters.AddWithValue("@TIPO_RECARGO_FINANCIERO", rd("TIPO_RECARGO_FINANCIERO"))
                        cmd_upinst.Parameters.AddWithValue("@RECARGO_FINANCIERO", rd("RECARGO_FINANCIERO"))
                        cmd_upinst.Parameters.AddWithValue("@DIAS_PRIMER_RECORDATORIO", rd("DIAS_PRIMER_RECORDATORIO"))
                        ' A NULL FECHA_ULTIMA_RECORDATORIO arrives as DBNull.Value and is written
                        ' as NULL, so an empty central date stays empty locally.
                        cmd_upinst.Parameters.AddWithValue("@FECHA_ULTIMO_RECORDATORIO", rd("FECHA_ULTIMO_RECORDATORIO"))

                        cmd_upinst.Parameters.AddWithValue("@TIPO_PERSONERIA", rd("TIPO_PERSONERIA"))
                        cmd_upinst.Parameters.AddWithValue("@CENTRO_EMISOR_URUGUAY", rd("CENTRO_EMISOR_URUGUAY"))
                        cmd_upinst.Parameters.AddWithValue("@CODIGO_DEPARTAMENTO", rd("CODIGO_DEPARTAMENTO"))
                        cmd_upinst.Parameters.AddWithValue("@CODIGO_PAIS", rd("CODIGO_PAIS"))
                        cmd_upinst.Parameters.AddWithValue("@CODIGO_PAIS_RECEPTOR", rd("CODIGO_PAIS_RECEPTOR"))

                        cmd_upinst.Parameters.AddWithValue("@CODIGO_SUCURSAL_DGI", rd("CODIGO_SUCURSAL_DGI"))
                        cmd_upinst.Parameters.AddWithValue("@DELIVERY_ADDRESS_ID", rd("DELIVERY_ADDRESS_ID"))
                        cmd_upinst.Parameters.AddWithValue("@DELIVERY_ENTITY_ID", rd("DELIVERY_ENTITY_ID"))
                        cmd_upinst.Parameters.AddWithValue("@DESCRIPCION_COMERCIAL", rd("DESCRIPCION_COMERCIAL"))
                        cmd_upinst.Parameters.AddWithValue("@DESCUENTO_EN_PRECIO", rd("DESCUENTO_EN_PRECIO"))

                        cmd_upinst.Parameters.AddWithValue("@DIRECCION", rd("DIRECCION"))
                        cmd_upinst.Parameters.AddWithValue("@DIRECCION_ENVIO", rd("DIRECCION_ENVIO"))
                        cmd_upinst.Parameters.AddWithValue("@DIRECCION_ENVIO_COMPLETA", rd("DIRECCION_ENVIO_COMPLETA"))
                        cmd_upinst.Parameters.AddWithValue("@ENVIO_POR_EMPRESA_ENVIO", rd("ENVIO_POR_EMPRESA_ENVIO"))

                        cmd_upinst.Parameters.AddWithValue("@EMAIL", rd("EMAIL"))
                        cmd_upinst.Parameters.AddWithValue("@EMAIL_ENVIO_FE", rd("EMAIL_ENVIO_FE"))
                        cmd_upinst.Parameters.AddWithValue("@FAX", rd("FAX"))
                        cmd_upinst.Parameters.AddWithValue("@TIPO_DOCUMENTO", rd("TIPO_DOCUMENTO"))
                        cmd_upinst.Parameters.AddWithValue("@GLN_CODE", rd("GLN_CODE"))
                        cmd_upinst.Parameters.AddWithValue("@ID_CLASIFICACION_SUNAT", rd("ID_CLASIFICACION_SUNAT"))
                        cmd_upinst.Parameters.AddWithValue("@ID_RECEPTOR", rd("ID_RECEPTOR"))
                        cmd_upinst.Parameters.AddWithValue("@NRO_DOCUMENTO", rd("NRO_DOCUMENTO"))
                        cmd_upinst.Parameters.AddWithValue("@TELEFONO", rd("TELEFONO"))
                        cmd_upinst.Parameters.AddWithValue("@TELEFONO_EMPRESA_ENVIO", rd("TELEFONO_EMPRESA_ENVIO"))
                        cmd_upinst.Parameters.AddWithValue("@CIUDAD", rd("CIUDAD"))
                        cmd_upinst.Parameters.AddWithValue("@DATOS_DIRECCION_ENVIO", rd("DATOS_DIRECCION_ENVIO"))
                        cmd_upinst.Parameters.AddWithValue("@LISTA_PRECIOS", rd("LISTA_PRECIOS"))
                        cmd_upinst.Parameters.AddWithValue("@PORCENTAJE_DESCUENTO", rd("PORCENTAJE_DESCUENTO"))
                        cmd_upinst.Parameters.AddWithValue("@PORCENTAJE_SOBRECARGO", rd("PORCENTAJE_SOBRECARGO"))
                        cmd_upinst.Parameters.AddWithValue("@CODIGO_POSTAL", rd("CODIGO_POSTAL"))
                        cmd_upinst.Parameters.AddWithValue("@CONDICION_PAGO", rd("CONDICION_PAGO"))
                        cmd_upinst.Parameters.AddWithValue("@DIAS_VENCIMIENTO", rd("DIAS_VENCIMIENTO"))
                        cmd_upinst.Parameters.AddWithValue("@CONDICION_PAGO_VENCIMIENTO_ESPECIFICO", rd("CONDICION_PAGO_VENCIMIENTO_ESPECIFICO"))
                        ' EXONERADO, MONTO_EXONERADO and the two exemption dates travel together.
                        ' The local row always ends up with the exact central combination, never a
                        ' mix of local and central values.
                        cmd_upinst.Parameters.AddWithValue("@EXONERADO", rd("EXONERADO"))
                        cmd_upinst.Parameters.AddWithValue("@MONTO_EXONERADO", rd("MONTO_EXONERADO"))
                        cmd_upinst.Parameters.AddWithValue("@VENDEDOR", rd("VENDEDOR"))
                        cmd_upinst.Parameters.AddWithValue("@FECHA_EXONERADO_DESDE", rd("FECHA_EXONERADO_DESDE"))
                        cmd_upinst.Parameters.AddWithValue("@FECHA_EXONERADO_HASTA", rd("FECHA_EXONERADO_HASTA"))
                        cmd_upinst.Parameters.AddWithValue("@TIPO_TICKET", rd("TIPO_TICKET"))
                        cmd_upinst.Parameters.AddWithValue("@IMPRIMIR_REMITO_ENVIO_POR_EMPRESA_ENVIO", rd("IMPRIMIR_REMITO_ENVIO_POR_EMPRESA_ENVIO"))
                        cmd_upinst.Parameters.AddWithValue("@ESTADO_CREDITOS", rd("ESTADO_CREDITOS"))
                        cmd_upinst.Parameters.AddWithValue("@RSOCIAL", rd("RSOCIAL"))
                        ' ID_LOCAL is copied like any other column; no filter here restricts which
                        ' customers a local database receives.
                        cmd_upinst.Parameters.AddWithValue("@ID_LOCAL", rd("ID_LOCAL"))

                        cmd_upinst.Parameters.AddWithValue("@permite_solicitud_pedido_por_internet", rd("permite_solicitud_pedido_por_internet"))


                        ' Machine and user text reach only inserted customers; the SET list does
                        ' not include these two columns.
                        cmd_upinst.Parameters.AddWithValue("@NOMBRE_PC", "SERVIDOR CENTRAL")
                        cmd_upinst.Parameters.AddWithValue("@USUARIO_SQL_SERVER", "SERVIDOR CENTRAL")
                        ' Copy-time stamp, evaluated per customer and written on both paths.
                        cmd_upinst.Parameters.AddWithValue("@FECHA_SERVIDOR_ULTIMA_MODIFICACION", Dame_Fecha_y_Hora_SQLServer_Actual)

                        ' An error on one customer stops the whole routine; later customers in the
                        ' reader are not attempted.
                        cmd_upinst.ExecuteNonQuery()

                    End Using

                End While

                ' Closes the reader after the last customer; on an early exit the Using block
                ' closes it.
                rd.Close()

            End Using

        End Using

    End Sub

    ''' <summary>
    ''' Copies TABLA_LISTAS_PRECIOS, one row per list line, matching local rows on LISTA_PRECIOS
    ''' plus RENGLON. On an existing line only PRECIO and the copy stamp change. ITEM, NOMBRE_PC and
    ''' USUARIO_SQL_SERVER are written only when the line is inserted.
    ''' </summary>
    Public Sub APAREO_TABLA_LISTAS_PRECIO(ByVal TRS_SQLSERVER_CENTRAL As SqlTransaction, ByVal TRS_SQLSERVER_LOCALES As SqlTransaction, ByVal actualizo_todo As Boolean)

        Dim SQL As String

        ' Full or incremental read; with actualizo_todo False only lines whose central
        ' FECHA_ULTIMA_MODIFICACION is at or after the cutoff are sent.
        If actualizo_todo Then
            SQL = "SELECT * FROM TABLA_LISTAS_PRECIOS"
        Else
            SQL = "SELECT * FROM TABLA_LISTAS_PRECIOS WHERE FECHA_ULTIMA_MODIFICACION >= @FECHA_ULTIMA_MODIFICACION"
        End If

        ' Read on the central transaction's connection, enlisted as SqlClient requires.
        Using cmd As New SqlCommand(SQL, TRS_SQLSERVER_CENTRAL.Connection, TRS_SQLSERVER_CENTRAL)

            If Not actualizo_todo Then
                ' Cutoff from this PC's clock through Dame_Fecha; price changes older than it need
                ' a full pass.
                cmd.Parameters.AddWithValue("@FECHA_ULTIMA_MODIFICACION", Dame_Fecha(Now))
            End If

            Using rd As SqlDataReader = cmd.ExecuteReader

                While rd.Read

                    ' ITEM appears only in this INSERT, so the item of a line is fixed when the
                    ' line is first copied.
                    SQL_INSERT = "" & _
                        "INSERT INTO TABLA_LISTAS_PRECIOS(" & _
                        "LISTA_PRECIOS, RENGLON, ITEM, PRECIO, NOMBRE_PC, USUARIO_SQL_SERVER," & _
                        "FECHA_SERVIDOR_ULTIMA_MODIFICACION" & _
                        ")" & _
                        " VALUES (@LISTA_PRECIOS, @RENGLON, @ITEM, @PRECIO, @NOMBRE_PC, @USUARIO_SQL_SERVER," & _
                        "@FECHA_SERVIDOR_ULTIMA_MODIFICACION" & _
                        ")"

                    SQL_INSERT = "" & _
                                             "BEGIN " & _
                                             "    UPDATE TABLA_LISTAS_PRECIOS" & _
                                             "        SET " & _
                                             "        TABLA_LISTAS_PRECIOS.PRECIO=@PRECIO," & _
                                             "        TABLA_LISTAS_PRECIOS.FECHA_SERVIDOR_ULTIMA_MODIFICACION=@FECHA_SERVIDOR_ULTIMA_MODIFICACION" & _
                                             " WHERE TABLA_LISTAS_PRECIOS.LISTA_PRECIOS=@LISTA_PRECIOS AND TABLA_LISTAS_PRECIOS.RENGLON=@RENGLON" & _
                                             "    IF @@ROWCOUNT = 0" & _
                                             "    BEGIN" & _
                                             "         " & SQL_INSERT & _
                                             "    END" & _
                                             " END "

                    ' The write joins the local transaction; no price change is visible to other
                    ' local connections until the caller commits, under the default isolation.
                    Using cmd_upinst As New SqlCommand(SQL_INSERT, TRS_SQLSERVER_LOCALES.Connection, TRS_SQLSERVER_LOCALES)

                        ' LISTA_PRECIOS and RENGLON are the match key, so both must be non-NULL
                        ' centrally for the UPDATE to find an existing line under default
                        ' ANSI_NULLS.
                        cmd_upinst.Parameters.AddWithValue("@LISTA_PRECIOS", rd("LISTA_PRECIOS"))
                        cmd_upinst.Parameters.AddWithValue("@RENGLON", rd("RENGLON"))
                        cmd_upinst.Parameters.AddWithValue("@ITEM", rd("ITEM"))
                        ' Price value passed as the central reader returns it; AddWithValue keeps
                        ' its type, so no rounding happens on this side.
                        cmd_upinst.Parameters.AddWithValue("@PRECIO", rd("PRECIO"))
                        cmd_upinst.Parameters.AddWithValue("@NOMBRE_PC", "SERVIDOR CENTRAL")
                        cmd_upinst.Parameters.AddWithValue("@USUARIO_SQL_SERVER", "SERVIDOR CENTRAL")
                        ' Copy-time stamp, evaluated per line.
                        cmd_upinst.Parameters.AddWithValue("@FECHA_SERVIDOR_ULTIMA_MODIFICACION", Dame_Fecha_y_Hora_SQLServer_Actual)

                        ' Throws out of the loop on any error, leaving earlier lines pending in
                        ' the local transaction.
                        cmd_upinst.ExecuteNonQuery()

                    End Using

                End While

                ' Closes the reader once all lines are read.
                rd.Close()

            End Using

        End Using

    End Sub

    ''' <summary>
    ''' Copies TABLA_ALMACENES, matching local rows on ALMACEN. The update overwrites DESCRIPCION,
    ''' the O1 to O5 columns and DESCRIPCION2 with their central values. NOMBRE_PC and
    ''' USUARIO_SQL_SERVER are written only when a warehouse is inserted.
    ''' </summary>
    Public Sub APAREO_TABLA_ALMACENES(ByVal TRS_SQLSERVER_CENTRAL As SqlTransaction, ByVal TRS_SQLSERVER_LOCALES As SqlTransaction, ByVal actualizo_todo As Boolean)

        Dim SQL As String

        ' Full or incremental read, chosen by actualizo_todo as in the other routines.
        If actualizo_todo Then
            SQL = "SELECT * FROM TABLA_ALMACENES"
        Else
            SQL = "SELECT * FROM TABLA_ALMACENES WHERE FECHA_ULTIMA_MODIFICACION >= @FECHA_ULTIMA_MODIFICACION"
        End If

        ' Central read enlisted in the central transaction.
        Using cmd As New SqlCommand(SQL, TRS_SQLSERVER_CENTRAL.Connection, TRS_SQLSERVER_CENTRAL)

            If Not actualizo_todo Then
                ' Cutoff from this PC's clock through Dame_Fecha.
                cmd.Parameters.AddWithValue("@FECHA_ULTIMA_MODIFICACION", Dame_Fecha(Now))
            End If

            ' Stays open while each warehouse is written through the local connection.
            Using rd As SqlDataReader = cmd.ExecuteReader

                While rd.Read

                    ' The INSERT adds ALMACEN and the two audit text columns to the columns the
                    ' UPDATE sets.
                    SQL_INSERT = "" & _
                                    "INSERT INTO TABLA_ALMACENES(" & _
                                    "ALMACEN, DESCRIPCION, O1, O2, O3," & _
                                    "O4, O5, DESCRIPCION2, NOMBRE_PC, USUARIO_SQL_SERVER," & _
                                    "FECHA_SERVIDOR_ULTIMA_MODIFICACION" & _
                                    ")" & _
                                    " VALUES (@ALMACEN, @DESCRIPCION, @O1, @O2, @O3," & _
                                    "@O4, @O5, @DESCRIPCION2, @NOMBRE_PC, @USUARIO_SQL_SERVER," & _
                                    "@FECHA_SERVIDOR_ULTIMA_MODIFICACION" & _
                                    ")"

                    ' A warehouse found by ALMACEN gives @@ROWCOUNT 1 and is overwritten; one not
                    ' found gives 0 and is inserted. O1 to O5 are copied as they stand, with no
                    ' check or conversion here.
                    SQL_INSERT = "" & _
                                             "BEGIN " & _
                                             "    UPDATE TABLA_ALMACENES" & _
                                             "        SET " & _
                                             "        TABLA_ALMACENES.DESCRIPCION=@DESCRIPCION, " & _
                                             "        TABLA_ALMACENES.O1=@O1," & _
                                             "        TABLA_ALMACENES.O2=@O2," & _
                                             "        TABLA_ALMACENES.O3=@O3," & _
                                             "        TABLA_ALMACENES.O4=@O4," & _
                                             "        TABLA_ALMACENES.O5=@O5," & _
                                             "        TABLA_ALMACENES.DESCRIPCION2=@DESCRIPCION2," & _
                                             "        TABLA_ALMACENES.FECHA_SERVIDOR_ULTIMA_MODIFICACION=@FECHA_SERVIDOR_ULTIMA_MODIFICACION" & _
                                             " WHERE TABLA_ALMACENES.ALMACEN=@ALMACEN" & _
                                             "    IF @@ROWCOUNT = 0" & _
                                             "    BEGIN" & _
                                             "         " & SQL_INSERT & _
                                             "    END" & _
                                             " END "

                    ' Written on the local transaction.
                    Using cmd_upinst As New SqlCommand(SQL_INSERT, TRS_SQLSERVER_LOCALES.Connection, TRS_SQLSERVER_LOCALES)

                        cmd_upinst.Parameters.AddWithValue("@ALMACEN", rd("ALMACEN"))
                        cmd_upinst.Parameters.AddWithValue("@DESCRIPCION", rd("DESCRIPCION"))
                        ' The five O columns are passed in order, O1 to O5, matching the
                        ' placeholders of both the SET list and the INSERT.
                        cmd_upinst.Parameters.AddWithValue("@O1", rd("O1"))
                        cmd_upinst.Parameters.AddWithValue("@O2", rd("O2"))
                        cmd_upinst.Parameters.AddWithValue("@O3", rd("O3"))
                        cmd_upinst.Parameters.AddWithValue("@O4", rd("O4"))
                        cmd_upinst.Parameters.AddWithValue("@O5", rd("O5"))
                        cmd_upinst.Parameters.AddWithValue("@DESCRIPCION2", rd("DESCRIPCION2"))
                        ' Audit text for new warehouses only; the SET list leaves these columns
                        ' alone.
                        cmd_upinst.Parameters.AddWithValue("@NOMBRE_PC", "SERVIDOR CENTRAL")
                        cmd_upinst.Parameters.AddWithValue("@USUARIO_SQL_SERVER", "SERVIDOR CENTRAL")
                        ' Copy-time stamp, evaluated per warehouse.
                        cmd_upinst.Parameters.AddWithValue("@FECHA_SERVIDOR_ULTIMA_MODIFICACION", Dame_Fecha_y_Hora_SQLServer_Actual)

                        ' A failure ends the routine with earlier warehouses still pending
                        ' locally.
                        cmd_upinst.ExecuteNonQuery()

                    End Using

                End While

                ' Closes the reader after the last warehouse.
                rd.Close()

            End Using

        End Using

    End Sub

    ''' <summary>
    ''' Copies TABLA_MEDIOS_PAGO, matching local rows on IDMEDIOPAGO. Unlike the item, customer and
    ''' warehouse copies, this update also rewrites NOMBRE_PC. After any pass every copied payment
    ''' method shows the fixed machine text, while USUARIO_SQL_SERVER still changes only on insert.
    ''' </summary>
    Public Sub APAREO_TABLA_MEDIOS_PAGO(ByVal TRS_SQLSERVER_CENTRAL As SqlTransaction, ByVal TRS_SQLSERVER_LOCALES As SqlTransaction, ByVal actualizo_todo As Boolean)
        Dim SQL As String

        ' Full or incremental read chosen by actualizo_todo.
        If actualizo_todo Then
            SQL = "SELECT * FROM TABLA_MEDIOS_PAGO"
        Else
            SQL = "SELECT * FROM TABLA_MEDIOS_PAGO WHERE FECHA_ULTIMA_MODIFICACION >= @FECHA_ULTIMA_MODIFICACION"
        End If

        ' Central read enlisted in the central transaction.
        Using cmd As New SqlCommand(SQL, TRS_SQLSERVER_CENTRAL.Connection, TRS_SQLSERVER_CENTRAL)

            If Not actualizo_todo Then
                ' Cutoff from this PC's clock through Dame_Fecha.
                cmd.Parameters.AddWithValue("@FECHA_ULTIMA_MODIFICACION", Dame_Fecha(Now))
            End If

            ' The reader stays open while each payment method is written through the local
            ' connection.
            Using rd As SqlDataReader = cmd.ExecuteReader

                While rd.Read

                    ' INSERT with IDMEDIOPAGO, the key, plus every column the UPDATE sets and
                    ' USUARIO_SQL_SERVER.
                    SQL_INSERT = "" & _
                                "INSERT INTO TABLA_MEDIOS_PAGO(" & _
                                "IDMEDIOPAGO, DESCRIPCION_MEDIO_PAGO, ICUENTA_TESORERIA, NOMBRE_TARJETA," & _
                                "INTERES," & _
                                "INTERES_POR_CUOTA, TIPO_RECARGO_FINANCIERO, DESCUENTO_EN_LINEA, PORCENTAJE_DESCUENTO_EN_LINEA," & _
                                "RECARGO_FINANCIERO, PLAN_PAGO_CUOTAS, PARA_MONEDA_LOCAL, NUMERO_CUENTA, NOMBRE_PC," & _
                                "USUARIO_SQL_SERVER, FECHA_SERVIDOR_ULTIMA_MODIFICACION" & _
                                ")" & _
                                " VALUES (@IDMEDIOPAGO, @DESCRIPCION_MEDIO_PAGO, @ICUENTA_TESORERIA, @NOMBRE_TARJETA," & _
                                "@INTERES," & _
                                "@INTERES_POR_CUOTA, @TIPO_RECARGO_FINANCIERO, @DESCUENTO_EN_LINEA, @PORCENTAJE_DESCUENTO_EN_LINEA," & _
                                "@RECARGO_FINANCIERO, @PLAN_PAGO_CUOTAS, @PARA_MONEDA_LOCAL, @NUMERO_CUENTA, @NOMBRE_PC," & _
                                "@USUARIO_SQL_SERVER, @FECHA_SERVIDOR_ULTIMA_MODIFICACION" & _
                                ")"

                    ' NOMBRE_PC is in the SET list here, so the machine text is reapplied on every
                    ' update. The match is on IDMEDIOPAGO alone, and @@ROWCOUNT 0 sends the row to
                    ' the INSERT.
                    SQL_INSERT = "" & _
                                              "BEGIN " & _
                                              "    UPDATE TABLA_MEDIOS_PAGO" & _
                                              "        SET " & _
                                              "        TABLA_MEDIOS_PAGO.DESCRIPCION_MEDIO_PAGO=@DESCRIPCION_MEDIO_PAGO," & _
                                              "        TABLA_MEDIOS_PAGO.ICUENTA_TESORERIA=@ICUENTA_TESORERIA," & _
                                              "        TABLA_MEDIOS_PAGO.NOMBRE_TARJETA=@NOMBRE_TARJETA," & _
                                              "        TABLA_MEDIOS_PAGO.INTERES=@INTERES," & _
                                              "        TABLA_MEDIOS_PAGO.INTERES_POR_CUOTA=@INTERES_POR_CUOTA," & _
                                              "        TABLA_MEDIOS_PAGO.TIPO_RECARGO_FINANCIERO=@TIPO_RECARGO_FINANCIERO," & _
                                              "        TABLA_MEDIOS_PAGO.DESCUENTO_EN_LINEA=@DESCUENTO_EN_LINEA," & _
                                              "        TABLA_MEDIOS_PAGO.PORCENTAJE_DESCUENTO_EN_LINEA=@PORCENTAJE_DESCUENTO_EN_LINEA," & _
                                              "        TABLA_MEDIOS_PAGO.RECARGO_FINANCIERO=@RECARGO_FINANCIERO," & _
                                              "        TABLA_MEDIOS_PAGO.PLAN_PAGO_CUOTAS=@PLAN_PAGO_CUOTAS," & _
                                              "        TABLA_MEDIOS_PAGO.PARA_MONEDA_LOCAL=@PARA_MONEDA_LOCAL," & _
                                              "        TABLA_MEDIOS_PAGO.NUMERO_CUENTA=@NUMERO_CUENTA," & _
                                              "        TABLA_MEDIOS_PAGO.NOMBRE_PC=@NOMBRE_PC," & _
                                              "        TABLA_MEDIOS_PAGO.FECHA_SERVIDOR_ULTIMA_MODIFICACION=@FECHA_SERVIDOR_ULTIMA_MODIFICACION" & _
                                              " WHERE TABLA_MEDIOS_PAGO.IDMEDIOPAGO=@IDMEDIOPAGO" & _
                                              "    IF @@ROWCOUNT = 0" & _
                                              "    BEGIN" & _
                                              "         " & SQL_INSERT & _
                                              "    END" & _
                                              " END "

                    ' Written on the local transaction.
                    Using cmd_upinst As New SqlCommand(SQL_INSERT, TRS_SQLSERVER_LOCALES.Connection, TRS_SQLSERVER_LOCALES)

                        cmd_upinst.Parameters.AddWithValue("@IDMEDIOPAGO", rd("IDMEDIOPAGO"))
                        cmd_upinst.Parameters.AddWithValue("@DESCRIPCION_MEDIO_PAGO", rd("DESCRIPCION_MEDIO_PAGO"))
                        ' ICUENTA_TESORERIA is copied as a plain value with no lookup, so a local
                        ' row can refer to a treasury account not yet copied.
                        ' APAREO_TABLA_CUENTAS_TESORERIA must run in the same pass for the
                        ' reference to resolve locally, unless a foreign key rejects the row
                        ' first.
                        cmd_upinst.Parameters.AddWithValue("@ICUENTA_TESORERIA", rd("ICUENTA_TESORERIA"))
                        cmd_upinst.Parameters.AddWithValue("@NOMBRE_TARJETA", rd("NOMBRE_TARJETA"))
                        cmd_upinst.Parameters.AddWithValue("@INTERES", rd("INTERES"))
                        cmd_upinst.Parameters.AddWithValue("@INTERES_POR_CUOTA", rd("INTERES_POR_CUOTA"))
                        cmd_upinst.Parameters.AddWithValue("@TIPO_RECARGO_FINANCIERO", rd("TIPO_RECARGO_FINANCIERO"))
                        cmd_upinst.Parameters.AddWithValue("@DESCUENTO_EN_LINEA", rd("DESCUENTO_EN_LINEA"))
                        cmd_upinst.Parameters.AddWithValue("@PORCENTAJE_DESCUENTO_EN_LINEA", rd("PORCENTAJE_DESCUENTO_EN_LINEA"))
                        cmd_upinst.Parameters.AddWithValue("@RECARGO_FINANCIERO", rd("RECARGO_FINANCIERO"))
                        ' Instalment settings and the local-currency flag are copied as they
                        ' stand; nothing here derives or checks them.
                        cmd_upinst.Parameters.AddWithValue("@PLAN_PAGO_CUOTAS", rd("PLAN_PAGO_CUOTAS"))
                        cmd_upinst.Parameters.AddWithValue("@PARA_MONEDA_LOCAL", rd("PARA_MONEDA_LOCAL"))
                        cmd_upinst.Parameters.AddWithValue("@NUMERO_CUENTA", rd("NUMERO_CUENTA"))
                        ' This machine text lands on both inserted and updated rows in this table.
                        cmd_upinst.Parameters.AddWithValue("@NOMBRE_PC", "SERVIDOR CENTRAL")
                        cmd_upinst.Parameters.AddWithValue("@USUARIO_SQL_SERVER", "SERVIDOR CENTRAL")
                        ' Copy-time stamp, evaluated per payment method.
                        cmd_upinst.Parameters.AddWithValue("@FECHA_SERVIDOR_ULTIMA_MODIFICACION", Dame_Fecha_y_Hora_SQLServer_Actual)

                        ' Any error leaves the loop; earlier payment methods stay pending in the
                        ' local transaction.
                        cmd_upinst.ExecuteNonQuery()

                    End Using

                End While

                ' Closes the reader after the last payment method.
                rd.Close()

            End Using

        End Using

    End Sub

    ''' <summary>
    ''' Copies TABLA_CUENTAS_TESORERIA, matching local rows on ICUENTA. The update rewrites every
    ''' copied column except ICUENTA and USUARIO_SQL_SERVER, including NOMBRE_PC.
    ''' </summary>
    Public Sub APAREO_TABLA_CUENTAS_TESORERIA(ByVal TRS_SQLSERVER_CENTRAL As SqlTransaction, ByVal TRS_SQLSERVER_LOCALES As SqlTransaction, ByVal actualizo_todo As Boolean)
        Dim SQL As String

        ' Full or incremental read chosen by actualizo_todo.
        If actualizo_todo Then
            SQL = "SELECT * FROM TABLA_CUENTAS_TESORERIA"
        Else
            SQL = "SELECT * FROM TABLA_CUENTAS_TESORERIA WHERE FECHA_ULTIMA_MODIFICACION >= @FECHA_ULTIMA_MODIFICACION"
        End If

        ' Central read enlisted in the central transaction.
        Using cmd As New SqlCommand(SQL, TRS_SQLSERVER_CENTRAL.Connection, TRS_SQLSERVER_CENTRAL)

            If Not actualizo_todo Then
                ' Cutoff from this PC's clock through Dame_Fecha.
                cmd.Parameters.AddWithValue("@FECHA_ULTIMA_MODIFICACION", Dame_Fecha(Now))
            End If

            ' The reader stays open while each account is written through the local connection.
            Using rd As SqlDataReader = cmd.ExecuteReader

                While rd.Read

                    ' INSERT with ICUENTA and USUARIO_SQL_SERVER added to the columns the UPDATE
                    ' sets.
                    SQL_INSERT = "" & _
                                "INSERT INTO TABLA_CUENTAS_TESORERIA(" & _
                                "ICUENTA, NUMERO_CUENTA_TESORERIA, DESCRIPCION, STIPC, IMONEDA," & _
                                "TESORERIA, TIPO_CUENTA, ISUELDO_PRIMA_AGUI, TES, SALARIO_MINIMO, NOMBRE_PC," & _
                                "USUARIO_SQL_SERVER, FECHA_SERVIDOR_ULTIMA_MODIFICACION" & _
                                ")" & _
                                " VALUES (@ICUENTA, @NUMERO_CUENTA_TESORERIA, @DESCRIPCION, @STIPC, @IMONEDA," & _
                                "@TESORERIA, @TIPO_CUENTA, @ISUELDO_PRIMA_AGUI, @TES, @SALARIO_MINIMO, @NOMBRE_PC," & _
                                "@USUARIO_SQL_SERVER, @FECHA_SERVIDOR_ULTIMA_MODIFICACION" & _
                                ")"

                    ' NUMERO_CUENTA_TESORERIA is updated, not matched, so a changed account number
                    ' overwrites the local one under the same ICUENTA instead of creating a second
                    ' row.
                    SQL_INSERT = "" & _
                                              "BEGIN " & _
                                              "    UPDATE TABLA_CUENTAS_TESORERIA" & _
                                              "        SET " & _
                                              "        TABLA_CUENTAS_TESORERIA.NUMERO_CUENTA_TESORERIA=@NUMERO_CUENTA_TESORERIA," & _
                                              "        TABLA_CUENTAS_TESORERIA.DESCRIPCION=@DESCRIPCION," & _
                                              "        TABLA_CUENTAS_TESORERIA.STIPC=@STIPC," & _
                                              "        TABLA_CUENTAS_TESORERIA.IMONEDA=@IMONEDA," & _
                                              "        TABLA_CUENTAS_TESORERIA.TESORERIA=@TESORERIA," & _
                                              "        TABLA_CUENTAS_TESORERIA.TIPO_CUENTA=@TIPO_CUENTA," & _
                                              "        TABLA_CUENTAS_TESORERIA.ISUELDO_PRIMA_AGUI=@ISUELDO_PRIMA_AGUI," & _
                                              "        TABLA_CUENTAS_TESORERIA.TES=@TES," & _
                                              "        TABLA_CUENTAS_TESORERIA.SALARIO_MINIMO=@SALARIO_MINIMO," & _
                                              "        TABLA_CUENTAS_TESORERIA.NOMBRE_PC=@NOMBRE_PC," & _
                                              "        TABLA_CUENTAS_TESORERIA.FECHA_SERVIDOR_ULTIMA_MODIFICACION=@FECHA_SERVIDOR_ULTIMA_MODIFICACION" & _
                                              " WHERE TABLA_CUENTAS_TESORERIA.ICUENTA=@ICUENTA" & _
                                              "    IF @@ROWCOUNT = 0" & _
                                              "    BEGIN" & _
                                              "         " & SQL_INSERT & _
                                              "    END" & _
                                              " END "

                    ' Written on the local transaction.
                    Using cmd_upinst As New SqlCommand(SQL_INSERT, TRS_SQLSERVER_LOCALES.Connection, TRS_SQLSERVER_LOCALES)

                        cmd_upinst.Parameters.AddWithValue("@ICUENTA", rd("ICUENTA"))
                        cmd_upinst.Parameters.AddWithValue("@NUMERO_CUENTA_TESORERIA", rd("NUMERO_CUENTA_TESORERIA"))
                        cmd_upinst.Parameters.AddWithValue("@DESCRIPCION", rd("DESCRIPCION"))
                        cmd_upinst.Parameters.AddWithValue("@STIPC", rd("STIPC"))
                        ' IMONEDA is copied as a plain value; the currency it names comes from
                        ' APAREO_TIPOS_MONEDA, which this routine does not call.
                        cmd_upinst.Parameters.AddWithValue("@IMONEDA", rd("IMONEDA"))
                        cmd_upinst.Parameters.AddWithValue("@TESORERIA", rd("TESORERIA"))
                        cmd_upinst.Parameters.AddWithValue("@TIPO_CUENTA", rd("TIPO_CUENTA"))
                        cmd_upinst.Parameters.AddWithValue("@ISUELDO_PRIMA_AGUI", rd("ISUELDO_PRIMA_AGUI"))
                        cmd_upinst.Parameters.AddWithValue("@TES", rd("TES"))
                        cmd_upinst.Parameters.AddWithValue("@SALARIO_MINIMO", rd("SALARIO_MINIMO"))
                        ' Machine text written on insert and on update here, since the SET list
                        ' includes NOMBRE_PC.
                        cmd_upinst.Parameters.AddWithValue("@NOMBRE_PC", "SERVIDOR CENTRAL")
                        cmd_upinst.Parameters.AddWithValue("@USUARIO_SQL_SERVER", "SERVIDOR CENTRAL")
                        ' Copy-time stamp, evaluated per account.
                        cmd_upinst.Parameters.AddWithValue("@FECHA_SERVIDOR_ULTIMA_MODIFICACION", Dame_Fecha_y_Hora_SQLServer_Actual)

                        ' A failure ends the routine with earlier accounts pending locally.
                        cmd_upinst.ExecuteNonQuery()

                    End Using

                End While

                ' Closes the reader after the last account.
                rd.Close()

            End Using

        End Using

    End Sub

    ''' <summary>
    ''' Copies TABLA_IMPUESTOS_VENTAS, matching local rows on IVENTA. The update rewrites the
    ''' description, application type, percentage, rate columns and NOMBRE_PC, so after a pass the
    ''' local tax definitions are the central ones.
    ''' </summary>
    Public Sub APAREO_TABLA_IMPUESTOS_VENTAS(ByVal TRS_SQLSERVER_CENTRAL As SqlTransaction, ByVal TRS_SQLSERVER_LOCALES As SqlTransaction, ByVal actualizo_todo As Boolean)
        Dim SQL As String

        ' Full or incremental read chosen by actualizo_todo.
        If actualizo_todo Then
            SQL = "SELECT * FROM TABLA_IMPUESTOS_VENTAS"
        Else
            SQL = "SELECT * FROM TABLA_IMPUESTOS_VENTAS WHERE FECHA_ULTIMA_MODIFICACION >= @FECHA_ULTIMA_MODIFICACION"
        End If

        ' Central read enlisted in the central transaction.
        Using cmd As New SqlCommand(SQL, TRS_SQLSERVER_CENTRAL.Connection, TRS_SQLSERVER_CENTRAL)

            If Not actualizo_todo Then
                ' Cutoff from this PC's clock through Dame_Fecha; a rate changed centrally before
                ' it is copied only by a full pass.
                cmd.Parameters.AddWithValue("@FECHA_ULTIMA_MODIFICACION", Dame_Fecha(Now))
            End If

            ' The reader stays open while each tax is written through the local connection.
            Using rd As SqlDataReader = cmd.ExecuteReader

                While rd.Read

                    ' INSERT with IVENTA and USUARIO_SQL_SERVER added to the updated columns.
                    SQL_INSERT = "" & _
                                "INSERT INTO TABLA_IMPUESTOS_VENTAS(" & _
                                "IVENTA, DESCRIPCION, TIPO_APLICACION, PORCENTAJE_IVENTA, IVENTA_ALICUOTAS, " & _
                                "IVENTA_DGI_URUGUAY, IVENTA_DGI_ARGENTINA, NOMBRE_PC, " & _
                                "USUARIO_SQL_SERVER, FECHA_SERVIDOR_ULTIMA_MODIFICACION " & _
                                ") " & _
                                "VALUES " & _
                                "(@IVENTA, @DESCRIPCION, @TIPO_APLICACION, @PORCENTAJE_IVENTA, @IVENTA_ALICUOTAS, " & _
                                "@IVENTA_DGI_URUGUAY, @IVENTA_DGI_ARGENTINA, @NOMBRE_PC, " & _
                                "@USUARIO_SQL_SERVER, @FECHA_SERVIDOR_ULTIMA_MODIFICACION " & _
                                ")"

                    ' An existing IVENTA gives @@ROWCOUNT 1 and is overwritten; a new one gives 0
                    ' and is inserted. The per-country code columns are overwritten together with
                    ' the percentage.
                    SQL_INSERT = "" & _
                                              "BEGIN " & _
                                              "    UPDATE TABLA_IMPUESTOS_VENTAS" & _
                                              "        SET " & _
                                              "        TABLA_IMPUESTOS_VENTAS.DESCRIPCION=@DESCRIPCION," & _
                                              "        TABLA_IMPUESTOS_VENTAS.TIPO_APLICACION=@TIPO_APLICACION," & _
                                              "        TABLA_IMPUESTOS_VENTAS.PORCENTAJE_IVENTA=@PORCENTAJE_IVENTA," & _
                                              "        TABLA_IMPUESTOS_VENTAS.IVENTA_ALICUOTAS=@IVENTA_ALICUOTAS," & _
                                              "        TABLA_IMPUESTOS_VENTAS.IVENTA_DGI_URUGUAY=@IVENTA_DGI_URUGUAY," & _
                                              "        TABLA_IMPUESTOS_VENTAS.IVENTA_DGI_ARGENTINA=@IVENTA_DGI_ARGENTINA," & _
                                              "        TABLA_IMPUESTOS_VENTAS.NOMBRE_PC=@NOMBRE_PC," & _
                                              "        TABLA_IMPUESTOS_VENTAS.FECHA_SERVIDOR_ULTIMA_MODIFICACION=@FECHA_SERVIDOR_ULTIMA_MODIFICACION" & _
                                              " WHERE TABLA_IMPUESTOS_VENTAS.IVENTA=@IVENTA" & _
                                              "    IF @@ROWCOUNT = 0" & _
                                              "    BEGIN" & _
                                              "         " & SQL_INSERT & _
                                              "    END" & _
                                              " END "

                    ' Written on the local transaction.
                    Using cmd_upinst As New SqlCommand(SQL_INSERT, TRS_SQLSERVER_LOCALES.Connection, TRS_SQLSERVER_LOCALES)

                        cmd_upinst.Parameters.AddWithValue("@IVENTA", rd("IVENTA"))
                        cmd_upinst.Parameters.AddWithValue("@DESCRIPCION", rd("DESCRIPCION"))
                        cmd_upinst.Parameters.AddWithValue("@TIPO_APLICACION", rd("TIPO_APLICACION"))
                        ' PORCENTAJE_IVENTA is passed with the type the reader returns, so the
                        ' local percentage keeps the central precision.
                        cmd_upinst.Parameters.AddWithValue("@PORCENTAJE_IVENTA", rd("PORCENTAJE_IVENTA"))
                        cmd_upinst.Parameters.AddWithValue("@IVENTA_ALICUOTAS", rd("IVENTA_ALICUOTAS"))
                        cmd_upinst.Parameters.AddWithValue("@IVENTA_DGI_URUGUAY", rd("IVENTA_DGI_URUGUAY"))
                        cmd_upinst.Parameters.AddWithValue("@IVENTA_DGI_ARGENTINA", rd("IVENTA_DGI_ARGENTINA"))
                        ' Machine text written on both paths, since NOMBRE_PC is in the SET list.
                        cmd_upinst.Parameters.AddWithValue("@NOMBRE_PC", "SERVIDOR CENTRAL")
                        cmd_upinst.Parameters.AddWithValue("@USUARIO_SQL_SERVER", "SERVIDOR CENTRAL")
                        ' Copy-time stamp, evaluated per tax.
                        cmd_upinst.Parameters.AddWithValue("@FECHA_SERVIDOR_ULTIMA_MODIFICACION", Dame_Fecha_y_Hora_SQLServer_Actual)

                        ' Any error leaves the loop with earlier taxes pending locally.
                        cmd_upinst.ExecuteNonQuery()

                    End Using

                End While

                ' Closes the reader after the last tax.
                rd.Close()

            End Using

        End Using

    End Sub

    ''' <summary>
    ''' Copies TABLA_CUENTAS_COSTOS, which this routine handles only through CODIGO_CUENTA and the
    ''' audit columns. For an existing code the UPDATE only restamps NOMBRE_PC and
    ''' FECHA_SERVIDOR_ULTIMA_MODIFICACION. Its real effect is that the local table ends up holding
    ''' every central code that was read.
    ''' </summary>
    Public Sub APAREO_TABLA_CUENTAS_COSTOS(ByVal TRS_SQLSERVER_CENTRAL As SqlTransaction, ByVal TRS_SQLSERVER_LOCALES As SqlTransaction, ByVal actualizo_todo As Boolean)
        Dim SQL As String

        ' Full or incremental read chosen by actualizo_todo.
        If actualizo_todo Then
            SQL = "SELECT * FROM TABLA_CUENTAS_COSTOS"
        Else
            SQL = "SELECT * FROM TABLA_CUENTAS_COSTOS WHERE FECHA_ULTIMA_MODIFICACION >= @FECHA_ULTIMA_MODIFICACION"
        End If

        ' Central read enlisted in the central transaction.
        Using cmd As New SqlCommand(SQL, TRS_SQLSERVER_CENTRAL.Connection, TRS_SQLSERVER_CENTRAL)

            If Not actualizo_todo Then
                ' Cutoff from this PC's clock through Dame_Fecha.
                cmd.Parameters.AddWithValue("@FECHA_ULTIMA_MODIFICACION", Dame_Fecha(Now))
            End If

            ' The reader stays open while each code is written through the local connection.
            Using rd As SqlDataReader = cmd.ExecuteReader

                While rd.Read

                    ' The INSERT writes the code and the three audit columns; any other local
                    ' column of a new row is left to its default.
                    SQL_INSERT = "" & _
                                "INSERT INTO TABLA_CUENTAS_COSTOS(" & _
                                "CODIGO_CUENTA, NOMBRE_PC, USUARIO_SQL_SERVER," & _
                                "FECHA_SERVIDOR_ULTIMA_MODIFICACION" & _
                                ")" & _
                                " VALUES (@CODIGO_CUENTA, @NOMBRE_PC, @USUARIO_SQL_SERVER," & _
                                "@FECHA_SERVIDOR_ULTIMA_MODIFICACION" & _
                                ")"

                    ' Example: central code '5.1' present locally gives @@ROWCOUNT 1 and only the
                    ' stamp changes; absent gives 0 and the code is inserted.
                    SQL_INSERT = "" & _
                                              "BEGIN " & _
                                              "    UPDATE TABLA_CUENTAS_COSTOS" & _
                                              "        SET " & _
                                              "        TABLA_CUENTAS_COSTOS.NOMBRE_PC=@NOMBRE_PC," & _
                                              "        TABLA_CUENTAS_COSTOS.FECHA_SERVIDOR_ULTIMA_MODIFICACION=@FECHA_SERVIDOR_ULTIMA_MODIFICACION" & _
                                              " WHERE TABLA_CUENTAS_COSTOS.CODIGO_CUENTA=@CODIGO_CUENTA" & _
                                              "    IF @@ROWCOUNT = 0" & _
                                              "    BEGIN" & _
                                              "         " & SQL_INSERT & _
                                              "    END" & _
                                              " END "

                    ' Written on the local transaction.
                    Using cmd_upinst As New SqlCommand(SQL_INSERT, TRS_SQLSERVER_LOCALES.Connection, TRS_SQLSERVER_LOCALES)

                        ' CODIGO_CUENTA is the only central value copied; everything else written
                        ' comes from this routine.
                        cmd_upinst.Parameters.AddWithValue("@CODIGO_CUENTA", rd("CODIGO_CUENTA"))
                        ' Machine text written on both paths.
                        cmd_upinst.Parameters.AddWithValue("@NOMBRE_PC", "SERVIDOR CENTRAL")
                        cmd_upinst.Parameters.AddWithValue("@USUARIO_SQL_SERVER", "SERVIDOR CENTRAL")
                        ' Copy-time stamp, evaluated per code.
                        cmd_upinst.Parameters.AddWithValue("@FECHA_SERVIDOR_ULTIMA_MODIFICACION", Dame_Fecha_y_Hora_SQLServer_Actual)

                        ' A failure ends the routine with earlier codes pending locally.
                        cmd_upinst.ExecuteNonQuery()

                    End Using

                End While

                ' Closes the reader after the last code.
                rd.Close()

            End Using

        End Using

    End Sub

    ''' <summary>
    ''' Copies TABLA_CENTROS_COSTO, matching local rows on CENTRO_COSTO and overwriting DESCRIPCION
    ''' and NOMBRE_PC on update.
    ''' </summary>
    Public Sub APAREO_TABLA_CENTROS_COSTO(ByVal TRS_SQLSERVER_CENTRAL As SqlTransaction, ByVal TRS_SQLSERVER_LOCALES As SqlTransaction, ByVal actualizo_todo As Boolean)
        Dim SQL As String

        ' Full or incremental read chosen by actualizo_todo.
        If actualizo_todo Then
            SQL = "SELECT * FROM TABLA_CENTROS_COSTO"
        Else
            SQL = "SELECT * FROM TABLA_CENTROS_COSTO WHERE FECHA_ULTIMA_MODIFICACION >= @FECHA_ULTIMA_MODIFICACION"
        End If

        ' Central read enlisted in the central transaction.
        Using cmd As New SqlCommand(SQL, TRS_SQLSERVER_CENTRAL.Connection, TRS_SQLSERVER_CENTRAL)

            If Not actualizo_todo Then
                ' Cutoff from this PC's clock through Dame_Fecha.
                cmd.Parameters.AddWithValue("@FECHA_ULTIMA_MODIFICACION", Dame_Fecha(Now))
            End If

            ' The reader stays open while each cost centre is written through the local
            ' connection.
            Using rd As SqlDataReader = cmd.ExecuteReader

                While rd.Read

                    ' INSERT with CENTRO_COSTO and USUARIO_SQL_SERVER beyond the updated columns.
                    SQL_INSERT = "" & _
                                "INSERT INTO TABLA_CENTROS_COSTO(" & _
                                "CENTRO_COSTO, DESCRIPCION, NOMBRE_PC, USUARIO_SQL_SERVER," & _
                                "FECHA_SERVIDOR_ULTIMA_MODIFICACION" & _
                                ")" & _
                                " VALUES (@CENTRO_COSTO, @DESCRIPCION, @NOMBRE_PC, @USUARIO_SQL_SERVER," & _
                                "@FECHA_SERVIDOR_ULTIMA_MODIFICACION" & _
                                ")"

                    ' A renamed cost centre keeps its CENTRO_COSTO, so only its local DESCRIPCION
                    ' changes; a new code takes the INSERT branch.
                    SQL_INSERT = "" & _
                                              "BEGIN " & _
                                              "    UPDATE TABLA_CENTROS_COSTO" & _
                                              "        SET " & _
                                              "        TABLA_CENTROS_COSTO.DESCRIPCION=@DESCRIPCION," & _
                                              "        TABLA_CENTROS_COSTO.NOMBRE_PC=@NOMBRE_PC," & _
                                              "        TABLA_CENTROS_COSTO.FECHA_SERVIDOR_ULTIMA_MODIFICACION=@FECHA_SERVIDOR_ULTIMA_MODIFICACION" & _
                                              " WHERE TABLA_CENTROS_COSTO.CENTRO_COSTO=@CENTRO_COSTO" & _
                                              "    IF @@ROWCOUNT = 0" & _
                                              "    BEGIN" & _
                                              "         " & SQL_INSERT & _
                                              "    END" & _
                                              " END "

                    ' Written on the local transaction.
                    Using cmd_upinst As New SqlCommand(SQL_INSERT, TRS_SQLSERVER_LOCALES.Connection, TRS_SQLSERVER_LOCALES)

                        cmd_upinst.Parameters.AddWithValue("@CENTRO_COSTO", rd("CENTRO_COSTO"))
                        cmd_upinst.Parameters.AddWithValue("@DESCRIPCION", rd("DESCRIPCION"))
                        ' Machine text written on both paths.
                        cmd_upinst.Parameters.AddWithValue("@NOMBRE_PC", "SERVIDOR CENTRAL")
                        cmd_upinst.Parameters.AddWithValue("@USUARIO_SQL_SERVER", "SERVIDOR CENTRAL")
                        ' Copy-time stamp, evaluated per cost centre.
                        cmd_upinst.Parameters.AddWithValue("@FECHA_SERVIDOR_ULTIMA_MODIFICACION", Dame_Fecha_y_Hora_SQLServer_Actual)

                        ' Any error leaves the loop with earlier rows pending locally.
                        cmd_upinst.ExecuteNonQuery()

                    End Using

                End While

                ' Closes the reader after the last cost centre.
                rd.Close()

            End Using

        End Using

    End Sub

    ''' <summary>
    ''' Copies TABLA_ACTIVIDADES, matching local rows on IACTIVIDAD and overwriting DESCRIPCION and
    ''' NOMBRE_PC on update.
    ''' </summary>
    Public Sub APAREO_TABLA_ACTIVIDADES(ByVal TRS_SQLSERVER_CENTRAL As SqlTransaction, ByVal TRS_SQLSERVER_LOCALES As SqlTransaction, ByVal actualizo_todo As Boolean)
        Dim SQL As String

        ' Full or incremental read chosen by actualizo_todo.
        If actualizo_todo Then
            SQL = "SELECT * FROM TABLA_ACTIVIDADES"
        Else
            SQL = "SELECT * FROM TABLA_ACTIVIDADES WHERE FECHA_ULTIMA_MODIFICACION >= @FECHA_ULTIMA_MODIFICACION"
        End If

        ' Central read enlisted in the central transaction.
        Using cmd As New SqlCommand(SQL, TRS_SQLSERVER_CENTRAL.Connection, TRS_SQLSERVER_CENTRAL)

            If Not actualizo_todo Then
                ' Cutoff from this PC's clock through Dame_Fecha.
                cmd.Parameters.AddWithValue("@FECHA_ULTIMA_MODIFICACION", Dame_Fecha(Now))
            End If

            ' The reader stays open while each activity is written through the local connection.
            Using rd As SqlDataReader = cmd.ExecuteReader

                While rd.Read

                    ' INSERT with IACTIVIDAD and USUARIO_SQL_SERVER beyond the updated columns.
                    SQL_INSERT = "" & _
                                "INSERT INTO TABLA_ACTIVIDADES(" & _
                                "IACTIVIDAD, DESCRIPCION, NOMBRE_PC, USUARIO_SQL_SERVER," & _
                                "FECHA_SERVIDOR_ULTIMA_MODIFICACION" & _
                                ")" & _
                                " VALUES (@IACTIVIDAD, @DESCRIPCION, @NOMBRE_PC, @USUARIO_SQL_SERVER," & _
                                "@FECHA_SERVIDOR_ULTIMA_MODIFICACION" & _
                                ")"

                    ' Match on IACTIVIDAD; @@ROWCOUNT 0 sends the activity to the INSERT.
                    SQL_INSERT = "" & _
                                              "BEGIN " & _
                                              "    UPDATE TABLA_ACTIVIDADES" & _
                                              "        SET " & _
                                              "        TABLA_ACTIVIDADES.DESCRIPCION=@DESCRIPCION," & _
                                              "        TABLA_ACTIVIDADES.NOMBRE_PC=@NOMBRE_PC," & _
                                              "        TABLA_ACTIVIDADES.FECHA_SERVIDOR_ULTIMA_MODIFICACION=@FECHA_SERVIDOR_ULTIMA_MODIFICACION" & _
                                              " WHERE TABLA_ACTIVIDADES.IACTIVIDAD=@IACTIVIDAD" & _
                                              "    IF @@ROWCOUNT = 0" & _
                                              "    BEGIN" & _
                                              "         " & SQL_INSERT & _
                                              "    END" & _
                                              " END "

                    ' Written on the local transaction.
                    Using cmd_upinst As New SqlCommand(SQL_INSERT, TRS_SQLSERVER_LOCALES.Connection, TRS_SQLSERVER_LOCALES)

                        cmd_upinst.Parameters.AddWithValue("@IACTIVIDAD", rd("IACTIVIDAD"))
                        cmd_upinst.Parameters.AddWithValue("@DESCRIPCION", rd("DESCRIPCION"))
                        ' Machine text written on both paths.
                        cmd_upinst.Parameters.AddWithValue("@NOMBRE_PC", "SERVIDOR CENTRAL")
                        cmd_upinst.Parameters.AddWithValue("@USUARIO_SQL_SERVER", "SERVIDOR CENTRAL")
                        ' Copy-time stamp, evaluated per activity.
                        cmd_upinst.Parameters.AddWithValue("@FECHA_SERVIDOR_ULTIMA_MODIFICACION", Dame_Fecha_y_Hora_SQLServer_Actual)

                        ' A failure ends the routine with earlier activities pending locally.
                        cmd_upinst.ExecuteNonQuery()

                    End Using

                End While

                ' Closes the reader after the last activity.
                rd.Close()

            End Using

        End Using

    End Sub

    ''' <summary>
    ''' Copies TABLA_PUNTOS_VENTA, matching local rows on PUNTO_VENTA and overwriting DESCRIPCION
    ''' and NOMBRE_PC on update.
    ''' </summary>
    Public Sub APAREO_TABLA_PUNTOS_VENTA(ByVal TRS_SQLSERVER_CENTRAL As SqlTransaction, ByVal TRS_SQLSERVER_LOCALES As SqlTransaction, ByVal actualizo_todo As Boolean)
        Dim SQL As String

        ' Full or incremental read chosen by actualizo_todo.
        If actualizo_todo Then
            SQL = "SELECT * FROM TABLA_PUNTOS_VENTA"
        Else
            SQL = "SELECT * FROM TABLA_PUNTOS_VENTA WHERE FECHA_ULTIMA_MODIFICACION >= @FECHA_ULTIMA_MODIFICACION"
        End If

        ' Central read enlisted in the central transaction.
        Using cmd As New SqlCommand(SQL, TRS_SQLSERVER_CENTRAL.Connection, TRS_SQLSERVER_CENTRAL)

            If Not actualizo_todo Then
                ' Cutoff from this PC's clock through Dame_Fecha.
                cmd.Parameters.AddWithValue("@FECHA_ULTIMA_MODIFICACION", Dame_Fecha(Now))
            End If

            ' The reader stays open while each point of sale is written through the local
            ' connection.
            Using rd As SqlDataReader = cmd.ExecuteReader

                While rd.Read

                    ' INSERT with PUNTO_VENTA and USUARIO_SQL_SERVER beyond the updated columns.
                    SQL_INSERT = "" & _
                                "INSERT INTO TABLA_PUNTOS_VENTA(" & _
                                "PUNTO_VENTA, DESCRIPCION, NOMBRE_PC, USUARIO_SQL_SERVER," & _
                                "FECHA_SERVIDOR_ULTIMA_MODIFICACION" & _
                                ")" & _
                                " VALUES (@PUNTO_VENTA, @DESCRIPCION, @NOMBRE_PC, @USUARIO_SQL_SERVER," & _
                                "@FECHA_SERVIDOR_ULTIMA_MODIFICACION" & _
                                ")"

                    ' Match on PUNTO_VENTA; an unknown number is inserted, a known one gets the
                    ' central description.
                    SQL_INSERT = "" & _
                                              "BEGIN " & _
                                              "    UPDATE TABLA_PUNTOS_VENTA" & _
                                              "        SET " & _
                                              "        TABLA_PUNTOS_VENTA.DESCRIPCION=@DESCRIPCION," & _
                                              "        TABLA_PUNTOS_VENTA.NOMBRE_PC=@NOMBRE_PC," & _
                                              "        TABLA_PUNTOS_VENTA.FECHA_SERVIDOR_ULTIMA_MODIFICACION=@FECHA_SERVIDOR_ULTIMA_MODIFICACION" & _
                                              " WHERE TABLA_PUNTOS_VENTA.PUNTO_VENTA=@PUNTO_VENTA" & _
                                              "    IF @@ROWCOUNT = 0" & _
                                              "    BEGIN" & _
                                              "         " & SQL_INSERT & _
                                              "    END" & _
                                              " END "

                    ' Written on the local transaction.
                    Using cmd_upinst As New SqlCommand(SQL_INSERT, TRS_SQLSERVER_LOCALES.Connection, TRS_SQLSERVER_LOCALES)

                        cmd_upinst.Parameters.AddWithValue("@PUNTO_VENTA", rd("PUNTO_VENTA"))
                        cmd_upinst.Parameters.AddWithValue("@DESCRIPCION", rd("DESCRIPCION"))
                        ' Machine text written on both paths.
                        cmd_upinst.Parameters.AddWithValue("@NOMBRE_PC", "SERVIDOR CENTRAL")
                        cmd_upinst.Parameters.AddWithValue("@USUARIO_SQL_SERVER", "SERVIDOR CENTRAL")
                        ' Copy-time stamp, evaluated per point of sale.
                        cmd_upinst.Parameters.AddWithValue("@FECHA_SERVIDOR_ULTIMA_MODIFICACION", Dame_Fecha_y_Hora_SQLServer_Actual)

                        ' Any error leaves the loop with earlier rows pending locally.
                        cmd_upinst.ExecuteNonQuery()

                    End Using

                End While

                ' Closes the reader after the last point of sale.
                rd.Close()

            End Using

        End Using

    End Sub

    ''' <summary>
    ''' Copies TABLA_CAJAS_MEDIOS_PAGO, matching local rows on PUNTO_VENTA plus CAJA_DESCRIPCION.
    ''' Because the description is part of the key, a till renamed centrally arrives as a new local
    ''' row. The row under the old name stays, since nothing here deletes.
    ''' </summary>
    Public Sub APAREO_TABLA_CAJAS_MEDIOS_PAGO(ByVal TRS_SQLSERVER_CENTRAL As SqlTransaction, ByVal TRS_SQLSERVER_LOCALES As SqlTransaction, ByVal actualizo_todo As Boolean)
        Dim SQL As String

        ' Full or incremental read chosen by actualizo_todo.
        If actualizo_todo Then
            SQL = "SELECT * FROM TABLA_CAJAS_MEDIOS_PAGO"
        Else
            SQL = "SELECT * FROM TABLA_CAJAS_MEDIOS_PAGO WHERE FECHA_ULTIMA_MODIFICACION >= @FECHA_ULTIMA_MODIFICACION"
        End If

        ' Central read enlisted in the central transaction.
        Using cmd As New SqlCommand(SQL, TRS_SQLSERVER_CENTRAL.Connection, TRS_SQLSERVER_CENTRAL)

            If Not actualizo_todo Then
                ' Cutoff from this PC's clock through Dame_Fecha.
                cmd.Parameters.AddWithValue("@FECHA_ULTIMA_MODIFICACION", Dame_Fecha(Now))
            End If

            ' The reader stays open while each till row is written through the local connection.
            Using rd As SqlDataReader = cmd.ExecuteReader

                While rd.Read

                    ' INSERT with the two key columns and USUARIO_SQL_SERVER beyond the updated
                    ' columns.
                    SQL_INSERT = "" & _
                                "INSERT INTO TABLA_CAJAS_MEDIOS_PAGO(" & _
                                "PUNTO_VENTA, CAJA_DESCRIPCION, MEDIO_PAGO, ICUENTA_TESORERIA, NUMERO_CUENTA, NOMBRE_PC," & _
                                "USUARIO_SQL_SERVER, FECHA_SERVIDOR_ULTIMA_MODIFICACION" & _
                                ")" & _
                                " VALUES (@PUNTO_VENTA, @CAJA_DESCRIPCION, @MEDIO_PAGO, @ICUENTA_TESORERIA, @NUMERO_CUENTA, @NOMBRE_PC," & _
                                "@USUARIO_SQL_SERVER, @FECHA_SERVIDOR_ULTIMA_MODIFICACION" & _
                                ")"

                    ' Example: central point of sale 2 with till 'CAJA 1' updates the local row
                    ' with both values if it exists (@@ROWCOUNT 1); otherwise @@ROWCOUNT is 0 and
                    ' it is inserted. MEDIO_PAGO, ICUENTA_TESORERIA and NUMERO_CUENTA are
                    ' overwritten together.
                    SQL_INSERT = "" & _
                                              "BEGIN " & _
                                              "    UPDATE TABLA_CAJAS_MEDIOS_PAGO" & _
                                              "        SET " & _
                                              "        TABLA_CAJAS_MEDIOS_PAGO.MEDIO_PAGO=@MEDIO_PAGO," & _
                                              "        TABLA_CAJAS_MEDIOS_PAGO.ICUENTA_TESORERIA=@ICUENTA_TESORERIA," & _
                                              "        TABLA_CAJAS_MEDIOS_PAGO.NUMERO_CUENTA=@NUMERO_CUENTA," & _
                                              "        TABLA_CAJAS_MEDIOS_PAGO.NOMBRE_PC=@NOMBRE_PC," & _
                                              "        TABLA_CAJAS_MEDIOS_PAGO.FECHA_SERVIDOR_ULTIMA_MODIFICACION=@FECHA_SERVIDOR_ULTIMA_MODIFICACION" & _
                                              " WHERE TABLA_CAJAS_MEDIOS_PAGO.PUNTO_VENTA=@PUNTO_VENTA AND TABLA_CAJAS_MEDIOS_PAGO.CAJA_DESCRIPCION=@CAJA_DESCRIPCION" & _
                                              "    IF @@ROWCOUNT = 0" & _
                                              "    BEGIN" & _
                                              "         " & SQL_INSERT & _
                                              "    END" & _
                                              " END "

                    ' Written on the local transaction.
                    Using cmd_upinst As New SqlCommand(SQL_INSERT, TRS_SQLSERVER_LOCALES.Connection, TRS_SQLSERVER_LOCALES)

                        cmd_upinst.Parameters.AddWithValue("@PUNTO_VENTA", rd("PUNTO_VENTA"))
                        ' CAJA_DESCRIPCION is matched with =, so the comparison follows the local
                        ' column's collation for case and trailing spaces.
                        cmd_upinst.Parameters.AddWithValue("@CAJA_DESCRIPCION", rd("CAJA_DESCRIPCION"))
                        cmd_upinst.Parameters.AddWithValue("@MEDIO_PAGO", rd("MEDIO_PAGO"))
                        cmd_upinst.Parameters.AddWithValue("@ICUENTA_TESORERIA", rd("ICUENTA_TESORERIA"))
                        cmd_upinst.Parameters.AddWithValue("@NUMERO_CUENTA", rd("NUMERO_CUENTA"))
                        ' Machine text written on both paths.
                        cmd_upinst.Parameters.AddWithValue("@NOMBRE_PC", "SERVIDOR CENTRAL")
                        cmd_upinst.Parameters.AddWithValue("@USUARIO_SQL_SERVER", "SERVIDOR CENTRAL")
                        ' Copy-time stamp, evaluated per till row.
                        cmd_upinst.Parameters.AddWithValue("@FECHA_SERVIDOR_ULTIMA_MODIFICACION", Dame_Fecha_y_Hora_SQLServer_Actual)

                        ' A failure ends the routine with earlier rows pending locally.
                        cmd_upinst.ExecuteNonQuery()

                    End Using

                End While

                ' Closes the reader after the last till row.
                rd.Close()

            End Using

        End Using

    End Sub

    ''' <summary>
    ''' Copies TIPOS_MONEDA, matching local rows on MONEDA. There is no actualizo_todo argument, so
    ''' every central currency is read on every call. Only MONEDA, DESCRIPCION and TIPO_CAMBIO are
    ''' written, with no audit columns. Any other local column, such as CODIGO_AFIP read by
    ''' WS_DATA_TABLE_TIPOS_MONEDA, is untouched on update and not set by this INSERT.
    ''' </summary>
    Public Sub APAREO_TIPOS_MONEDA(ByVal TRS_SQLSERVER_CENTRAL As SqlTransaction, ByVal TRS_SQLSERVER_LOCALES As SqlTransaction)
        Dim SQL As String = "SELECT * FROM TIPOS_MONEDA"

        ' Central read enlisted in the central transaction, with no date filter.
        Using cmd As New SqlCommand(SQL, TRS_SQLSERVER_CENTRAL.Connection, TRS_SQLSERVER_CENTRAL)

            ' The reader stays open while each currency is written through the local connection.
            Using rd As SqlDataReader = cmd.ExecuteReader

                While rd.Read

                    ' The INSERT names only the three copied columns; a new local currency gets
                    ' every other column from its default.
                    SQL_INSERT = "" & _
                                "INSERT INTO TIPOS_MONEDA(" & _
                                "MONEDA, DESCRIPCION, TIPO_CAMBIO" & _
                                ")" & _
                                " VALUES (@MONEDA, @DESCRIPCION, @TIPO_CAMBIO" & _
                                ")"

                    ' An existing MONEDA gets the central DESCRIPCION and TIPO_CAMBIO (@@ROWCOUNT
                    ' 1); a new one is inserted (@@ROWCOUNT 0).
                    SQL_INSERT = "" & _
                                              "BEGIN " & _
                                              "    UPDATE TIPOS_MONEDA" & _
                                              "        SET " & _
                                              "        TIPOS_MONEDA.DESCRIPCION=@DESCRIPCION," & _
                                              "        TIPOS_MONEDA.TIPO_CAMBIO=@TIPO_CAMBIO" & _
                                              " WHERE TIPOS_MONEDA.MONEDA=@MONEDA" & _
                                              "    IF @@ROWCOUNT = 0" & _
                                              "    BEGIN" & _
                                              "         " & SQL_INSERT & _
                                              "    END" & _
                                              " END "

                    ' Written on the local transaction.
                    Using cmd_upinst As New SqlCommand(SQL_INSERT, TRS_SQLSERVER_LOCALES.Connection, TRS_SQLSERVER_LOCALES)

                        cmd_upinst.Parameters.AddWithValue("@MONEDA", rd("MONEDA"))
                        cmd_upinst.Parameters.AddWithValue("@DESCRIPCION", rd("DESCRIPCION"))
                        ' The central exchange rate replaces the local one on every call, since
                        ' this copy is never filtered by date.
                        cmd_upinst.Parameters.AddWithValue("@TIPO_CAMBIO", rd("TIPO_CAMBIO"))

                        ' A failure ends the routine with earlier currencies pending locally.
                        cmd_upinst.ExecuteNonQuery()

                    End Using
                End While

                ' Closes the reader after the last currency.
                rd.Close()

            End Using

        End Using

    End Sub

    ''' <summary>
    ''' Copies TABLA_CONSTANTES, reading every central row. Its batch has no key: the UPDATE has no
    ''' WHERE clause, so it sets IFRECHA on every local row. The INSERT runs only while the local
    ''' table is empty, and BASE_DATOS_DINAMICA is written only by that INSERT.
    ''' </summary>
    Public Sub APAREO_TABLA_CONSTANTES(ByVal TRS_SQLSERVER_CENTRAL As SqlTransaction, ByVal TRS_SQLSERVER_LOCALES As SqlTransaction)

        ' A local variable that hides the module field of the same name, so this routine neither
        ' reads nor changes the shared text.
        Dim SQL_INSERT As String

        ' The whole central table, with no date filter and no ORDER BY.
        Dim SQL As String = "SELECT * FROM TABLA_CONSTANTES"

        ' Central read enlisted in the central transaction.
        Using cmd As New SqlCommand(SQL, TRS_SQLSERVER_CENTRAL.Connection, TRS_SQLSERVER_CENTRAL)

            ' The reader stays open while each row is written through the local connection.
            Using rd As SqlDataReader = cmd.ExecuteReader

                While rd.Read

                    ' Both columns are inserted, but only when the UPDATE found no local row.
                    SQL_INSERT = "" & _
                                "INSERT INTO TABLA_CONSTANTES(" & _
                                "IFRECHA,BASE_DATOS_DINAMICA" & _
                                ")" & _
                                " VALUES (@IFRECHA, @BASE_DATOS_DINAMICA" & _
                                ")"

                    ' Example: local table empty and one central row: the UPDATE changes 0 rows
                    ' and the INSERT adds both values. Local table with one row: IFRECHA is
                    ' overwritten and the local BASE_DATOS_DINAMICA stays as it was. With several
                    ' central rows every local row ends with the IFRECHA of whichever central row
                    ' is read last, and the SELECT fixes no order.
                    SQL_INSERT = "" & _
                                              "BEGIN " & _
                                              "    UPDATE TABLA_CONSTANTES" & _
                                              "        SET " & _
                                              "        TABLA_CONSTANTES.IFRECHA=@IFRECHA" & _
                                              "    IF @@ROWCOUNT = 0" & _
                                              "    BEGIN" & _
                                              "         " & SQL_INSERT & _
                                              "    END" & _
                                              " END "

                    ' Written on the local transaction.
                    Using cmd_upinst As New SqlCommand(SQL_INSERT, TRS_SQLSERVER_LOCALES.Connection, TRS_SQLSERVER_LOCALES)

                        cmd_upinst.Parameters.AddWithValue("@IFRECHA", rd("IFRECHA"))
                        ' This parameter is used only by the INSERT branch; on the update path its
                        ' value is sent but not written.
                        cmd_upinst.Parameters.AddWithValue("@BASE_DATOS_DINAMICA", rd("BASE_DATOS_DINAMICA"))
                        ' A failure ends the routine, leaving any earlier write pending in the
                        ' local transaction.
                        cmd_upinst.ExecuteNonQuery()
                    End Using
                End While

                ' Closes the reader after the last central row.
                rd.Close()

            End Using

        End Using

    End Sub

End Module
