' Brings a SQL Server database's schema and reference data forward one step per method, from
' version 201 to 214. Each ActualizaVersionBaseNNN receives an open SqlTransaction and runs every
' command on trs.Connection inside it. Each method sends ALTER TABLE and UPDATE commands, or hands
' table creation and seeding to Fenix_Datos_GT objects. It then passes its own version number, a
' version date and a detail text to oVERSION.UPDATE_VERSION and INSERT_HISTORIAL_VERSION. Those
' two calls come last, so an exception from an earlier statement leaves the method before them,
' unless a Try discards it. Steps depend on earlier ones: 205 reads and then drops the
' TABLA_PROVEEDORES.NUMERO_OPERADOR_INYM column that 201 adds, so the methods have to run in
' ascending order.
Partial Public Module VERSION0100

    Public Sub ActualizaVersionBase214(ByVal trs As SqlClient.SqlTransaction)

        ' The number handed to both version calls at the end, one above the number used by
        ' ActualizaVersionBase213; it has to match the step the method performs.
        Dim VERSION As Integer = 214
        Dim o_fecha_version As DateTime = #8/18/2017#
        ' s_detalle goes only to INSERT_HISTORIAL_VERSION and is never part of the SQL sent here.
        Dim s_detalle As String = "Campo nombre en medios de pago."

        ' No default is given and no UPDATE follows, so every existing payment-method row holds
        ' NULL in the new NOMBRE column.
        Using cmd As New SqlClient.SqlCommand("ALTER TABLE TABLA_MEDIOS_PAGO ADD NOMBRE NVARCHAR(40)", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using

        ' These calls are reached only if the ALTER did not throw. INSERT_HISTORIAL_VERSION also
        ' receives Application.ProductVersion, the version of the running program, next to the
        ' database version number.
        Call Fenix_Datos_GT.oVERSION.UPDATE_VERSION(trs, VERSION, o_fecha_version)
        Call Fenix_Datos_GT.oVERSION.INSERT_HISTORIAL_VERSION(trs, VERSION, Application.ProductVersion, o_fecha_version, s_detalle)

    End Sub

    Public Sub ActualizaVersionBase213(ByVal trs As SqlClient.SqlTransaction)

        Dim VERSION As Integer = 213
        Dim o_fecha_version As DateTime = #8/18/2017#
        Dim s_detalle As String = "Campo nombre en medios de pago."

        'agrego los condicion en las empresas
        Call Fenix_Datos_GT.oTIPOS_CONDICION_IVA_EMPRESA.INICIALIZA(trs)

        ' CStr(CByte(99)) yields the text "99", so the statement sent is "UPDATE TABLA_PROVEEDORES
        ' SET CONDICION_IVA = 99 WHERE CONDICION_IVA = 5". The next statement applies the same
        ' pair to COMPRAS_FACTURAS, so suppliers and purchase invoices end up on the same codes.
        Using cmd As New SqlClient.SqlCommand("UPDATE TABLA_PROVEEDORES SET CONDICION_IVA = " & CStr(CByte(99)) & " WHERE CONDICION_IVA = 5", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using

        Using cmd As New SqlClient.SqlCommand("UPDATE COMPRAS_FACTURAS SET CONDICION_IVA = " & CStr(CByte(99)) & " WHERE CONDICION_IVA = 5", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using

        ' Second remap, 10 to 8, again for suppliers and then invoices. Neither target equals the
        ' other remap's source (99 is not 10, and 8 is not 5), so the four updates give the same
        ' result in any order. A new remap whose target is another remap's source would make the
        ' order matter.
        Using cmd As New SqlClient.SqlCommand("UPDATE TABLA_PROVEEDORES SET CONDICION_IVA = " & CStr(CByte(8)) & " WHERE CONDICION_IVA = 10", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using

        Using cmd As New SqlClient.SqlCommand("UPDATE COMPRAS_FACTURAS SET CONDICION_IVA = " & CStr(CByte(8)) & " WHERE CONDICION_IVA = 10", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using

        'Ajusto modelo de facturas
        Using cmd As New SqlClient.SqlCommand("UPDATE COMPRAS_FACTURAS_ITEMS SET COMPRAS_FACTURAS_ITEMS.IMPORTE_GRAVADO = COMPRAS_FACTURAS_ITEMS.IMPORTE_TOTAL FROM COMPRAS_FACTURAS_ITEMS INNER JOIN COMPRAS_FACTURAS ON COMPRAS_FACTURAS.REGISTRO_CUIT = COMPRAS_FACTURAS_ITEMS.REGISTRO_CUIT AND COMPRAS_FACTURAS.REGISTRO = COMPRAS_FACTURAS_ITEMS.REGISTRO WHERE COMPRAS_FACTURAS.LETRA = 'C'", trs.Connection, trs)
            ' Each item of an invoice with LETRA 'C' is matched to its header on both
            ' REGISTRO_CUIT and REGISTRO. The whole item total becomes the taxed amount, and the
            ' next statement zeroes the exempt amount for the same items.
            cmd.ExecuteNonQuery()
        End Using

        Using cmd As New SqlClient.SqlCommand("UPDATE COMPRAS_FACTURAS_ITEMS SET COMPRAS_FACTURAS_ITEMS.IMPORTE_EXENTO = 0 FROM COMPRAS_FACTURAS_ITEMS INNER JOIN COMPRAS_FACTURAS ON COMPRAS_FACTURAS.REGISTRO_CUIT = COMPRAS_FACTURAS_ITEMS.REGISTRO_CUIT AND COMPRAS_FACTURAS.REGISTRO = COMPRAS_FACTURAS_ITEMS.REGISTRO WHERE COMPRAS_FACTURAS.LETRA = 'C'", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using

        ' Header taxed amount is the total minus IIBB perception and internal taxes. For example,
        ' a total of 1000, a perception of 30 and internal taxes of 20 give 950. By SQL rules, a
        ' NULL in any of the three columns makes the result NULL.
        Using cmd As New SqlClient.SqlCommand("UPDATE COMPRAS_FACTURAS SET COMPRAS_FACTURAS.IMPORTE_GRAVADO = COMPRAS_FACTURAS.IMPORTE_TOTAL - COMPRAS_FACTURAS.IMPORTE_PERCEPCION_IIBB - COMPRAS_FACTURAS.IMPORTE_IMPUESTOS_INTERNOS WHERE COMPRAS_FACTURAS.LETRA = 'C'", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using

        ' Completes the LETRA 'C' adjustment on the header, matching the zeroed exempt amounts on
        ' its items.
        Using cmd As New SqlClient.SqlCommand("UPDATE COMPRAS_FACTURAS SET COMPRAS_FACTURAS.IMPORTE_EXENTO = 0 WHERE COMPRAS_FACTURAS.LETRA = 'C'", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using


        Call Fenix_Datos_GT.oVERSION.UPDATE_VERSION(trs, VERSION, o_fecha_version)
        Call Fenix_Datos_GT.oVERSION.INSERT_HISTORIAL_VERSION(trs, VERSION, Application.ProductVersion, o_fecha_version, s_detalle)

    End Sub

    Public Sub ActualizaVersionBase212(ByVal trs As SqlClient.SqlTransaction)

        ' No SQL is sent directly. The only data change is the INICIALIZA call on
        ' oTIPOS_MEDIO_PAGO, followed by the version calls for 212.
        Dim VERSION As Integer = 212
        Dim o_fecha_version As DateTime = #8/18/2017#
        Dim s_detalle As String = "Soporte a retención municipal sufrida."

        'agrego los medios de pago
        Call Fenix_Datos_GT.oTIPOS_MEDIO_PAGO.INICIALIZA(trs)

        Call Fenix_Datos_GT.oVERSION.UPDATE_VERSION(trs, VERSION, o_fecha_version)
        Call Fenix_Datos_GT.oVERSION.INSERT_HISTORIAL_VERSION(trs, VERSION, Application.ProductVersion, o_fecha_version, s_detalle)

    End Sub


    Public Sub ActualizaVersionBase211(ByVal trs As SqlClient.SqlTransaction)

        Dim VERSION As Integer = 211
        Dim o_fecha_version As DateTime = #6/21/2017#
        Dim s_detalle As String = "Nuevo campo SOLICITA_REINTEGRO_IMPUESTOS para VENTAS_FACTURAS para exportadores."

        ' Sent as its own command before the UPDATEs, so the new column already exists when they
        ' are compiled. ExecuteScalar is used, and its return value is not read.
        Using cmd As New SqlClient.SqlCommand("ALTER TABLE ASIENTOS_TESORERIA_CHEQUES_TERCEROS ADD NOMBRE NVARCHAR(50)", trs.Connection, trs)
            cmd.ExecuteScalar()
        End Using


        ' Copies NOMBRE from the treasury entry with the same REGISTRO_CUIT and REGISTRO. A cheque
        ' row with no matching entry gets NULL, and SQL Server raises an error if the subquery
        ' returns more than one row.
        Using cmd As New SqlClient.SqlCommand("UPDATE ASIENTOS_TESORERIA_CHEQUES_TERCEROS SET ASIENTOS_TESORERIA_CHEQUES_TERCEROS.NOMBRE = (SELECT NOMBRE FROM ASIENTOS_TESORERIA WHERE REGISTRO_CUIT = ASIENTOS_TESORERIA_CHEQUES_TERCEROS.REGISTRO_CUIT AND REGISTRO = ASIENTOS_TESORERIA_CHEQUES_TERCEROS.REGISTRO)", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using

        ' Second pass over the same table, which reads the names written by the previous
        ' statement, so it has to follow it. Each row takes the NOMBRE of a row with the same
        ' REGISTRO_CUIT, BANCO and NUMERO_CHEQUE and an IMPORTE of zero or more. For example, a
        ' cheque's negative-amount row takes the name of its positive-amount row. TOP 1 has no
        ' ORDER BY, so the chosen row among several is not fixed; with none, NOMBRE becomes NULL.
        Using cmd As New SqlClient.SqlCommand("UPDATE ASIENTOS_TESORERIA_CHEQUES_TERCEROS SET ASIENTOS_TESORERIA_CHEQUES_TERCEROS.NOMBRE = (SELECT TOP 1 NOMBRE FROM ASIENTOS_TESORERIA_CHEQUES_TERCEROS AS ASIENTOS_TESORERIA_CHQUES_TERCEROS1 WHERE ASIENTOS_TESORERIA_CHQUES_TERCEROS1.REGISTRO_CUIT = ASIENTOS_TESORERIA_CHEQUES_TERCEROS.REGISTRO_CUIT AND ASIENTOS_TESORERIA_CHQUES_TERCEROS1.BANCO = ASIENTOS_TESORERIA_CHEQUES_TERCEROS.BANCO AND ASIENTOS_TESORERIA_CHQUES_TERCEROS1.NUMERO_CHEQUE = ASIENTOS_TESORERIA_CHEQUES_TERCEROS.NUMERO_CHEQUE AND ASIENTOS_TESORERIA_CHQUES_TERCEROS1.IMPORTE >= 0)", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using


        Call Fenix_Datos_GT.oVERSION.UPDATE_VERSION(trs, VERSION, o_fecha_version)
        Call Fenix_Datos_GT.oVERSION.INSERT_HISTORIAL_VERSION(trs, VERSION, Application.ProductVersion, o_fecha_version, s_detalle)

    End Sub


    Public Sub ActualizaVersionBase210(ByVal trs As SqlClient.SqlTransaction)

        Dim VERSION As Integer = 210
        Dim o_fecha_version As DateTime = #6/21/2017#
        Dim s_detalle As String = "Nuevo campo SOLICITA_REINTEGRO_IMPUESTOS para VENTAS_FACTURAS para exportadores."

        ' The next statement sets this REAL column to 0 on all existing purchase invoices, so old
        ' rows read 0 rather than NULL.
        Using cmd As New SqlClient.SqlCommand("ALTER TABLE COMPRAS_FACTURAS ADD SOLICITAR_REINTEGRO_IVA REAL", trs.Connection, trs)
            cmd.ExecuteScalar()
        End Using

        Using cmd As New SqlClient.SqlCommand("UPDATE COMPRAS_FACTURAS SET SOLICITAR_REINTEGRO_IVA = 0", trs.Connection, trs)
            cmd.ExecuteScalar()
        End Using

        ' FECHA_VENCE gets no UPDATE, so existing invoices keep NULL in it.
        Using cmd As New SqlClient.SqlCommand("ALTER TABLE COMPRAS_FACTURAS ADD FECHA_VENCE DATE", trs.Connection, trs)
            cmd.ExecuteScalar()
        End Using

        Call Fenix_Datos_GT.oVERSION.UPDATE_VERSION(trs, VERSION, o_fecha_version)
        Call Fenix_Datos_GT.oVERSION.INSERT_HISTORIAL_VERSION(trs, VERSION, Application.ProductVersion, o_fecha_version, s_detalle)

    End Sub


    Public Sub ActualizaVersionBase209(ByVal trs As SqlClient.SqlTransaction)

        Dim VERSION As Integer = 209
        Dim o_fecha_version As DateTime = #5/26/2017#
        Dim s_detalle As String = "Nuevo campo CUIT CORREDOR y DENOMINACION CORREDOR E IVA COMISION para regimen informativo."

        ' Same add-then-fill pattern: the following UPDATE sets 0 on every existing invoice.
        Using cmd As New SqlClient.SqlCommand("ALTER TABLE COMPRAS_FACTURAS ADD IMPORTE_IVA_COMISION REAL", trs.Connection, trs)
            cmd.ExecuteScalar()
        End Using

        Using cmd As New SqlClient.SqlCommand("UPDATE COMPRAS_FACTURAS SET IMPORTE_IVA_COMISION = 0", trs.Connection, trs)
            cmd.ExecuteScalar()
        End Using


        Call Fenix_Datos_GT.oVERSION.UPDATE_VERSION(trs, VERSION, o_fecha_version)
        Call Fenix_Datos_GT.oVERSION.INSERT_HISTORIAL_VERSION(trs, VERSION, Application.ProductVersion, o_fecha_version, s_detalle)

    End Sub


    Public Sub ActualizaVersionBase208(ByVal trs As SqlClient.SqlTransaction)

        Dim VERSION As Integer = 208
        Dim o_fecha_version As DateTime = #5/26/2017#
        Dim s_detalle As String = "Nuevo campo CUIT CORREDOR y DENOMINACION CORREDOR para regimen informativo."

        Using cmd As New SqlClient.SqlCommand("ALTER TABLE COMPRAS_FACTURAS ADD CUIT_CORREDOR NVARCHAR(11)", trs.Connection, trs)
            cmd.ExecuteScalar()
        End Using

        ' Existing invoices get an empty string rather than NULL, so code reading CUIT_CORREDOR
        ' sees '' for rows that predate the column.
        Using cmd As New SqlClient.SqlCommand("UPDATE COMPRAS_FACTURAS SET CUIT_CORREDOR = ''", trs.Connection, trs)
            cmd.ExecuteScalar()
        End Using

        ' Same as CUIT_CORREDOR: added, then set to '' on every existing row by the following
        ' statement.
        Using cmd As New SqlClient.SqlCommand("ALTER TABLE COMPRAS_FACTURAS ADD DENOMINACION_CORREDOR NVARCHAR(30)", trs.Connection, trs)
            cmd.ExecuteScalar()
        End Using

        Using cmd As New SqlClient.SqlCommand("UPDATE COMPRAS_FACTURAS SET DENOMINACION_CORREDOR = ''", trs.Connection, trs)
            cmd.ExecuteScalar()
        End Using


        Call Fenix_Datos_GT.oVERSION.UPDATE_VERSION(trs, VERSION, o_fecha_version)
        Call Fenix_Datos_GT.oVERSION.INSERT_HISTORIAL_VERSION(trs, VERSION, Application.ProductVersion, o_fecha_version, s_detalle)

    End Sub


    Public Sub ActualizaVersionBase207(ByVal trs As SqlClient.SqlTransaction)

        Dim VERSION As Integer = 207
        Dim o_fecha_version As DateTime = #5/12/2017#
        Dim s_detalle As String = "Nuevo campo DIAS_DE_VIGENCIA en lista de precios."

        Call Fenix_Datos_GT.oTIPOS_CONCEPTO_COSTO.INICIALIZA(trs)

        ' REGISTRO_CUENTA_COSTO is not filled, so existing sale items keep NULL; only
        ' DIAS_VIGENCIA below receives a value.
        Using cmd As New SqlClient.SqlCommand("ALTER TABLE TABLA_ITEMS_VENTA ADD REGISTRO_CUENTA_COSTO INT", trs.Connection, trs)
            cmd.ExecuteScalar()
        End Using

        Using cmd As New SqlClient.SqlCommand("ALTER TABLE TABLA_LISTAS_PRECIOS ADD DIAS_VIGENCIA INT", trs.Connection, trs)
            cmd.ExecuteScalar()
        End Using

        ' Every existing price list gets 0 days of validity instead of NULL.
        Using cmd As New SqlClient.SqlCommand("UPDATE TABLA_LISTAS_PRECIOS SET DIAS_VIGENCIA = 0", trs.Connection, trs)
            cmd.ExecuteScalar()
        End Using


        Call Fenix_Datos_GT.oVERSION.UPDATE_VERSION(trs, VERSION, o_fecha_version)
        Call Fenix_Datos_GT.oVERSION.INSERT_HISTORIAL_VERSION(trs, VERSION, Application.ProductVersion, o_fecha_version, s_detalle)

    End Sub


    Public Sub ActualizaVersionBase206(ByVal trs As SqlClient.SqlTransaction)

        Dim VERSION As Integer = 206
        Dim o_fecha_version As DateTime = #4/26/2017#
        Dim s_detalle As String = "Tabla nueva ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IVA."

        ' The new table is created through the CREATE call alone; no rows are copied into it here.
        Call Fenix_Datos_GT.oASIENTOS_TESORERIA_RETENCION_PRACTICADA_IVA.CREATE(trs)

        Call Fenix_Datos_GT.oVERSION.UPDATE_VERSION(trs, VERSION, o_fecha_version)
        Call Fenix_Datos_GT.oVERSION.INSERT_HISTORIAL_VERSION(trs, VERSION, Application.ProductVersion, o_fecha_version, s_detalle)

    End Sub


    Public Sub ActualizaVersionBase205(ByVal trs As SqlClient.SqlTransaction)

        Dim VERSION As Integer = 205
        Dim o_fecha_version As DateTime = #4/20/2017#
        Dim s_detalle As String = "Tabla nueva TABLA_PROVEEDORES_OPERADOR_INYM."

        ' Both tables have to exist before the INSERT below fills TABLA_PROVEEDORES_OPERADOR_INYM.
        Call Fenix_Datos_GT.oTIPOS_OPERADOR_INYM.CREATE(trs)
        Call Fenix_Datos_GT.oTABLA_PROVEEDORES_OPERADOR_INYM.CREATE(trs)

        ' Copies each supplier's operator number with a fixed TIPO of 1. The <> '' test skips
        ' empty strings and also NULLs, because a comparison with NULL is never true. For example,
        ' suppliers holding 'A12', '' and NULL produce one row.
        Dim s_sql As String = "INSERT INTO TABLA_PROVEEDORES_OPERADOR_INYM (REGISTRO_CUIT, NUMERO, TIPO, NUMERO_OPERADOR) " & _
            " SELECT REGISTRO_CUIT, NUMERO, 1, NUMERO_OPERADOR_INYM FROM TABLA_PROVEEDORES WHERE NUMERO_OPERADOR_INYM <> ''"
        Using cmd As New SqlClient.SqlCommand(s_sql, trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using

        'Agrego en tiques bascula
        Using cmd As New SqlClient.SqlCommand("ALTER TABLE TIQUES_BASCULA_BRUTO ADD TIPO_OPERADOR TINYINT", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using

        'Agrego en tiques bascula
        Using cmd As New SqlClient.SqlCommand("ALTER TABLE TIQUES_BASCULA_BRUTO ADD NUMERO_OPERADOR NVARCHAR(10)", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using

        'Agrego en tiques bascula
        Using cmd As New SqlClient.SqlCommand("UPDATE TIQUES_BASCULA_BRUTO SET TIPO_OPERADOR = 1 WHERE TIPO_PRODUCTOR = " & CStr(CByte(1)), trs.Connection, trs)
            ' CStr(CByte(1)) gives "1", so only tickets with TIPO_PRODUCTOR = 1 get operator type
            ' 1; all others keep NULL in both new columns.
            cmd.ExecuteNonQuery()
        End Using

        Using cmd As New SqlClient.SqlCommand("UPDATE TIQUES_BASCULA_BRUTO SET NUMERO_OPERADOR = (SELECT NUMERO_OPERADOR_INYM FROM TABLA_PROVEEDORES WHERE REGISTRO_CUIT = TIQUES_BASCULA_BRUTO.REGISTRO_CUIT AND NUMERO = TIQUES_BASCULA_BRUTO.NUMERO_PROVEEDOR) WHERE TIPO_PRODUCTOR = " & CStr(CByte(1)), trs.Connection, trs)
            ' The number is looked up from the supplier matching the ticket's REGISTRO_CUIT and
            ' NUMERO_PROVEEDOR; a ticket with no such supplier gets NULL.
            cmd.ExecuteNonQuery()
        End Using


        'Agrego en tiques bascula
        Using cmd As New SqlClient.SqlCommand("ALTER TABLE TIQUES_BASCULA ADD TIPO_OPERADOR TINYINT", trs.Connection, trs)
            ' The same four steps as above, repeated for TIQUES_BASCULA instead of
            ' TIQUES_BASCULA_BRUTO.
            cmd.ExecuteNonQuery()
        End Using

        'Agrego en tiques bascula
        Using cmd As New SqlClient.SqlCommand("ALTER TABLE TIQUES_BASCULA ADD NUMERO_OPERADOR NVARCHAR(10)", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using

        'Agrego en tiques bascula
        Using cmd As New SqlClient.SqlCommand("UPDATE TIQUES_BASCULA SET TIPO_OPERADOR = 1 WHERE TIPO_PRODUCTOR = " & CStr(CByte(1)), trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using

        Using cmd As New SqlClient.SqlCommand("UPDATE TIQUES_BASCULA SET NUMERO_OPERADOR = (SELECT NUMERO_OPERADOR_INYM FROM TABLA_PROVEEDORES WHERE REGISTRO_CUIT = TIQUES_BASCULA.REGISTRO_CUIT AND NUMERO = TIQUES_BASCULA.NUMERO_PROVEEDOR) WHERE TIPO_PRODUCTOR = " & CStr(CByte(1)), trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using

        ' Added without any fill, so existing tickets hold NULL in DESCRIPCION_PAGO_COSTO_COSECHA.
        Using cmd As New SqlClient.SqlCommand("ALTER TABLE TIQUES_BASCULA ADD DESCRIPCION_PAGO_COSTO_COSECHA NVARCHAR(160)", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using

        ' Has to stay after every statement that reads NUMERO_OPERADOR_INYM: the INSERT and both
        ' ticket lookups. Moving it earlier would make those fail. It removes the supplier column
        ' that ActualizaVersionBase201 adds.
        Using cmd As New SqlClient.SqlCommand("ALTER TABLE TABLA_PROVEEDORES DROP COLUMN NUMERO_OPERADOR_INYM", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using

        Call Fenix_Datos_GT.oVERSION.UPDATE_VERSION(trs, VERSION, o_fecha_version)
        Call Fenix_Datos_GT.oVERSION.INSERT_HISTORIAL_VERSION(trs, VERSION, Application.ProductVersion, o_fecha_version, s_detalle)

    End Sub


    Public Sub ActualizaVersionBase204(ByVal trs As SqlClient.SqlTransaction)

        Dim VERSION As Integer = 204
        Dim o_fecha_version As DateTime = #4/12/2017#
        Dim s_detalle As String = ""

        ' Registers one listing under BASCULA / LISTADOS. The five Boolean arguments are passed
        ' through exactly as written.
        Call Fenix_Datos_GT.oSEGURIDAD_MODULOS.INSERT(trs, "BASCULA", "LISTADOS", "LISTADO DE TIQUES DE BASCULA POR MATERIA PRIMA", True, False, False, False, True)

        Call Fenix_Datos_GT.oVERSION.UPDATE_VERSION(trs, VERSION, o_fecha_version)
        Call Fenix_Datos_GT.oVERSION.INSERT_HISTORIAL_VERSION(trs, VERSION, Application.ProductVersion, o_fecha_version, s_detalle)

    End Sub


    Public Sub ActualizaVersionBase203(ByVal trs As SqlClient.SqlTransaction)

        Dim VERSION As Integer = 203
        Dim o_fecha_version As DateTime = #2/28/2017#
        ' An empty detail text is passed to INSERT_HISTORIAL_VERSION as it is.
        Dim s_detalle As String = ""

        ' Any error from this ALTER, such as the column already existing, is caught and discarded.
        ' The version calls below therefore run whether or not the column was added.
        Try
            Using cmd As New SqlClient.SqlCommand("ALTER TABLE ASIENTOS_TESORERIA_RETENCION_PRACTICADA_IIBB ADD DESCRIPCION NVARCHAR(50)", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using
        Catch ex As Exception

        End Try

        Call Fenix_Datos_GT.oVERSION.UPDATE_VERSION(trs, VERSION, o_fecha_version)
        Call Fenix_Datos_GT.oVERSION.INSERT_HISTORIAL_VERSION(trs, VERSION, Application.ProductVersion, o_fecha_version, s_detalle)

    End Sub


    Public Sub ActualizaVersionBase202(ByVal trs As SqlClient.SqlTransaction)

        Dim VERSION As Integer = 202
        Dim o_fecha_version As DateTime = #2/28/2017#
        Dim s_detalle As String = ""


        'ELIMINO DEL MODELO
        Call Fenix_Datos_GT.oSEGURIDAD_MODULOS.UPDATE(trs, "GESTION", "LISTADOS", "LISTADO DE PROVEEDORES", True, False, False, False, True)
        Call Fenix_Datos_GT.oSEGURIDAD_MODULOS.UPDATE(trs, "GESTION", "LISTADOS", "LISTADO DE CONCEPTOS DE GASTO", True, False, False, False, True)
        Call Fenix_Datos_GT.oSEGURIDAD_MODULOS.UPDATE(trs, "GESTION", "LISTADOS", "FACTURAS DE COMPRA", True, False, False, False, True)
        Call Fenix_Datos_GT.oSEGURIDAD_MODULOS.UPDATE(trs, "GESTION", "LISTADOS", "FACTURAS DE COMPRA POR CONCEPTO", True, False, False, False, True)
        Call Fenix_Datos_GT.oSEGURIDAD_MODULOS.UPDATE(trs, "GESTION", "LISTADOS", "LIBRO IVA COMPRAS", True, False, False, False, True)
        Call Fenix_Datos_GT.oSEGURIDAD_MODULOS.UPDATE(trs, "GESTION", "LISTADOS", "LISTADO DE ORDENES DE PAGO", True, False, False, False, True)
        Call Fenix_Datos_GT.oSEGURIDAD_MODULOS.UPDATE(trs, "GESTION", "LISTADOS", "RESUMEN DE CUENTA DE PROVEEDORES", True, False, False, False, True)
        Call Fenix_Datos_GT.oSEGURIDAD_MODULOS.UPDATE(trs, "GESTION", "LISTADOS", "RESUMEN DE DEUDA DE PROVEEDORES", True, False, False, False, True)
        Call Fenix_Datos_GT.oSEGURIDAD_MODULOS.UPDATE(trs, "GESTION", "LISTADOS", "REMITOS DE COMPRA SIN FACTURA", True, False, False, False, True)

        'AGREGO EN SUPERVISOR
        Call Fenix_Datos_GT.oSEGURIDAD_PERMISOS.UPDATE(trs, "SUPERVISORES", "GESTION", "LISTADOS", "LISTADO DE PROVEEDORES", True, False, False, False, True)
        ' Repeats the same nine listing names and the same five flags as the oSEGURIDAD_MODULOS
        ' calls above, this time for the SUPERVISORES group.
        Call Fenix_Datos_GT.oSEGURIDAD_PERMISOS.UPDATE(trs, "SUPERVISORES", "GESTION", "LISTADOS", "LISTADO DE CONCEPTOS DE GASTO", True, False, False, False, True)
        Call Fenix_Datos_GT.oSEGURIDAD_PERMISOS.UPDATE(trs, "SUPERVISORES", "GESTION", "LISTADOS", "FACTURAS DE COMPRA", True, False, False, False, True)
        Call Fenix_Datos_GT.oSEGURIDAD_PERMISOS.UPDATE(trs, "SUPERVISORES", "GESTION", "LISTADOS", "FACTURAS DE COMPRA POR CONCEPTO", True, False, False, False, True)
        Call Fenix_Datos_GT.oSEGURIDAD_PERMISOS.UPDATE(trs, "SUPERVISORES", "GESTION", "LISTADOS", "LIBRO IVA COMPRAS", True, False, False, False, True)
        Call Fenix_Datos_GT.oSEGURIDAD_PERMISOS.UPDATE(trs, "SUPERVISORES", "GESTION", "LISTADOS", "LISTADO DE ORDENES DE PAGO", True, False, False, False, True)
        Call Fenix_Datos_GT.oSEGURIDAD_PERMISOS.UPDATE(trs, "SUPERVISORES", "GESTION", "LISTADOS", "RESUMEN DE CUENTA DE PROVEEDORES", True, False, False, False, True)
        Call Fenix_Datos_GT.oSEGURIDAD_PERMISOS.UPDATE(trs, "SUPERVISORES", "GESTION", "LISTADOS", "RESUMEN DE DEUDA DE PROVEEDORES", True, False, False, False, True)
        Call Fenix_Datos_GT.oSEGURIDAD_PERMISOS.UPDATE(trs, "SUPERVISORES", "GESTION", "LISTADOS", "REMITOS DE COMPRA SIN FACTURA", True, False, False, False, True)

        Try
            ' Each column has its own Try. An ALTER that fails does not skip the ones after
            ' it, and the error is discarded so the version is still recorded.
            Using cmd As New SqlClient.SqlCommand("ALTER TABLE TABLA_BASCULAS ADD DIRECCION NVARCHAR(50)", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using
        Catch ex As Exception

        End Try

        Try
            Using cmd As New SqlClient.SqlCommand("ALTER TABLE TABLA_BASCULAS ADD LOCALIDAD NVARCHAR(30)", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using
        Catch ex As Exception

        End Try

        Try
            Using cmd As New SqlClient.SqlCommand("ALTER TABLE TABLA_BASCULAS ADD PROVINCIA NVARCHAR(30)", trs.Connection, trs)
                cmd.ExecuteNonQuery()
            End Using

        Catch ex As Exception

        End Try

        ' Reached even when any of the three ALTERs above failed, since each failure is swallowed
        ' by its own Catch.
        Call Fenix_Datos_GT.oVERSION.UPDATE_VERSION(trs, VERSION, o_fecha_version)
        Call Fenix_Datos_GT.oVERSION.INSERT_HISTORIAL_VERSION(trs, VERSION, Application.ProductVersion, o_fecha_version, s_detalle)

    End Sub


    Public Sub ActualizaVersionBase201(ByVal trs As SqlClient.SqlTransaction)

        Dim VERSION As Integer = 201
        Dim o_fecha_version As DateTime = #2/28/2017#
        Dim s_detalle As String = ""

        ' TABLA_CUITS gets the same NVARCHAR(10) column as the suppliers. Only the
        ' TABLA_PROVEEDORES copy is later read and dropped by ActualizaVersionBase205.
        Using cmd As New SqlClient.SqlCommand("ALTER TABLE TABLA_CUITS ADD NUMERO_OPERADOR_INYM NVARCHAR(10)", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using

        ' This column must exist before version 205, which copies its non-empty values into
        ' TABLA_PROVEEDORES_OPERADOR_INYM and the ticket tables and then drops it.
        Using cmd As New SqlClient.SqlCommand("ALTER TABLE TABLA_PROVEEDORES ADD NUMERO_OPERADOR_INYM NVARCHAR(10)", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using

        Call Fenix_Datos_GT.oVERSION.UPDATE_VERSION(trs, VERSION, o_fecha_version)
        Call Fenix_Datos_GT.oVERSION.INSERT_HISTORIAL_VERSION(trs, VERSION, Application.ProductVersion, o_fecha_version, s_detalle)

    End Sub

End Module
