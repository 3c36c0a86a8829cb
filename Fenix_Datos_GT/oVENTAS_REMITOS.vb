''' <summary>
''' Delivery notes (VENTAS_REMITOS, key REGISTRO_CUIT + NUMERO_LOCAL + REGISTRO): the recipient, the
''' transport and, in VENTAS_REMITOS_ITEMS, the goods; VENTAS_REMITOS_FACTURAS links their lines to
''' the invoice lines they deliver. A note printed on several sheets has one row per sheet (HOJA).
''' </summary>
Public Class oVENTAS_REMITOS

    ''' <summary>
    ''' The table name handed to VALOR_DOCUMENTO, ASIGNA_DOCUMENTO, PROXIMO_REGISTRO and
    ''' BORRAR_FILAS, so every generic helper call in this class works on the header rows.
    ''' </summary>
    Public Const TABLE_NAME As String = "VENTAS_REMITOS"

    Public Shared Sub [CREATE](ByVal trs As SqlClient.SqlTransaction)
        ' Apart from the key, every column is nullable, so missing data shows up as NULL and the
        ' getters below map it to "", 0, Integer.MinValue or an empty date. INSERT and UPDATE
        ' write the columns listed in VALORES_REMITO plus the key, FLAG_ARCHIVAR and F_ALTA.
        ' UPDATE_ANULAR fills FECHA_ANULADO. Nothing in this class writes
        ' TIPO_ACTUALIZACION_STOCK, NUMERO_TRANSMISION, BORRADO or F_BORR. The weights are REAL
        ' columns, while the methods pass them as Decimal.
        EJECUTAR_VENTAS(trs, "
         CREATE TABLE VENTAS_REMITOS (
         REGISTRO_CUIT INT NOT NULL,
         NUMERO_LOCAL TINYINT NOT NULL,
         REGISTRO INT NOT NULL,
         TIPO_REMITO TINYINT,
         TIPO_FORMA_EMISION TINYINT,
         FECHA DATETIME,
         LETRA NVARCHAR(1),
         NUMERO1 INT,
         NUMERO2 INT,
         TIPO_DESTINATARIO TINYINT,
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
         NUMERO_TRANSPORTISTA INT,
         NOMBRE_CONDUCTOR NVARCHAR(50),
         TIPO_DOCUMENTO_CONDUCTOR TINYINT,
         NUMERO_DOCUMENTO_CONDUCTOR NVARCHAR(50),
         PATENTE_CAMION NVARCHAR(12),
         PATENTE_ACOPLADO NVARCHAR(12),
         PROVINCIA_CAMION SMALLINT,
         PROVINCIA_ACOPLADO SMALLINT,
         PESO_BRUTO REAL,
         PESO_TARA REAL,
         PESO_NETO REAL,
         BULTOS REAL,
         TIPO_PRODUCTO_INYM TINYINT,
         CONDICION_VENTA INT,
         DESCRIPCION NVARCHAR(200),
         OBSERVACIONES1 NVARCHAR(80),
         OBSERVACIONES2 NVARCHAR(80),
         OBSERVACIONES3 NVARCHAR(80),
         NUMERO_VENDEDOR INT,
         TIPO_CONTROL_FACTURACION TINYINT,
         NUMERO_ALMACEN INT,
         HOJA SMALLINT,
         REGISTRO_PRIMER_EJEMPLAR INT,
         NUMERO_UNIDAD_NEGOCIO TINYINT,
         NUMERO_ESTABLECIMIENTO SMALLINT,
         TIPO_ACTUALIZACION_STOCK TINYINT,
         ANULADO BIT,
         FECHA_ANULADO DATETIME,
         FLAG_ARCHIVAR BIT,
         NUMERO_TRANSMISION INT,
         BORRADO BIT,
         F_BORR DATETIME,
         F_ALTA DATETIME,
         F_MODI DATETIME,
         USUARIO NVARCHAR(30),
         CONSTRAINT PK_VENTAS_REMITOS PRIMARY KEY (REGISTRO_CUIT, NUMERO_LOCAL, REGISTRO))")
        ' The index leads with REGISTRO_CUIT and then FECHA, so a search for one company over a
        ' range of dates can seek instead of scanning every note.
        EJECUTAR_VENTAS(trs, "CREATE INDEX IX_VENTAS_REMITOS_FECHA ON VENTAS_REMITOS (REGISTRO_CUIT, FECHA)")
    End Sub

    ''' <summary>Delivery notes with their columns plus CLAVE_UNICA (local number in three digits followed by the register: local 2, register 1534 give "0021534"), HOJAS (sheets of the note), the descriptions of their codes, NUMEROS_FACTURAS (the first invoice where several are) and CARACTER_ANULADO (√ on a void note, as the Excel listing marks it).</summary>
    Public Shared ReadOnly Property SQL As String
        Get
            ' The property has no WHERE clause; callers add their own filters after FROM
            ' VENTAS_REMITOS. HOJAS counts the rows that share REGISTRO_PRIMER_EJEMPLAR, so every
            ' sheet of one note reports the same total. A row whose REGISTRO_PRIMER_EJEMPLAR is
            ' NULL matches nothing and reports 0. Each lookup is a scalar subquery, so a code with
            ' two rows in its lookup table makes SQL Server fail the whole query. The
            ' establishment lookup is the only one not filtered by REGISTRO_CUIT. NUMEROS_FACTURAS
            ' compares zero-padded text, so invoices 3-45 and 12-7 give "00003-00000045", and a
            ' note with no links gives NULL.
            Return "SELECT VENTAS_REMITOS.*, RIGHT('000' + LTRIM(STR(VENTAS_REMITOS.NUMERO_LOCAL)), 3) + LTRIM(STR(VENTAS_REMITOS.REGISTRO)) AS CLAVE_UNICA, " &
                "(SELECT COUNT(*) FROM VENTAS_REMITOS AS HOJAS_REMITO WHERE HOJAS_REMITO.REGISTRO_CUIT = VENTAS_REMITOS.REGISTRO_CUIT AND HOJAS_REMITO.NUMERO_LOCAL = VENTAS_REMITOS.NUMERO_LOCAL AND HOJAS_REMITO.REGISTRO_PRIMER_EJEMPLAR = VENTAS_REMITOS.REGISTRO_PRIMER_EJEMPLAR) AS HOJAS, " &
                "(SELECT TIPOS_DESTINATARIO_REMITO.DESCRIPCION FROM TIPOS_DESTINATARIO_REMITO WHERE TIPOS_DESTINATARIO_REMITO.TIPO = VENTAS_REMITOS.TIPO_DESTINATARIO) AS DESCRIPCION_TIPO_DESTINATARIO, " &
                "(SELECT TIPOS_DOCUMENTO.DESCRIPCION FROM TIPOS_DOCUMENTO WHERE TIPOS_DOCUMENTO.TIPO = VENTAS_REMITOS.TIPO_DOCUMENTO) AS DESCRIPCION_TIPO_DOCUMENTO, " &
                "(SELECT TIPOS_CONDICION_IVA_CLIENTES.DESCRIPCION FROM TIPOS_CONDICION_IVA_CLIENTES WHERE TIPOS_CONDICION_IVA_CLIENTES.TIPO = VENTAS_REMITOS.CONDICION_IVA) AS DESCRIPCION_CONDICION_IVA, " &
                "(SELECT TIPOS_CONDICION_VENTA.DESCRIPCION FROM TIPOS_CONDICION_VENTA WHERE TIPOS_CONDICION_VENTA.TIPO = VENTAS_REMITOS.CONDICION_VENTA) AS DESCRIPCION_CONDICION_VENTA, " &
                "(SELECT TIPOS_PROVINCIA.NOMBRE FROM TIPOS_PROVINCIA WHERE TIPOS_PROVINCIA.CODIGO = VENTAS_REMITOS.CODIGO_PROVINCIA) AS NOMBRE_PROVINCIA, " &
                "(SELECT TABLA_TRANSPORTISTAS.NOMBRE FROM TABLA_TRANSPORTISTAS WHERE TABLA_TRANSPORTISTAS.REGISTRO_CUIT = VENTAS_REMITOS.REGISTRO_CUIT AND TABLA_TRANSPORTISTAS.NUMERO = VENTAS_REMITOS.NUMERO_TRANSPORTISTA) AS NOMBRE_TRANSPORTISTA, " &
                "(SELECT TIPOS_CONTROL_FACTURACION_REMITO.DESCRIPCION FROM TIPOS_CONTROL_FACTURACION_REMITO WHERE TIPOS_CONTROL_FACTURACION_REMITO.TIPO = VENTAS_REMITOS.TIPO_CONTROL_FACTURACION) AS DESCRIPCION_TIPO_CONTROL_FACTURACION, " &
                "(SELECT TIPOS_FORMA_EMISION_REMITOS.DESCRIPCION FROM TIPOS_FORMA_EMISION_REMITOS WHERE TIPOS_FORMA_EMISION_REMITOS.TIPO = VENTAS_REMITOS.TIPO_FORMA_EMISION) AS DESCRIPCION_TIPO_FORMA_EMISION, " &
                "(SELECT TABLA_VENDEDORES.NOMBRE FROM TABLA_VENDEDORES WHERE TABLA_VENDEDORES.REGISTRO_CUIT = VENTAS_REMITOS.REGISTRO_CUIT AND TABLA_VENDEDORES.NUMERO = VENTAS_REMITOS.NUMERO_VENDEDOR) AS NOMBRE_VENDEDOR, " &
                "(SELECT TABLA_ALMACENES.DESCRIPCION FROM TABLA_ALMACENES WHERE TABLA_ALMACENES.REGISTRO_CUIT = VENTAS_REMITOS.REGISTRO_CUIT AND TABLA_ALMACENES.NUMERO = VENTAS_REMITOS.NUMERO_ALMACEN) AS DESCRIPCION_ALMACEN, " &
                "(SELECT TABLA_ESTABLECIMIENTOS.DESCRIPCION FROM TABLA_ESTABLECIMIENTOS WHERE TABLA_ESTABLECIMIENTOS.NUMERO = VENTAS_REMITOS.NUMERO_ESTABLECIMIENTO) AS DESCRIPCION_ESTABLECIMIENTO, " &
                "(SELECT TABLA_UNIDADES_NEGOCIO.DESCRIPCION FROM TABLA_UNIDADES_NEGOCIO WHERE TABLA_UNIDADES_NEGOCIO.REGISTRO_CUIT = VENTAS_REMITOS.REGISTRO_CUIT AND TABLA_UNIDADES_NEGOCIO.NUMERO = VENTAS_REMITOS.NUMERO_UNIDAD_NEGOCIO) AS DESCRIPCION_UNIDAD_NEGOCIO, " &
                "(SELECT MIN(RIGHT('00000' + LTRIM(STR(VENTAS_FACTURAS.NUMERO1)), 5) + '-' + RIGHT('00000000' + LTRIM(STR(VENTAS_FACTURAS.NUMERO2)), 8)) FROM VENTAS_REMITOS_FACTURAS INNER JOIN VENTAS_FACTURAS ON VENTAS_FACTURAS.REGISTRO_CUIT = VENTAS_REMITOS_FACTURAS.REGISTRO_CUIT AND VENTAS_FACTURAS.NUMERO_LOCAL = VENTAS_REMITOS_FACTURAS.NUMERO_LOCAL_FACTURA AND VENTAS_FACTURAS.REGISTRO = VENTAS_REMITOS_FACTURAS.REGISTRO_FACTURA " &
                "WHERE VENTAS_REMITOS_FACTURAS.REGISTRO_CUIT = VENTAS_REMITOS.REGISTRO_CUIT AND VENTAS_REMITOS_FACTURAS.NUMERO_LOCAL = VENTAS_REMITOS.NUMERO_LOCAL AND VENTAS_REMITOS_FACTURAS.REGISTRO = VENTAS_REMITOS.REGISTRO) AS NUMEROS_FACTURAS, " &
                "CASE WHEN VENTAS_REMITOS.ANULADO = 1 THEN N'√' ELSE '' END AS CARACTER_ANULADO " &
                "FROM VENTAS_REMITOS"
        End Get
    End Property

    ''' <summary>
    ''' This is the one path through which the single-column getters read a stored note. Each getter
    ''' fetches one column, so reading several fields of a note takes one VALOR_DOCUMENTO call per
    ''' field.
    ''' </summary>
    Private Shared Function V(ByVal columna As String, ByVal numero_local As Integer, ByVal registro As Integer) As Object
        Return VALOR_DOCUMENTO(TABLE_NAME, columna, numero_local, registro)
    End Function

    Private Shared Function T(ByVal columna As String, ByVal numero_local As Integer, ByVal registro As Integer) As String
        Dim o As Object = V(columna, numero_local, registro)
        ' When the value comes back as Nothing, the result is "". The caller therefore cannot tell
        ' an empty text from a missing one.
        Return If(o Is Nothing, "", o.ToString)
    End Function

    Private Shared Function N(ByVal columna As String, ByVal numero_local As Integer, ByVal registro As Integer) As Integer
        Dim o As Object = V(columna, numero_local, registro)
        ' When the value comes back as Nothing, the result is 0. Any other value goes through
        ' CInt, so the column has to hold something convertible to Integer.
        Return If(o Is Nothing, 0, CInt(o))
    End Function

    Public Shared Function EXISTE_CLIENTE(ByVal numero_cliente As Integer) As Boolean
        ' The count covers every note of this REGISTRO_CUIT, void or not, and every sheet. A
        ' single note is enough to return True. The query runs with no transaction passed.
        Return CInt(ESCALAR_VENTAS("SELECT COUNT(*) FROM VENTAS_REMITOS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_CLIENTE = @NUMERO", Nothing, "@NUMERO", numero_cliente)) > 0
    End Function

    ''' <summary>Register of the note with that letter and number (sheet 1); 0 when none.</summary>
    Public Shared Function SELECT_REGISTRO(ByVal letra As String, ByVal numero1 As Integer, ByVal numero2 As Integer) As Integer
        ' Rows with a NULL HOJA count as sheet 1. When several first sheets carry the same letter
        ' and number, the lowest register is returned. A Nothing letter becomes "", so it only
        ' matches notes stored with an empty letter.
        Dim o As Object = ESCALAR_VENTAS("SELECT MIN(REGISTRO) FROM VENTAS_REMITOS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND LETRA = @LETRA AND NUMERO1 = @NUMERO1 AND NUMERO2 = @NUMERO2 AND ISNULL(HOJA, 1) = 1", Nothing,
                                         "@LETRA", If(letra, ""), "@NUMERO1", numero1, "@NUMERO2", numero2)
        Return If(o Is Nothing, 0, CInt(o))
    End Function

    ''' <summary>Number of the last R note of that point of sale; 0 when none.</summary>
    Public Shared Function SELECT_ULTIMO_NUMERO_R(ByVal numero1 As Integer) As Integer
        ' The query filters neither ANULADO nor HOJA, so void notes and later sheets still count.
        ' For R notes 3-10 and 3-12 the result is 12.
        Dim o As Object = ESCALAR_VENTAS("SELECT MAX(NUMERO2) FROM VENTAS_REMITOS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND LETRA = @LETRA AND NUMERO1 = @NUMERO1", Nothing, "@LETRA", "R", "@NUMERO1", numero1)
        Return If(o Is Nothing, 0, CInt(o))
    End Function

    ''' <summary>Name of the latest note made out to that document; "" when none.</summary>
    Public Shared Function SELECT_NOMBRE(ByVal tipo_documento As Short, ByVal numero_documento As String) As String
        ' Ties on FECHA are broken by the higher register: two notes on the same day give the name
        ' of the one saved later under the local numbering. A Nothing document number is sent as
        ' "".
        Dim o As Object = ESCALAR_VENTAS("SELECT TOP 1 NOMBRE FROM VENTAS_REMITOS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND TIPO_DOCUMENTO = @TIPO AND NUMERO_DOCUMENTO = @NUMERO ORDER BY FECHA DESC, REGISTRO DESC", Nothing,
                                         "@TIPO", tipo_documento, "@NUMERO", If(numero_documento, ""))
        Return If(o Is Nothing, "", o.ToString)
    End Function

    Public Shared Function SELECT_NOMBRE(ByVal numero_local As Integer, ByVal registro As Integer) As String
        ' This overload reads the name stored on one specific note rather than searching by
        ' document.
        Return T("NOMBRE", numero_local, registro)
    End Function

    Public Shared Function SELECT_ANULADO(ByVal numero_local As Integer, ByVal registro As Integer) As Boolean
        ' If the bit arrives as a Boolean, CInt(True) is -1 in VB, and the <> 0 test accepts it
        ' just as it would accept 1. A missing value reads as not void.
        Return N("ANULADO", numero_local, registro) <> 0
    End Function

    Public Shared Function SELECT_FLAG_ARCHIVAR(ByVal numero_local As Integer, ByVal registro As Integer) As Boolean
        ' INSERT stores False on every new note, so only a later change to the column makes this
        ' True.
        Return N("FLAG_ARCHIVAR", numero_local, registro) <> 0
    End Function

    Public Shared Function SELECT_CALLE(ByVal numero_local As Integer, ByVal registro As Integer) As String
        ' Like every T-based getter here, this returns "" both for an empty street and for a note
        ' whose value comes back as Nothing.
        Return T("CALLE", numero_local, registro)
    End Function

    Public Shared Function SELECT_NUMERO_CASA(ByVal numero_local As Integer, ByVal registro As Integer) As String
        Return T("NUMERO_CASA", numero_local, registro)
    End Function

    Public Shared Function SELECT_PISO(ByVal numero_local As Integer, ByVal registro As Integer) As String
        Return T("PISO", numero_local, registro)
    End Function

    Public Shared Function SELECT_DPTO(ByVal numero_local As Integer, ByVal registro As Integer) As String
        Return T("DPTO", numero_local, registro)
    End Function

    Public Shared Function SELECT_LOCALIDAD(ByVal numero_local As Integer, ByVal registro As Integer) As String
        Return T("LOCALIDAD", numero_local, registro)
    End Function

    Public Shared Function SELECT_DESCRIPCION(ByVal numero_local As Integer, ByVal registro As Integer) As String
        Return T("DESCRIPCION", numero_local, registro)
    End Function

    Public Shared Function SELECT_LETRA(ByVal numero_local As Integer, ByVal registro As Integer) As String
        ' The letter is stored as "" when INSERT or UPDATE receive Nothing, so a note without a
        ' letter reads as "" here.
        Return T("LETRA", numero_local, registro)
    End Function

    Public Shared Function SELECT_FECHA(ByVal numero_local As Integer, ByVal registro As Integer) As Date
        ' In this If, Nothing takes the Date type, so a missing date comes back as Date.MinValue
        ' (1 January of year 1), not as a null.
        Dim o As Object = V("FECHA", numero_local, registro)
        Return If(o Is Nothing, Nothing, CDate(o))
    End Function

    Public Shared Function SELECT_NUMERO1(ByVal numero_local As Integer, ByVal registro As Integer) As Integer
        Return N("NUMERO1", numero_local, registro)
    End Function

    Public Shared Function SELECT_NUMERO2(ByVal numero_local As Integer, ByVal registro As Integer) As Integer
        Return N("NUMERO2", numero_local, registro)
    End Function

    ''' <summary>Number of sheets the note was printed on (1 for one sheet).</summary>
    Public Shared Function SELECT_HOJAS(ByVal numero_local As Integer, ByVal registro As Integer) As Integer
        ' The count only matches when the register given is the one stored in
        ' REGISTRO_PRIMER_EJEMPLAR, normally that of the first sheet. Sheets 100, 101 and 102 all
        ' pointing at 100 give 3 for register 100. Passing 101, or a note whose
        ' REGISTRO_PRIMER_EJEMPLAR is NULL, counts 0.
        Dim o As Object = ESCALAR_VENTAS("SELECT COUNT(*) FROM VENTAS_REMITOS WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO_PRIMER_EJEMPLAR = @REGISTRO", Nothing,
                                         "@NUMERO_LOCAL", numero_local, "@REGISTRO", registro)
        ' A count of 0 is reported as 1, so a single note always has at least one sheet. The HOJAS
        ' column of SQL shows 0 in that case.
        Return Math.Max(1, CInt(o))
    End Function

    ''' <summary>Integer.MinValue when the note has no customer.</summary>
    Public Shared Function SELECT_NUMERO_CLIENTE(ByVal numero_local As Integer, ByVal registro As Integer) As Integer
        Dim o As Object = V("NUMERO_CLIENTE", numero_local, registro)
        ' Integer.MinValue keeps "no customer" apart from customer 0. INSERT and UPDATE send
        ' numero_cliente through NUMERO_O_NULO.
        Return If(o Is Nothing, Integer.MinValue, CInt(o))
    End Function

    ''' <summary>Integer.MinValue when the note has no salesperson.</summary>
    Public Shared Function SELECT_NUMERO_VENDEDOR(ByVal numero_local As Integer, ByVal registro As Integer) As Integer
        Dim o As Object = V("NUMERO_VENDEDOR", numero_local, registro)
        ' A note without a salesperson returns Integer.MinValue, the same value
        ' UPDATE_NUMERO_VENDEDOR and VALORES_REMITO hand to NUMERO_O_NULO.
        Return If(o Is Nothing, Integer.MinValue, CInt(o))
    End Function

    Public Shared Function SELECT_NUMERO_ALMACEN(ByVal numero_local As Integer, ByVal registro As Integer) As Integer
        ' A missing warehouse reads as 0, the same as warehouse 0.
        Return N("NUMERO_ALMACEN", numero_local, registro)
    End Function

    Public Shared Function SELECT_NUMERO_ESTABLECIMIENTO(ByVal numero_local As Integer, ByVal registro As Integer) As Short
        ' The column is SMALLINT, so CShort always fits. INSERT and UPDATE store both 0 and
        ' Short.MinValue as NULL, and that NULL reads back here as 0.
        Return CShort(N("NUMERO_ESTABLECIMIENTO", numero_local, registro))
    End Function

    Public Shared Function SELECT_NUMERO_UNIDAD_NEGOCIO(ByVal numero_local As Integer, ByVal registro As Integer) As Byte
        ' The column is TINYINT (0 to 255), so CByte fits. VALORES_REMITO stores 0 as NULL, which
        ' reads back here as 0.
        Return CByte(N("NUMERO_UNIDAD_NEGOCIO", numero_local, registro))
    End Function

    Public Shared Function SELECT_TIPO_CONTROL_FACTURACION(ByVal numero_local As Integer, ByVal registro As Integer) As Integer
        ' A missing type reads as 0, as with the other TIPO_ getters below.
        Return N("TIPO_CONTROL_FACTURACION", numero_local, registro)
    End Function

    Public Shared Function SELECT_TIPO_DESTINATARIO(ByVal numero_local As Integer, ByVal registro As Integer) As Integer
        Return N("TIPO_DESTINATARIO", numero_local, registro)
    End Function

    Public Shared Function SELECT_TIPO_FORMA_EMISION(ByVal numero_local As Integer, ByVal registro As Integer) As Integer
        Return N("TIPO_FORMA_EMISION", numero_local, registro)
    End Function

    Public Shared Function SELECT_TIPO_REMITO(ByVal numero_local As Integer, ByVal registro As Integer) As Integer
        Return N("TIPO_REMITO", numero_local, registro)
    End Function

    Public Shared Sub UPDATE_NUMERO_ALMACEN(ByVal trs As SqlClient.SqlTransaction, ByVal numero_local As Integer, ByVal registro As Integer, ByVal numero_almacen As Integer)
        ' The warehouse number is written as given through ASIGNA_DOCUMENTO, without the field
        ' mapping of VALORES_REMITO.
        ASIGNA_DOCUMENTO(trs, TABLE_NAME, "NUMERO_ALMACEN", numero_local, registro, numero_almacen)
    End Sub

    Public Shared Sub UPDATE_NUMERO_ESTABLECIMIENTO(ByVal trs As SqlClient.SqlTransaction, ByVal numero_local As Integer, ByVal registro As Integer, ByVal numero_establecimiento As Integer)
        ' This writes 0 or Short.MinValue as given, whereas INSERT and UPDATE turn those into
        ' NULL. A value outside the SMALLINT range is refused by the database.
        ASIGNA_DOCUMENTO(trs, TABLE_NAME, "NUMERO_ESTABLECIMIENTO", numero_local, registro, numero_establecimiento)
    End Sub

    Public Shared Sub UPDATE_NUMERO_UNIDAD_NEGOCIO(ByVal trs As SqlClient.SqlTransaction, ByVal numero_local As Integer, ByVal registro As Integer, ByVal numero_unidad_negocio As Integer)
        ' This writes 0 as given, whereas VALORES_REMITO stores it as NULL.
        ' SELECT_NUMERO_UNIDAD_NEGOCIO reads both as 0.
        ASIGNA_DOCUMENTO(trs, TABLE_NAME, "NUMERO_UNIDAD_NEGOCIO", numero_local, registro, numero_unidad_negocio)
    End Sub

    Public Shared Sub UPDATE_NUMERO_VENDEDOR(ByVal trs As SqlClient.SqlTransaction, ByVal numero_local As Integer, ByVal registro As Integer, ByVal numero_vendedor As Integer)
        ' NUMERO_O_NULO is applied as in VALORES_REMITO, so this stores the same value a full
        ' UPDATE would for that salesperson.
        ASIGNA_DOCUMENTO(trs, TABLE_NAME, "NUMERO_VENDEDOR", numero_local, registro, NUMERO_O_NULO(numero_vendedor))
    End Sub

    Public Shared Sub UPDATE_TIPO_CONTROL_FACTURACION(ByVal trs As SqlClient.SqlTransaction, ByVal numero_local As Integer, ByVal registro As Integer, ByVal tipo As Integer)
        ' The type is written as given; SELECT_TIPO_CONTROL_FACTURACION reads a missing one back
        ' as 0.
        ASIGNA_DOCUMENTO(trs, TABLE_NAME, "TIPO_CONTROL_FACTURACION", numero_local, registro, tipo)
    End Sub

    Public Shared Sub UPDATE_ANULAR(ByVal trs As SqlClient.SqlTransaction, ByVal numero_local As Integer, ByVal registro As Integer)
        ' One Date.Now value fills both FECHA_ANULADO and F_MODI, so they are always equal after
        ' this call. Only the row with this register is marked, so other sheets of the same note
        ' keep their own ANULADO. A Nothing USUARIO is stored as "".
        EJECUTAR_VENTAS(trs, "UPDATE VENTAS_REMITOS SET ANULADO = 1, FECHA_ANULADO = @F, F_MODI = @F, USUARIO = @USUARIO WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO",
                        "@F", Date.Now, "@USUARIO", If(USUARIO, ""), "@NUMERO_LOCAL", numero_local, "@REGISTRO", registro)
    End Sub

    Public Shared Sub UPDATE_REVERTIR_ANULAR(ByVal trs As SqlClient.SqlTransaction, ByVal numero_local As Integer, ByVal registro As Integer)
        ' This clears ANULADO and FECHA_ANULADO but stamps F_MODI and USUARIO anew. As with
        ' voiding, only this one row changes.
        EJECUTAR_VENTAS(trs, "UPDATE VENTAS_REMITOS SET ANULADO = 0, FECHA_ANULADO = NULL, F_MODI = @F, USUARIO = @USUARIO WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO",
                        "@F", Date.Now, "@USUARIO", If(USUARIO, ""), "@NUMERO_LOCAL", numero_local, "@REGISTRO", registro)
    End Sub

    ''' <summary>The transport data of a note already saved; the net weight is gross less tare.</summary>
    Public Shared Sub UPDATE_TRANSPORTE(ByVal trs As SqlClient.SqlTransaction, ByVal numero_local As Integer, ByVal registro As Integer, ByVal nombre_conductor As String, ByVal tipo_documento_conductor As Integer,
                                        ByVal numero_documento_conductor As String, ByVal patente_camion As String, ByVal patente_acoplado As String, ByVal provincia_camion As Integer, ByVal provincia_acoplado As Integer,
                                        ByVal peso_bruto As Decimal, ByVal peso_tara As Decimal, ByVal bultos As Decimal, ByVal tipo_producto_inym As String)
        ' PESO_NETO is computed here and not taken from the caller: gross 1250.5 and tare 320 give
        ' 930.5. In VB, Nothing = "" is True, so both Nothing and "" store TIPO_PRODUCTO_INYM as
        ' NULL. Any other text goes into a TINYINT column, so it must be a number from 0 to 255.
        ' The weights are sent as given. USUARIO is not touched here.
        EJECUTAR_VENTAS(trs, "UPDATE VENTAS_REMITOS SET NOMBRE_CONDUCTOR = @NOMBRE_CONDUCTOR, TIPO_DOCUMENTO_CONDUCTOR = @TIPO_DOCUMENTO_CONDUCTOR, NUMERO_DOCUMENTO_CONDUCTOR = @NUMERO_DOCUMENTO_CONDUCTOR, " &
                        "PATENTE_CAMION = @PATENTE_CAMION, PATENTE_ACOPLADO = @PATENTE_ACOPLADO, PROVINCIA_CAMION = @PROVINCIA_CAMION, PROVINCIA_ACOPLADO = @PROVINCIA_ACOPLADO, PESO_BRUTO = @PESO_BRUTO, " &
                        "PESO_TARA = @PESO_TARA, PESO_NETO = @PESO_NETO, BULTOS = @BULTOS, TIPO_PRODUCTO_INYM = @TIPO_PRODUCTO_INYM, F_MODI = @F WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO",
                        "@NOMBRE_CONDUCTOR", If(nombre_conductor, ""), "@TIPO_DOCUMENTO_CONDUCTOR", tipo_documento_conductor, "@NUMERO_DOCUMENTO_CONDUCTOR", If(numero_documento_conductor, ""),
                        "@PATENTE_CAMION", If(patente_camion, ""), "@PATENTE_ACOPLADO", If(patente_acoplado, ""), "@PROVINCIA_CAMION", provincia_camion, "@PROVINCIA_ACOPLADO", provincia_acoplado,
                        "@PESO_BRUTO", peso_bruto, "@PESO_TARA", peso_tara, "@PESO_NETO", peso_bruto - peso_tara, "@BULTOS", bultos, "@TIPO_PRODUCTO_INYM", If(tipo_producto_inym = "", Nothing, tipo_producto_inym), "@F", Date.Now,
                        "@NUMERO_LOCAL", numero_local, "@REGISTRO", registro)
    End Sub

    ''' <summary>Deletes the note with its lines and invoice links.</summary>
    Public Shared Sub DELETE(ByVal trs As SqlClient.SqlTransaction, ByVal numero_local As Integer, ByVal registro As Integer)
        ' Lines and invoice links are removed before the header, all through trs, so the caller
        ' commits or rolls back the three deletes together. Only this register is deleted; rows of
        ' other sheets stay.
        For Each tabla As String In {"VENTAS_REMITOS_ITEMS", "VENTAS_REMITOS_FACTURAS", TABLE_NAME}
            BORRAR_FILAS(trs, tabla, numero_local, registro)
        Next
    End Sub

    ''' <summary>
    ''' Saves a new note in this local database with the next register, which it returns, and writes
    ''' the lines and invoice links of dataset_remito under it. A first sheet points at itself through
    ''' REGISTRO_PRIMER_EJEMPLAR (Integer.MinValue).
    ''' </summary>
    Public Shared Function INSERT(ByVal trs As SqlClient.SqlTransaction, ByVal tipo_remito As Integer, ByVal tipo_forma_emision As Integer, ByVal fecha As Date, ByVal letra As String, ByVal numero1 As Integer,
                                  ByVal numero2 As Integer, ByVal tipo_destinatario As Integer, ByVal numero_cliente As Integer, ByVal condicion_iva As Integer, ByVal tipo_documento As Integer,
                                  ByVal numero_documento As String, ByVal nombre As String, ByVal calle As String, ByVal numero_casa As String, ByVal piso As String, ByVal dpto As String, ByVal localidad As String,
                                  ByVal cp As String, ByVal codigo_provincia As Integer, ByVal numero_transportista As Object, ByVal nombre_conductor As String, ByVal tipo_documento_conductor As Integer,
                                  ByVal numero_documento_conductor As String, ByVal patente_camion As String, ByVal patente_acoplado As String, ByVal provincia_camion As Integer, ByVal provincia_acoplado As Integer,
                                  ByVal peso_bruto As Decimal, ByVal peso_tara As Decimal, ByVal bultos As Decimal, ByVal tipo_producto_inym As String, ByVal condicion_venta As Integer, ByVal descripcion As String,
                                  ByVal observaciones1 As String, ByVal observaciones2 As String, ByVal observaciones3 As String, ByVal numero_vendedor As Integer, ByVal tipo_control_facturacion As Integer,
                                  ByVal numero_almacen As Integer, ByVal hoja As Integer, ByVal registro_primer_ejemplar As Integer, ByVal numero_unidad_negocio As Integer, ByVal numero_establecimiento As Integer,
                                  ByVal anulado As Boolean, ByVal registro_costos As Boolean, ByVal dataset_remito As DataSetVENTAS_REMITOS) As Integer
        ' A new note always goes under the current local number, never under one chosen by the
        ' caller.
        Dim numero_local As Integer = P_NUMERO_LOCAL
        ' The register is drawn inside the same transaction that inserts the row.
        Dim registro As Integer = PROXIMO_REGISTRO(trs, TABLE_NAME, numero_local)
        ' A later sheet passes the first sheet's register. If the first sheet is 100, the new row
        ' 101 stores 100, and SELECT_HOJAS(local, 100) then counts both.
        Dim valores As List(Of Object) = VALORES_REMITO(tipo_remito, tipo_forma_emision, fecha, letra, numero1, numero2, tipo_destinatario, numero_cliente, condicion_iva, tipo_documento, numero_documento, nombre, calle,
                                                        numero_casa, piso, dpto, localidad, cp, codigo_provincia, numero_transportista, nombre_conductor, tipo_documento_conductor, numero_documento_conductor,
                                                        patente_camion, patente_acoplado, provincia_camion, provincia_acoplado, peso_bruto, peso_tara, bultos, tipo_producto_inym, condicion_venta, descripcion,
                                                        observaciones1, observaciones2, observaciones3, numero_vendedor, tipo_control_facturacion, numero_almacen, hoja,
                                                        If(registro_primer_ejemplar = Integer.MinValue, registro, registro_primer_ejemplar), numero_unidad_negocio, numero_establecimiento, anulado)
        ' The key, FLAG_ARCHIVAR = False and F_ALTA are added here only. UPDATE never sends them,
        ' so the key and creation date of a saved note do not change.
        valores.AddRange({"NUMERO_LOCAL", numero_local, "REGISTRO", registro, "FLAG_ARCHIVAR", False, "F_ALTA", Date.Now})
        ' The valores list alternates name and value. The names sit at the even indices:
        ' {"TIPO_REMITO", 1, "TIPO_FORMA_EMISION", 2, ...} gives ["TIPO_REMITO",
        ' "TIPO_FORMA_EMISION", ...]. Each name is used both as the column and, with "@", as the
        ' parameter.
        Dim nombres As List(Of String) = Enumerable.Range(0, valores.Count \ 2).Select(Function(k) CStr(valores(2 * k))).ToList
        Dim parametros As New List(Of Object)
        ' This builds the flat "@NAME", value sequence that EJECUTAR_VENTAS takes everywhere in
        ' this class.
        For k As Integer = 0 To nombres.Count - 1
            parametros.Add("@" & nombres(k))
            parametros.Add(valores(2 * k + 1))
        Next
        ' The column list and the VALUES list come from the same names in the same order, so they
        ' always line up. Only fixed column names enter the SQL text, and every value travels as a
        ' parameter.
        EJECUTAR_VENTAS(trs, "INSERT INTO VENTAS_REMITOS (REGISTRO_CUIT, " & String.Join(", ", nombres) & ") VALUES (@REGISTRO_CUIT, " & String.Join(", ", nombres.Select(Function(x) "@" & x)) & ")", parametros.ToArray)
        ' With no dataset, only the header is written, and the note has no lines or invoice links
        ' yet.
        If dataset_remito IsNot Nothing Then
            INSERTAR_FILAS(trs, "VENTAS_REMITOS_ITEMS", numero_local, registro, dataset_remito.VENTAS_REMITOS_ITEMS)
            INSERTAR_FILAS(trs, "VENTAS_REMITOS_FACTURAS", numero_local, registro, dataset_remito.VENTAS_REMITOS_FACTURAS)
        End If
        ' The caller gets back the register used for the note. A later sheet needs it as its
        ' registro_primer_ejemplar.
        Return registro
    End Function

    ''' <summary>Rewrites a note and, when dataset_remito is given, replaces its lines and invoice links.</summary>
    Public Shared Sub UPDATE(ByVal trs As SqlClient.SqlTransaction, ByVal numero_local As Integer, ByVal registro As Integer, ByVal tipo_remito As Integer, ByVal tipo_forma_emision As Integer, ByVal fecha As Date,
                             ByVal letra As String, ByVal numero1 As Integer, ByVal numero2 As Integer, ByVal tipo_destinatario As Integer, ByVal numero_cliente As Integer, ByVal condicion_iva As Integer,
                             ByVal tipo_documento As Integer, ByVal numero_documento As String, ByVal nombre As String, ByVal calle As String, ByVal numero_casa As String, ByVal piso As String, ByVal dpto As String,
                             ByVal localidad As String, ByVal cp As String, ByVal codigo_provincia As Integer, ByVal numero_transportista As Object, ByVal nombre_conductor As String,
                             ByVal tipo_documento_conductor As Integer, ByVal numero_documento_conductor As String, ByVal patente_camion As String, ByVal patente_acoplado As String, ByVal provincia_camion As Integer,
                             ByVal provincia_acoplado As Integer, ByVal peso_bruto As Decimal, ByVal peso_tara As Decimal, ByVal bultos As Decimal, ByVal tipo_producto_inym As String, ByVal condicion_venta As Integer,
                             ByVal descripcion As String, ByVal observaciones1 As String, ByVal observaciones2 As String, ByVal observaciones3 As String, ByVal numero_vendedor As Integer,
                             ByVal tipo_control_facturacion As Integer, ByVal numero_almacen As Integer, ByVal hoja As Integer, ByVal registro_primer_ejemplar As Integer, ByVal numero_unidad_negocio As Integer,
                             ByVal numero_establecimiento As Integer, ByVal anulado As Boolean, ByVal registro_costos As Boolean, ByVal dataset_remito As DataSetVENTAS_REMITOS)
        ' The values are built exactly as in INSERT, so a rewrite and a first save store the same
        ' mapping of missing values.
        Dim valores As List(Of Object) = VALORES_REMITO(tipo_remito, tipo_forma_emision, fecha, letra, numero1, numero2, tipo_destinatario, numero_cliente, condicion_iva, tipo_documento, numero_documento, nombre, calle,
                                                        numero_casa, piso, dpto, localidad, cp, codigo_provincia, numero_transportista, nombre_conductor, tipo_documento_conductor, numero_documento_conductor,
                                                        patente_camion, patente_acoplado, provincia_camion, provincia_acoplado, peso_bruto, peso_tara, bultos, tipo_producto_inym, condicion_venta, descripcion,
                                                        observaciones1, observaciones2, observaciones3, numero_vendedor, tipo_control_facturacion, numero_almacen, hoja,
                                                        If(registro_primer_ejemplar = Integer.MinValue, registro, registro_primer_ejemplar), numero_unidad_negocio, numero_establecimiento, anulado)
        Dim asignaciones As New List(Of String)
        ' The key parameters go in first. The key columns never appear in the SET list, so the
        ' note keeps its local number and register.
        Dim parametros As New List(Of Object) From {"@NUMERO_LOCAL", numero_local, "@REGISTRO", registro}
        ' Each pair becomes "COLUMN = @COLUMN", for example "HOJA = @HOJA", with the matching
        ' parameter. F_MODI and USUARIO are refreshed because VALORES_REMITO includes them, while
        ' F_ALTA and FLAG_ARCHIVAR keep their stored values.
        For k As Integer = 0 To valores.Count \ 2 - 1
            asignaciones.Add(CStr(valores(2 * k)) & " = @" & CStr(valores(2 * k)))
            parametros.Add("@" & CStr(valores(2 * k)))
            parametros.Add(valores(2 * k + 1))
        Next
        EJECUTAR_VENTAS(trs, "UPDATE VENTAS_REMITOS SET " & String.Join(", ", asignaciones) & " WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO", parametros.ToArray)
        ' The lines are replaced wholesale, not merged: any line missing from the dataset is gone,
        ' and values set apart, such as CANTIDAD_RECHAZADO, survive only if the dataset carries
        ' them. With no dataset, the stored lines and links are left as they are.
        If dataset_remito IsNot Nothing Then
            BORRAR_FILAS(trs, "VENTAS_REMITOS_ITEMS", numero_local, registro)
            BORRAR_FILAS(trs, "VENTAS_REMITOS_FACTURAS", numero_local, registro)
            INSERTAR_FILAS(trs, "VENTAS_REMITOS_ITEMS", numero_local, registro, dataset_remito.VENTAS_REMITOS_ITEMS)
            INSERTAR_FILAS(trs, "VENTAS_REMITOS_FACTURAS", numero_local, registro, dataset_remito.VENTAS_REMITOS_FACTURAS)
        End If
    End Sub

    ''' <summary>
    ''' This function is shared by INSERT and UPDATE, so the two store missing or placeholder values
    ''' the same way. It returns the flat name/value list they turn into SQL.
    ''' </summary>
    Private Shared Function VALORES_REMITO(tipo_remito As Integer, tipo_forma_emision As Integer, fecha As Date, letra As String, numero1 As Integer, numero2 As Integer, tipo_destinatario As Integer,
                                           numero_cliente As Integer, condicion_iva As Integer, tipo_documento As Integer, numero_documento As String, nombre As String, calle As String, numero_casa As String,
                                           piso As String, dpto As String, localidad As String, cp As String, codigo_provincia As Integer, numero_transportista As Object, nombre_conductor As String,
                                           tipo_documento_conductor As Integer, numero_documento_conductor As String, patente_camion As String, patente_acoplado As String, provincia_camion As Integer,
                                           provincia_acoplado As Integer, peso_bruto As Decimal, peso_tara As Decimal, bultos As Decimal, tipo_producto_inym As String, condicion_venta As Integer,
                                           descripcion As String, observaciones1 As String, observaciones2 As String, observaciones3 As String, numero_vendedor As Integer, tipo_control_facturacion As Integer,
                                           numero_almacen As Integer, hoja As Integer, registro_primer_ejemplar As Integer, numero_unidad_negocio As Integer, numero_establecimiento As Integer, anulado As Boolean) As List(Of Object)
        ' Nothing texts become "". A Nothing or DBNull carrier becomes Nothing. The CObj calls
        ' keep those If results typed as Object; without them, If(x, Nothing, peso_bruto) would be
        ' a Decimal and Nothing would turn into 0 instead of NULL. A Decimal.MinValue weight is
        ' stored as NULL, but PESO_NETO is always bruto minus tara, for example 1000 - 250 = 750.
        ' HOJA 0 is stored as 1. Unidad 0 and establishment 0 or Short.MinValue become NULL.
        Return New List(Of Object) From {
            "TIPO_REMITO", tipo_remito, "TIPO_FORMA_EMISION", tipo_forma_emision, "FECHA", fecha, "LETRA", If(letra, ""), "NUMERO1", numero1, "NUMERO2", numero2, "TIPO_DESTINATARIO", tipo_destinatario,
            "NUMERO_CLIENTE", NUMERO_O_NULO(numero_cliente), "CONDICION_IVA", condicion_iva, "TIPO_DOCUMENTO", tipo_documento, "NUMERO_DOCUMENTO", If(numero_documento, ""), "NOMBRE", If(nombre, ""),
            "CALLE", If(calle, ""), "NUMERO_CASA", If(numero_casa, ""), "PISO", If(piso, ""), "DPTO", If(dpto, ""), "LOCALIDAD", If(localidad, ""), "CP", If(cp, ""), "CODIGO_PROVINCIA", codigo_provincia,
            "NUMERO_TRANSPORTISTA", If(numero_transportista Is Nothing OrElse IsDBNull(numero_transportista), Nothing, numero_transportista), "NOMBRE_CONDUCTOR", If(nombre_conductor, ""),
            "TIPO_DOCUMENTO_CONDUCTOR", NUMERO_O_NULO(tipo_documento_conductor), "NUMERO_DOCUMENTO_CONDUCTOR", If(numero_documento_conductor, ""), "PATENTE_CAMION", If(patente_camion, ""),
            "PATENTE_ACOPLADO", If(patente_acoplado, ""), "PROVINCIA_CAMION", provincia_camion, "PROVINCIA_ACOPLADO", provincia_acoplado, "PESO_BRUTO", If(peso_bruto = Decimal.MinValue, Nothing, CObj(peso_bruto)), "PESO_TARA", If(peso_tara = Decimal.MinValue, Nothing, CObj(peso_tara)),
            "PESO_NETO", peso_bruto - peso_tara, "BULTOS", bultos, "TIPO_PRODUCTO_INYM", If(tipo_producto_inym = "", Nothing, tipo_producto_inym), "CONDICION_VENTA", condicion_venta, "DESCRIPCION", If(descripcion, ""),
            "OBSERVACIONES1", If(observaciones1, ""), "OBSERVACIONES2", If(observaciones2, ""), "OBSERVACIONES3", If(observaciones3, ""), "NUMERO_VENDEDOR", NUMERO_O_NULO(numero_vendedor),
            "TIPO_CONTROL_FACTURACION", tipo_control_facturacion, "NUMERO_ALMACEN", numero_almacen, "HOJA", If(hoja = 0, 1, hoja), "REGISTRO_PRIMER_EJEMPLAR", registro_primer_ejemplar,
            "NUMERO_UNIDAD_NEGOCIO", If(numero_unidad_negocio = 0, Nothing, CObj(numero_unidad_negocio)),
            "NUMERO_ESTABLECIMIENTO", If(numero_establecimiento = 0 OrElse numero_establecimiento = Short.MinValue, Nothing, CObj(numero_establecimiento)), "ANULADO", anulado,
            "F_MODI", Date.Now, "USUARIO", If(USUARIO, "")}
    End Function

    ''' <summary>Sets how much of a line of the delivery note was cancelled (replacing the earlier amount), with the reason.</summary>
    Public Shared Sub UPDATE_CANTIDAD_RECHAZADO(ByVal trs As SqlClient.SqlTransaction, ByVal numero_local As Integer, ByVal registro As Integer, ByVal renglon As Integer, ByVal cantidad_rechazado As Decimal, ByVal observaciones As String)
        ' Only the line with this RENGLON changes; a RENGLON that does not exist matches no row. A
        ' Nothing observation is stored as "".
        EJECUTAR_VENTAS(trs, "UPDATE VENTAS_REMITOS_ITEMS SET CANTIDAD_RECHAZADO = @CANTIDAD, OBSERVACIONES = @OBSERVACIONES WHERE REGISTRO_CUIT = @REGISTRO_CUIT AND NUMERO_LOCAL = @NUMERO_LOCAL AND REGISTRO = @REGISTRO AND RENGLON = @RENGLON",
                        "@NUMERO_LOCAL", numero_local, "@REGISTRO", registro, "@RENGLON", renglon, "@CANTIDAD", cantidad_rechazado, "@OBSERVACIONES", If(observaciones, ""))
    End Sub

    ''' <summary>
    ''' Books the lines of a consumption delivery note as cost entries of type Remito_consumo_producto
    ''' that point back at it (quantity, and its amount at the line's purchase price), and gives each
    ''' whole to the cost centre (distributions of type Remito_venta). Run again for the same note, the
    ''' entries it made before are replaced.
    ''' </summary>
    Public Shared Sub INSERT_ASIENTOS_COSTOS_DESTINOS(ByVal trs As SqlClient.SqlTransaction, ByVal numero_local As Integer, ByVal registro As Integer, ByVal registro_centro_costo As Integer)
        ' Earlier entries of type Remito_consumo_producto for this local number and register are
        ' removed first, so running this again does not double the costs.
        oASIENTOS_COSTOS_CONCEPTOS.DELETE_MOVIMIENTO(trs, TiposMovimientosAsientosCostosConceptosENUM.Remito_consumo_producto, numero_local, registro)
        ' Lines with a NULL or zero CANTIDAD are left out. The join repeats the header data on
        ' each line. RENGLON order makes the entries come out in line order. Unlike the other
        ' queries here, @REGISTRO_CUIT is passed explicitly.
        Dim filas As DataTable = mDatosSQL.TABLA(trs, "SELECT VENTAS_REMITOS.FECHA, VENTAS_REMITOS.LETRA, VENTAS_REMITOS.NUMERO1, VENTAS_REMITOS.NUMERO2, VENTAS_REMITOS.DESCRIPCION AS DESCRIPCION_REMITO, VENTAS_REMITOS_ITEMS.CODIGO, VENTAS_REMITOS_ITEMS.DESCRIPCION, " &
                                                 "VENTAS_REMITOS_ITEMS.UNIDAD_MEDIDA, VENTAS_REMITOS_ITEMS.CANTIDAD, VENTAS_REMITOS_ITEMS.PRECIO_NETO_COMPRA FROM VENTAS_REMITOS_ITEMS INNER JOIN VENTAS_REMITOS ON VENTAS_REMITOS.REGISTRO_CUIT = VENTAS_REMITOS_ITEMS.REGISTRO_CUIT " &
                                                 "AND VENTAS_REMITOS.NUMERO_LOCAL = VENTAS_REMITOS_ITEMS.NUMERO_LOCAL AND VENTAS_REMITOS.REGISTRO = VENTAS_REMITOS_ITEMS.REGISTRO WHERE VENTAS_REMITOS_ITEMS.REGISTRO_CUIT = @REGISTRO_CUIT " &
                                                 "AND VENTAS_REMITOS_ITEMS.NUMERO_LOCAL = @NUMERO_LOCAL AND VENTAS_REMITOS_ITEMS.REGISTRO = @REGISTRO AND ISNULL(VENTAS_REMITOS_ITEMS.CANTIDAD, 0) <> 0 ORDER BY VENTAS_REMITOS_ITEMS.RENGLON",
                                                 "@REGISTRO_CUIT", REGISTRO_CUIT, "@NUMERO_LOCAL", numero_local, "@REGISTRO", registro)
        For Each f As DataRow In filas.Rows
            Dim cantidad As Decimal = mDatosSQL.A_DECIMAL(f("CANTIDAD"))
            ' Math.Round uses banker's rounding by default. Quantity 2.5 at price 10.01 gives
            ' 25.025, which rounds to 25.02, not 25.03.
            Dim importe As Decimal = Math.Round(cantidad * mDatosSQL.A_DECIMAL(f("PRECIO_NETO_COMPRA")), 2)
            ' The note's description labels both the cost entry and its distribution. The line's
            ' own description is passed separately.
            Dim descripcion As String = mDatosSQL.A_TEXTO(f("DESCRIPCION_REMITO"))
            ' The value returned identifies the new cost entry, and the distribution below is
            ' attached to it.
            Dim concepto As Integer = oASIENTOS_COSTOS_CONCEPTOS.INSERT_MOVIMIENTO(trs, TiposMovimientosAsientosCostosConceptosENUM.Remito_consumo_producto, numero_local, registro, mDatosSQL.A_FECHA(f("FECHA")), mDatosSQL.A_TEXTO(f("LETRA")),
                                                                                  mDatosSQL.A_ENTERO(f("NUMERO1")), mDatosSQL.A_ENTERO(f("NUMERO2")), descripcion, Integer.MinValue, "", Integer.MinValue, TiposConceptoCostoENUM.Sin_concepto,
                                                                                  mDatosSQL.A_TEXTO(f("CODIGO")), mDatosSQL.A_TEXTO(f("DESCRIPCION")), mDatosSQL.A_TEXTO(f("UNIDAD_MEDIDA")), cantidad, importe)
            ' The distribution is stored under the current local number, while numero_local and
            ' registro still point at the note. The whole quantity and amount go to the single
            ' centre registro_centro_costo.
            oASIENTOS_COSTOS_DESTINOS.INSERT_MOVIMIENTO(trs, P_NUMERO_LOCAL, concepto, TiposMovimientosAsientosCostosDestinosENUM.Remito_venta, numero_local, registro, mDatosSQL.A_FECHA(f("FECHA")), mDatosSQL.A_ENTERO(f("NUMERO1")), mDatosSQL.A_ENTERO(f("NUMERO2")),
                                                        descripcion, registro_centro_costo, cantidad, importe)
            ' This is called once per line, right after that line's distribution has been
            ' inserted.
            oASIENTOS_COSTOS_CONCEPTOS.UPDATE_CANTIDAD_DESTINADOS(trs, P_NUMERO_LOCAL, concepto)
        Next
    End Sub
End Class
