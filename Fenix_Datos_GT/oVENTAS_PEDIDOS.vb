''' <summary>
''' Sales orders (VENTAS_PEDIDOS, key REGISTRO_CUIT + NUMERO_LOCAL + REGISTRO), with the header
''' columns of the quotes plus delivery data: FECHA_VENCIMIENTO and FECHA_ENTREGA, the device and
''' pre-sale number of an order taken on a handheld, and the delivery premises. Lines and taxes are in
''' VENTAS_PEDIDOS_ITEMS / _IMPUESTOS; CANTIDAD_IMPUTADO of a line is what invoices already took.
''' </summary>
Public Class oVENTAS_PEDIDOS

    Public Const TABLE_NAME As String = "VENTAS_PEDIDOS"

    ''' <summary>
    ''' The table and its date index are created in the same transaction, so a failure can roll back
    ''' both.
    ''' </summary>
    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        ' The columns are the quote header columns from oVENTAS_PRESUPUESTOS.COLUMNAS followed by
        ' the order-only ones, so a change there changes this table too.
        EJECUTAR_VENTAS(trs, "CREATE TABLE VENTAS_PEDIDOS (" & oVENTAS_PRESUPUESTOS.COLUMNAS & " FECHA_VENCIMIENTO DATETIME, FECHA_ENTREGA DATETIME, NUMERO_DISPOSITIVO INT, NUMERO_PREVENTA BIGINT, " &
                        "NUMERO_LOCAL_REPARTO INT, ESTADO_REPARTO TINYINT, TIPO_CONTROL_FACTURACION TINYINT, CONSTRAINT PK_VENTAS_PEDIDOS PRIMARY KEY (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO))")
        ' Index on company and date, matching filters on REGISTRO_CUIT and FECHA.
        EJECUTAR_VENTAS(trs, "CREATE INDEX IX_VENTAS_PEDIDOS_FECHA ON VENTAS_PEDIDOS (REGISTRO_CUIT, FECHA)")
    End Sub

    ''' <summary>Orders with their columns plus NUMERO_DISPOSITIVO_PREVENTA ("device-presale" of a handheld order, "" otherwise) and CLAVE_UNICA (local number in three digits followed by the register).</summary>
    Public Shared ReadOnly Property SQL As String
        Get
            ' There is no WHERE clause: callers add their own, company included. STR pads numbers
            ' on the left and LTRIM strips that, so device 3 with presale 125 gives '3-125'.
            ' CLAVE_UNICA pads the point of sale to three digits and appends the register
            ' unpadded: point of sale 7, register 42 gives '00742'. TEXTO_BUSCAR pads NUMERO1 to 5
            ' and NUMERO2 to 8 digits, so 2 and 153 give '00002-00000153 ' then name and document,
            ' with NULLs as empty text. NUMERO_FACTURA is the earliest linked invoice by date,
            ' then register.
            Return "SELECT VENTAS_PEDIDOS.*, CASE WHEN VENTAS_PEDIDOS.NUMERO_DISPOSITIVO IS NULL THEN '' ELSE LTRIM(STR(VENTAS_PEDIDOS.NUMERO_DISPOSITIVO)) + '-' + LTRIM(STR(VENTAS_PEDIDOS.NUMERO_PREVENTA)) END AS NUMERO_DISPOSITIVO_PREVENTA, RIGHT('000' + LTRIM(STR(VENTAS_PEDIDOS.NUMERO_LOCAL)), 3) + LTRIM(STR(VENTAS_PEDIDOS.REGISTRO)) AS CLAVE_UNICA, " &
                "(SELECT TIPOS_DOCUMENTO.DESCRIPCION FROM TIPOS_DOCUMENTO WHERE TIPOS_DOCUMENTO.TIPO = VENTAS_PEDIDOS.TIPO_DOCUMENTO) AS DESCRIPCION_TIPO_DOCUMENTO, " &
                "(SELECT TIPOS_CONDICION_IVA_CLIENTES.DESCRIPCION FROM TIPOS_CONDICION_IVA_CLIENTES WHERE TIPOS_CONDICION_IVA_CLIENTES.TIPO = VENTAS_PEDIDOS.CONDICION_IVA) AS DESCRIPCION_CONDICION_IVA, " &
                "(SELECT TIPOS_CONDICION_VENTA.DESCRIPCION FROM TIPOS_CONDICION_VENTA WHERE TIPOS_CONDICION_VENTA.TIPO = VENTAS_PEDIDOS.CONDICION_VENTA) AS DESCRIPCION_CONDICION_VENTA, " &
                "(SELECT TIPOS_PROVINCIA.NOMBRE FROM TIPOS_PROVINCIA WHERE TIPOS_PROVINCIA.CODIGO = VENTAS_PEDIDOS.CODIGO_PROVINCIA) AS NOMBRE_PROVINCIA, " &
                "(SELECT TABLA_VENDEDORES.NOMBRE FROM TABLA_VENDEDORES WHERE TABLA_VENDEDORES.REGISTRO_CUIT = VENTAS_PEDIDOS.REGISTRO_CUIT AND TABLA_VENDEDORES.NUMERO = VENTAS_PEDIDOS.NUMERO_VENDEDOR) AS NOMBRE_VENDEDOR, " &
                "VENTAS_PEDIDOS.FECHA_MAIL AS FE_FECHA_MAIL, " &
                "RIGHT('00000' + LTRIM(STR(VENTAS_PEDIDOS.NUMERO1)), 5) + '-' + RIGHT('00000000' + LTRIM(STR(VENTAS_PEDIDOS.NUMERO2)), 8) + ' ' + ISNULL(VENTAS_PEDIDOS.NOMBRE, '') + ' ' + ISNULL(VENTAS_PEDIDOS.NUMERO_DOCUMENTO, '') AS TEXTO_BUSCAR, " &
                "(SELECT DM_TABLA_LOCALES_REPARTO.DESCRIPCION FROM DM_TABLA_LOCALES_REPARTO WHERE DM_TABLA_LOCALES_REPARTO.REGISTRO_CUIT = VENTAS_PEDIDOS.REGISTRO_CUIT AND DM_TABLA_LOCALES_REPARTO.NUMERO_CLIENTE = VENTAS_PEDIDOS.NUMERO_CLIENTE AND DM_TABLA_LOCALES_REPARTO.NUMERO = VENTAS_PEDIDOS.NUMERO_LOCAL_REPARTO) AS DESCRIPCION_LOCAL_REPARTO, " &
                "(SELECT TOP 1 VENTAS_FACTURAS.LETRA + ' ' + RIGHT('00000' + LTRIM(STR(VENTAS_FACTURAS.NUMERO1)), 5) + '-' + RIGHT('00000000' + LTRIM(STR(VENTAS_FACTURAS.NUMERO2)), 8) FROM VENTAS_FACTURAS_PEDIDOS INNER JOIN VENTAS_FACTURAS ON VENTAS_FACTURAS.REGISTRO_CUIT = VENTAS_FACTURAS_PEDIDOS.REGISTRO_CUIT AND VENTAS_FACTURAS.NUMERO_LOCAL = VENTAS_FACTURAS_PEDIDOS.NUMERO_LOCAL AND VENTAS_FACTURAS.REGISTRO = VENTAS_FACTURAS_PEDIDOS.REGISTRO WHERE VENTAS_FACTURAS_PEDIDOS.REGISTRO_CUIT = VENTAS_PEDIDOS.REGISTRO_CUIT AND VENTAS_FACTURAS_PEDIDOS.NUMERO_LOCAL_PEDIDO = VENTAS_PEDIDOS.NUMERO_LOCAL AND VENTAS_FACTURAS_PEDIDOS.REGISTRO_PEDIDO = VENTAS_PEDIDOS.REGISTRO ORDER BY VENTAS_FACTURAS.FECHA, VENTAS_FACTURAS.REGISTRO) AS NUMERO_FACTURA, " &
                "(SELECT TOP 1 DM_REPARTOS_PEDIDOS.REGISTRO FROM DM_REPARTOS_PEDIDOS WHERE DM_REPARTOS_PEDIDOS.REGISTRO_CUIT = VENTAS_PEDIDOS.REGISTRO_CUIT AND DM_REPARTOS_PEDIDOS.NUMERO_LOCAL_PEDIDO = VENTAS_PEDIDOS.NUMERO_LOCAL AND DM_REPARTOS_PEDIDOS.REGISTRO_PEDIDO = VENTAS_PEDIDOS.REGISTRO ORDER BY DM_REPARTOS_PEDIDOS.REGISTRO DESC) AS NUMERO_REPARTO, " &
                "(SELECT TOP 1 DM_REPARTOS.FECHA FROM DM_REPARTOS_PEDIDOS INNER JOIN DM_REPARTOS ON DM_REPARTOS.REGISTRO_CUIT = DM_REPARTOS_PEDIDOS.REGISTRO_CUIT AND DM_REPARTOS.NUMERO_LOCAL = DM_REPARTOS_PEDIDOS.NUMERO_LOCAL AND DM_REPARTOS.REGISTRO = DM_REPARTOS_PEDIDOS.REGISTRO WHERE DM_REPARTOS_PEDIDOS.REGISTRO_CUIT = VENTAS_PEDIDOS.REGISTRO_CUIT AND DM_REPARTOS_PEDIDOS.NUMERO_LOCAL_PEDIDO = VENTAS_PEDIDOS.NUMERO_LOCAL AND DM_REPARTOS_PEDIDOS.REGISTRO_PEDIDO = VENTAS_PEDIDOS.REGISTRO ORDER BY DM_REPARTOS_PEDIDOS.REGISTRO DESC) AS FECHA_REPARTO " &
                "FROM VENTAS_PEDIDOS"
        End Get
    End Property

    ''' <summary>Saves a new order with the next register, which it returns, and its lines and taxes.</summary>
    Public Shared Function INSERT(ByVal trs As SqlClient.SqlTransaction, ByVal fecha As Date, ByVal numero1 As Integer, ByVal numero2 As Integer, ByVal numero_cliente As Integer, ByVal condicion_iva As Integer,
                                  ByVal tipo_documento As Integer, ByVal numero_documento As String, ByVal nombre As String, ByVal calle As String, ByVal numero_casa As String, ByVal piso As String, ByVal dpto As String,
                                  ByVal localidad As String, ByVal cp As String, ByVal codigo_provincia As Integer, ByVal pais As String, ByVal condicion_venta As Integer, ByVal codigo_lista_precios As Integer,
                                  ByVal fecha_vencimiento As Date, ByVal porcentaje_descuento As Decimal, ByVal importe_descuento As Decimal, ByVal importe_gravado As Decimal, ByVal importe_exento As Decimal,
                                  ByVal importe_no_gravado As Decimal, ByVal importe_iva As Decimal, ByVal importe_impuestos_internos As Decimal, ByVal importe_impuesto_iclygn As Decimal, ByVal importe_impuesto_th As Decimal,
                                  ByVal importe_percepcion_iva As Decimal, ByVal importe_percepcion_iibb As Decimal, ByVal importe_percepcion_municipal As Decimal, ByVal importe_total As Decimal, ByVal tipo_moneda As Integer,
                                  ByVal cotizacion_moneda As Decimal, ByVal descripcion As String, ByVal numero_vendedor As Integer, ByVal fecha_entrega As Date, ByVal numero_dispositivo As Object,
                                  ByVal numero_preventa As Object, ByVal numero_local_reparto As Object, ByVal anulado As Boolean, ByVal dataset_pedido As DataSetVENTAS_PEDIDOS, Optional ByVal otro As Object = Nothing) As Integer
        ' Header values are a flat list of column name followed by value, built by the same helper
        ' the quotes use. The order-only columns are appended in the same form.
        Dim valores As List(Of Object) = oVENTAS_PRESUPUESTOS.VALORES_CABECERA(fecha, numero1, numero2, numero_cliente, condicion_iva, tipo_documento, numero_documento, nombre, calle, numero_casa, piso, dpto, localidad, cp,
                                                                             codigo_provincia, pais, condicion_venta, codigo_lista_precios, porcentaje_descuento, importe_descuento, importe_gravado, importe_exento,
                                                                             importe_no_gravado, importe_iva, importe_impuestos_internos, importe_impuesto_iclygn, importe_impuesto_th, importe_percepcion_iva,
                                                                             importe_percepcion_iibb, importe_percepcion_municipal, importe_total, tipo_moneda, cotizacion_moneda, descripcion, numero_vendedor, anulado)
        valores.AddRange(ENTREGA(fecha_vencimiento, fecha_entrega, numero_dispositivo, numero_preventa, numero_local_reparto))
        ' FLAG_ARCHIVAR is set only on insert; UPDATE leaves the stored value as it is.
        valores.AddRange({"FLAG_ARCHIVAR", False})
        ' INSERTAR_DOCUMENTO assigns the register, which the lines and taxes need for their key.
        Dim registro As Integer = INSERTAR_DOCUMENTO(trs, TABLE_NAME, valores)
        ' New orders always belong to this database's point of sale, P_NUMERO_LOCAL, so the lines
        ' and taxes use it too. With a Nothing dataset, only the header is saved.
        GRABAR_HIJAS(trs, P_NUMERO_LOCAL, registro, dataset_pedido)
        Return registro
    End Function

    ''' <summary>Rewrites an order and replaces its lines and taxes.</summary>
    Public Shared Sub UPDATE(ByVal trs As SqlClient.SqlTransaction, ByVal numero_local As Integer, ByVal registro As Integer, ByVal fecha As Date, ByVal numero1 As Integer, ByVal numero2 As Integer, ByVal numero_cliente As Integer,
                             ByVal condicion_iva As Integer, ByVal tipo_documento As Integer, ByVal numero_documento As String, ByVal nombre As String, ByVal calle As String, ByVal numero_casa As String, ByVal piso As String,
                             ByVal dpto As String, ByVal localidad As String, ByVal cp As String, ByVal codigo_provincia As Integer, ByVal pais As String, ByVal condicion_venta As Integer, ByVal codigo_lista_precios As Integer,
                             ByVal fecha_vencimiento As Date, ByVal porcentaje_descuento As Decimal, ByVal importe_descuento As Decimal, ByVal importe_gravado As Decimal, ByVal importe_exento As Decimal,
                             ByVal importe_no_gravado As Decimal, ByVal importe_iva As Decimal, ByVal importe_impuestos_internos As Decimal, ByVal importe_impuesto_iclygn As Decimal, ByVal importe_impuesto_th As Decimal,
                             ByVal importe_percepcion_iva As Decimal, ByVal importe_percepcion_iibb As Decimal, ByVal importe_percepcion_municipal As Decimal, ByVal importe_total As Decimal, ByVal tipo_moneda As Integer,
                             ByVal cotizacion_moneda As Decimal, ByVal descripcion As String, ByVal numero_vendedor As Integer, ByVal fecha_entrega As Date, ByVal numero_dispositivo As Object,
                             ByVal numero_preventa As Object, ByVal numero_local_reparto As Object, ByVal anulado As Boolean, ByVal dataset_pedido As DataSetVENTAS_PEDIDOS)
        ' Same header list as INSERT, without FLAG_ARCHIVAR.
        Dim valores As List(Of Object) = oVENTAS_PRESUPUESTOS.VALORES_CABECERA(fecha, numero1, numero2, numero_cliente, condicion_iva, tipo_documento, numero_documento, nombre, calle, numero_casa, piso, dpto, localidad, cp,
                                                                             codigo_provincia, pais, condicion_venta, codigo_lista_precios, porcentaje_descuento, importe_descuento, importe_gravado, importe_exento,
                                                                             importe_no_gravado, importe_iva, importe_impuestos_internos, importe_impuesto_iclygn, importe_impuesto_th, importe_percepcion_iva,
                                                                             importe_percepcion_iibb, importe_percepcion_municipal, importe_total, tipo_moneda, cotizacion_moneda, descripcion, numero_vendedor, anulado)
        valores.AddRange(ENTREGA(fecha_vencimiento, fecha_entrega, numero_dispositivo, numero_preventa, numero_local_reparto))
        ' The header is rewritten before the children. Everything runs inside trs, so the caller's
        ' commit or rollback covers the header and the replaced rows together.
        ACTUALIZAR_DOCUMENTO(trs, TABLE_NAME, numero_local, registro, valores)
        ' A Nothing dataset means a header-only update, and the stored lines and taxes are kept.
        If dataset_pedido IsNot Nothing Then
            ' Old lines and taxes are deleted before the new ones are inserted, so the new rows do
            ' not clash with the old ones on the key.
            BORRAR_FILAS(trs, "VENTAS_PEDIDOS_ITEMS", numero_local, registro)
            BORRAR_FILAS(trs, "VENTAS_PEDIDOS_IMPUESTOS", numero_local, registro)
            GRABAR_HIJAS(trs, numero_local, registro, dataset_pedido)
        End If
    End Sub

    Private Shared Function ENTREGA(ByVal fecha_vencimiento As Date, ByVal fecha_entrega As Date, ByVal numero_dispositivo As Object, ByVal numero_preventa As Object, ByVal numero_local_reparto As Object) As Object()
        ' Dates go through FECHA_O_NULO and the three Object arguments through VACIO_O_NULO. Each
        ' is paired with its column name in the same flat name-value form.
        Return {"FECHA_VENCIMIENTO", FECHA_O_NULO(fecha_vencimiento), "FECHA_ENTREGA", FECHA_O_NULO(fecha_entrega), "NUMERO_DISPOSITIVO", VACIO_O_NULO(numero_dispositivo),
                "NUMERO_PREVENTA", VACIO_O_NULO(numero_preventa), "NUMERO_LOCAL_REPARTO", VACIO_O_NULO(numero_local_reparto)}
    End Function

    ''' <summary>Nothing, DBNull, 0 and the MinValue markers mean "none" and are stored as NULL.</summary>
    Private Shared Function VACIO_O_NULO(ByVal valor As Object) As Object
        ' No value at all is stored as NULL.
        If valor Is Nothing OrElse IsDBNull(valor) Then Return Nothing
        Dim n As Long
        ' A value whose text parses as a whole number becomes NULL when it is 0 or when
        ' NUMERO_O_NULO gives Nothing for it. Text that does not parse, such as 'A1', is kept.
        If Long.TryParse(valor.ToString, n) AndAlso (n = 0 OrElse NUMERO_O_NULO(n) Is Nothing) Then Return Nothing
        ' Returns the original object, not the parsed Long, so its type is kept: a device number
        ' 12 passed as Integer stays an Integer.
        Return valor
    End Function

    Private Shared Sub GRABAR_HIJAS(ByVal trs As SqlClient.SqlTransaction, ByVal numero_local As Integer, ByVal registro As Integer, ByVal ds As DataSetVENTAS_PEDIDOS)
        ' Nothing is written when no dataset is given.
        If ds Is Nothing Then Return
        ' Rows are inserted under the given point of sale and register, lines before taxes.
        INSERTAR_FILAS(trs, "VENTAS_PEDIDOS_ITEMS", numero_local, registro, ds.VENTAS_PEDIDOS_ITEMS)
        INSERTAR_FILAS(trs, "VENTAS_PEDIDOS_IMPUESTOS", numero_local, registro, ds.VENTAS_PEDIDOS_IMPUESTOS)
    End Sub

    ''' <summary>
    ''' Reads one column of one order. The readers below treat a Nothing result as no value.
    ''' </summary>
    Private Shared Function V(ByVal columna As String, ByVal numero_local As Integer, ByVal registro As Integer) As Object
        Return VALOR_DOCUMENTO(TABLE_NAME, columna, numero_local, registro)
    End Function

    Public Shared Function EXISTE_CLIENTE(ByVal numero_cliente As Integer) As Boolean
        ' Counts orders of every point of sale in the company, void or deleted included, so any
        ' order naming the customer gives True.
        Return CInt(ESCALAR_VENTAS("SELECT COUNT(*) FROM VENTAS_PEDIDOS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_CLIENTE = @NUMERO", Nothing, "@NUMERO", numero_cliente)) > 0
    End Function

    Public Shared Function SELECT_ANULADO(ByVal numero_local As Integer, ByVal registro As Integer) As Boolean
        Dim o As Object = V("ANULADO", numero_local, registro)
        ' A missing value reads as not void.
        Return o IsNot Nothing AndAlso CBool(o)
    End Function

    Public Shared Function SELECT_CONDICION_IVA(ByVal numero_local As Integer, ByVal registro As Integer) As mTiposGeneral.TiposCondicionIVAClientesENUM
        Dim o As Object = V("CONDICION_IVA", numero_local, registro)
        ' A missing value gives 0, cast to the enum.
        Return If(o Is Nothing, 0, CInt(o))
    End Function

    Public Shared Function SELECT_FECHA(ByVal numero_local As Integer, ByVal registro As Integer) As Date
        Dim o As Object = V("FECHA", numero_local, registro)
        ' A missing value gives Date's default value, which callers can test with = Nothing.
        Return If(o Is Nothing, Nothing, CDate(o))
    End Function

    Public Shared Function SELECT_FE_MAIL(ByVal numero_local As Integer, ByVal registro As Integer) As String
        Dim o As Object = V("MAIL", numero_local, registro)
        ' Reads the MAIL column; a missing value gives an empty string.
        Return If(o Is Nothing, "", o.ToString)
    End Function

    Public Shared Function SELECT_NUMERO1(ByVal numero_local As Integer, ByVal registro As Integer) As Integer
        Dim o As Object = V("NUMERO1", numero_local, registro)
        ' A missing value gives 0.
        Return If(o Is Nothing, 0, CInt(o))
    End Function

    Public Shared Function SELECT_NUMERO2(ByVal numero_local As Integer, ByVal registro As Integer) As Integer
        Dim o As Object = V("NUMERO2", numero_local, registro)
        ' A missing value gives 0, like NUMERO1.
        Return If(o Is Nothing, 0, CInt(o))
    End Function

    ''' <summary>Integer.MinValue when the order has no customer.</summary>
    Public Shared Function SELECT_NUMERO_CLIENTE(ByVal numero_local As Integer, ByVal registro As Integer) As Integer
        Dim o As Object = V("NUMERO_CLIENTE", numero_local, registro)
        ' MinValue keeps a missing customer apart from a customer numbered 0.
        Return If(o Is Nothing, Integer.MinValue, CInt(o))
    End Function

    Public Shared Sub UPDATE_DESCRIPCION(ByVal trs As SqlClient.SqlTransaction, ByVal numero_local As Integer, ByVal registro As Integer, ByVal descripcion As String)
        ' Nothing is stored as an empty string.
        ASIGNA_DOCUMENTO(trs, TABLE_NAME, "DESCRIPCION", numero_local, registro, If(descripcion, ""))
    End Sub

    Public Shared Sub UPDATE_MAIL(ByVal trs As SqlClient.SqlTransaction, ByVal numero_local As Integer, ByVal registro As Integer, ByVal mail As String)
        ' Nothing is stored as an empty string.
        ASIGNA_DOCUMENTO(trs, TABLE_NAME, "MAIL", numero_local, registro, If(mail, ""))
    End Sub

    Public Shared Sub UPDATE_FECHA_MAIL(ByVal trs As SqlClient.SqlTransaction, ByVal numero_local As Integer, ByVal registro As Integer, ByVal fecha As Date)
        ' The date is stored as given, with no conversion to NULL.
        ASIGNA_DOCUMENTO(trs, TABLE_NAME, "FECHA_MAIL", numero_local, registro, fecha)
    End Sub

    ''' <summary>Numbers an order taken elsewhere (a handheld) with the point of sale's next number.</summary>
    Public Shared Sub UPDATE_NUMERO(ByVal trs As SqlClient.SqlTransaction, ByVal numero_local As Integer, ByVal registro As Integer, ByVal numero1 As Integer, ByVal numero2 As Integer)
        ' Only the two numbers change; unlike the voiding methods, this does not touch F_MODI.
        EJECUTAR_VENTAS(trs, "UPDATE VENTAS_PEDIDOS SET NUMERO1 = @NUMERO1, NUMERO2 = @NUMERO2 WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO",
                        "@NUMERO1", numero1, "@NUMERO2", numero2, "@NUMERO_LOCAL", numero_local, "@REGISTRO", registro)
    End Sub

    ''' <summary>Delivery premises of an order of this local database.</summary>
    Public Shared Sub UPDATE_NUMERO_LOCAL_REPARTO(ByVal trs As SqlClient.SqlTransaction, ByVal registro As Integer, ByVal numero_local_reparto As Integer)
        ' The point of sale is always P_NUMERO_LOCAL. A value of 0 goes through VACIO_O_NULO and
        ' is stored as NULL, which clears the premises.
        ASIGNA_DOCUMENTO(trs, TABLE_NAME, "NUMERO_LOCAL_REPARTO", P_NUMERO_LOCAL, registro, VACIO_O_NULO(numero_local_reparto))
    End Sub

    Public Shared Sub UPDATE_ANULAR(ByVal trs As SqlClient.SqlTransaction, ByVal numero_local As Integer, ByVal registro As Integer)
        ' One @F value fills both columns, so FECHA_ANULADO and F_MODI are identical; Date.Now is
        ' this machine's clock. Lines and taxes are not changed.
        EJECUTAR_VENTAS(trs, "UPDATE VENTAS_PEDIDOS SET ANULADO = 1, FECHA_ANULADO = @F, F_MODI = @F WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO",
                        "@F", Date.Now, "@NUMERO_LOCAL", numero_local, "@REGISTRO", registro)
    End Sub

    Public Shared Sub UPDATE_REVERTIR_ANULAR(ByVal trs As SqlClient.SqlTransaction, ByVal numero_local As Integer, ByVal registro As Integer)
        ' Undoes UPDATE_ANULAR: clears the void date and stamps F_MODI with the current time.
        EJECUTAR_VENTAS(trs, "UPDATE VENTAS_PEDIDOS SET ANULADO = 0, FECHA_ANULADO = NULL, F_MODI = @F WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO",
                        "@F", Date.Now, "@NUMERO_LOCAL", numero_local, "@REGISTRO", registro)
    End Sub

    ''' <summary>Marks the order deleted (it stays for the central server, which removes it when it archives).</summary>
    Public Shared Sub UPDATE_BORRADO(ByVal trs As SqlClient.SqlTransaction, ByVal numero_local As Integer, ByVal registro As Integer)
        ' The row stays, with BORRADO = 1 and F_BORR set, and F_MODI is not touched. The SQL
        ' property applies no filter, so readers must exclude BORRADO themselves.
        EJECUTAR_VENTAS(trs, "UPDATE VENTAS_PEDIDOS SET BORRADO = 1, F_BORR = @F WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO",
                        "@F", Date.Now, "@NUMERO_LOCAL", numero_local, "@REGISTRO", registro)
    End Sub
End Class
