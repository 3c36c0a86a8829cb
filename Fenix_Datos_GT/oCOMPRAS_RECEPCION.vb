''' <summary>
''' Goods receptions (COMPRAS_RECEPCION): what a supplier delivered into a store against its delivery
''' note or invoice, with the lines accepted and rejected (COMPRAS_RECEPCION_ITEMS) and the purchase-order
''' lines they receive (COMPRAS_RECEPCION_ORDENES_COMPRA). The billing control later records, per line,
''' the quantity invoiced and by which invoice. Keys come from the company's MAX(REGISTRO) + 1.
''' </summary>
Public Class oCOMPRAS_RECEPCION

    ''' <summary>The receptions with their lookups' descriptions; a derived table named COMPRAS_RECEPCION so callers add their own WHERE.</summary>
    Public Const SQL As String = "SELECT * FROM (SELECT COMPRAS_RECEPCION.*, TIPOS_COMPROBANTE_RECEPCION.DESCRIPCION AS DESCRIPCION_TIPO_COMPROBANTE, TIPOS_DOCUMENTO.DESCRIPCION AS DESCRIPCION_TIPO_DOCUMENTO, " &
        "TIPOS_CONDICION_IVA_EMPRESA.DESCRIPCION AS DESCRIPCION_CONDICION_IVA, TIPOS_PROVINCIA.NOMBRE AS NOMBRE_PROVINCIA, TIPOS_CONTROL_FACTURACION_REMITO.DESCRIPCION AS DESCRIPCION_TIPOS_CONTROL_FACTURACION " &
        "FROM COMPRAS_RECEPCION LEFT JOIN TIPOS_COMPROBANTE_RECEPCION ON TIPOS_COMPROBANTE_RECEPCION.TIPO = COMPRAS_RECEPCION.TIPO_COMPROBANTE LEFT JOIN TIPOS_DOCUMENTO ON TIPOS_DOCUMENTO.TIPO = COMPRAS_RECEPCION.TIPO_DOCUMENTO " &
        "LEFT JOIN TIPOS_CONDICION_IVA_EMPRESA ON TIPOS_CONDICION_IVA_EMPRESA.TIPO = COMPRAS_RECEPCION.CONDICION_IVA LEFT JOIN TIPOS_PROVINCIA ON TIPOS_PROVINCIA.CODIGO = COMPRAS_RECEPCION.CODIGO_PROVINCIA " &
        "LEFT JOIN TIPOS_CONTROL_FACTURACION_REMITO ON TIPOS_CONTROL_FACTURACION_REMITO.TIPO = COMPRAS_RECEPCION.TIPO_CONTROL_FACTURACION) AS COMPRAS_RECEPCION"

    ''' <summary>
    ''' Creates the reception header keyed by company and REGISTRO; ANULADO starts at 0.
    ''' </summary>
    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        mDatosSQL.EJECUTAR(trs, "
        CREATE TABLE COMPRAS_RECEPCION (
            REGISTRO_CUIT INT NOT NULL,
            REGISTRO INT NOT NULL,
            NUMERO_ALMACEN INT,
            TIPO_COMPROBANTE SMALLINT,
            FECHA_RECEPCION DATETIME,
            FECHA DATETIME,
            LETRA NVARCHAR(1),
            NUMERO1 INT,
            NUMERO2 INT,
            NUMERO_PROVEEDOR INT,
            CONDICION_IVA INT,
            TIPO_DOCUMENTO SMALLINT,
            NUMERO_DOCUMENTO NVARCHAR(20),
            NOMBRE NVARCHAR(50),
            CALLE NVARCHAR(50),
            NUMERO_CASA NVARCHAR(10),
            PISO NVARCHAR(10),
            DPTO NVARCHAR(10),
            LOCALIDAD NVARCHAR(50),
            CP NVARCHAR(10),
            CODIGO_PROVINCIA SMALLINT,
            DESCRIPCION NVARCHAR(255),
            RECIBIDO_POR NVARCHAR(100),
            TIPO_CONTROL_FACTURACION TINYINT,
            ANULADO BIT NOT NULL DEFAULT 0,
            FLAG_ARCHIVAR BIT,
            F_ALTA DATETIME,
            F_MODI DATETIME,
            USUARIO NVARCHAR(50),
            CONSTRAINT PK_COMPRAS_RECEPCION PRIMARY KEY CLUSTERED (REGISTRO_CUIT, REGISTRO))")
        ' Index on the company's receptions by FECHA_RECEPCION, which is kept apart from FECHA.
        mDatosSQL.EJECUTAR(trs, "CREATE INDEX IX_COMPRAS_RECEPCION_FECHA ON COMPRAS_RECEPCION (REGISTRO_CUIT, FECHA_RECEPCION)")
    End Sub

    ''' <summary>
    ''' Reads one column of one reception of the current company outside any transaction. It is used
    ''' only with the fixed column names of the SELECT_ methods below.
    ''' </summary>
    Private Shared Function VALOR(ByVal columna As String, ByVal registro As Integer) As Object
        Return mDatosSQL.ESCALAR(Nothing, "SELECT " & columna & " FROM COMPRAS_RECEPCION WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO = @REGISTRO", "@REGISTRO_CUIT", mDB.REGISTRO_CUIT, "@REGISTRO", registro)
    End Function

    ''' <summary>
    ''' FECHA and FECHA_RECEPCION are separate columns; this one reads FECHA.
    ''' </summary>
    Public Shared Function SELECT_FECHA(ByVal registro As Integer) As Date
        Return mDatosSQL.A_FECHA(VALOR("FECHA", registro))
    End Function

    Public Shared Function SELECT_FECHA_RECEPCION(ByVal registro As Integer) As Date
        Return mDatosSQL.A_FECHA(VALOR("FECHA_RECEPCION", registro))
    End Function

    Public Shared Function SELECT_LETRA(ByVal registro As Integer) As String
        Return mDatosSQL.A_TEXTO(VALOR("LETRA", registro))
    End Function

    Public Shared Function SELECT_NUMERO1(ByVal registro As Integer) As Integer
        Return mDatosSQL.A_ENTERO(VALOR("NUMERO1", registro))
    End Function

    Public Shared Function SELECT_NUMERO2(ByVal registro As Integer) As Integer
        Return mDatosSQL.A_ENTERO(VALOR("NUMERO2", registro))
    End Function

    ''' <summary>The kind of supplier voucher received with the goods (TiposComprobanteRecepcionEnum).</summary>
    Public Shared Function SELECT_COMPRAS_RECEPCION_TIPO_COMPROBANTE(ByVal registro As Integer) As mTiposGeneral.TiposComprobanteRecepcionEnum
        ' The stored SMALLINT is cast straight to the enum, so a value with no enum member still
        ' comes back, as an unnamed enum value.
        Return CType(mDatosSQL.A_ENTERO(VALOR("TIPO_COMPROBANTE", registro)), mTiposGeneral.TiposComprobanteRecepcionEnum)
    End Function

    Public Shared Function EXISTE_PROVEEDOR(ByVal numero_proveedor As Integer) As Boolean
        ' True once any reception of the company names the supplier, void or not. Comparing the
        ' scalar with DBNull.Value tells "no row" apart from a found REGISTRO.
        Return mDatosSQL.ESCALAR(Nothing, "SELECT TOP 1 REGISTRO FROM COMPRAS_RECEPCION WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_PROVEEDOR = @NUMERO", "@REGISTRO_CUIT", mDB.REGISTRO_CUIT, "@NUMERO", numero_proveedor) IsNot DBNull.Value
    End Function

    Private Shared ReadOnly COLUMNAS() As String = {"NUMERO_ALMACEN", "TIPO_COMPROBANTE", "FECHA_RECEPCION", "FECHA", "LETRA", "NUMERO1", "NUMERO2", "NUMERO_PROVEEDOR", "CONDICION_IVA", "TIPO_DOCUMENTO",
        "NUMERO_DOCUMENTO", "NOMBRE", "CALLE", "NUMERO_CASA", "PISO", "DPTO", "LOCALIDAD", "CP", "CODIGO_PROVINCIA", "DESCRIPCION", "RECIBIDO_POR", "TIPO_CONTROL_FACTURACION"}

    ''' <summary>Inserts the reception under the next REGISTRO with the lines of ds and returns the REGISTRO.</summary>
    Public Shared Function INSERT(ByVal trs As SqlClient.SqlTransaction, ByVal numero_almacen As Integer, ByVal tipo_comprobante As Short, ByVal fecha_recepcion As Date, ByVal fecha As Date, ByVal letra As String,
                                  ByVal numero1 As Integer, ByVal numero2 As Integer, ByVal numero_proveedor As Integer, ByVal condicion_iva As Byte, ByVal tipo_documento As Short, ByVal numero_documento As String,
                                  ByVal nombre As String, ByVal calle As String, ByVal numero_casa As String, ByVal piso As String, ByVal dpto As String, ByVal localidad As String, ByVal cp As String,
                                  ByVal codigo_provincia As Short, ByVal descripcion As String, ByVal recibido_por As String, ByVal tipo_control_facturacion As Byte, ByVal ds As DataSetCOMPRAS_RECEPCION) As Integer
        ' The new key is taken through trs before anything is written, so the header and every
        ' line GRABAR_DETALLE inserts carry the same REGISTRO.
        Dim registro As Integer = mDatosSQL.PROXIMO(trs, "COMPRAS_RECEPCION", "REGISTRO")
        ' The 22 values after registro must follow COLUMNAS one for one.
        Dim p As List(Of Object) = PARAMETROS(registro, numero_almacen, tipo_comprobante, fecha_recepcion, fecha, letra, numero1, numero2, numero_proveedor, condicion_iva, tipo_documento, numero_documento,
                                              nombre, calle, numero_casa, piso, dpto, localidad, cp, codigo_provincia, descripcion, recibido_por, tipo_control_facturacion)
        ' Builds "(REGISTRO_CUIT, REGISTRO, NUMERO_ALMACEN, ...) VALUES (@REGISTRO_CUIT,
        ' @REGISTRO, @NUMERO_ALMACEN, ...)" from COLUMNAS; the leading "@" plus the ", @" joiner
        ' gives every column its parameter. ANULADO is written as 0, F_ALTA takes @AHORA, and
        ' F_MODI is left out.
        mDatosSQL.EJECUTAR(trs, "INSERT INTO COMPRAS_RECEPCION (REGISTRO_CUIT, REGISTRO, " & String.Join(", ", COLUMNAS) & ", ANULADO, F_ALTA, USUARIO) VALUES (@REGISTRO_CUIT, @REGISTRO, @" & String.Join(", @", COLUMNAS) & ", 0, @AHORA, @USUARIO)", p.ToArray())
        ' The lines go in after the header, in the same trs.
        GRABAR_DETALLE(trs, registro, ds)
        Return registro
    End Function

    ''' <summary>Rewrites the reception and replaces its lines with those of ds.</summary>
    Public Shared Sub UPDATE(ByVal trs As SqlClient.SqlTransaction, ByVal registro As Integer, ByVal numero_almacen As Integer, ByVal tipo_comprobante As Short, ByVal fecha_recepcion As Date, ByVal fecha As Date, ByVal letra As String,
                             ByVal numero1 As Integer, ByVal numero2 As Integer, ByVal numero_proveedor As Integer, ByVal condicion_iva As Byte, ByVal tipo_documento As Short, ByVal numero_documento As String,
                             ByVal nombre As String, ByVal calle As String, ByVal numero_casa As String, ByVal piso As String, ByVal dpto As String, ByVal localidad As String, ByVal cp As String,
                             ByVal codigo_provincia As Short, ByVal descripcion As String, ByVal recibido_por As String, ByVal tipo_control_facturacion As Byte, ByVal ds As DataSetCOMPRAS_RECEPCION)
        ' Same positional pairing with COLUMNAS as in INSERT.
        Dim p As List(Of Object) = PARAMETROS(registro, numero_almacen, tipo_comprobante, fecha_recepcion, fecha, letra, numero1, numero2, numero_proveedor, condicion_iva, tipo_documento, numero_documento,
                                              nombre, calle, numero_casa, piso, dpto, localidad, cp, codigo_provincia, descripcion, recibido_por, tipo_control_facturacion)
        ' Produces "NUMERO_ALMACEN = @NUMERO_ALMACEN, ..." for every header column. ANULADO and
        ' F_ALTA are not in the list and keep their values.
        mDatosSQL.EJECUTAR(trs, "UPDATE COMPRAS_RECEPCION SET " & String.Join(", ", COLUMNAS.Select(Function(c) c & " = @" & c)) & ", F_MODI = @AHORA, USUARIO = @USUARIO WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO = @REGISTRO", p.ToArray())
        ' The old lines come out first so their received quantities are taken off the order lines
        ' before GRABAR_DETALLE adds the new ones. Example: an order line at CANTIDAD_REMITIDO 5,
        ' of which this reception gave 3, is edited to 4: 5 - 3 = 2, then 2 + 4 = 6.
        BORRAR_DETALLE(trs, registro)
        GRABAR_DETALLE(trs, registro, ds)
    End Sub

    Private Shared Function PARAMETROS(ByVal registro As Integer, ParamArray valores() As Object) As List(Of Object)
        Dim p As New List(Of Object)({"@REGISTRO_CUIT", mDB.REGISTRO_CUIT, "@REGISTRO", registro, "@AHORA", Date.Now, "@USUARIO", mDB.USUARIO})
        For i As Integer = 0 To COLUMNAS.Length - 1
            p.Add("@" & COLUMNAS(i)) : p.Add(valores(i))
        Next
        Return p
    End Function

    Private Shared Sub GRABAR_DETALLE(ByVal trs As SqlClient.SqlTransaction, ByVal registro As Integer, ByVal ds As DataSetCOMPRAS_RECEPCION)
        ' With no dataset only the header is written, and after UPDATE the reception is left with
        ' no lines.
        If ds Is Nothing Then Exit Sub
        ' Reception lines go in first, then the order lines they receive. Each DataTable's
        ' TableName is used as the SQL table name, so it has to match the database table.
        For Each dt As DataTable In New DataTable() {ds.COMPRAS_RECEPCION_ITEMS, ds.COMPRAS_RECEPCION_ORDENES_COMPRA}
            For Each dr As DataRow In dt.Rows
                ' Rows marked Deleted are left out; ADO.NET cannot read their current values
                ' anyway.
                If dr.RowState = DataRowState.Deleted Then Continue For
                Dim columnas As New List(Of String)
                ' The key comes from the arguments, not from the row, so a line always lands under
                ' this reception and company.
                Dim p As New List(Of Object)({"@REGISTRO_CUIT", mDB.REGISTRO_CUIT, "@REGISTRO", registro})
                ' A column the screen left unset is not written, so the table's default applies.
                For Each c As DataColumn In dt.Columns
                    ' A row's own REGISTRO_CUIT and REGISTRO are skipped because the key pairs are
                    ' already in the list.
                    If dr.IsNull(c) OrElse c.ColumnName = "REGISTRO_CUIT" OrElse c.ColumnName = "REGISTRO" Then Continue For
                    columnas.Add(c.ColumnName)
                    p.Add("@" & c.ColumnName) : p.Add(dr(c))
                Next
                ' Builds the insert from the columns collected for this row alone, so two rows of
                ' the same table can write different column sets.
                mDatosSQL.EJECUTAR(trs, "INSERT INTO " & dt.TableName & " (REGISTRO_CUIT, REGISTRO, " & String.Join(", ", columnas) & ") VALUES (@REGISTRO_CUIT, @REGISTRO, @" & String.Join(", @", columnas) & ")", p.ToArray())
                ' What a line receives of an order line counts as delivered on that order line.
                If dt Is ds.COMPRAS_RECEPCION_ORDENES_COMPRA Then mDatosSQL.EJECUTAR(trs, "UPDATE COMPRAS_ORDENES_COMPRA_ITEMS SET CANTIDAD_REMITIDO = CANTIDAD_REMITIDO + @CANTIDAD WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO = @REGISTRO_ORDEN_COMPRA AND RENGLON = @RENGLON_ORDEN_COMPRA", p.ToArray())
            Next
        Next
    End Sub

    ''' <summary>
    ''' Gives back to the order lines what this reception delivered, then deletes its lines. The
    ''' subtraction reads the reception's COMPRAS_RECEPCION_ORDENES_COMPRA rows, so it has to run
    ''' before those rows are deleted.
    ''' </summary>
    Private Shared Sub BORRAR_DETALLE(ByVal trs As SqlClient.SqlTransaction, ByVal registro As Integer)
        mDatosSQL.EJECUTAR(trs, "UPDATE COMPRAS_ORDENES_COMPRA_ITEMS SET CANTIDAD_REMITIDO = CANTIDAD_REMITIDO - (SELECT SUM(R.CANTIDAD) FROM COMPRAS_RECEPCION_ORDENES_COMPRA R WHERE R.REGISTRO_CUIT = @REGISTRO_CUIT AND R.REGISTRO = @REGISTRO AND R.REGISTRO_ORDEN_COMPRA = COMPRAS_ORDENES_COMPRA_ITEMS.REGISTRO AND R.RENGLON_ORDEN_COMPRA = COMPRAS_ORDENES_COMPRA_ITEMS.RENGLON) " &
                                "WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND EXISTS (SELECT * FROM COMPRAS_RECEPCION_ORDENES_COMPRA R WHERE R.REGISTRO_CUIT = @REGISTRO_CUIT AND R.REGISTRO = @REGISTRO AND R.REGISTRO_ORDEN_COMPRA = COMPRAS_ORDENES_COMPRA_ITEMS.REGISTRO AND R.RENGLON_ORDEN_COMPRA = COMPRAS_ORDENES_COMPRA_ITEMS.RENGLON)", "@REGISTRO_CUIT", mDB.REGISTRO_CUIT, "@REGISTRO", registro)
        ' Both line tables are emptied for this reception only.
        For Each tabla As String In {"COMPRAS_RECEPCION_ITEMS", "COMPRAS_RECEPCION_ORDENES_COMPRA"}
            mDatosSQL.EJECUTAR(trs, "DELETE FROM " & tabla & " WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO = @REGISTRO", "@REGISTRO_CUIT", mDB.REGISTRO_CUIT, "@REGISTRO", registro)
        Next
    End Sub

    Public Shared Sub DELETE(ByVal trs As SqlClient.SqlTransaction, ByVal registro As Integer)
        ' The order lines are given back and the lines removed before the header, all within trs.
        BORRAR_DETALLE(trs, registro)
        mDatosSQL.EJECUTAR(trs, "DELETE FROM COMPRAS_RECEPCION WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO = @REGISTRO", "@REGISTRO_CUIT", mDB.REGISTRO_CUIT, "@REGISTRO", registro)
    End Sub

    ''' <summary>
    ''' The billing control of one reception line: the quantity invoiced and the invoice's letter and
    ''' numbers (numero1 Int16.MinValue / numero2 Int32.MinValue = not given, stored as NULL).
    ''' </summary>
    Public Shared Sub UPDATE_COMPRAS_RECEPCION_ITEMS_FACTURADO(ByVal trs As SqlClient.SqlTransaction, ByVal registro As Integer, ByVal renglon As Short, ByVal cantidad_facturado As Decimal, ByVal letra_factura As String,
                                                              ByVal numero1_factura As Integer, ByVal numero2_factura As Integer, ByVal observaciones As String)
        ' Overwrites the invoiced quantity rather than adding to it, along with the invoice
        ' reference and notes of one line. numero1 is sent as Nothing when it equals
        ' Int16.MinValue (-32768) or Integer.MinValue, and numero2 only when it equals
        ' Integer.MinValue. Example: numero1 = -32768 and numero2 = 1500 store NUMERO1 empty and
        ' NUMERO2 as 1500.
        mDatosSQL.EJECUTAR(trs, "UPDATE COMPRAS_RECEPCION_ITEMS SET CANTIDAD_FACTURADO = @CANTIDAD, LETRA_FACTURA = @LETRA, NUMERO1_FACTURA = @NUMERO1, NUMERO2_FACTURA = @NUMERO2, OBSERVACIONES = @OBSERVACIONES WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND REGISTRO = @REGISTRO AND RENGLON = @RENGLON",
                               "@REGISTRO_CUIT", mDB.REGISTRO_CUIT, "@REGISTRO", registro, "@RENGLON", renglon, "@CANTIDAD", cantidad_facturado, "@LETRA", letra_factura,
                               "@NUMERO1", If(numero1_factura = Int16.MinValue OrElse numero1_factura = Integer.MinValue, Nothing, CObj(numero1_factura)),
                               "@NUMERO2", If(numero2_factura = Integer.MinValue, Nothing, CObj(numero2_factura)), "@OBSERVACIONES", observaciones)
    End Sub

End Class
