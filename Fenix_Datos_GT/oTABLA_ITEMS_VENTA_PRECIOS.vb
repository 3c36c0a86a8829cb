''' <summary>
''' Price of each item in each price list (TABLA_ITEMS_VENTA_PRECIOS, key REGISTRO_CUIT + CODIGO +
''' CODIGO_LISTA_PRECIOS). PRECIO is what the list charges: without IVA for a company that is
''' RESPONSABLE_INSCRIPTO, with IVA included for the others (see SQL).
''' </summary>
Public Class oTABLA_ITEMS_VENTA_PRECIOS

    ''' <summary>
    ''' Table name for callers; the SQL text in this class spells the name out instead of using this
    ''' constant.
    ''' </summary>
    Public Const TABLE_NAME As String = "TABLA_ITEMS_VENTA_PRECIOS"

    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        ' Builds its own SqlCommand on the transaction's connection, so trs must not be Nothing.
        ' The key allows one price per item and list within a company. PORCENTAJE_UTILIDADES,
        ' PORCENTAJE_DIFERENCIAL and CANTIDAD are REAL, while PRECIO is MONEY.
        Using cmd As New SqlClient.SqlCommand("
         CREATE TABLE TABLA_ITEMS_VENTA_PRECIOS (
         REGISTRO_CUIT INT NOT NULL,
         CODIGO NVARCHAR(12) NOT NULL,
         CODIGO_LISTA_PRECIOS INT NOT NULL,
         PRECIO MONEY,
         FECHA DATETIME,
         TIPO_ACTUALIZACION_PRECIO SMALLINT,
         PORCENTAJE_UTILIDADES REAL,
         PORCENTAJE_DIFERENCIAL REAL,
         CANTIDAD REAL,
         CONSTRAINT PK_TABLA_ITEMS_VENTA_PRECIOS PRIMARY KEY (REGISTRO_CUIT, CODIGO, CODIGO_LISTA_PRECIOS))", trs.Connection, trs)
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>
    ''' Items with their price in each list; callers add WHERE on TABLA_ITEMS_VENTA and
    ''' TABLA_LISTAS_PRECIOS. Besides the item's columns it gives CODIGO_LISTA_PRECIOS,
    ''' DESCRIPCION_LISTA_PRECIOS, PORCENTAJE_MARGEN, PRECIO, FECHA_PRECIO, TIPO_ACTUALIZACION_PRECIO,
    ''' PORCENTAJE_UTILIDADES, PORCENTAJE_DIFERENCIAL, CANTIDAD_LISTA, PORCENTAJE_IVA, the descriptions
    ''' DESCRIPCION_FAMILIA, DESCRIPCION_TIPO_PORCENTAJE_IVA(_CF), DESCRIPCION_TIPO_ACTUALIZACION_PRECIO
    ''' (also as DESCRIPCIN_TIPO_ACTUALIZACION_PRECIO, as the items screen reads it), PRECIO_NETO,
    ''' PRECIO_FINAL, IMPORTE_IVA, PRECIO_FINAL_CF, STOCK and STOCK_CALCULADO (units in the store numero_almacen),
    ''' STOCK_ACTIVADO and STOCK_MINIMO (the item's stock control in that store), CODIGO_ITEM_PROVEEDOR (the
    ''' item's code for the supplier numero_proveedor), MARGEN_PRECIO (% of PRECIO_NETO over PRECIO_COSTO),
    ''' DESCRIPCION_TIPO_CODIGO_BARRA, DESCRIPCION_TIPO_IMPRESION_TIQUE, DESCRIPCION_DEPARTAMENTO, CODIGO_COSTO
    ''' and TEXTO_BUSCAR (what the items screen searches). PRECIO_NETO/PRECIO_FINAL are the price without/with IVA and internal taxes, read
    ''' from PRECIO according to the company's IVA condition; IMPORTE_IVA is the IVA of PRECIO_NETO and
    ''' PRECIO_FINAL_CF the final price at the final consumer's IVA rate (TIPO_PORCENTAJE_IVA_CF).
    ''' </summary>
    Public Shared Function SQL(Optional ByVal numero_almacen As Integer = 0, Optional ByVal numero_proveedor As Integer = 0) As String
        ' Multiplier from net to final price. IVA and internal-tax percentages are added, not
        ' compounded: 21% IVA and 5% internal give 1 + 0.21 + 0.05 = 1.26. An item whose IVA type
        ' has no row in TIPOS_PORCENTAJE_IVA counts as 0%.
        Dim porcentajes As String = "(1 + ISNULL(TIPOS_PORCENTAJE_IVA.PORCENTAJE, 0) / 100 + ISNULL(TABLA_ITEMS_VENTA.PORCENTAJE_IMPUESTO_INTERNO, 0) / 100)"
        ' Same multiplier built from the item's final-consumer IVA type; only PRECIO_FINAL_CF uses
        ' it.
        Dim porcentajes_cf As String = "(1 + ISNULL(TIPOS_PORCENTAJE_IVA_CF.PORCENTAJE, 0) / 100 + ISNULL(TABLA_ITEMS_VENTA.PORCENTAJE_IMPUESTO_INTERNO, 0) / 100)"
        ' Fixed taxes per unit, added after the percentages and never scaled by them.
        Dim fijos As String = "(ISNULL(TABLA_ITEMS_VENTA.IMPUESTO_INTERNO_FIJO, 0) + ISNULL(TABLA_ITEMS_VENTA.IMPUESTO_ICLYGN, 0) + ISNULL(TABLA_ITEMS_VENTA.IMPUESTO_TH, 0))"
        ' A company with no TABLA_CUITS row, or with a NULL CONDICION_IVA, falls back to
        ' RESPONSABLE_INSCRIPTO, so its PRECIO is read as net.
        Dim inscripto As String = "ISNULL(TABLA_CUITS.CONDICION_IVA, " & CInt(mTiposGeneral.TiposCondicionIVAEmpresasENUM.RESPONSABLE_INSCRIPTO) & ") = " & CInt(mTiposGeneral.TiposCondicionIVAEmpresasENUM.RESPONSABLE_INSCRIPTO)
        ' The INNER JOIN below ensures a price row exists, so only a NULL PRECIO turns into 0
        ' here.
        Dim precio As String = "ISNULL(TABLA_ITEMS_VENTA_PRECIOS.PRECIO, 0)"
        ' For an inscripto company, the net price is PRECIO as it stands. Otherwise the fixed
        ' taxes are subtracted and the rest is divided by the multiplier: PRECIO 136, fixed taxes
        ' 10 and multiplier 1.26 give (136 - 10) / 1.26 = 100.
        Dim neto As String = "CASE WHEN " & inscripto & " THEN " & precio & " ELSE (" & precio & " - " & fijos & ") / " & porcentajes & " END"
        ' Correlated filter for the item's row in the requested store. numero_almacen is written
        ' into the text as a whole number, so the SQL differs per store, and the default 0 looks
        ' for store 0.
        Dim almacen As String = " WHERE TABLA_ITEMS_VENTA_ALMACENES.REGISTRO_CUIT = TABLA_ITEMS_VENTA.REGISTRO_CUIT AND TABLA_ITEMS_VENTA_ALMACENES.CODIGO = TABLA_ITEMS_VENTA.CODIGO AND TABLA_ITEMS_VENTA_ALMACENES.NUMERO_ALMACEN = " & CStr(CInt(numero_almacen))
        ' Units on hand are ingresos minus egresos over the store's stock entries, with NULL
        ' quantities counted as 0 and a result of 0 when there are no entries. Entries of 10 in
        ' and 3 out give 7.
        Dim stock As String = "ISNULL((SELECT SUM(ISNULL(ASIENTOS_STOCK_ITEMS.CANTIDAD_INGRESO, 0) - ISNULL(ASIENTOS_STOCK_ITEMS.CANTIDAD_EGRESO, 0)) FROM ASIENTOS_STOCK_ITEMS " &
            "WHERE ASIENTOS_STOCK_ITEMS.REGISTRO_CUIT = TABLA_ITEMS_VENTA.REGISTRO_CUIT AND ASIENTOS_STOCK_ITEMS.CODIGO = TABLA_ITEMS_VENTA.CODIGO AND ASIENTOS_STOCK_ITEMS.NUMERO_ALMACEN = " & CStr(CInt(numero_almacen)) & "), 0)"
        ' The INNER JOINs give one row per item and per list the item is priced in, so items
        ' priced in no list are left out. For an inscripto company, PRECIO_FINAL is PRECIO ×
        ' multiplier + fixed: 100 × 1.26 + 10 = 136. IMPORTE_IVA uses only the IVA rate: 100 × 21
        ' / 100 = 21. MARGEN_PRECIO is NULL when the cost is 0 or NULL, since the CASE has no
        ' ELSE; net 100 over cost 80 gives 25. STOCK and STOCK_CALCULADO repeat one expression.
        ' STOCK_MINIMO is NULL when STOCK_ACTIVADO is 0. TEXTO_BUSCAR joins its parts with spaces,
        ' with NULL parts left empty.
        Return "SELECT TABLA_ITEMS_VENTA.*, " &
            "TABLA_LISTAS_PRECIOS.CODIGO AS CODIGO_LISTA_PRECIOS, TABLA_LISTAS_PRECIOS.DESCRIPCION AS DESCRIPCION_LISTA_PRECIOS, TABLA_LISTAS_PRECIOS.PORCENTAJE_MARGEN, " &
            precio & " AS PRECIO, TABLA_ITEMS_VENTA_PRECIOS.FECHA AS FECHA_PRECIO, TABLA_ITEMS_VENTA_PRECIOS.TIPO_ACTUALIZACION_PRECIO, " &
            "ISNULL(TABLA_ITEMS_VENTA_PRECIOS.PORCENTAJE_UTILIDADES, 0) AS PORCENTAJE_UTILIDADES, ISNULL(TABLA_ITEMS_VENTA_PRECIOS.PORCENTAJE_DIFERENCIAL, 0) AS PORCENTAJE_DIFERENCIAL, " &
            "ISNULL(TABLA_ITEMS_VENTA_PRECIOS.CANTIDAD, 0) AS CANTIDAD_LISTA, ISNULL(TIPOS_PORCENTAJE_IVA.PORCENTAJE, 0) AS PORCENTAJE_IVA, " &
            "TABLA_FAMILIAS_ITEMS.DESCRIPCION AS DESCRIPCION_FAMILIA, TIPOS_PORCENTAJE_IVA.DESCRIPCION AS DESCRIPCION_TIPO_PORCENTAJE_IVA, TIPOS_PORCENTAJE_IVA_CF.DESCRIPCION AS DESCRIPCION_TIPO_PORCENTAJE_IVA_CF, " &
            "TIPOS_ACTUALIZACION_PRECIOS_VENTA.DESCRIPCION AS DESCRIPCION_TIPO_ACTUALIZACION_PRECIO, TIPOS_ACTUALIZACION_PRECIOS_VENTA.DESCRIPCION AS DESCRIPCIN_TIPO_ACTUALIZACION_PRECIO, " &
            neto & " AS PRECIO_NETO, " &
            "CASE WHEN " & inscripto & " THEN " & precio & " * " & porcentajes & " + " & fijos & " ELSE " & precio & " END AS PRECIO_FINAL, " &
            neto & " * ISNULL(TIPOS_PORCENTAJE_IVA.PORCENTAJE, 0) / 100 AS IMPORTE_IVA, " &
            neto & " * " & porcentajes_cf & " + " & fijos & " AS PRECIO_FINAL_CF, " &
            stock & " AS STOCK, " & stock & " AS STOCK_CALCULADO, " &
            "CAST(CASE WHEN EXISTS (SELECT * FROM TABLA_ITEMS_VENTA_ALMACENES" & almacen & ") THEN 1 ELSE 0 END AS BIT) AS STOCK_ACTIVADO, " &
            "(SELECT TABLA_ITEMS_VENTA_ALMACENES.STOCK_MINIMO FROM TABLA_ITEMS_VENTA_ALMACENES" & almacen & ") AS STOCK_MINIMO, " &
            "(SELECT TABLA_ITEMS_VENTA_CODIGO_PROVEEDOR.CODIGO_ITEM_PROVEEDOR FROM TABLA_ITEMS_VENTA_CODIGO_PROVEEDOR WHERE TABLA_ITEMS_VENTA_CODIGO_PROVEEDOR.REGISTRO_CUIT = TABLA_ITEMS_VENTA.REGISTRO_CUIT AND TABLA_ITEMS_VENTA_CODIGO_PROVEEDOR.CODIGO = TABLA_ITEMS_VENTA.CODIGO AND TABLA_ITEMS_VENTA_CODIGO_PROVEEDOR.NUMERO_PROVEEDOR = " & CStr(CInt(numero_proveedor)) & ") AS CODIGO_ITEM_PROVEEDOR, " &
            "CASE WHEN ISNULL(TABLA_ITEMS_VENTA.PRECIO_COSTO, 0) <> 0 THEN (" & neto & " - TABLA_ITEMS_VENTA.PRECIO_COSTO) / TABLA_ITEMS_VENTA.PRECIO_COSTO * 100 END AS MARGEN_PRECIO, " &
            "(SELECT TIPOS_CODIGO_BARRA.DESCRIPCION FROM TIPOS_CODIGO_BARRA WHERE TIPOS_CODIGO_BARRA.TIPO = TABLA_ITEMS_VENTA.TIPO_CODIGO_BARRA) AS DESCRIPCION_TIPO_CODIGO_BARRA, " &
            "(SELECT TIPOS_IMPRESION_TIQUE_ITEM_VENTA.DESCRIPCION FROM TIPOS_IMPRESION_TIQUE_ITEM_VENTA WHERE TIPOS_IMPRESION_TIQUE_ITEM_VENTA.TIPO = TABLA_ITEMS_VENTA.TIPO_IMPRESION_TIQUE) AS DESCRIPCION_TIPO_IMPRESION_TIQUE, " &
            "(SELECT TABLA_DEPARTAMENTOS_ITEMS.DESCRIPCION FROM TABLA_DEPARTAMENTOS_ITEMS WHERE TABLA_DEPARTAMENTOS_ITEMS.REGISTRO_CUIT = TABLA_ITEMS_VENTA.REGISTRO_CUIT AND TABLA_DEPARTAMENTOS_ITEMS.CODIGO = TABLA_ITEMS_VENTA.CODIGO_DEPARTAMENTO) AS DESCRIPCION_DEPARTAMENTO, " &
            "(SELECT TABLA_CUENTAS_COSTOS.CODIGO FROM TABLA_CUENTAS_COSTOS WHERE TABLA_CUENTAS_COSTOS.REGISTRO = TABLA_ITEMS_VENTA.REGISTRO_CUENTA_COSTO) AS CODIGO_COSTO, " &
            "TABLA_ITEMS_VENTA.CODIGO + ' ' + ISNULL(TABLA_ITEMS_VENTA.DESCRIPCION, '') + ' ' + ISNULL(TABLA_ITEMS_VENTA.DESCRIPCION_COMPLEMENTARIA, '') + ' ' + ISNULL(TABLA_ITEMS_VENTA.DESCRIPCION_TIQUE, '') + ' ' + " &
            "ISNULL(TABLA_ITEMS_VENTA.MARCA, '') + ' ' + ISNULL(TABLA_FAMILIAS_ITEMS.DESCRIPCION, '') + ' ' + ISNULL(TABLA_ITEMS_VENTA.CODIGO_BARRAS, '') AS TEXTO_BUSCAR " &
            "FROM TABLA_ITEMS_VENTA " &
            "INNER JOIN TABLA_ITEMS_VENTA_PRECIOS ON TABLA_ITEMS_VENTA_PRECIOS.REGISTRO_CUIT = TABLA_ITEMS_VENTA.REGISTRO_CUIT AND TABLA_ITEMS_VENTA_PRECIOS.CODIGO = TABLA_ITEMS_VENTA.CODIGO " &
            "INNER JOIN TABLA_LISTAS_PRECIOS ON TABLA_LISTAS_PRECIOS.REGISTRO_CUIT = TABLA_ITEMS_VENTA_PRECIOS.REGISTRO_CUIT AND TABLA_LISTAS_PRECIOS.CODIGO = TABLA_ITEMS_VENTA_PRECIOS.CODIGO_LISTA_PRECIOS " &
            "LEFT JOIN TIPOS_PORCENTAJE_IVA ON TIPOS_PORCENTAJE_IVA.TIPO = TABLA_ITEMS_VENTA.TIPO_PORCENTAJE_IVA " &
            "LEFT JOIN TIPOS_PORCENTAJE_IVA AS TIPOS_PORCENTAJE_IVA_CF ON TIPOS_PORCENTAJE_IVA_CF.TIPO = TABLA_ITEMS_VENTA.TIPO_PORCENTAJE_IVA_CF " &
            "LEFT JOIN TABLA_FAMILIAS_ITEMS ON TABLA_FAMILIAS_ITEMS.REGISTRO_CUIT = TABLA_ITEMS_VENTA.REGISTRO_CUIT AND TABLA_FAMILIAS_ITEMS.CODIGO = TABLA_ITEMS_VENTA.CODIGO_FAMILIA " &
            "LEFT JOIN TIPOS_ACTUALIZACION_PRECIOS_VENTA ON TIPOS_ACTUALIZACION_PRECIOS_VENTA.TIPO = TABLA_ITEMS_VENTA_PRECIOS.TIPO_ACTUALIZACION_PRECIO " &
            "LEFT JOIN TABLA_CUITS ON TABLA_CUITS.REGISTRO = TABLA_ITEMS_VENTA.REGISTRO_CUIT"
    End Function

    ''' <summary>Same text as SQL, under the name some callers use.</summary>
    Public Shared Function get_SQL(Optional ByVal numero_almacen As Integer = 0, Optional ByVal numero_proveedor As Integer = 0) As String
        Return SQL(numero_almacen, numero_proveedor)
    End Function

    Private Shared Function ESCALAR(ByVal trs As SqlClient.SqlTransaction, ByVal cSql As String, ByVal codigo As String, ByVal codigo_lista_precios As Integer) As Object
        Dim r As Object
        If trs Is Nothing Then
            Using cn As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER())
                cn.Open()
                Using cmd As New SqlClient.SqlCommand(cSql, cn)
                    cmd.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                    cmd.Parameters.AddWithValue("@CODIGO", If(codigo, ""))
                    cmd.Parameters.AddWithValue("@CODIGO_LISTA_PRECIOS", codigo_lista_precios)
                    r = cmd.ExecuteScalar
                End Using
            End Using
        Else
            Using cmd As New SqlClient.SqlCommand(cSql, trs.Connection, trs)
                cmd.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                cmd.Parameters.AddWithValue("@CODIGO", If(codigo, ""))
                cmd.Parameters.AddWithValue("@CODIGO_LISTA_PRECIOS", codigo_lista_precios)
                r = cmd.ExecuteScalar
            End Using
        End If
        ' No row (Nothing) and a NULL column (DBNull) both come back as Nothing, so the SELECT_
        ' methods need only one check.
        If r Is Nothing OrElse IsDBNull(r) Then Return Nothing
        Return r
    End Function

    ''' <summary>
    ''' Starts at FROM so the same key filter can follow "SELECT COUNT(*)", "SELECT column" or
    ''' "DELETE".
    ''' </summary>
    Private Const WHERE_CLAVE As String = " FROM TABLA_ITEMS_VENTA_PRECIOS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CODIGO AND CODIGO_LISTA_PRECIOS = @CODIGO_LISTA_PRECIOS"

    Public Shared Function EXISTE(ByVal codigo As String, ByVal codigo_lista_precios As Integer) As Boolean
        ' Reads on a connection of its own.
        Return EXISTE(Nothing, codigo, codigo_lista_precios)
    End Function

    Public Shared Function EXISTE(ByVal trs As SqlClient.SqlTransaction, ByVal codigo As String, ByVal codigo_lista_precios As Integer) As Boolean
        ' COUNT(*) is never NULL, and it is 0 or 1 because the filter is the full key.
        Return CInt(ESCALAR(trs, "SELECT COUNT(*)" & WHERE_CLAVE, codigo, codigo_lista_precios)) > 0
    End Function

    ''' <summary>The item's price in the list; 0 when the item has no price there.</summary>
    Public Shared Function SELECT_PRECIO(ByVal codigo As String, ByVal codigo_lista_precios As Integer, Optional ByVal trs As SqlClient.SqlTransaction = Nothing) As Decimal
        ' A missing row and a NULL PRECIO both give 0, the same as a real price of 0; EXISTE tells
        ' them apart.
        Dim v As Object = ESCALAR(trs, "SELECT PRECIO" & WHERE_CLAVE, codigo, codigo_lista_precios)
        Return If(v Is Nothing, 0D, Convert.ToDecimal(v))
    End Function

    ''' <summary>When the price was last set; Nothing when there is none.</summary>
    Public Shared Function SELECT_FECHA_PRECIO(ByVal codigo As String, ByVal codigo_lista_precios As Integer, Optional ByVal trs As SqlClient.SqlTransaction = Nothing) As Date
        Dim v As Object = ESCALAR(trs, "SELECT FECHA" & WHERE_CLAVE, codigo, codigo_lista_precios)
        ' Nothing as a Date is the type's default value, Date.MinValue, which is what callers
        ' compare against.
        Return If(v Is Nothing, Nothing, CDate(v))
    End Function

    Public Shared Function SELECT_TIPO_ACTUALIZACION_PRECIO_VENTA(ByVal codigo As String, ByVal codigo_lista_precios As Integer) As mTiposGeneral.TiposActualizacionPrecioVentaENUM
        ' Always reads outside any transaction. No row or a NULL type gives 0, converted to the
        ' enum as it stands.
        Dim v As Object = ESCALAR(Nothing, "SELECT TIPO_ACTUALIZACION_PRECIO" & WHERE_CLAVE, codigo, codigo_lista_precios)
        Return If(v Is Nothing, 0, CInt(v))
    End Function

    ''' <summary>
    ''' Write helper for this table. trs must not be Nothing, because the command takes its
    ''' connection. It always binds the three key parameters, even when the statement does not use
    ''' them, then reads valores as name/value pairs; an odd count fails on valores(i + 1). codigo
    ''' is bound as given, with no "" substitution.
    ''' </summary>
    Private Shared Sub EJECUTAR(ByVal trs As SqlClient.SqlTransaction, ByVal cSql As String, ByVal codigo As String, ByVal codigo_lista_precios As Integer, ByVal ParamArray valores() As Object)
        Using cmd As New SqlClient.SqlCommand(cSql, trs.Connection, trs)
            cmd.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
            cmd.Parameters.AddWithValue("@CODIGO", codigo)
            cmd.Parameters.AddWithValue("@CODIGO_LISTA_PRECIOS", codigo_lista_precios)
            For i As Integer = 0 To valores.Length - 1 Step 2
                ' A Nothing value is bound as DBNull.Value, which is how PORCENTAJE's Nothing
                ' reaches the table as NULL. For example, the pair "@PRECIO", 12.5D adds @PRECIO =
                ' 12.5.
                cmd.Parameters.AddWithValue(CStr(valores(i)), If(valores(i + 1), DBNull.Value))
            Next
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>Percentages passed as Single.MinValue (not known) are stored as NULL.</summary>
    Private Shared Function PORCENTAJE(ByVal valor As Single) As Object
        ' Any other value, 0 included, is stored as given.
        If valor = Single.MinValue Then Return Nothing
        Return valor
    End Function

    ''' <summary>A second price for the same item and list breaks the key and throws.</summary>
    Public Shared Sub INSERT(ByVal trs As SqlClient.SqlTransaction, ByVal codigo As String, ByVal codigo_lista_precios As Integer, ByVal precio As Decimal, ByVal fecha As DateTime,
                             ByVal tipo_actualizacion_precio As mTiposGeneral.TiposActualizacionPrecioVentaENUM, ByVal porcentaje_utilidades As Single, ByVal porcentaje_diferencial As Single,
                             Optional ByVal cantidad As Decimal = 0D)
        ' Every column is written. A CANTIDAD left out by the caller is stored as 0, not NULL, and
        ' each percentage goes through PORCENTAJE.
        EJECUTAR(trs, "INSERT INTO TABLA_ITEMS_VENTA_PRECIOS (REGISTRO_CUIT, CODIGO, CODIGO_LISTA_PRECIOS, PRECIO, FECHA, TIPO_ACTUALIZACION_PRECIO, PORCENTAJE_UTILIDADES, PORCENTAJE_DIFERENCIAL, CANTIDAD) " &
                 "VALUES (@REGISTRO_CUIT, @CODIGO, @CODIGO_LISTA_PRECIOS, @PRECIO, @FECHA, @TIPO, @UTILIDADES, @DIFERENCIAL, @CANTIDAD)", codigo, codigo_lista_precios,
                 "@PRECIO", precio, "@FECHA", fecha, "@TIPO", CInt(tipo_actualizacion_precio), "@UTILIDADES", PORCENTAJE(porcentaje_utilidades), "@DIFERENCIAL", PORCENTAJE(porcentaje_diferencial), "@CANTIDAD", cantidad)
        ' After the price row is written, UPDATE_F_MODI of oTABLA_ITEMS_VENTA is called with the
        ' same transaction and the current time.
        oTABLA_ITEMS_VENTA.UPDATE_F_MODI(trs, codigo, Date.Now)
    End Sub

    Public Shared Sub UPDATE(ByVal trs As SqlClient.SqlTransaction, ByVal codigo As String, ByVal codigo_lista_precios As Integer, ByVal precio As Decimal, ByVal fecha As DateTime,
                             ByVal tipo_actualizacion_precio As mTiposGeneral.TiposActualizacionPrecioVentaENUM, ByVal porcentaje_utilidades As Single, ByVal porcentaje_diferencial As Single,
                             Optional ByVal cantidad As Decimal = 0D)
        ' Overwrites all the list columns. A caller that omits cantidad resets CANTIDAD to 0, and
        ' Single.MinValue percentages clear the stored ones to NULL. When no row matches, nothing
        ' changes, yet UPDATE_F_MODI still runs.
        EJECUTAR(trs, "UPDATE TABLA_ITEMS_VENTA_PRECIOS SET PRECIO = @PRECIO, FECHA = @FECHA, TIPO_ACTUALIZACION_PRECIO = @TIPO, PORCENTAJE_UTILIDADES = @UTILIDADES, PORCENTAJE_DIFERENCIAL = @DIFERENCIAL, CANTIDAD = @CANTIDAD" &
                 " WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CODIGO AND CODIGO_LISTA_PRECIOS = @CODIGO_LISTA_PRECIOS", codigo, codigo_lista_precios,
                 "@PRECIO", precio, "@FECHA", fecha, "@TIPO", CInt(tipo_actualizacion_precio), "@UTILIDADES", PORCENTAJE(porcentaje_utilidades), "@DIFERENCIAL", PORCENTAJE(porcentaje_diferencial), "@CANTIDAD", cantidad)
        oTABLA_ITEMS_VENTA.UPDATE_F_MODI(trs, codigo, Date.Now)
    End Sub

    ''' <summary>New price only; how it is kept up to date and the percentages stay.</summary>
    Public Shared Sub UPDATE_PRECIO_VENTA(ByVal trs As SqlClient.SqlTransaction, ByVal codigo As String, ByVal codigo_lista_precios As Integer, ByVal precio As Decimal, ByVal fecha As DateTime)
        EJECUTAR(trs, "UPDATE TABLA_ITEMS_VENTA_PRECIOS SET PRECIO = @PRECIO, FECHA = @FECHA WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CODIGO AND CODIGO_LISTA_PRECIOS = @CODIGO_LISTA_PRECIOS",
                 codigo, codigo_lista_precios, "@PRECIO", precio, "@FECHA", fecha)
        ' Runs even when no row matched the key, so the item is marked modified either way.
        oTABLA_ITEMS_VENTA.UPDATE_F_MODI(trs, codigo, Date.Now)
    End Sub

    Public Shared Sub UPDATE_PRECIO_VENTA_Y_UTILIDAD(ByVal trs As SqlClient.SqlTransaction, ByVal codigo As String, ByVal codigo_lista_precios As Integer, ByVal precio As Decimal, ByVal fecha As DateTime,
                                                     ByVal porcentaje_utilidades As Single, ByVal porcentaje_diferencial As Single)
        ' Leaves TIPO_ACTUALIZACION_PRECIO and CANTIDAD as they are; percentages at
        ' Single.MinValue become NULL.
        EJECUTAR(trs, "UPDATE TABLA_ITEMS_VENTA_PRECIOS SET PRECIO = @PRECIO, FECHA = @FECHA, PORCENTAJE_UTILIDADES = @UTILIDADES, PORCENTAJE_DIFERENCIAL = @DIFERENCIAL" &
                 " WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CODIGO AND CODIGO_LISTA_PRECIOS = @CODIGO_LISTA_PRECIOS", codigo, codigo_lista_precios,
                 "@PRECIO", precio, "@FECHA", fecha, "@UTILIDADES", PORCENTAJE(porcentaje_utilidades), "@DIFERENCIAL", PORCENTAJE(porcentaje_diferencial))
        oTABLA_ITEMS_VENTA.UPDATE_F_MODI(trs, codigo, Date.Now)
    End Sub

    Public Shared Sub UPDATE_CANTIDAD(ByVal trs As SqlClient.SqlTransaction, ByVal codigo As String, ByVal codigo_lista_precios As Integer, ByVal cantidad As Decimal)
        ' Unlike the price writes, this does not call UPDATE_F_MODI.
        EJECUTAR(trs, "UPDATE TABLA_ITEMS_VENTA_PRECIOS SET CANTIDAD = @CANTIDAD WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CODIGO AND CODIGO_LISTA_PRECIOS = @CODIGO_LISTA_PRECIOS",
                 codigo, codigo_lista_precios, "@CANTIDAD", cantidad)
    End Sub

    Public Shared Sub UPDATE_CODIGO_ITEM(ByVal trs As SqlClient.SqlTransaction, ByVal codigo_viejo As String, ByVal codigo_nuevo As String)
        ' The old code goes in as @CODIGO, and 0 as the list only because EJECUTAR always binds
        ' @CODIGO_LISTA_PRECIOS. The WHERE ignores the list, so the item is renamed in every list.
        ' A new code already priced in one of those lists breaks the key and throws.
        EJECUTAR(trs, "UPDATE TABLA_ITEMS_VENTA_PRECIOS SET CODIGO = @CODIGO_NUEVO WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND CODIGO = @CODIGO",
                 codigo_viejo, 0, "@CODIGO_NUEVO", codigo_nuevo)
    End Sub

    ''' <summary>Removes the item from the list, in a connection of its own.</summary>
    Public Shared Sub DELETE(ByVal codigo As String, ByVal codigo_lista_precios As Integer)
        ' Opens its own connection and transaction. If EJECUTAR throws, leaving the Using disposes
        ' the uncommitted transaction, which rolls it back.
        Using cn As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER())
            cn.Open()
            Using trs As SqlClient.SqlTransaction = cn.BeginTransaction
                EJECUTAR(trs, "DELETE" & WHERE_CLAVE, codigo, codigo_lista_precios)
                trs.Commit()
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' After a purchase invoice is saved (and oTABLA_ITEMS_VENTA.ACTUALIZA_PRECIO_COMPRA_DESATENDIDO
    ''' has set the new costs): every list price of its items that is kept Desatendido becomes the
    ''' item's PRECIO_COSTO plus PORCENTAJE_UTILIDADES plus PORCENTAJE_DIFERENCIAL (percent, one on
    ''' top of the other), rounded to 2 decimals. Example: cost 100, 30% and 10% give 143.00.
    ''' </summary>
    Public Shared Sub ACTUALIZA_PRECIO_VENTA_DESATENDIDO(ByVal registro_compra As Integer)
        ' Runs as one statement on a connection of its own, outside any caller's transaction.
        Using cn As New SqlClient.SqlConnection(CADENA_CONEXION_SQLSERVER())
            cn.Open()
            ' Items with no cost, or a cost of 0, are skipped so their price is not set to 0. NULL
            ' percentages count as 0, so a cost of 100 with none gives 100.00. IN counts each item
            ' once even if the invoice has it on several lines, and only lists kept Desatendido
            ' change.
            Using cmd As New SqlClient.SqlCommand("
            UPDATE TABLA_ITEMS_VENTA_PRECIOS SET
                PRECIO = ROUND(ISNULL(TABLA_ITEMS_VENTA.PRECIO_COSTO, 0) * (1 + ISNULL(TABLA_ITEMS_VENTA_PRECIOS.PORCENTAJE_UTILIDADES, 0) / 100) * (1 + ISNULL(TABLA_ITEMS_VENTA_PRECIOS.PORCENTAJE_DIFERENCIAL, 0) / 100), 2),
                FECHA = @FECHA
            FROM TABLA_ITEMS_VENTA_PRECIOS
                INNER JOIN TABLA_ITEMS_VENTA ON TABLA_ITEMS_VENTA.REGISTRO_CUIT = TABLA_ITEMS_VENTA_PRECIOS.REGISTRO_CUIT AND TABLA_ITEMS_VENTA.CODIGO = TABLA_ITEMS_VENTA_PRECIOS.CODIGO
            WHERE TABLA_ITEMS_VENTA_PRECIOS.REGISTRO_CUIT = @REGISTRO_CUIT
                AND TABLA_ITEMS_VENTA_PRECIOS.TIPO_ACTUALIZACION_PRECIO = @DESATENDIDO
                AND ISNULL(TABLA_ITEMS_VENTA.PRECIO_COSTO, 0) <> 0
                AND TABLA_ITEMS_VENTA_PRECIOS.CODIGO IN (SELECT CODIGO FROM COMPRAS_FACTURAS_ITEMS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO = @REGISTRO)", cn)
                cmd.Parameters.AddWithValue("@REGISTRO_CUIT", REGISTRO_CUIT)
                cmd.Parameters.AddWithValue("@REGISTRO", registro_compra)
                ' The enum is passed as its integer to compare with the SMALLINT column.
                cmd.Parameters.AddWithValue("@DESATENDIDO", CInt(mTiposGeneral.TiposActualizacionPrecioVentaENUM.Desatendido))
                ' Every price updated in this run gets the same time as FECHA.
                cmd.Parameters.AddWithValue("@FECHA", Date.Now)
                cmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub
End Class
