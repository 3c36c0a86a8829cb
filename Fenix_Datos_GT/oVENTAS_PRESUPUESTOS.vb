''' <summary>
''' Sales quotes (VENTAS_PRESUPUESTOS, key REGISTRO_CUIT + NUMERO_LOCAL + REGISTRO), with their lines
''' and taxes in VENTAS_PRESUPUESTOS_ITEMS / _IMPUESTOS. FECHA_VIGENCIA is the last day the quote holds.
''' </summary>
Public Class oVENTAS_PRESUPUESTOS

    ''' <summary>
    ''' Single place for the header table name, used by INSERT, UPDATE, DELETE, V and the
    ''' single-column UPDATE_ helpers through the generic document routines.
    ''' </summary>
    Public Const TABLE_NAME As String = "VENTAS_PRESUPUESTOS"

    ''' <summary>Header columns shared with the sales orders.</summary>
    Friend Const COLUMNAS As String = "
         REGISTRO_CUIT INT NOT NULL,
         NUMERO_LOCAL TINYINT NOT NULL,
         REGISTRO INT NOT NULL,
         FECHA DATETIME,
         NUMERO1 INT,
         NUMERO2 INT,
         NUMERO_CLIENTE INT,
         CONDICION_IVA INT,
         TIPO_DOCUMENTO SMALLINT,
         NUMERO_DOCUMENTO NVARCHAR(20),
         NOMBRE NVARCHAR(100),
         CALLE NVARCHAR(50),
         NUMERO_CASA NVARCHAR(10),
         PISO NVARCHAR(10),
         DPTO NVARCHAR(10),
         LOCALIDAD NVARCHAR(50),
         CP NVARCHAR(10),
         CODIGO_PROVINCIA SMALLINT,
         PAIS NVARCHAR(50),
         CONDICION_VENTA INT,
         CODIGO_LISTA_PRECIOS INT,
         FECHA_VIGENCIA DATETIME,
         PORCENTAJE_DESCUENTO REAL,
         IMPORTE_DESCUENTO MONEY,
         IMPORTE_GRAVADO MONEY,
         IMPORTE_EXENTO MONEY,
         IMPORTE_NO_GRAVADO MONEY,
         IMPORTE_IVA MONEY,
         IMPORTE_IMPUESTOS_INTERNOS MONEY,
         IMPORTE_IMPUESTO_ICLYGN MONEY,
         IMPORTE_IMPUESTO_TH MONEY,
         IMPORTE_PERCEPCION_IVA MONEY,
         IMPORTE_PERCEPCION_IIBB MONEY,
         IMPORTE_PERCEPCION_MUNICIPAL MONEY,
         IMPORTE_TOTAL MONEY,
         TIPO_MONEDA TINYINT,
         COTIZACION_MONEDA MONEY,
         DESCRIPCION NVARCHAR(200),
         NUMERO_VENDEDOR INT,
         MAIL NVARCHAR(255),
         FECHA_MAIL DATETIME,
         ANULADO BIT,
         FECHA_ANULADO DATETIME,
         FLAG_ARCHIVAR BIT,
         BORRADO BIT,
         F_BORR DATETIME,
         F_ALTA DATETIME,
         F_MODI DATETIME,
         USUARIO NVARCHAR(30),"

    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        ' COLUMNAS already ends with a comma, which lets the primary key constraint follow
        ' directly. The key is company, local and register, so a REGISTRO is unique only within
        ' its company and local.
        EJECUTAR_VENTAS(trs, "CREATE TABLE VENTAS_PRESUPUESTOS (" & COLUMNAS & " CONSTRAINT PK_VENTAS_PRESUPUESTOS PRIMARY KEY (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO))")
    End Sub

    ''' <summary>
    ''' Query for listing quotes: all header columns plus display columns. Each description comes
    ''' from a correlated subquery, so a code with no match in its lookup table yields NULL rather
    ''' than dropping the quote. The seller name is matched within the same company.
    ''' </summary>
    Public Shared ReadOnly Property SQL As String
        Get
            ' CLAVE_UNICA pads the local to three digits and appends the register unpadded (local
            ' 7, register 45 gives 00745). TEXTO_BUSCAR joins the padded number (NUMERO1 3,
            ' NUMERO2 125 give 00003-00000125) with name and document, each in ISNULL so a missing
            ' one does not null the whole text. NUMERO_FACTURA is the letter and number of the
            ' earliest invoice, by FECHA then REGISTRO, of the same company whose
            ' REGISTRO_PRESUPUESTO is this register, or NULL when there is none.
            Return "SELECT VENTAS_PRESUPUESTOS.*, RIGHT('000' + LTRIM(STR(VENTAS_PRESUPUESTOS.NUMERO_LOCAL)), 3) + LTRIM(STR(VENTAS_PRESUPUESTOS.REGISTRO)) AS CLAVE_UNICA, " &
                "(SELECT TIPOS_DOCUMENTO.DESCRIPCION FROM TIPOS_DOCUMENTO WHERE TIPOS_DOCUMENTO.TIPO = VENTAS_PRESUPUESTOS.TIPO_DOCUMENTO) AS DESCRIPCION_TIPO_DOCUMENTO, " &
                "(SELECT TIPOS_CONDICION_IVA_CLIENTES.DESCRIPCION FROM TIPOS_CONDICION_IVA_CLIENTES WHERE TIPOS_CONDICION_IVA_CLIENTES.TIPO = VENTAS_PRESUPUESTOS.CONDICION_IVA) AS DESCRIPCION_CONDICION_IVA, " &
                "(SELECT TIPOS_CONDICION_VENTA.DESCRIPCION FROM TIPOS_CONDICION_VENTA WHERE TIPOS_CONDICION_VENTA.TIPO = VENTAS_PRESUPUESTOS.CONDICION_VENTA) AS DESCRIPCION_CONDICION_VENTA, " &
                "(SELECT TIPOS_PROVINCIA.NOMBRE FROM TIPOS_PROVINCIA WHERE TIPOS_PROVINCIA.CODIGO = VENTAS_PRESUPUESTOS.CODIGO_PROVINCIA) AS NOMBRE_PROVINCIA, " &
                "(SELECT TABLA_VENDEDORES.NOMBRE FROM TABLA_VENDEDORES WHERE TABLA_VENDEDORES.REGISTRO_CUIT = VENTAS_PRESUPUESTOS.REGISTRO_CUIT AND TABLA_VENDEDORES.NUMERO = VENTAS_PRESUPUESTOS.NUMERO_VENDEDOR) AS NOMBRE_VENDEDOR, " &
                "VENTAS_PRESUPUESTOS.FECHA_MAIL AS FE_FECHA_MAIL, " &
                "RIGHT('00000' + LTRIM(STR(VENTAS_PRESUPUESTOS.NUMERO1)), 5) + '-' + RIGHT('00000000' + LTRIM(STR(VENTAS_PRESUPUESTOS.NUMERO2)), 8) + ' ' + ISNULL(VENTAS_PRESUPUESTOS.NOMBRE, '') + ' ' + ISNULL(VENTAS_PRESUPUESTOS.NUMERO_DOCUMENTO, '') AS TEXTO_BUSCAR, " &
                "(SELECT TOP 1 VENTAS_FACTURAS.LETRA + ' ' + RIGHT('00000' + LTRIM(STR(VENTAS_FACTURAS.NUMERO1)), 5) + '-' + RIGHT('00000000' + LTRIM(STR(VENTAS_FACTURAS.NUMERO2)), 8) FROM VENTAS_FACTURAS WHERE VENTAS_FACTURAS.REGISTRO_CUIT = VENTAS_PRESUPUESTOS.REGISTRO_CUIT AND VENTAS_FACTURAS.REGISTRO_PRESUPUESTO = VENTAS_PRESUPUESTOS.REGISTRO ORDER BY VENTAS_FACTURAS.FECHA, VENTAS_FACTURAS.REGISTRO) AS NUMERO_FACTURA " &
                "FROM VENTAS_PRESUPUESTOS"
        End Get
    End Property

    ''' <summary>Column/value pairs of a quote's or order's header.</summary>
    Friend Shared Function VALORES_CABECERA(fecha As Date, numero1 As Integer, numero2 As Integer, numero_cliente As Integer, condicion_iva As Integer, tipo_documento As Integer, numero_documento As String,
                                   nombre As String, calle As String, numero_casa As String, piso As String, dpto As String, localidad As String, cp As String, codigo_provincia As Integer, pais As String,
                                   condicion_venta As Integer, codigo_lista_precios As Integer, porcentaje_descuento As Decimal, importe_descuento As Decimal, importe_gravado As Decimal,
                                   importe_exento As Decimal, importe_no_gravado As Decimal, importe_iva As Decimal, importe_impuestos_internos As Decimal, importe_impuesto_iclygn As Decimal,
                                   importe_impuesto_th As Decimal, importe_percepcion_iva As Decimal, importe_percepcion_iibb As Decimal, importe_percepcion_municipal As Decimal, importe_total As Decimal,
                                   tipo_moneda As Integer, cotizacion_moneda As Decimal, descripcion As String, numero_vendedor As Integer, anulado As Boolean) As List(Of Object)
        ' Builds a flat list alternating column name and value, so each name must stay right
        ' before its value. Null strings become empty strings, and a zero exchange rate becomes 1
        ' (0 gives 1, 350.5 stays 350.5). F_MODI is stamped with the current time and USUARIO with
        ' the current user on every save. FECHA_VIGENCIA and FLAG_ARCHIVAR are left out, so each
        ' caller appends what it needs.
        Return New List(Of Object) From {
            "FECHA", fecha, "NUMERO1", numero1, "NUMERO2", numero2, "NUMERO_CLIENTE", NUMERO_O_NULO(numero_cliente), "CONDICION_IVA", condicion_iva, "TIPO_DOCUMENTO", tipo_documento,
            "NUMERO_DOCUMENTO", If(numero_documento, ""), "NOMBRE", If(nombre, ""), "CALLE", If(calle, ""), "NUMERO_CASA", If(numero_casa, ""), "PISO", If(piso, ""), "DPTO", If(dpto, ""),
            "LOCALIDAD", If(localidad, ""), "CP", If(cp, ""), "CODIGO_PROVINCIA", codigo_provincia, "PAIS", If(pais, ""), "CONDICION_VENTA", condicion_venta, "CODIGO_LISTA_PRECIOS", codigo_lista_precios,
            "PORCENTAJE_DESCUENTO", porcentaje_descuento, "IMPORTE_DESCUENTO", importe_descuento, "IMPORTE_GRAVADO", importe_gravado, "IMPORTE_EXENTO", importe_exento,
            "IMPORTE_NO_GRAVADO", importe_no_gravado, "IMPORTE_IVA", importe_iva, "IMPORTE_IMPUESTOS_INTERNOS", importe_impuestos_internos, "IMPORTE_IMPUESTO_ICLYGN", importe_impuesto_iclygn,
            "IMPORTE_IMPUESTO_TH", importe_impuesto_th, "IMPORTE_PERCEPCION_IVA", importe_percepcion_iva, "IMPORTE_PERCEPCION_IIBB", importe_percepcion_iibb,
            "IMPORTE_PERCEPCION_MUNICIPAL", importe_percepcion_municipal, "IMPORTE_TOTAL", importe_total, "TIPO_MONEDA", tipo_moneda, "COTIZACION_MONEDA", If(cotizacion_moneda = 0, 1D, cotizacion_moneda),
            "DESCRIPCION", If(descripcion, ""), "NUMERO_VENDEDOR", NUMERO_O_NULO(numero_vendedor), "ANULADO", anulado, "F_MODI", Date.Now, "USUARIO", If(USUARIO, "")}
    End Function

    ''' <summary>Saves a new quote with the next register, which it returns, and its lines and taxes.</summary>
    Public Shared Function INSERT(ByVal trs As SqlClient.SqlTransaction, ByVal fecha As Date, ByVal numero1 As Integer, ByVal numero2 As Integer, ByVal numero_cliente As Integer, ByVal condicion_iva As Integer,
                                  ByVal tipo_documento As Integer, ByVal numero_documento As String, ByVal nombre As String, ByVal calle As String, ByVal numero_casa As String, ByVal piso As String, ByVal dpto As String,
                                  ByVal localidad As String, ByVal cp As String, ByVal codigo_provincia As Integer, ByVal pais As String, ByVal condicion_venta As Integer, ByVal codigo_lista_precios As Integer,
                                  ByVal fecha_vigencia As Date, ByVal porcentaje_descuento As Decimal, ByVal importe_descuento As Decimal, ByVal importe_gravado As Decimal, ByVal importe_exento As Decimal,
                                  ByVal importe_no_gravado As Decimal, ByVal importe_iva As Decimal, ByVal importe_impuestos_internos As Decimal, ByVal importe_impuesto_iclygn As Decimal, ByVal importe_impuesto_th As Decimal,
                                  ByVal importe_percepcion_iva As Decimal, ByVal importe_percepcion_iibb As Decimal, ByVal importe_percepcion_municipal As Decimal, ByVal importe_total As Decimal, ByVal tipo_moneda As Integer,
                                  ByVal cotizacion_moneda As Decimal, ByVal descripcion As String, ByVal numero_vendedor As Integer, ByVal anulado As Boolean, ByVal dataset_presupuesto As DataSetVENTAS_PRESUPUESTOS,
                                  Optional ByVal otro As Object = Nothing) As Integer
        ' The header pairs are built by the same routine UPDATE uses, so both writes store these
        ' columns the same way.
        Dim valores As List(Of Object) = VALORES_CABECERA(fecha, numero1, numero2, numero_cliente, condicion_iva, tipo_documento, numero_documento, nombre, calle, numero_casa, piso, dpto, localidad, cp, codigo_provincia, pais,
                                                 condicion_venta, codigo_lista_precios, porcentaje_descuento, importe_descuento, importe_gravado, importe_exento, importe_no_gravado, importe_iva, importe_impuestos_internos,
                                                 importe_impuesto_iclygn, importe_impuesto_th, importe_percepcion_iva, importe_percepcion_iibb, importe_percepcion_municipal, importe_total, tipo_moneda,
                                                 cotizacion_moneda, descripcion, numero_vendedor, anulado)
        ' Only a new quote gets FLAG_ARCHIVAR set to False; the validity date goes through
        ' FECHA_O_NULO just as in UPDATE.
        valores.AddRange({"FECHA_VIGENCIA", FECHA_O_NULO(fecha_vigencia), "FLAG_ARCHIVAR", False})
        ' INSERTAR_DOCUMENTO writes the header and gives back the register that the lines and
        ' taxes must be keyed to, so it has to run before them.
        Dim registro As Integer = INSERTAR_DOCUMENTO(trs, TABLE_NAME, valores)
        ' No local is passed in, so the lines and taxes are keyed to P_NUMERO_LOCAL. They share
        ' the caller's transaction, so a failure there can be rolled back with the header. With no
        ' dataset only the header is saved.
        GRABAR_HIJAS(trs, P_NUMERO_LOCAL, registro, dataset_presupuesto)
        ' This register, with the local, is what UPDATE, DELETE and the SELECT_ helpers need to
        ' find the quote again.
        Return registro
    End Function

    ''' <summary>Rewrites a quote and replaces its lines and taxes.</summary>
    Public Shared Sub UPDATE(ByVal trs As SqlClient.SqlTransaction, ByVal numero_local As Integer, ByVal registro As Integer, ByVal fecha As Date, ByVal numero1 As Integer, ByVal numero2 As Integer, ByVal numero_cliente As Integer,
                             ByVal condicion_iva As Integer, ByVal tipo_documento As Integer, ByVal numero_documento As String, ByVal nombre As String, ByVal calle As String, ByVal numero_casa As String, ByVal piso As String,
                             ByVal dpto As String, ByVal localidad As String, ByVal cp As String, ByVal codigo_provincia As Integer, ByVal pais As String, ByVal condicion_venta As Integer, ByVal codigo_lista_precios As Integer,
                             ByVal fecha_vigencia As Date, ByVal porcentaje_descuento As Decimal, ByVal importe_descuento As Decimal, ByVal importe_gravado As Decimal, ByVal importe_exento As Decimal,
                             ByVal importe_no_gravado As Decimal, ByVal importe_iva As Decimal, ByVal importe_impuestos_internos As Decimal, ByVal importe_impuesto_iclygn As Decimal, ByVal importe_impuesto_th As Decimal,
                             ByVal importe_percepcion_iva As Decimal, ByVal importe_percepcion_iibb As Decimal, ByVal importe_percepcion_municipal As Decimal, ByVal importe_total As Decimal, ByVal tipo_moneda As Integer,
                             ByVal cotizacion_moneda As Decimal, ByVal descripcion As String, ByVal numero_vendedor As Integer, ByVal anulado As Boolean, ByVal dataset_presupuesto As DataSetVENTAS_PRESUPUESTOS)
        ' Same header pairs as INSERT, including a fresh F_MODI and the current user.
        Dim valores As List(Of Object) = VALORES_CABECERA(fecha, numero1, numero2, numero_cliente, condicion_iva, tipo_documento, numero_documento, nombre, calle, numero_casa, piso, dpto, localidad, cp, codigo_provincia, pais,
                                                 condicion_venta, codigo_lista_precios, porcentaje_descuento, importe_descuento, importe_gravado, importe_exento, importe_no_gravado, importe_iva, importe_impuestos_internos,
                                                 importe_impuesto_iclygn, importe_impuesto_th, importe_percepcion_iva, importe_percepcion_iibb, importe_percepcion_municipal, importe_total, tipo_moneda,
                                                 cotizacion_moneda, descripcion, numero_vendedor, anulado)
        ' FLAG_ARCHIVAR is not in the list, so an update keeps whatever archive flag the quote
        ' already had.
        valores.AddRange({"FECHA_VIGENCIA", FECHA_O_NULO(fecha_vigencia)})
        ' The header named by the given local and register is rewritten with every pair above.
        ACTUALIZAR_DOCUMENTO(trs, TABLE_NAME, numero_local, registro, valores)
        ' With no dataset the existing lines and taxes are left alone; with one, they are replaced
        ' wholesale rather than merged.
        If dataset_presupuesto IsNot Nothing Then
            ' Old rows are deleted before the new ones are written, so the reinserted lines and
            ' taxes never meet previous rows with the same key in the same transaction.
            BORRAR_FILAS(trs, "VENTAS_PRESUPUESTOS_ITEMS", numero_local, registro)
            BORRAR_FILAS(trs, "VENTAS_PRESUPUESTOS_IMPUESTOS", numero_local, registro)
            GRABAR_HIJAS(trs, numero_local, registro, dataset_presupuesto)
        End If
    End Sub

    ''' <summary>
    ''' Writes the lines and then the taxes from the typed dataset under the given local and
    ''' register. Returning on Nothing lets INSERT be called without a dataset.
    ''' </summary>
    Private Shared Sub GRABAR_HIJAS(ByVal trs As SqlClient.SqlTransaction, ByVal numero_local As Integer, ByVal registro As Integer, ByVal ds As DataSetVENTAS_PRESUPUESTOS)
        If ds Is Nothing Then Return
        INSERTAR_FILAS(trs, "VENTAS_PRESUPUESTOS_ITEMS", numero_local, registro, ds.VENTAS_PRESUPUESTOS_ITEMS)
        INSERTAR_FILAS(trs, "VENTAS_PRESUPUESTOS_IMPUESTOS", numero_local, registro, ds.VENTAS_PRESUPUESTOS_IMPUESTOS)
    End Sub

    ''' <summary>Deletes the quote with its lines and taxes.</summary>
    Public Shared Sub DELETE(ByVal trs As SqlClient.SqlTransaction, ByVal numero_local As Integer, ByVal registro As Integer)
        ' Lines and taxes go first and the header last, all on the caller's transaction. A
        ' register with no rows simply deletes nothing.
        For Each tabla As String In {"VENTAS_PRESUPUESTOS_ITEMS", "VENTAS_PRESUPUESTOS_IMPUESTOS", TABLE_NAME}
            BORRAR_FILAS(trs, tabla, numero_local, registro)
        Next
    End Sub

    Private Shared Function V(ByVal columna As String, ByVal numero_local As Integer, ByVal registro As Integer) As Object
        ' Reads one header column of this table by local and register, with no transaction passed.
        ' The SELECT_ helpers below turn its Nothing into a default.
        Return VALOR_DOCUMENTO(TABLE_NAME, columna, numero_local, registro)
    End Function

    Public Shared Function EXISTE_CLIENTE(ByVal numero_cliente As Integer) As Boolean
        ' Counts quotes of the current company, in every local, that name this client. Cancelled
        ' and BORRADO quotes are included, since neither flag is filtered.
        Return CInt(ESCALAR_VENTAS("SELECT COUNT(*) FROM VENTAS_PRESUPUESTOS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_CLIENTE = @NUMERO", Nothing, "@NUMERO", numero_cliente)) > 0
    End Function

    Public Shared Function SELECT_ANULADO(ByVal numero_local As Integer, ByVal registro As Integer) As Boolean
        Dim o As Object = V("ANULADO", numero_local, registro)
        ' Nothing gives False, so a quote with no value reads as not cancelled.
        Return o IsNot Nothing AndAlso CBool(o)
    End Function

    Public Shared Function SELECT_CONDICION_IVA(ByVal numero_local As Integer, ByVal registro As Integer) As mTiposGeneral.TiposCondicionIVAClientesENUM
        Dim o As Object = V("CONDICION_IVA", numero_local, registro)
        ' Nothing gives 0, which is then returned as the IVA condition enum.
        Return If(o Is Nothing, 0, CInt(o))
    End Function

    Public Shared Function SELECT_FECHA(ByVal numero_local As Integer, ByVal registro As Integer) As Date
        Dim o As Object = V("FECHA", numero_local, registro)
        ' Nothing gives the default Date value instead of an error.
        Return If(o Is Nothing, Nothing, CDate(o))
    End Function

    Public Shared Function SELECT_FE_MAIL(ByVal numero_local As Integer, ByVal registro As Integer) As String
        Dim o As Object = V("MAIL", numero_local, registro)
        ' Reads the MAIL address column, not FECHA_MAIL; Nothing gives an empty string.
        Return If(o Is Nothing, "", o.ToString)
    End Function

    Public Shared Function SELECT_NUMERO1(ByVal numero_local As Integer, ByVal registro As Integer) As Integer
        Dim o As Object = V("NUMERO1", numero_local, registro)
        ' Nothing gives 0.
        Return If(o Is Nothing, 0, CInt(o))
    End Function

    Public Shared Function SELECT_NUMERO2(ByVal numero_local As Integer, ByVal registro As Integer) As Integer
        Dim o As Object = V("NUMERO2", numero_local, registro)
        ' Nothing gives 0.
        Return If(o Is Nothing, 0, CInt(o))
    End Function

    Public Shared Sub UPDATE_DESCRIPCION(ByVal trs As SqlClient.SqlTransaction, ByVal numero_local As Integer, ByVal registro As Integer, ByVal descripcion As String)
        ' Writes only DESCRIPCION through the single-column routine, with null stored as an empty
        ' string.
        ASIGNA_DOCUMENTO(trs, TABLE_NAME, "DESCRIPCION", numero_local, registro, If(descripcion, ""))
    End Sub

    Public Shared Sub UPDATE_MAIL(ByVal trs As SqlClient.SqlTransaction, ByVal numero_local As Integer, ByVal registro As Integer, ByVal mail As String)
        ' Same single-column write for MAIL; the send date is set separately through
        ' UPDATE_FECHA_MAIL.
        ASIGNA_DOCUMENTO(trs, TABLE_NAME, "MAIL", numero_local, registro, If(mail, ""))
    End Sub

    Public Shared Sub UPDATE_FECHA_MAIL(ByVal trs As SqlClient.SqlTransaction, ByVal numero_local As Integer, ByVal registro As Integer, ByVal fecha As Date)
        ' Stores the given date as is in FECHA_MAIL.
        ASIGNA_DOCUMENTO(trs, TABLE_NAME, "FECHA_MAIL", numero_local, registro, fecha)
    End Sub

    Public Shared Sub UPDATE_ANULAR(ByVal trs As SqlClient.SqlTransaction, ByVal numero_local As Integer, ByVal registro As Integer)
        ' One parameter, @F, feeds both FECHA_ANULADO and F_MODI, so both get the same moment.
        ' Cancelling an already cancelled quote moves FECHA_ANULADO to the new time.
        EJECUTAR_VENTAS(trs, "UPDATE VENTAS_PRESUPUESTOS SET ANULADO = 1, FECHA_ANULADO = @F, F_MODI = @F WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO",
                        "@F", Date.Now, "@NUMERO_LOCAL", numero_local, "@REGISTRO", registro)
    End Sub

    Public Shared Sub UPDATE_REVERTIR_ANULAR(ByVal trs As SqlClient.SqlTransaction, ByVal numero_local As Integer, ByVal registro As Integer)
        ' Undoes UPDATE_ANULAR by clearing ANULADO and setting FECHA_ANULADO back to NULL, while
        ' F_MODI still records when the change was made.
        EJECUTAR_VENTAS(trs, "UPDATE VENTAS_PRESUPUESTOS SET ANULADO = 0, FECHA_ANULADO = NULL, F_MODI = @F WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO",
                        "@F", Date.Now, "@NUMERO_LOCAL", numero_local, "@REGISTRO", registro)
    End Sub
End Class
